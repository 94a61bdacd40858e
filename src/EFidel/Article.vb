' Maps the dbo.Article table to a LINQ to SQL entity that reports its own changes. Each column
' property keeps its value in a private backing field. A setter acts only when the new value
' differs: it raises PropertyChanging, writes the field, then raises PropertyChanged with the
' property name. The Model association and the idMod foreign key share state. Assigning Model
' updates idMod and the Article collections of the old and new Model. Once the reference holds a
' value, idMod can no longer be set directly.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions

Namespace EFidel
    
    <Table(Name:="dbo.Article")>  _
    Partial Public Class Article
        Implements INotifyPropertyChanging, INotifyPropertyChanged
        
        ''' <summary>
        ''' One shared instance with an empty property name serves every PropertyChanging
        ''' notification, so no object is allocated per set, but listeners cannot tell from it which
        ''' property is about to change.
        ''' </summary>
        Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
        
        Private _id As Long
        
        Private _idMod As Integer
        
        Private _idCoul As Integer
        
        Private _idTail As Integer
        
        Private _idLong As System.Nullable(Of Integer)
        
        Private _dernierPA As Decimal
        
        Private _codeB_EAN As String
        
        Private _visible As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Holds the related Model. Its HasLoadedOrAssignedValue flag decides whether the idMod
        ''' setter may run and whether the Model setter must run even for an equal value.
        ''' </summary>
        Private _Model As EntityRef(Of Model)
        
        Public Sub New()
            MyBase.New
            ' Created here so that the Model getter and the idMod setter can query the reference
            ' before anything has been loaded or assigned.
            Me._Model = New EntityRef(Of Model)
        End Sub
        
        ''' <summary>
        ''' The database generates this identity key. AutoSync.OnInsert copies the generated value
        ''' back into _id after an insert, so before that it holds whatever was assigned, 0 by
        ''' default.
        ''' </summary>
        <Column(Storage:="_id", AutoSync:=AutoSync.OnInsert, DbType:="BigInt NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
        Public Property id() As Long
            Get
                Return Me._id
            End Get
            Set
                ' Setting the current value again, for example 5 over 5, raises no event at all.
                If ((Me._id = value)  _
                            = false) Then
                    Me.SendPropertyChanging
                    Me._id = value
                    Me.SendPropertyChanged("id")
                End If
            End Set
        End Property
        
        <Column(Storage:="_idMod", DbType:="Int NOT NULL")>  _
        Public Property idMod() As Integer
            Get
                Return Me._idMod
            End Get
            Set
                If ((Me._idMod = value)  _
                            = false) Then
                    ' Once Model is loaded or assigned, changing the key alone would leave it
                    ' pointing at a different row than the reference. The setter throws instead,
                    ' so the key must be changed through the Model property.
                    If Me._Model.HasLoadedOrAssignedValue Then
                        Throw New ForeignKeyReferenceAlreadyHasValueException
                    End If
                    ' PropertyChanging fires while the old value is still in the field, and
                    ' PropertyChanged fires after the new value is stored.
                    Me.SendPropertyChanging
                    Me._idMod = value
                    Me.SendPropertyChanged("idMod")
                End If
            End Set
        End Property
        
        <Column(Storage:="_idCoul", DbType:="Int NOT NULL")>  _
        Public Property idCoul() As Integer
            Get
                Return Me._idCoul
            End Get
            Set
                If ((Me._idCoul = value)  _
                            = false) Then
                    Me.SendPropertyChanging
                    Me._idCoul = value
                    Me.SendPropertyChanged("idCoul")
                End If
            End Set
        End Property
        
        <Column(Storage:="_idTail", DbType:="Int NOT NULL")>  _
        Public Property idTail() As Integer
            Get
                Return Me._idTail
            End Get
            Set
                If ((Me._idTail = value)  _
                            = false) Then
                    Me.SendPropertyChanging
                    Me._idTail = value
                    Me.SendPropertyChanged("idTail")
                End If
            End Set
        End Property
        
        <Column(Storage:="_idLong", DbType:="Int")>  _
        Public Property idLong() As System.Nullable(Of Integer)
            Get
                Return Me._idLong
            End Get
            Set
                ' Equals is used because = on nullable values yields Nothing when either side is
                ' null. Equals treats two nulls as equal and treats null against 3 as different.
                If (Me._idLong.Equals(value) = false) Then
                    Me.SendPropertyChanging
                    Me._idLong = value
                    Me.SendPropertyChanged("idLong")
                End If
            End Set
        End Property
        
        <Column(Storage:="_dernierPA", DbType:="Decimal(19,2) NOT NULL")>  _
        Public Property dernierPA() As Decimal
            Get
                Return Me._dernierPA
            End Get
            Set
                If ((Me._dernierPA = value)  _
                            = false) Then
                    Me.SendPropertyChanging
                    Me._dernierPA = value
                    Me.SendPropertyChanged("dernierPA")
                End If
            End Set
        End Property
        
        <Column(Storage:="_codeB_EAN", DbType:="VarChar(15)")>  _
        Public Property codeB_EAN() As String
            Get
                Return Me._codeB_EAN
            End Get
            Set
                ' The shared String.Equals accepts Nothing on either side. Nothing and an empty
                ' string count as different, so switching between them raises both events.
                If (String.Equals(Me._codeB_EAN, value) = false) Then
                    Me.SendPropertyChanging
                    Me._codeB_EAN = value
                    Me.SendPropertyChanged("codeB_EAN")
                End If
            End Set
        End Property
        
        <Column(Storage:="_visible", DbType:="Bit")>  _
        Public Property visible() As System.Nullable(Of Boolean)
            Get
                Return Me._visible
            End Get
            Set
                ' Same nullable comparison as idLong: Nothing to False counts as a change, and
                ' Nothing to Nothing does not.
                If (Me._visible.Equals(value) = false) Then
                    Me.SendPropertyChanging
                    Me._visible = value
                    Me.SendPropertyChanged("visible")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Links this row's idMod to Model.id. The setter below keeps both sides of the link
        ''' consistent.
        ''' </summary>
        <Association(Name:="Model_Article", Storage:="_Model", ThisKey:="idMod", OtherKey:="id", IsForeignKey:=true)>  _
        Public Property Model() As Model
            Get
                Return Me._Model.Entity
            End Get
            Set
                Dim previousValue As Model = Me._Model.Entity
                ' The setter also runs for an equal value when the reference was never loaded or
                ' assigned. For example, assigning Nothing to an untouched reference still sets
                ' idMod to 0.
                If ((Object.Equals(previousValue, value) = false)  _
                            OrElse (Me._Model.HasLoadedOrAssignedValue = false)) Then
                    Me.SendPropertyChanging
                    If (Not (previousValue) Is Nothing) Then
                        ' The reference is cleared before the article is removed from the previous
                        ' Model's Article collection, so the old parent stops listing it.
                        Me._Model.Entity = Nothing
                        previousValue.Article.Remove(Me)
                    End If
                    Me._Model.Entity = value
                    If (Not (value) Is Nothing) Then
                        ' The article joins the new parent's collection, and the parent's id goes
                        ' straight into _idMod. This bypasses the idMod setter, which would throw
                        ' now that the reference holds a value, and it raises no idMod
                        ' notification.
                        value.Article.Add(Me)
                        Me._idMod = value.id
                    Else
                        ' CType(Nothing, Integer) is 0, so clearing Model leaves idMod at 0.
                        Me._idMod = CType(Nothing,Integer)
                    End If
                    Me.SendPropertyChanged("Model")
                End If
            End Set
        End Property
        
        Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
        
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        
        Protected Overridable Sub SendPropertyChanging()
            ' PropertyChangingEvent is the hidden delegate field behind the event. When no handler
            ' is attached, nothing is raised.
            If (Not (Me.PropertyChangingEvent) Is Nothing) Then
                RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
            End If
        End Sub
        
        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
            If (Not (Me.PropertyChangedEvent) Is Nothing) Then
                ' Unlike the changing notification, a new argument object carrying the property
                ' name is created on each call.
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
