''' <summary>
''' Access levels of the users; a higher level opens what a lower one does.
''' </summary>
Public Enum UserAccess
    wr = 1
    A_REFERENT = 2
End Enum

Public Enum InterfaceLanguage
    Internal
    fr
    en
    ru
    it
    sp
End Enum

Public Module defs
    Public gInterfaceLanguage As InterfaceLanguage

    ''' <summary>
    ''' Access level of the logged-in user, set by the login; the base forms compare their
    ''' RequiredAccess with it.
    ''' </summary>
    Public gUserAccess As UserAccess
End Module
