' Defines the LINQ to SQL context for the database named Detail. Every constructor passes a
' connection and a mapping source to DataContext and then calls the OnCreated partial hook.
' Read-only properties expose the entity tables of the EFidel classes through GetTable.
' AddFidelDetail runs the dbo.AddFidelDetail stored procedure through ExecuteMethodCall and
' returns its integer result.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions
Imports System.Reflection


<System.Data.Linq.Mapping.DatabaseAttribute(Name:="Detail")>  _
Partial Public Class dcRechFidelDataContext
    Inherits System.Data.Linq.DataContext
    
    ''' <summary>
    ''' All instances built without an explicit mapping share this source. It reads the Table,
    ''' Column, Association and Function attributes, such as those on Article and AddFidelDetail.
    ''' </summary>
    Private Shared mappingSource As System.Data.Linq.Mapping.MappingSource = New System.Data.Linq.Mapping.AttributeMappingSource
    
    Partial Private Sub OnCreated()
    End Sub
    
    Public Sub New()
        ' The parameterless constructor takes its connection string from the
        ' DetailConnectionString application setting.
        MyBase.New(My.MySettings.Default.DetailConnectionString, mappingSource)
        OnCreated
    End Sub
    
    Public Sub New(ByVal connection As String)
        MyBase.New(connection, mappingSource)
        OnCreated
    End Sub
    
    Public Sub New(ByVal connection As System.Data.IDbConnection)
        MyBase.New(connection, mappingSource)
        OnCreated
    End Sub
    
    ''' <summary>
    ''' A caller-supplied mapping source replaces the shared attribute-based one for this instance
    ''' only.
    ''' </summary>
    Public Sub New(ByVal connection As String, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
        MyBase.New(connection, mappingSource)
        OnCreated
    End Sub
    
    Public Sub New(ByVal connection As System.Data.IDbConnection, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
        MyBase.New(connection, mappingSource)
        OnCreated
    End Sub
    
    Public ReadOnly Property Article() As System.Data.Linq.Table(Of EFidel.Article)
        Get
            ' Queries written against this table are translated to SQL over dbo.Article, and
            ' inserted or modified entities are written back by SubmitChanges.
            Return Me.GetTable(Of EFidel.Article)
        End Get
    End Property
    
    Public ReadOnly Property Model() As System.Data.Linq.Table(Of EFidel.Model)
        Get
            Return Me.GetTable(Of EFidel.Model)
        End Get
    End Property
    
    Public ReadOnly Property SousCategorie() As System.Data.Linq.Table(Of EFidel.SousCategorie)
        Get
            Return Me.GetTable(Of EFidel.SousCategorie)
        End Get
    End Property
    
    Public ReadOnly Property Mod_Crit() As System.Data.Linq.Table(Of EFidel.Mod_Crit)
        Get
            Return Me.GetTable(Of EFidel.Mod_Crit)
        End Get
    End Property
    
    Public ReadOnly Property FournMag() As System.Data.Linq.Table(Of EFidel.FournMag)
        Get
            Return Me.GetTable(Of EFidel.FournMag)
        End Get
    End Property
    
    Public ReadOnly Property SMSModele() As System.Data.Linq.Table(Of EFidel.SMSModele)
        Get
            Return Me.GetTable(Of EFidel.SMSModele)
        End Get
    End Property
    
    Public ReadOnly Property SMSBatch() As System.Data.Linq.Table(Of EFidel.SMSBatch)
        Get
            Return Me.GetTable(Of EFidel.SMSBatch)
        End Get
    End Property
    
    Public ReadOnly Property SMSBatchFidel() As System.Data.Linq.Table(Of EFidel.SMSBatchFidel)
        Get
            Return Me.GetTable(Of EFidel.SMSBatchFidel)
        End Get
    End Property
    
    Public ReadOnly Property CarteFidels() As System.Data.Linq.Table(Of EFidel.CarteFidel)
        Get
            Return Me.GetTable(Of EFidel.CarteFidel)
        End Get
    End Property
    
    Public ReadOnly Property CarteFidelDetails() As System.Data.Linq.Table(Of EFidel.CarteFidelDetail)
        Get
            Return Me.GetTable(Of EFidel.CarteFidelDetail)
        End Get
    End Property
    
    ''' <summary>
    ''' Maps to the dbo.AddFidelDetail stored procedure with the SQL types given on each parameter.
    ''' The date is sent as a VarChar(10) string, not a DateTime, and a Nothing nullable argument is
    ''' sent as NULL.
    ''' </summary>
    <[Function](Name:="dbo.AddFidelDetail")>  _
    Public Function AddFidelDetail(<Parameter(DbType:="Int")> ByVal idCarteFid As System.Nullable(Of Integer), <Parameter(Name:="date", DbType:="VarChar(10)")> ByVal [date] As String, <Parameter(DbType:="BigInt")> ByVal idArt As System.Nullable(Of Long), <Parameter(DbType:="VarChar(100)")> ByVal description As String, <Parameter(DbType:="Int")> ByVal idMag As System.Nullable(Of Integer), <Parameter(DbType:="Int")> ByVal qte As System.Nullable(Of Integer), <Parameter(DbType:="Decimal(19,2)")> ByVal pVente As System.Nullable(Of Decimal), <Parameter(DbType:="Decimal(19,2)")> ByVal pVenDu As System.Nullable(Of Decimal), <Parameter(DbType:="Bit")> ByVal utilise As System.Nullable(Of Boolean), <Parameter(DbType:="Int")> ByVal idVendeur As System.Nullable(Of Integer), <Parameter(DbType:="Bit")> ByVal isRemiseBon As System.Nullable(Of Boolean)) As Integer
        ' GetCurrentMethod lets ExecuteMethodCall read this method's Function and Parameter
        ' attributes. The arguments must stay in the same order as the declared parameters.
        Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idCarteFid, [date], idArt, description, idMag, qte, pVente, pVenDu, utilise, idVendeur, isRemiseBon)
        ' ReturnValue carries the procedure's integer result, converted here to Integer.
        Return CType(result.ReturnValue,Integer)
    End Function
End Class
