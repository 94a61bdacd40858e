' LINQ to SQL entity classes that map the dbo.Vendeur and dbo.FilterMag tables to objects a
' DataContext can track. Every column setter follows one pattern: compare, raise PropertyChanging,
' store the field, then raise PropertyChanged with the property name. Vendeur holds three child
' collections as EntitySets, and their attach/detach callbacks set or clear each child's Vendeur
' back-reference. FilterMag holds a single FournMag reference whose setter keeps the foreign key
' id and the parent's FilterMags collection in step with the assigned entity.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

Namespace ECaisse
    <Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Vendeur")> _
    Public Class Vendeur
        Implements INotifyPropertyChanging, INotifyPropertyChanged

        ''' <summary>
        ''' A single shared instance with an empty property name serves every Vendeur and every
        ''' setter, so PropertyChanging never says which property is about to change.
        ''' </summary>
        Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

        Private _id As Integer

        Private _nom As String

        Private _prenom As String

        Private _adresse As String

        Private _adresse2 As String

        Private _cp As String

        Private _ville As String

        Private _tel1 As String

        Private _tel2 As String

        Private _actif As Boolean

        Private _idMag As Integer

        Private _password As String

        Private _FournMags As New EntitySet(Of FournMag)(AddressOf attach_FournMags, AddressOf detach_FournMags)

        Private _Tickets As New EntitySet(Of Ticket)(AddressOf attach_Tickets, AddressOf detach_Tickets)

        Private _Pointeuses As New EntitySet(Of Pointeuse)(AddressOf attach_Pointeuses, AddressOf detach_Pointeuses)

        ''' <summary>
        ''' The database assigns id as an identity column (IsDbGenerated), and AutoSync.OnInsert
        ''' reads the generated value back into _id after the row is inserted.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
        Public Property id() As Integer
            Get
                Return Me._id
            End Get
            Set(ByVal value As Integer)
                ' The equality guard means assigning the current value raises no events, so the
                ' entity is not reported as changed.
                If ((Me._id = value) = False) Then
                    ' PropertyChanging is raised before the field is written, so a listener can
                    ' still read the old value.
                    Me.SendPropertyChanging()
                    Me._id = value
                    Me.SendPropertyChanged("id")
                End If
            End Set
        End Property

        ''' <summary>
        ''' CanBeNull:=False together with NOT NULL marks nom as required, so a Nothing value here
        ''' does not fit the column when changes are submitted.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_nom", DbType:="VarChar(20) NOT NULL", CanBeNull:=False)> _
        Public Property nom() As String
            Get
                Return Me._nom
            End Get
            Set(ByVal value As String)
                ' The shared String.Equals accepts Nothing on either side. Two Nothing values
                ' compare equal, Nothing and an empty string do not, and the comparison is
                ' case-sensitive, so "Dupont" to "DUPONT" counts as a change.
                If (String.Equals(Me._nom, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._nom = value
                    Me.SendPropertyChanged("nom")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_prenom", DbType:="VarChar(20)")> _
        Public Property prenom() As String
            Get
                Return Me._prenom
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._prenom, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._prenom = value
                    Me.SendPropertyChanged("prenom")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_adresse", DbType:="VarChar(50)")> _
        Public Property adresse() As String
            Get
                Return Me._adresse
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._adresse, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._adresse = value
                    Me.SendPropertyChanged("adresse")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_adresse2", DbType:="VarChar(50)")> _
        Public Property adresse2() As String
            Get
                Return Me._adresse2
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._adresse2, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._adresse2 = value
                    Me.SendPropertyChanged("adresse2")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_cp", DbType:="VarChar(10)")> _
        Public Property cp() As String
            Get
                Return Me._cp
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._cp, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._cp = value
                    Me.SendPropertyChanged("cp")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ville", DbType:="VarChar(20)")> _
        Public Property ville() As String
            Get
                Return Me._ville
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._ville, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._ville = value
                    Me.SendPropertyChanged("ville")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_tel1", DbType:="VarChar(20)")> _
        Public Property tel1() As String
            Get
                Return Me._tel1
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._tel1, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._tel1 = value
                    Me.SendPropertyChanged("tel1")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_tel2", DbType:="VarChar(20)")> _
        Public Property tel2() As String
            Get
                Return Me._tel2
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._tel2, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._tel2 = value
                    Me.SendPropertyChanged("tel2")
                End If
            End Set
        End Property

        ''' <summary>
        ''' actif maps to a non-null Bit column; the Boolean field defaults to False until it is
        ''' set.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_actif", DbType:="Bit NOT NULL")> _
        Public Property actif() As Boolean
            Get
                Return Me._actif
            End Get
            Set(ByVal value As Boolean)
                If ((Me._actif = value) = False) Then
                    Me.SendPropertyChanging()
                    Me._actif = value
                    Me.SendPropertyChanged("actif")
                End If
            End Set
        End Property

        ''' <summary>
        ''' idMag is the local key of the FournMags association below, so its value decides which
        ''' FournMag rows belong to this seller.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_idMag", DbType:="Int NOT NULL")> _
        Public Property idMag() As Integer
            Get
                Return Me._idMag
            End Get
            Set(ByVal value As Integer)
                If ((Me._idMag = value) = False) Then
                    Me.SendPropertyChanging()
                    Me._idMag = value
                    Me.SendPropertyChanged("idMag")
                End If
            End Set
        End Property

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_password", DbType:="VarChar(50)")> _
        Public Property password() As String
            Get
                Return Me._password
            End Get
            Set(ByVal value As String)
                If (String.Equals(Me._password, value) = False) Then
                    Me.SendPropertyChanging()
                    Me._password = value
                    Me.SendPropertyChanged("password")
                End If
            End Set
        End Property

        ''' <summary>
        ''' This set joins Vendeur.idMag to FournMag.id rather than Vendeur.id. For example, sellers
        ''' with idMag 3 all relate to the FournMag rows whose id is 3.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Vendeur_FournMag", Storage:="_FournMags", ThisKey:="idMag", OtherKey:="id")> _
        Public Property FournMags() As EntitySet(Of FournMag)
            Get
                Return Me._FournMags
            End Get
            Set(ByVal value As EntitySet(Of FournMag))
                ' Assign replaces the contents of the existing EntitySet instead of swapping the
                ' field, so the attach and detach callbacks run for the entities that are added or
                ' removed.
                Me._FournMags.Assign(value)
            End Set
        End Property

        ''' <summary>
        ''' Tickets are matched on Vendeur.id = Ticket.idVendeur. A new seller keeps id 0 until the
        ''' insert returns the identity value.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Vendeur_Ticket", Storage:="_Tickets", ThisKey:="id", OtherKey:="idVendeur")> _
        Public Property Tickets() As EntitySet(Of Ticket)
            Get
                Return Me._Tickets
            End Get
            Set(ByVal value As EntitySet(Of Ticket))
                Me._Tickets.Assign(value)
            End Set
        End Property

        ''' <summary>
        ''' Pointeuses use the same id = idVendeur join as Tickets.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Vendeur_Pointeuse", Storage:="_Pointeuses", ThisKey:="id", OtherKey:="idVendeur")> _
        Public Property Pointeuses() As EntitySet(Of Pointeuse)
            Get
                Return Me._Pointeuses
            End Get
            Set(ByVal value As EntitySet(Of Pointeuse))
                Me._Pointeuses.Assign(value)
            End Set
        End Property

        Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' PropertyChangingEvent stays Nothing until a handler subscribes, so without listeners
        ''' nothing is raised and the shared args are not used.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanging()
            If ((Me.PropertyChangingEvent Is Nothing) = False) Then
                RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
            End If
        End Sub

        ''' <summary>
        ''' Unlike the changing notification, a new args object carrying the property name is built
        ''' on each call.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
            If ((Me.PropertyChangedEvent Is Nothing) = False) Then
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
            End If
        End Sub

        ''' <summary>
        ''' The EntitySet calls this when a FournMag is added to FournMags. Raising PropertyChanging
        ''' on the seller first reports it as changed, and the child's Vendeur is then pointed back
        ''' at this seller.
        ''' </summary>
        Private Sub attach_FournMags(ByVal entity As FournMag)
            Me.SendPropertyChanging()
            entity.Vendeur = Me
        End Sub

        ''' <summary>
        ''' The EntitySet calls this when a FournMag is removed. The child's Vendeur is set to
        ''' Nothing, so it no longer points at this seller.
        ''' </summary>
        Private Sub detach_FournMags(ByVal entity As FournMag)
            Me.SendPropertyChanging()
            entity.Vendeur = Nothing
        End Sub

        ''' <summary>
        ''' This mirrors attach_FournMags for Tickets: adding a ticket to the set makes the ticket
        ''' refer back to this seller.
        ''' </summary>
        Private Sub attach_Tickets(ByVal entity As Ticket)
            Me.SendPropertyChanging()
            entity.Vendeur = Me
        End Sub

        ''' <summary>
        ''' Removing a ticket from the set clears that ticket's Vendeur reference.
        ''' </summary>
        Private Sub detach_Tickets(ByVal entity As Ticket)
            Me.SendPropertyChanging()
            entity.Vendeur = Nothing
        End Sub

        ''' <summary>
        ''' Adding a Pointeuse to the set points that entry's Vendeur at this seller.
        ''' </summary>
        Private Sub attach_Pointeuses(ByVal entity As Pointeuse)
            Me.SendPropertyChanging()
            entity.Vendeur = Me
        End Sub

        ''' <summary>
        ''' Removing a Pointeuse from the set clears that entry's Vendeur reference.
        ''' </summary>
        Private Sub detach_Pointeuses(ByVal entity As Pointeuse)
            Me.SendPropertyChanging()
            entity.Vendeur = Nothing
        End Sub
    End Class

    ''' <summary>
    ''' FilterMag has a composite primary key (id, uId), and id also serves as the foreign key to
    ''' FournMag.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.FilterMag")> _
    Public Class FilterMag
        Implements INotifyPropertyChanging, INotifyPropertyChanged

        Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

        Private _id As Integer

        Private _uId As Integer

        Private _FournMag As EntityRef(Of FournMag)

        Public Sub New()
            MyBase.New()
            ' This sets the default EntityRef, with no entity loaded or assigned, so
            ' HasLoadedOrAssignedValue starts False and id can still be set directly.
            Me._FournMag = CType(Nothing, EntityRef(Of FournMag))
        End Sub

        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_id", DbType:="Int NOT NULL", IsPrimaryKey:=True)> _
        Public Property id() As Integer
            Get
                Return Me._id
            End Get
            Set(ByVal value As Integer)
                If ((Me._id = value) = False) Then
                    ' Once the FournMag reference has been loaded or assigned, id can no longer be
                    ' changed on its own. A different id must come from assigning a different
                    ' FournMag, otherwise the key and the reference would disagree.
                    If Me._FournMag.HasLoadedOrAssignedValue Then
                        Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                    End If
                    Me.SendPropertyChanging()
                    Me._id = value
                    Me.SendPropertyChanged("id")
                End If
            End Set
        End Property

        ''' <summary>
        ''' uId is the second part of the key and has no association, so it can be changed at any
        ''' time without the foreign-key check.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_uId", DbType:="Int NOT NULL", IsPrimaryKey:=True)> _
        Public Property uId() As Integer
            Get
                Return Me._uId
            End Get
            Set(ByVal value As Integer)
                If ((Me._uId = value) = False) Then
                    Me.SendPropertyChanging()
                    Me._uId = value
                    Me.SendPropertyChanged("uId")
                End If
            End Set
        End Property

        ''' <summary>
        ''' IsForeignKey marks FilterMag as the dependent side: FilterMag.id stores the FournMag.id
        ''' of the referenced row.
        ''' </summary>
        <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="FournMag_FilterMag", Storage:="_FournMag", ThisKey:="id", OtherKey:="id", IsForeignKey:=True)> _
        Public Property FournMag() As FournMag
            Get
                Return Me._FournMag.Entity
            End Get
            Set(ByVal value As FournMag)
                Dim previousValue As FournMag = Me._FournMag.Entity
                ' The body runs when the entity differs, or when the reference has never been
                ' loaded or assigned. Because of the second test, a first assignment of Nothing
                ' still marks the reference as assigned.
                If ((Object.Equals(previousValue, value) = False) _
                            OrElse (Me._FournMag.HasLoadedOrAssignedValue = False)) Then
                    Me.SendPropertyChanging()
                    ' Any old parent loses this FilterMag before the new one is attached. The
                    ' reference is cleared first, so it no longer points at that parent while its
                    ' collection is being changed.
                    If ((previousValue Is Nothing) = False) Then
                        Me._FournMag.Entity = Nothing
                        previousValue.FilterMags.Remove(Me)
                    End If
                    Me._FournMag.Entity = value
                    If ((value Is Nothing) = False) Then
                        ' Adding to the new parent's FilterMags keeps the collection side
                        ' consistent with this reference.
                        value.FilterMags.Add(Me)
                        ' _id is written directly rather than through the id property, because
                        ' that setter would throw now that the reference has a value. For example,
                        ' assigning a FournMag whose id is 12 sets _id to 12.
                        Me._id = value.id
                    Else
                        ' Clearing the reference resets the key to the Integer default, 0.
                        Me._id = CType(Nothing, Integer)
                    End If
                    ' Only "FournMag" is announced, even though _id may also have changed in the
                    ' same step.
                    Me.SendPropertyChanged("FournMag")
                End If
            End Set
        End Property

        Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' This uses the same empty-name shared args and subscriber check as
        ''' Vendeur.SendPropertyChanging.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanging()
            If ((Me.PropertyChangingEvent Is Nothing) = False) Then
                RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
            End If
        End Sub

        ''' <summary>
        ''' A new args object carrying the given property name is raised to PropertyChanged
        ''' listeners.
        ''' </summary>
        Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
            If ((Me.PropertyChangedEvent Is Nothing) = False) Then
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

End Namespace
