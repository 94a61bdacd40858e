Imports C1.Win.C1FlexGrid

''' <summary>
''' Description of one result grid column: its title, the kind of values it shows and its flags
''' (1: hidden column, 2: summed in the total row).
''' </summary>
Public Class cGridColDesc
    ''' <summary>Both naming styles are in use: cString/String, cDate/DateHeure, checkbox/Boolean...</summary>
    Public Enum gridColType
        cString
        [cDate]
        checkbox
        checkboxNull
        cHidden
        article
        description
        nbDecimal
        [String]
        DateHeure
        [Decimal]
        [Boolean]
        [Integer]
    End Enum

    Public Const flagHidden As Integer = 1
    Public Const flagTotal As Integer = 2

    Public ReadOnly Property Title As String
    Public ReadOnly Property ColType As gridColType
    Public ReadOnly Property Flags As Integer

    Public Sub New(ByVal title As String, ByVal colType As gridColType, Optional ByVal flags As Integer = 0)
        Me.Title = title
        Me.ColType = colType
        Me.Flags = flags
    End Sub

    ''' <summary>Gives the grid column its caption, format, width and visibility (Boolean values show as
    ''' check boxes, an empty cell as none: checkboxNull leaves the unknown ones empty).</summary>
    Public Sub SetupColumn(ByVal col As Column)
        col.Caption = Title
        col.Visible = (Flags And flagHidden) = 0 AndAlso ColType <> gridColType.cHidden
        col.Format = ""
        col.Width = 100
        Select Case ColType
            Case gridColType.cDate
                col.Format = "d" : col.Width = 80
            Case gridColType.DateHeure
                col.Format = "g" : col.Width = 110
            Case gridColType.checkbox, gridColType.checkboxNull, gridColType.Boolean
                col.Width = 70
            Case gridColType.nbDecimal
                col.Format = "#,##0.##" : col.Width = 70
            Case gridColType.Decimal
                col.Format = "N2" : col.Width = 80
            Case gridColType.Integer, gridColType.cHidden
                col.Width = 60
            Case gridColType.article
                col.Width = 90
            Case gridColType.description
                col.Width = 220
        End Select
    End Sub
End Class
