Imports System.Data.Linq
Imports Syvoza.Detail

''' <summary>
''' The program's LINQ to SQL contexts through the SQL Server stand-in, on the demo data, and the
''' procedures run by slConnect.cProcExec.
''' </summary>
Public Class DataContextTests
    ''' <summary>
    ''' This is the same settings connection string that Login gives to the connection manager.
    ''' </summary>
    Private Shared ReadOnly cx As String = Global.Syvoza.Detail.My.MySettings.Default.DetailConnectionString

    ''' <summary>Reads every row of each table property of the context.</summary>
    Private Shared Sub QueryEveryTable(ByVal dc As DataContext)
        ' Only the properties whose generic definition is Table(Of ) are taken. The empty inner
        ' loop enumerates each table, which runs its query and builds every row, so a mapping that
        ' disagrees with the schema fails here.
        For Each p As Reflection.PropertyInfo In dc.GetType().GetProperties().Where(Function(x) x.PropertyType.IsGenericType AndAlso x.PropertyType.GetGenericTypeDefinition() Is GetType(Table(Of )))
            For Each row As Object In CType(p.GetValue(dc), IEnumerable)
            Next
        Next
    End Sub

    <Fact>
    Public Sub CaisseContextQueriesEveryTableAndLoadsTheSellersRelations()
        Using dc As New dcCaisseDataContext(cx)
            QueryEveryTable(dc)
            Dim v As ECaisse.Vendeur = dc.Vendeurs.Single(Function(x) x.id = 1)
            Check.AreEqual("Magasin Centre", v.FournMags.Single().raison_Sociale, "store")
            Check.AreEqual(5, v.Tickets.Count, "tickets")
            Check.AreEqual(2, v.Pointeuses.Count, "time clock")
            ' Every ticket must point to the very same Vendeur instance, which relies on the
            ' identity tracking of the DataContext.
            Check.IsTrue(v.Tickets.All(Function(t) t.Vendeur Is v), "back references")
        End Using
    End Sub

    <Fact>
    Public Sub FilterMagAndItsStoreStayInStep()
        Using dc As New dcCaisseDataContext(cx)
            Dim store As ECaisse.FournMag = dc.FournMags.Single(Function(x) x.id = 2)
            ' Setting FournMag copies the store's key into id and adds the filter to the store's
            ' FilterMags set.
            Dim filter As New ECaisse.FilterMag With {.FournMag = store}
            Check.IsTrue(filter.id = 2 AndAlso store.FilterMags.Contains(filter), "key and set follow the store")
            ' Once the association holds an entity, LINQ to SQL refuses a direct change of the
            ' foreign key with ForeignKeyReferenceAlreadyHasValueException.
            Check.Throws(Of ForeignKeyReferenceAlreadyHasValueException)(Sub() filter.id = 3, "key locked once the store is set")
            ' Clearing the association resets id to 0 and takes the filter out of the store's set.
            filter.FournMag = Nothing
            Check.IsTrue(filter.id = 0 AndAlso Not store.FilterMags.Contains(filter), "cleared")
        End Using
    End Sub

    <Fact>
    Public Sub GetStockArtGivesQuantityAndPricesOfAnArticleInAStore()
        Using dc As New dcCaisseDataContext(cx)
            Dim qtt, pa, pv As Decimal?
            ' Status 0 means a known article. The three ByRef nullables are then formatted with
            ' the invariant culture, so decimals print with a point whatever the current culture.
            Check.AreEqual(0, dc.GetStockArt(100003, 2, qtt, pa, pv), "status")
            Check.AreEqual("3.00|25.00|69.00", String.Format(Globalization.CultureInfo.InvariantCulture, "{0}|{1}|{2}", qtt, pa, pv), "stock")
            ' Unknown article 999 returns status 1 and leaves the quantity without a value.
            Check.AreEqual(1, dc.GetStockArt(999, 2, qtt, pa, pv), "unknown article")
            Check.IsTrue(Not qtt.HasValue, "no quantity")
        End Using
    End Sub

    <Fact>
    Public Sub FidelContextQueriesEveryTableAndArticleFollowsItsModel()
        Using dc As New dcRechFidelDataContext(cx)
            QueryEveryTable(dc)
            Dim a As EFidel.Article = dc.Article.Single(Function(x) x.id = 100001)
            Dim before As EFidel.Model = a.Model
            Check.AreEqual("Pull col V", before.description, "loaded model")
            Dim other As EFidel.Model = dc.Model.Single(Function(x) x.id = 2)
            ' Assigning Model moves the article from the old model's set to the new one and
            ' updates idMod.
            a.Model = other
            Check.IsTrue(a.idMod = 2 AndAlso other.Article.Contains(a) AndAlso Not before.Article.Contains(a), "both sides and the key")
        End Using
    End Sub

    <Fact>
    Public Sub AddFidelDetailAddsALineToAKnownCard()
        Using dc As New dcRechFidelDataContext(cx)
            ' The lines are counted before the call, so the +1 check holds whatever earlier tests
            ' added to card 1.
            Dim lines As Integer = dc.CarteFidelDetails.Count(Function(d) d.idCarteFid = 1)
            Check.AreEqual(0, dc.AddFidelDetail(1, "05/11/2026", 100001, "Pull col V", 1, 1, 49.9D, 49.9D, False, 1, False), "status")
            Check.AreEqual(lines + 1, dc.CarteFidelDetails.Count(Function(d) d.idCarteFid = 1), "lines")
            Check.AreEqual(1, dc.AddFidelDetail(99, "05/11/2026", 100001, "Pull col V", 1, 1, 49.9D, 49.9D, False, 1, False), "unknown card")
        End Using
    End Sub

    <Fact>
    Public Sub AFailingProcedureRaisesTheDatabaseError()
        ' cProcExec runs on the shared connection that Login opens.
        Login(Syvoza.slBase.UserAccess.wr)
        Using cmd As New Syvoza.slConnect.cProcExec("NoSuchProcedure")
            Dim err As Exception = Nothing
            Try
                cmd.Exec()
            Catch ex As Data.SqlClient.SqlException
                err = ex
            End Try
            Check.IsTrue(err IsNot Nothing AndAlso err.Message.Contains("NoSuchProcedure"), "SqlException with the database's message")
        End Using
    End Sub
End Class
