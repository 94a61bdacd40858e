Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions
Imports System.Reflection
Imports Syvoza.Detail.ECaisse


<Global.System.Data.Linq.Mapping.DatabaseAttribute(Name:="Detail")>  _
Public Class dcCaisseDataContext
	Inherits System.Data.Linq.DataContext
	
	Private Shared mappingSource As System.Data.Linq.Mapping.MappingSource = New AttributeMappingSource()
	
   Public Sub New()
       MyBase.New(My.MySettings.Default.DetailConnectionString, mappingSource)
   End Sub
	
   Public Sub New(ByVal connection As String)
       MyBase.New(connection, mappingSource)
   End Sub
	
   Public Sub New(ByVal connection As System.Data.IDbConnection)
       MyBase.New(connection, mappingSource)
   End Sub
	
   Public Sub New(ByVal connection As String, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
       MyBase.New(connection, mappingSource)
   End Sub
	
   Public Sub New(ByVal connection As System.Data.IDbConnection, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
       MyBase.New(connection, mappingSource)
   End Sub
	
	Public ReadOnly Property Vendeurs() As System.Data.Linq.Table(Of Vendeur)
		Get
			Return Me.GetTable(Of Vendeur)
		End Get
	End Property
	
	Public ReadOnly Property FilterMags() As System.Data.Linq.Table(Of FilterMag)
		Get
			Return Me.GetTable(Of FilterMag)
		End Get
	End Property
	
	Public ReadOnly Property FournMags() As System.Data.Linq.Table(Of FournMag)
		Get
			Return Me.GetTable(Of FournMag)
		End Get
	End Property
	
	Public ReadOnly Property Tickets() As System.Data.Linq.Table(Of Ticket)
		Get
			Return Me.GetTable(Of Ticket)
		End Get
	End Property
	
	Public ReadOnly Property Caisses() As System.Data.Linq.Table(Of Caisse)
		Get
			Return Me.GetTable(Of Caisse)
		End Get
	End Property
	
	Public ReadOnly Property TicketLignes() As System.Data.Linq.Table(Of TicketLigne)
		Get
			Return Me.GetTable(Of TicketLigne)
		End Get
	End Property
	
	Public ReadOnly Property TypeRemises() As System.Data.Linq.Table(Of TypeRemise)
		Get
			Return Me.GetTable(Of TypeRemise)
		End Get
	End Property
	
	Public ReadOnly Property TicketReglements() As System.Data.Linq.Table(Of TicketReglement)
		Get
			Return Me.GetTable(Of TicketReglement)
		End Get
	End Property
	
	Public ReadOnly Property Objectifs() As System.Data.Linq.Table(Of Objectif)
		Get
			Return Me.GetTable(Of Objectif)
		End Get
	End Property
	
	Public ReadOnly Property magViews() As System.Data.Linq.Table(Of magView)
		Get
			Return Me.GetTable(Of magView)
		End Get
	End Property
	
	Public ReadOnly Property Pointeuses() As System.Data.Linq.Table(Of Pointeuse)
		Get
			Return Me.GetTable(Of Pointeuse)
		End Get
	End Property
	
	Public ReadOnly Property CaisseClotures() As System.Data.Linq.Table(Of CaisseCloture)
		Get
			Return Me.GetTable(Of CaisseCloture)
		End Get
	End Property
	
	Public ReadOnly Property Postes() As System.Data.Linq.Table(Of Poste)
		Get
			Return Me.GetTable(Of Poste)
		End Get
	End Property
	
	Public ReadOnly Property AvAcs() As System.Data.Linq.Table(Of AvAc)
		Get
			Return Me.GetTable(Of AvAc)
		End Get
	End Property
	
	Public ReadOnly Property BonMairies() As System.Data.Linq.Table(Of BonMairie)
		Get
			Return Me.GetTable(Of BonMairie)
		End Get
	End Property
	
	Public ReadOnly Property FactureAvoirs() As System.Data.Linq.Table(Of FactureAvoir)
		Get
			Return Me.GetTable(Of FactureAvoir)
		End Get
	End Property
	
	Public ReadOnly Property LigneLivrLibres() As System.Data.Linq.Table(Of LigneLivrLibre)
		Get
			Return Me.GetTable(Of LigneLivrLibre)
		End Get
	End Property
	
	Public ReadOnly Property LivraisonRetours() As System.Data.Linq.Table(Of LivraisonRetour)
		Get
			Return Me.GetTable(Of LivraisonRetour)
		End Get
	End Property
	
   <Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.GetStockArt")>  _
   Public Function GetStockArt(<Global.System.Data.Linq.Mapping.ParameterAttribute(DbType:="BigInt")> ByVal idArt As System.Nullable(Of Long), <Global.System.Data.Linq.Mapping.ParameterAttribute(DbType:="Int")> ByVal idMag As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(DbType:="Decimal(19,2)")> ByRef qtt As System.Nullable(Of Decimal), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="PA", DbType:="Decimal(19,2)")> ByRef pA As System.Nullable(Of Decimal), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="PV", DbType:="Decimal(19,2)")> ByRef pV As System.Nullable(Of Decimal)) As Integer
       Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), idArt, idMag, qtt, pA, pV)
       qtt = CType(result.GetParameterValue(2),System.Nullable(Of Decimal))
       pA = CType(result.GetParameterValue(3),System.Nullable(Of Decimal))
       pV = CType(result.GetParameterValue(4),System.Nullable(Of Decimal))
       Return CInt(result.ReturnValue)
   End Function
End Class
