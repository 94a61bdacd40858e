''' <summary>
''' Exposes identity and publisher details of the assembly that defines frmDetail. Loading the
''' module from another executable still reports this assembly, not the host.
''' </summary>
Public Class AssemblyInfo
#Region " Private Data Fields "
    Private myType As Type

#End Region


#Region " Constructors "
    Public Sub New()
        myType = GetType(frmDetail)
    End Sub

#End Region


#Region " Public Properties "
    Public ReadOnly Property AsmName() As String
        Get
            Return myType.Assembly.GetName().Name
        End Get
    End Property


    Public ReadOnly Property AsmFQName() As String
        Get
            Return myType.Assembly.GetName().FullName
        End Get
    End Property


    Public ReadOnly Property CodeBase() As String
        Get
            Return myType.Assembly.CodeBase
        End Get
    End Property


    ''' <summary>
    ''' Each attribute getter takes the first match, so the attribute must be declared on the
    ''' assembly. If it is absent, indexing the empty array throws IndexOutOfRangeException.
    ''' </summary>
    Public ReadOnly Property Copyright() As String
        Get
            Dim attributeType As Type = _
              GetType(System.Reflection.AssemblyCopyrightAttribute)
            Return CType(myType.Assembly.GetCustomAttributes _
              (attributeType, False)(0), System.Reflection. _
              AssemblyCopyrightAttribute).Copyright
        End Get
    End Property


    Public ReadOnly Property Company() As String
        Get
            Dim attributeType As Type = _
              GetType(System.Reflection.AssemblyCompanyAttribute)
            Return CType(myType.Assembly.GetCustomAttributes _
              (attributeType, False)(0), System.Reflection. _
              AssemblyCompanyAttribute).Company
        End Get
    End Property


    Public ReadOnly Property Description() As String
        Get
            Dim attributeType As Type = _
              GetType(System.Reflection.AssemblyDescriptionAttribute)
            Return CType(myType.Assembly.GetCustomAttributes _
              (attributeType, False)(0), System.Reflection. _
              AssemblyDescriptionAttribute).Description
        End Get
    End Property

    Public ReadOnly Property Product() As String
        Get
            Dim attributeType As Type = _
              GetType(System.Reflection.AssemblyProductAttribute)
            Return CType(myType.Assembly.GetCustomAttributes _
              (attributeType, False)(0), System.Reflection. _
              AssemblyProductAttribute).Product
        End Get
    End Property


    Public ReadOnly Property Title() As String
        Get
            Dim attributeType As Type = _
              GetType(System.Reflection.AssemblyTitleAttribute)
            Return CType(myType.Assembly.GetCustomAttributes _
              (attributeType, False)(0), System.Reflection. _
              AssemblyTitleAttribute).Title
        End Get
    End Property


    Public ReadOnly Property Version() As String
        Get
            Return myType.Assembly.GetName().Version.ToString()
        End Get
    End Property
    Public ReadOnly Property ShortVersion() As String
        Get
            Return myType.Assembly.GetName().Version.Major & "." & myType.Assembly.GetName().Version.Minor & "." & myType.Assembly.GetName().Version.Build
        End Get
    End Property
#End Region

End Class
