Imports System.Reflection
Imports Syvoza.Detail

''' <summary>
''' frmVentesAnnulees over the demo data: cancelled tickets 7 (store 1, 2026-11-03 17:45), 14 and 16.
''' </summary>
Public Class VentesAnnuleesTests
    ''' <summary>
    ''' A_REFERENT is used because a lower access is refused on opening, as the last test shows.
    ''' </summary>
    Private Shared Function OpenAndSearch(ByVal first As Date, ByVal last As Date) As frmVentesAnnulees
        Login(Syvoza.slBase.UserAccess.A_REFERENT)
        Dim f As New frmVentesAnnulees
        f.Show()
        f.ucDateSel.StartDate = first
        f.ucDateSel.EndDate = last
        f.btSearch.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub SearchListsTheCancelledSalesOrSaysThereAreNone()
        Using f As frmVentesAnnulees = OpenAndSearch(#11/2/2026#, #11/6/2026#)
            Check.AreEqual(4, f.fgResult.Rows.Count, "header and 3 sales")
            ' The first 8 cells of data row 1 are read and then formatted with the invariant
            ' culture, so the date and amount text do not depend on the machine.
            Dim values As Object() = Enumerable.Range(0, 8).Select(Function(c) f.fgResult(1, c)).ToArray()
            Check.AreEqual("Magasin Centre|03/11/2026 17:45|69.00|Julie Martin|Jean droit|True|1|3",
                           String.Format(Globalization.CultureInfo.InvariantCulture, "{0}|{1:dd/MM/yyyy HH:mm}|{2}|{3}|{4}|{5}|{6}|{7}", values), "first sale")
            ' Column 5 holds False for the sale made on a till that is still open.
            Check.AreEqual(False, f.fgResult(3, 5), "the sale of an open till")
            Check.IsTrue(Not f.lblNoResult.Visible, "results")
            ' Unchecking item 1 of the store list drops one store's sale, so the rows go from 4 to
            ' 3.
            f.elemSel.SetItemChecked(1, False)
            f.btSearch.PerformClick()
            Check.AreEqual(3, f.fgResult.Rows.Count, "Magasin Gare left out")
            f.ucDateSel.StartDate = #10/1/2026#
            f.ucDateSel.EndDate = #10/31/2026#
            f.btSearch.PerformClick()
            ' An empty period leaves only the header row and shows the no-result label.
            Check.AreEqual(1, f.fgResult.Rows.Count, "no rows")
            Check.IsTrue(f.lblNoResult.Visible, "no-result label")
        End Using
    End Sub

    <Fact>
    Public Sub ZoomOpensTheTillAtTheSaleTime()
        Using f As frmVentesAnnulees = OpenAndSearch(#11/2/2026#, #11/6/2026#)
            Dim selected As String = Nothing
            [Step](Function() Find(Of Syvoza.slCaisse.frmCaisseEdit)() IsNot Nothing,
                   Sub()
                       selected = FindControl(Of ListView)(Find(Of Syvoza.slCaisse.frmCaisseEdit)()).SelectedItems(0).Text
                       Find(Of Syvoza.slCaisse.frmCaisseEdit)().Close()
                   End Sub)
            ' The private ZoomGrid is called by reflection with data row 1. The queued step then
            ' reads the ticket selected in the till window.
            GetType(frmVentesAnnulees).GetMethod("ZoomGrid", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.fgResult.Rows(1)})
            WaitSteps()
            Check.AreEqual("17:45", selected, "the sale's ticket")
        End Using
    End Sub

    <Fact>
    Public Sub AUserBelowReferentCannotOpenIt()
        ' wr is below A_REFERENT. Showing the form is expected to raise an access error box and
        ' leave the form hidden, and WaitSteps pumps messages until that box is closed.
        Login(Syvoza.slBase.UserAccess.wr)
        Messages.Clear()
        CloseMessageBox()
        Using f As New frmVentesAnnulees
            f.Show()
            WaitSteps()
            Check.IsTrue(Not f.Visible, "not opened")
        End Using
        Check.IsTrue(Messages.Single().StartsWith("Erreur d'accès|"), "told why")
    End Sub
End Class
