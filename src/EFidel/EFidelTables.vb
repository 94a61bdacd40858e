Imports System.Data.Linq
Imports System.Data.Linq.Mapping

Namespace EFidel

    ''' <summary>
    ''' A model; its articles (colours, sizes) are the set Article of the association Model_Article.
    ''' </summary>
    <Table(Name:="dbo.Model")> _
    Public Class Model
        Inherits ECaisse.EntityBase

        Private _id As Integer

        Private _description As String

        ''' <summary>
        ''' Starts empty. For a model read through a DataContext, the set is filled on first use.
        ''' </summary>
        Private _Article As New EntitySet(Of Article)(AddressOf attach_Article, AddressOf detach_Article)

        ''' <summary>
        ''' IDENTITY column: the id is 0 until SubmitChanges inserts the row and AutoSync copies the
        ''' generated value back.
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

        <Column(Storage:="_description", DbType:="VarChar(100) NOT NULL", CanBeNull:=False)> _
        Public Property description() As String
            Get
                Return Me._description
            End Get
            Set(ByVal value As String)
                SetValue(Me._description, value, "description")
            End Set
        End Property

        ''' <summary>
        ''' Articles whose idMod equals this model's id. Article carries the foreign key, so this
        ''' side is not marked IsForeignKey.
        ''' </summary>
        <Association(Name:="Model_Article", Storage:="_Article", ThisKey:="id", OtherKey:="idMod")> _
        Public Property Article() As EntitySet(Of Article)
            Get
                Return Me._Article
            End Get
            Set(ByVal value As EntitySet(Of Article))
                ' Assign swaps the whole contents: each article that leaves goes through
                ' detach_Article, and each one that arrives goes through attach_Article.
                Me._Article.Assign(value)
            End Set
        End Property

        ''' <summary>
        ''' Adding an article to the set points it at this model (and sets its idMod); removing it clears that.
        ''' </summary>
        Private Sub attach_Article(ByVal entity As Article)
            ' Raised on the model itself before the article is rewritten, so a tracker also
            ' records the model as changing.
            Me.SendPropertyChanging()
            entity.Model = Me
        End Sub

        Private Sub detach_Article(ByVal entity As Article)
            ' An article removed from the set is left with no model.
            Me.SendPropertyChanging()
            entity.Model = Nothing
        End Sub
    End Class

    <Table(Name:="dbo.SousCategorie")> _
    Public Class SousCategorie
        Inherits ECaisse.EntityBase

        Private _id As Integer

        Private _libelle As String

        ''' <summary>
        ''' Database-generated; 0 until the row is inserted.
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
    ''' Criterion idCrit of the model idMod.
    ''' </summary>
    <Table(Name:="dbo.Mod_Crit")> _
    Public Class Mod_Crit
        Inherits ECaisse.EntityBase

        Private _idMod As Integer

        Private _idCrit As Integer

        ''' <summary>
        ''' idMod and idCrit together form the key, so a model carries each criterion at most once.
        ''' LINQ to SQL does not allow a key member of an attached row to change, so moving a
        ''' criterion means deleting the row and inserting a new one.
        ''' </summary>
        <Column(Storage:="_idMod", DbType:="Int NOT NULL", IsPrimaryKey:=True)> _
        Public Property idMod() As Integer
            Get
                Return Me._idMod
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._idMod, value, "idMod")
            End Set
        End Property

        ''' <summary>
        ''' Second half of the composite key; neither half is database-generated, so both are set
        ''' before insert.
        ''' </summary>
        <Column(Storage:="_idCrit", DbType:="Int NOT NULL", IsPrimaryKey:=True)> _
        Public Property idCrit() As Integer
            Get
                Return Me._idCrit
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._idCrit, value, "idCrit")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A store.
    ''' </summary>
    <Table(Name:="dbo.FournMag")> _
    Public Class FournMag
        Inherits ECaisse.EntityBase

        Private _id As Integer

        Private _raison_Sociale As String

        ''' <summary>
        ''' Not database-generated: the caller sets id before inserting. This class maps the same
        ''' dbo.FournMag table as ECaisse.FournMag, but declares neither the seller nor the
        ''' FilterMag association.
        ''' </summary>
        <Column(Storage:="_id", DbType:="Int NOT NULL", IsPrimaryKey:=True)> _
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
        <Column(Storage:="_raison_Sociale", DbType:="VarChar(50) NOT NULL", CanBeNull:=False)> _
        Public Property raison_Sociale() As String
            Get
                Return Me._raison_Sociale
            End Get
            Set(ByVal value As String)
                SetValue(Me._raison_Sociale, value, "raison_Sociale")
            End Set
        End Property
    End Class

    <Table(Name:="dbo.SMSModele")> _
    Public Class SMSModele
        Inherits ECaisse.EntityBase

        Private _id As Integer

        Private _texte As String

        ''' <summary>
        ''' IDENTITY column, copied back after insert.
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

        ''' <summary>
        ''' Required, at most 160 characters.
        ''' </summary>
        <Column(Storage:="_texte", DbType:="VarChar(160) NOT NULL", CanBeNull:=False)> _
        Public Property texte() As String
            Get
                Return Me._texte
            End Get
            Set(ByVal value As String)
                SetValue(Me._texte, value, "texte")
            End Set
        End Property
    End Class

    <Table(Name:="dbo.SMSBatch")> _
    Public Class SMSBatch
        Inherits ECaisse.EntityBase

        Private _id As Integer

        Private _dateEnvoi As Date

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
        ''' DateTime column, with the time part kept as given.
        ''' </summary>
        <Column(Storage:="_dateEnvoi", DbType:="DateTime NOT NULL")> _
        Public Property dateEnvoi() As Date
            Get
                Return Me._dateEnvoi
            End Get
            Set(ByVal value As Date)
                SetValue(Me._dateEnvoi, value, "dateEnvoi")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Loyalty card idCarteFid among the recipients of the SMS batch idBatch.
    ''' </summary>
    <Table(Name:="dbo.SMSBatchFidel")> _
    Public Class SMSBatchFidel
        Inherits ECaisse.EntityBase

        Private _idBatch As Integer

        Private _idCarteFid As Integer

        ''' <summary>
        ''' Together with idCarteFid it forms the key, so a card appears at most once in a batch.
        ''' </summary>
        <Column(Storage:="_idBatch", DbType:="Int NOT NULL", IsPrimaryKey:=True)> _
        Public Property idBatch() As Integer
            Get
                Return Me._idBatch
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._idBatch, value, "idBatch")
            End Set
        End Property

        ''' <summary>
        ''' Second half of the composite key; the caller sets both halves before insert.
        ''' </summary>
        <Column(Storage:="_idCarteFid", DbType:="Int NOT NULL", IsPrimaryKey:=True)> _
        Public Property idCarteFid() As Integer
            Get
                Return Me._idCarteFid
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._idCarteFid, value, "idCarteFid")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A loyalty card.
    ''' </summary>
    <Table(Name:="dbo.CarteFidel")> _
    Public Class CarteFidel
        Inherits ECaisse.EntityBase

        Private _id As Integer

        Private _nom As String

        ''' <summary>
        ''' Database-generated; a new card reads 0 until submitted.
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

        ''' <summary>
        ''' Required, at most 50 characters.
        ''' </summary>
        <Column(Storage:="_nom", DbType:="VarChar(50) NOT NULL", CanBeNull:=False)> _
        Public Property nom() As String
            Get
                Return Me._nom
            End Get
            Set(ByVal value As String)
                SetValue(Me._nom, value, "nom")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A line bought with the loyalty card idCarteFid (added by AddFidelDetail).
    ''' </summary>
    <Table(Name:="dbo.CarteFidelDetail")> _
    Public Class CarteFidelDetail
        Inherits ECaisse.EntityBase

        Private _id As Integer

        Private _idCarteFid As Integer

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

        ''' <summary>
        ''' Card id as a plain column: no association is declared, so the card is neither loaded nor
        ''' checked when this is set.
        ''' </summary>
        <Column(Storage:="_idCarteFid", DbType:="Int NOT NULL")> _
        Public Property idCarteFid() As Integer
            Get
                Return Me._idCarteFid
            End Get
            Set(ByVal value As Integer)
                SetValue(Me._idCarteFid, value, "idCarteFid")
            End Set
        End Property

        ''' <summary>
        ''' Nullable BigInt: Nothing is stored as NULL, and writing Nothing over Nothing raises no
        ''' event.
        ''' </summary>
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

End Namespace
