Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

Namespace ECaisse

    ''' <summary>
    ''' Change notifications shared by the entity classes of ECaisse and EFidel: a setter raises
    ''' PropertyChanging before writing the field, then PropertyChanged; an unchanged value raises neither.
    ''' </summary>
    Public MustInherit Class EntityBase
        Implements INotifyPropertyChanging, INotifyPropertyChanged

        ''' <summary>
        ''' One shared argument object with an empty property name: PropertyChanging says only that
        ''' the entity is about to change, not which member. That is enough for a change tracker to
        ''' take a snapshot of the original values.
        ''' </summary>
        Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

        Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Raised before any field is written, so listeners still read the old values.
        ''' </summary>
        Protected Sub SendPropertyChanging()
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End Sub

        Protected Sub SendPropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub

        ''' <summary>
        ''' Object.Equals treats two Nothing values as equal and compares boxed values. Setting 5
        ''' over 5, or Nothing over Nothing, raises nothing and marks nothing changed. Example: with
        ''' field 3 and value 4, it raises PropertyChanging, stores 4, then raises PropertyChanged
        ''' with propertyName.
        ''' </summary>
        Protected Sub SetValue(Of T)(ByRef field As T, ByVal value As T, ByVal propertyName As String)
            If Object.Equals(field, value) = False Then
                Me.SendPropertyChanging()
                field = value
                Me.SendPropertyChanged(propertyName)
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Option bits of a till post (Poste.options).
    ''' </summary>
    <Flags()> _
    Public Enum PosteOptions As Integer
        ''' <summary>
        ''' Lowest bit; test it with (options And PosteOptions.DeclarationAveugle) &lt;&gt; 0, so
        ''' other bits set on the same post do not hide it.
        ''' </summary>
        DeclarationAveugle = 1
    End Enum

    ''' <summary>
    ''' Store as ECaisse sees it. Its id is both the primary key and the foreign key to the seller
    ''' whose idMag matches, and its FilterMag rows share that same id.
    ''' </summary>
    <Table(Name:="dbo.FournMag")> _
    Public Class FournMag
        Inherits EntityBase

        ''' <summary>
        ''' Not database-generated: the caller sets it, or it is copied from Vendeur.idMag when a
        ''' seller is assigned.
        ''' </summary>
        Private _id As Integer

        Private _raison_Sociale As String

        ''' <summary>
        ''' Holds the seller. HasLoadedOrAssignedValue tells whether the seller has been loaded or
        ''' set, which the id setter checks.
        ''' </summary>
        Private _Vendeur As EntityRef(Of Vendeur)

        ''' <summary>
        ''' The handlers run on each add to or removal from this set, keeping each FilterMag's back
        ''' reference in step.
        ''' </summary>
        Private _FilterMags As New EntitySet(Of FilterMag)(AddressOf attach_FilterMags, AddressOf detach_FilterMags)

        <Column(Storage:="_id", DbType:="Int NOT NULL", IsPrimaryKey:=True)> _
        Public Property id() As Integer
            Get
                Return Me._id
            End Get
            Set(ByVal value As Integer)
                ' Once the seller is loaded or assigned, id must stay equal to Vendeur.idMag. A
                ' different value throws here, so that change has to go through the Vendeur
                ' property.
                If Me._id <> value AndAlso Me._Vendeur.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                SetValue(Me._id, value, "id")
            End Set
        End Property

        ''' <summary>
        ''' NOT NULL with CanBeNull False: the name must be set before the row is inserted, and the
        ''' column holds at most 50 characters.
        ''' </summary>
        <Column(Storage:="_raison_Sociale", DbType:="VarChar(50) NOT NULL", CanBeNull:=False)> _
        Public Property raison_Sociale() As String
            Get
                Return Me._raison_Sociale
            End Get
            Set(ByVal value As String)
                SetValue(Me._raison_Sociale, value, "raison_Sociale")
            End Set
        End Property

        ''' <summary>
        ''' Back reference of Vendeur.FournMags: the seller whose idMag is this store's id.
        ''' </summary>
        <Association(Name:="Vendeur_FournMag", Storage:="_Vendeur", ThisKey:="id", OtherKey:="idMag", IsForeignKey:=True)> _
        Public Property Vendeur() As Vendeur
            Get
                Return Me._Vendeur.Entity
            End Get
            Set(ByVal value As Vendeur)
                Dim previousValue As Vendeur = Me._Vendeur.Entity
                ' The body also runs for an equal value when the reference was never loaded or
                ' assigned, so a first assignment of Nothing still marks the association as set.
                If Object.Equals(previousValue, value) = False OrElse Me._Vendeur.HasLoadedOrAssignedValue = False Then
                    Me.SendPropertyChanging()
                    If previousValue IsNot Nothing Then
                        ' The reference is cleared before the old seller's collection is touched.
                        ' If that removal calls back into this setter, the call finds nothing left
                        ' to change.
                        Me._Vendeur.Entity = Nothing
                        previousValue.FournMags.Remove(Me)
                    End If
                    Me._Vendeur.Entity = value
                    If value IsNot Nothing Then
                        value.FournMags.Add(Me)
                        ' The key is written straight into the field, bypassing the id setter,
                        ' which would throw now that the reference is assigned. Example: a seller
                        ' with idMag 12 makes id 12.
                        Me._id = value.idMag
                    Else
                        ' With no seller, the key falls back to 0, the Integer default.
                        Me._id = CType(Nothing, Integer)
                    End If
                    Me.SendPropertyChanged("Vendeur")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Not a foreign key on this side: each FilterMag holds the key, matching its own id to
        ''' this store's id.
        ''' </summary>
        <Association(Name:="FournMag_FilterMag", Storage:="_FilterMags", ThisKey:="id", OtherKey:="id")> _
        Public Property FilterMags() As EntitySet(Of FilterMag)
            Get
                Return Me._FilterMags
            End Get
            Set(ByVal value As EntitySet(Of FilterMag))
                ' Assign replaces the set's contents, so detach runs for items that leave and
                ' attach for items that arrive.
                Me._FilterMags.Assign(value)
            End Set
        End Property

        Private Sub attach_FilterMags(ByVal entity As FilterMag)
            ' Only the set changes, not a column of this store. Raising PropertyChanging still
            ' tells the tracker that this store is involved, before the item's back reference is
            ' rewritten.
            Me.SendPropertyChanging()
            entity.FournMag = Me
        End Sub

        Private Sub detach_FilterMags(ByVal entity As FilterMag)
            Me.SendPropertyChanging()
            ' The removed item ends up with no store.
            entity.FournMag = Nothing
        End Sub
    End Class

    ''' <summary>
    ''' A sale or a cancelled sale; Vendeur is the seller of idVendeur (association Vendeur_Ticket).
    ''' </summary>
    <Table(Name:="dbo.Ticket")> _
    Public Class Ticket
        Inherits EntityBase

        Private _id As Integer

        Private _idVendeur As Integer

        Private _Vendeur As EntityRef(Of Vendeur)

        ''' <summary>
        ''' IDENTITY column: the database assigns the id on insert, and AutoSync OnInsert copies it
        ''' back after SubmitChanges. Until then a new Ticket has id 0.
        ''' </summary>
        <Column(Storage:="_id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
        Public Property id() As Integer
            Get
                Return Me._id
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._id, value, "id")
            End Set
        End Property

        <Column(Storage:="_idVendeur", DbType:="Int NOT NULL")> _
        Public Property idVendeur() As Integer
            Get
                Return Me._idVendeur
            End Get
            Set(ByVal value As Integer)
                ' Same rule as FournMag.id: once the seller reference is loaded or set, change the
                ' seller, not idVendeur.
                If Me._idVendeur <> value AndAlso Me._Vendeur.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                SetValue(Me._idVendeur, value, "idVendeur")
            End Set
        End Property

        <Association(Name:="Vendeur_Ticket", Storage:="_Vendeur", ThisKey:="idVendeur", OtherKey:="id", IsForeignKey:=True)> _
        Public Property Vendeur() As Vendeur
            Get
                Return Me._Vendeur.Entity
            End Get
            Set(ByVal value As Vendeur)
                Dim previousValue As Vendeur = Me._Vendeur.Entity
                ' Same order as FournMag.Vendeur: detach from the old seller's Tickets, attach to
                ' the new seller's, then copy the new seller's id into idVendeur.
                If Object.Equals(previousValue, value) = False OrElse Me._Vendeur.HasLoadedOrAssignedValue = False Then
                    Me.SendPropertyChanging()
                    If previousValue IsNot Nothing Then
                        Me._Vendeur.Entity = Nothing
                        previousValue.Tickets.Remove(Me)
                    End If
                    Me._Vendeur.Entity = value
                    If value IsNot Nothing Then
                        value.Tickets.Add(Me)
                        ' Example: assigning the seller with id 5 adds this ticket to its Tickets
                        ' and sets idVendeur to 5, without going through the checked setter.
                        Me._idVendeur = value.id
                    Else
                        ' With no seller, idVendeur becomes 0.
                        Me._idVendeur = CType(Nothing, Integer)
                    End If
                    Me.SendPropertyChanged("Vendeur")
                End If
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A time-clock entry of the seller idVendeur (association Vendeur_Pointeuse).
    ''' </summary>
    <Table(Name:="dbo.Pointeuse")> _
    Public Class Pointeuse
        Inherits EntityBase

        Private _id As Integer

        Private _idVendeur As Integer

        ''' <summary>
        ''' Loaded or assigned state of this seller decides whether idVendeur may still be set
        ''' directly.
        ''' </summary>
        Private _Vendeur As EntityRef(Of Vendeur)

        <Column(Storage:="_id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
        Public Property id() As Integer
            Get
                Return Me._id
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._id, value, "id")
            End Set
        End Property

        <Column(Storage:="_idVendeur", DbType:="Int NOT NULL")> _
        Public Property idVendeur() As Integer
            Get
                Return Me._idVendeur
            End Get
            Set(ByVal value As Integer)
                ' Throws when idVendeur would change after the seller was loaded or assigned,
                ' keeping idVendeur equal to Vendeur.id.
                If Me._idVendeur <> value AndAlso Me._Vendeur.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                SetValue(Me._idVendeur, value, "idVendeur")
            End Set
        End Property

        <Association(Name:="Vendeur_Pointeuse", Storage:="_Vendeur", ThisKey:="idVendeur", OtherKey:="id", IsForeignKey:=True)> _
        Public Property Vendeur() As Vendeur
            Get
                Return Me._Vendeur.Entity
            End Get
            Set(ByVal value As Vendeur)
                Dim previousValue As Vendeur = Me._Vendeur.Entity
                ' Moves this entry from the old seller's Pointeuses to the new seller's, and keeps
                ' idVendeur in step; it is 0 when the seller is Nothing.
                If Object.Equals(previousValue, value) = False OrElse Me._Vendeur.HasLoadedOrAssignedValue = False Then
                    Me.SendPropertyChanging()
                    If previousValue IsNot Nothing Then
                        Me._Vendeur.Entity = Nothing
                        previousValue.Pointeuses.Remove(Me)
                    End If
                    Me._Vendeur.Entity = value
                    If value IsNot Nothing Then
                        value.Pointeuses.Add(Me)
                        Me._idVendeur = value.id
                    Else
                        Me._idVendeur = CType(Nothing, Integer)
                    End If
                    Me.SendPropertyChanged("Vendeur")
                End If
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A till post: its store (0 for none), whether it is assigned, its PosteOptions bits.
    ''' </summary>
    <Table(Name:="dbo.Poste")> _
    Public Class Poste
        Inherits EntityBase

        Private _id As Integer

        ''' <summary>
        ''' Plain column with no association declared, so any store id is accepted here and only the
        ''' database can check it.
        ''' </summary>
        Private _idMag As Integer

        Private _assigned As Boolean

        ''' <summary>
        ''' Holds the PosteOptions bits as a plain Integer; combine them with Or. Example: 1 means
        ''' DeclarationAveugle alone.
        ''' </summary>
        Private _options As Integer

        ''' <summary>
        ''' Database-generated like Ticket.id; a new post reads 0 until it has been submitted.
        ''' </summary>
        <Column(Storage:="_id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
        Public Property id() As Integer
            Get
                Return Me._id
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._id, value, "id")
            End Set
        End Property

        <Column(Storage:="_idMag", DbType:="Int NOT NULL")> _
        Public Property idMag() As Integer
            Get
                Return Me._idMag
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._idMag, value, "idMag")
            End Set
        End Property

        <Column(Storage:="_assigned", DbType:="Bit NOT NULL")> _
        Public Property assigned() As Boolean
            Get
                Return Me._assigned
            End Get
            Set(ByVal value As Boolean)
                SetValue(Me._assigned, value, "assigned")
            End Set
        End Property

        <Column(Storage:="_options", DbType:="Int NOT NULL")> _
        Public Property options() As Integer
            Get
                Return Me._options
            End Get
            Set(ByVal value As Integer)
                ' SetValue compares the whole Integer, so changing any single bit raises the
                ' change events.
                SetValue(Me._options, value, "options")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The till of a store for one day.
    ''' </summary>
    <Table(Name:="dbo.Caisse")> _
    Public Class Caisse
        Inherits EntityBase

        Private _id As Integer

        ''' <summary>
        ''' Store id as a plain column with no association declared.
        ''' </summary>
        Private _idMag As Integer

        ''' <summary>
        ''' DateTime column: the value is stored with whatever time part it carries.
        ''' </summary>
        Private _dateCaisse As Date

        <Column(Storage:="_id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
        Public Property id() As Integer
            Get
                Return Me._id
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._id, value, "id")
            End Set
        End Property

        <Column(Storage:="_idMag", DbType:="Int NOT NULL")> _
        Public Property idMag() As Integer
            Get
                Return Me._idMag
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._idMag, value, "idMag")
            End Set
        End Property

        <Column(Storage:="_dateCaisse", DbType:="DateTime NOT NULL")> _
        Public Property dateCaisse() As Date
            Get
                Return Me._dateCaisse
            End Get
            Set(ByVal value As Date)
                SetValue(Me._dateCaisse, value, "dateCaisse")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A ticket line; idArt is Nothing on a "divers" line.
    ''' </summary>
    <Table(Name:="dbo.TicketLigne")> _
    Public Class TicketLigne
        Inherits EntityBase

        Private _id As Integer

        ''' <summary>
        ''' Ticket id as a plain column: no association is declared, so setting it neither loads nor
        ''' checks the Ticket.
        ''' </summary>
        Private _idTicket As Integer

        ''' <summary>
        ''' Nullable BigInt: Nothing is written as NULL, and replacing Nothing with Nothing raises
        ''' no event.
        ''' </summary>
        Private _idArt As System.Nullable(Of Long)

        <Column(Storage:="_id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
        Public Property id() As Integer
            Get
                Return Me._id
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._id, value, "id")
            End Set
        End Property

        <Column(Storage:="_idTicket", DbType:="Int NOT NULL")> _
        Public Property idTicket() As Integer
            Get
                Return Me._idTicket
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._idTicket, value, "idTicket")
            End Set
        End Property

        <Column(Storage:="_idArt", DbType:="BigInt")> _
        Public Property idArt() As System.Nullable(Of Long)
            Get
                Return Me._idArt
            End Get
            Set(ByVal value As System.Nullable(Of Long))
                SetValue(Me._idArt, value, "idArt")
            End Set
        End Property
    End Class

    <Table(Name:="dbo.TypeRemise")> _
    Public Class TypeRemise
        Inherits EntityBase

        Private _id As Integer

        Private _libelle As String

        <Column(Storage:="_id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
        Public Property id() As Integer
            Get
                Return Me._id
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._id, value, "id")
            End Set
        End Property

        ''' <summary>
        ''' Required, at most 50 characters.
        ''' </summary>
        <Column(Storage:="_libelle", DbType:="VarChar(50) NOT NULL", CanBeNull:=False)> _
        Public Property libelle() As String
            Get
                Return Me._libelle
            End Get
            Set(ByVal value As String)
                SetValue(Me._libelle, value, "libelle")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A payment of a ticket, by payment type.
    ''' </summary>
    <Table(Name:="dbo.TicketReglement")> _
    Public Class TicketReglement
        Inherits EntityBase

        Private _id As Integer

        ''' <summary>
        ''' Required text of at most 20 characters that names the payment type.
        ''' </summary>
        Private _typeRegl As String

        ''' <summary>
        ''' Decimal(19,2) column: the database keeps two decimal places.
        ''' </summary>
        Private _montant As Decimal

        <Column(Storage:="_id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
        Public Property id() As Integer
            Get
                Return Me._id
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._id, value, "id")
            End Set
        End Property

        <Column(Storage:="_typeRegl", DbType:="VarChar(20) NOT NULL", CanBeNull:=False)> _
        Public Property typeRegl() As String
            Get
                Return Me._typeRegl
            End Get
            Set(ByVal value As String)
                SetValue(Me._typeRegl, value, "typeRegl")
            End Set
        End Property

        <Column(Storage:="_montant", DbType:="Decimal(19,2) NOT NULL")> _
        Public Property montant() As Decimal
            Get
                Return Me._montant
            End Get
            Set(ByVal value As Decimal)
                SetValue(Me._montant, value, "montant")
            End Set
        End Property
    End Class

    <Table(Name:="dbo.Objectif")> _
    Public Class Objectif
        Inherits EntityBase

        Private _id As Integer

        ''' <summary>
        ''' Store id, with no association declared.
        ''' </summary>
        Private _idMag As Integer

        <Column(Storage:="_id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
        Public Property id() As Integer
            Get
                Return Me._id
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._id, value, "id")
            End Set
        End Property

        <Column(Storage:="_idMag", DbType:="Int NOT NULL")> _
        Public Property idMag() As Integer
            Get
                Return Me._idMag
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._idMag, value, "idMag")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Row of the view dbo.magView (the stores); a view has no key, so its rows are read only.
    ''' </summary>
    <Table(Name:="dbo.magView")> _
    Public Class magView

        Private _id As Integer

        Private _raison_Sociale As String

        <Column(Storage:="_id", DbType:="Int NOT NULL")> _
        Public Property id() As Integer
            Get
                Return Me._id
            End Get
            Set(ByVal value As Integer)
                ' Plain write with no notification. The reader fills the object through these
                ' setters, and a later change is not tracked by the DataContext.
                Me._id = value
            End Set
        End Property

        <Column(Storage:="_raison_Sociale", DbType:="VarChar(50) NOT NULL", CanBeNull:=False)> _
        Public Property raison_Sociale() As String
            Get
                Return Me._raison_Sociale
            End Get
            Set(ByVal value As String)
                ' Same as id: nothing is raised, and a change stays in memory only.
                Me._raison_Sociale = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' An amount declared at a till's closure, by payment type.
    ''' </summary>
    <Table(Name:="dbo.CaisseCloture")> _
    Public Class CaisseCloture
        Inherits EntityBase

        Private _id As Integer

        ''' <summary>
        ''' Id of the closed Caisse, as a plain column with no association declared.
        ''' </summary>
        Private _idCaisse As Integer

        Private _montant As Decimal

        <Column(Storage:="_id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
        Public Property id() As Integer
            Get
                Return Me._id
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._id, value, "id")
            End Set
        End Property

        <Column(Storage:="_idCaisse", DbType:="Int NOT NULL")> _
        Public Property idCaisse() As Integer
            Get
                Return Me._idCaisse
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._idCaisse, value, "idCaisse")
            End Set
        End Property

        ''' <summary>
        ''' Two decimal places in the database, one amount per payment type.
        ''' </summary>
        <Column(Storage:="_montant", DbType:="Decimal(19,2) NOT NULL")> _
        Public Property montant() As Decimal
            Get
                Return Me._montant
            End Get
            Set(ByVal value As Decimal)
                SetValue(Me._montant, value, "montant")
            End Set
        End Property
    End Class

    <Table(Name:="dbo.AvAc")> _
    Public Class AvAc
        Inherits EntityBase

        Private _id As Integer

        ''' <summary>
        ''' Decimal(19,2): two decimal places in the database.
        ''' </summary>
        Private _montant As Decimal

        <Column(Storage:="_id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
        Public Property id() As Integer
            Get
                Return Me._id
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._id, value, "id")
            End Set
        End Property

        <Column(Storage:="_montant", DbType:="Decimal(19,2) NOT NULL")> _
        Public Property montant() As Decimal
            Get
                Return Me._montant
            End Get
            Set(ByVal value As Decimal)
                SetValue(Me._montant, value, "montant")
            End Set
        End Property
    End Class

    <Table(Name:="dbo.BonMairie")> _
    Public Class BonMairie
        Inherits EntityBase

        Private _id As Integer

        ''' <summary>
        ''' Amount with two decimal places, set through SetValue like every tracked column here.
        ''' </summary>
        Private _montant As Decimal

        <Column(Storage:="_id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
        Public Property id() As Integer
            Get
                Return Me._id
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._id, value, "id")
            End Set
        End Property

        <Column(Storage:="_montant", DbType:="Decimal(19,2) NOT NULL")> _
        Public Property montant() As Decimal
            Get
                Return Me._montant
            End Get
            Set(ByVal value As Decimal)
                SetValue(Me._montant, value, "montant")
            End Set
        End Property
    End Class

    <Table(Name:="dbo.FactureAvoir")> _
    Public Class FactureAvoir
        Inherits EntityBase

        Private _id As Integer

        ''' <summary>
        ''' Amount with two decimal places in the database.
        ''' </summary>
        Private _montant As Decimal

        <Column(Storage:="_id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
        Public Property id() As Integer
            Get
                Return Me._id
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._id, value, "id")
            End Set
        End Property

        <Column(Storage:="_montant", DbType:="Decimal(19,2) NOT NULL")> _
        Public Property montant() As Decimal
            Get
                Return Me._montant
            End Get
            Set(ByVal value As Decimal)
                SetValue(Me._montant, value, "montant")
            End Set
        End Property
    End Class

    <Table(Name:="dbo.LigneLivrLibre")> _
    Public Class LigneLivrLibre
        Inherits EntityBase

        Private _id As Integer

        Private _description As String

        <Column(Storage:="_id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
        Public Property id() As Integer
            Get
                Return Me._id
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._id, value, "id")
            End Set
        End Property

        ''' <summary>
        ''' Required, at most 100 characters.
        ''' </summary>
        <Column(Storage:="_description", DbType:="VarChar(100) NOT NULL", CanBeNull:=False)> _
        Public Property description() As String
            Get
                Return Me._description
            End Get
            Set(ByVal value As String)
                SetValue(Me._description, value, "description")
            End Set
        End Property
    End Class

    <Table(Name:="dbo.LivraisonRetour")> _
    Public Class LivraisonRetour
        Inherits EntityBase

        Private _id As Integer

        ''' <summary>
        ''' Store id, with no association declared.
        ''' </summary>
        Private _idMag As Integer

        <Column(Storage:="_id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
        Public Property id() As Integer
            Get
                Return Me._id
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._id, value, "id")
            End Set
        End Property

        <Column(Storage:="_idMag", DbType:="Int NOT NULL")> _
        Public Property idMag() As Integer
            Get
                Return Me._idMag
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._idMag, value, "idMag")
            End Set
        End Property
    End Class

End Namespace
