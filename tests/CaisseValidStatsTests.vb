Imports System.Reflection
Imports C1.Win.C1FlexGrid
Imports Syvoza.Detail

''' <summary>
''' frmCaisseValidStats over the demo period 2026-11-02..06 (db/02_demo.sql): grid columns date 0, store 1,
''' not closed 2, validated 3, divers 4, closure anomaly 5, idCaisse 6, idMag 7.
''' </summary>
Public Class CaisseValidStatsTests
    ''' <summary>
    ''' Controls.Find searches the whole control tree for the date-range control by name. Only the
    ''' first match is used, and index 0 throws if the control is missing.
    ''' </summary>
    Private Shared Function Period(ByVal f As Form) As Syvoza.slCommun.ucDateRange
        Return CType(f.Controls.Find("ucDateSel", True)(0), Syvoza.slCommun.ucDateRange)
    End Function

    ''' <summary>
    ''' Login must come first, because the form relies on the connection, the user access and the
    ''' store selector that Login sets up. The form is shown before its period is set and the search
    ''' is clicked, so every test here starts from the same five-day grid.
    ''' </summary>
    Private Shared Function OpenAndSearch() As frmCaisseValidStats
        Login(Syvoza.slBase.UserAccess.wr)
        Dim f As New frmCaisseValidStats
        f.Show()
        Period(f).StartDate = #11/2/2026#
        Period(f).EndDate = #11/6/2026#
        f.btSearch.PerformClick()
        Return f
    End Function

    ''' <summary>
    ''' Rows skips index 0, the grid's fixed header row. For 18 grid rows it yields rows 1 to 17,
    ''' and with only the header it yields nothing.
    ''' </summary>
    Private Shared Function Rows(ByVal f As frmCaisseValidStats) As IEnumerable(Of Row)
        Return Enumerable.Range(1, f.fgResult.Rows.Count - 1).Select(Function(i) f.fgResult.Rows(i))
    End Function

    ''' <summary>
    ''' Day rows are the tree nodes that have children, and they are kept in grid order, so index 0
    ''' is the first day of the period.
    ''' </summary>
    Private Shared Function Days(ByVal f As frmCaisseValidStats) As List(Of Row)
        Return Rows(f).Where(Function(r) r.Node.Children > 0).ToList()
    End Function

    ''' <summary>
    ''' Single throws if no leaf row carries that idCaisse in column 6, or if more than one does. So
    ''' each lookup also checks that the till appears exactly once.
    ''' </summary>
    Private Shared Function Till(ByVal f As frmCaisseValidStats, ByVal idCaisse As Integer) As Row
        Return Rows(f).Single(Function(r) r.Node.Children = 0 AndAlso CInt(r(6)) = idCaisse)
    End Function

    <Fact>
    Public Sub SearchShowsTheDaysWithTheirTillsAndFlags()
        Using f As frmCaisseValidStats = OpenAndSearch()
            ' 18 rows = 1 header + 5 day rows + 12 till rows.
            Check.AreEqual(18, f.fgResult.Rows.Count, "header, 5 days and 12 tills")
            Dim d As List(Of Row) = Days(f)
            Check.AreEqual(#11/2/2026#.ToShortDateString(), d(0)(0), "first day")
            Check.AreEqual(2, d(0).Node.Children, "tills of the first day")
            Check.AreEqual(True, d(0)(3), "a day whose tills are all validated")
            Check.AreEqual(False, d(2)(3), "a day with a till not validated")
            Check.AreEqual(True, d(4)(2), "a day with an open till is not closed")
            ' The day's divers column stays False even though one of its two tills has divers, as
            ' the check on till 3 shows next.
            Check.AreEqual(False, d(1)(4), "divers on one till of two")
            Check.AreEqual(True, Till(f, 3)(4), "the till with divers")
            Check.AreEqual("Magasin Gare", Till(f, 6)(1), "store")
            Check.IsTrue(Not d(0).Node.Expanded, "days are collapsed")
            Check.IsTrue(f.btCheckInfoCloture.Visible AndAlso f.btValidStats.Enabled, "actions after the search")
            ' The end date changes without a new search, so the validate and export buttons are
            ' expected to turn off while the grid no longer matches the period.
            Period(f).EndDate = #11/5/2026#
            Check.IsTrue(Not f.btValidStats.Enabled AndAlso Not f.btExportComptable.Enabled, "actions off after the period changed")
        End Using
    End Sub

    <Fact>
    Public Sub ValidationValidatesTheClosedTillsAndListsThoseThatFailed()
        Using f As frmCaisseValidStats = OpenAndSearch()
            ' Till 9 is open in the database: shown as closed, its validation fails.
            Till(f, 9)(2) = False
            ' Messages is shared by every test, so it is emptied before the report is read at
            ' index 0. The close step is queued before the click because the report is modal and
            ' only the timer step can close it.
            Messages.Clear()
            CloseMessageBox()
            f.btValidStats.PerformClick()
            WaitSteps()
            ' The report counts 5 validated tills and 1 failure. The failure is listed by store
            ' and day and comes from till 9, whose closed flag was forced above.
            Check.AreEqual("Validation des statistiques|5 caisses ont été validées" & vbNewLine & "1 caisses n'ont pas été validées" & vbNewLine &
                           "Magasin Centre, " & #11/6/2026#.ToShortDateString(), Messages(0), "report")
            ' Till is looked up again rather than kept, since these checks expect the values of
            ' the grid after the search that follows the validation.
            Check.AreEqual(True, Till(f, 6)(3), "till 6 validated after the new search")
            Check.AreEqual(True, Days(f)(2)(3), "its day too")
            Check.AreEqual(False, Till(f, 9)(3), "the open till")
            CloseMessageBox()
            ' The same period is validated a second time. With nothing left, the count is 0 and no
            ' failure list follows. This report lands at index 1 because the first one is still
            ' recorded.
            f.btValidStats.PerformClick()
            WaitSteps()
            Check.AreEqual("Validation des statistiques|0 caisses ont été validées.", Messages(1), "nothing left to validate")
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesTheEntriesOfTheClosedTills()
        Using f As frmCaisseValidStats = OpenAndSearch()
            ' The file name is built from the period bounds in the My Documents folder. It is
            ' deleted first so that ReadAllLines proves this export wrote it.
            Dim file As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "ExportCompta_261102_261106.csv")
            IO.File.Delete(file)
            f.btExportComptable.PerformClick()
            Dim lines As String() = IO.File.ReadAllLines(file)
            Check.IsTrue(lines.Any(Function(l) l.StartsWith("2026-11-06;Magasin Gare;")), "closed till 10")
            Check.IsTrue(Not lines.Any(Function(l) l.StartsWith("2026-11-06;Magasin Centre;")), "open till 9 left out")
            ' The count of lines containing this field must equal the number of closed tills, so
            ' an open till adds no line.
            Check.AreEqual(10, lines.Where(Function(l) l.Contains(";707000;")).Count(), "one sales entry a closed till")
        End Using
    End Sub

    <Fact>
    Public Sub ClosureCheckFlagsTheTillWhoseDeclarationDiffers()
        Using f As frmCaisseValidStats = OpenAndSearch()
            f.btCheckInfoCloture.PerformClick()
            ' Column 5 stays hidden until the closure check runs.
            Check.IsTrue(f.fgResult.Cols(5).Visible, "anomaly column shown")
            Check.AreEqual(True, Till(f, 5)(5), "matching till")
            Check.AreEqual(False, Till(f, 6)(5), "differing till")
            ' Open till 9 is not checked, so its cell stays Nothing. Day index 2 takes False from
            ' its differing till, while day index 0 stays True.
            Check.AreEqual(Nothing, Till(f, 9)(5), "open till untouched")
            Check.AreEqual(False, Days(f)(2)(5), "its day")
            Check.AreEqual(True, Days(f)(0)(5), "a day without anomaly")
            ' IndexOf is zero-based over rows that start at grid row 1, so adding 1 gives the grid
            ' row. The private MouseEnterCell is called by reflection with that row and column 5.
            Dim row As Integer = Rows(f).ToList().IndexOf(Till(f, 6)) + 1
            GetType(frmCaisseValidStats).GetMethod("MouseEnterCell", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {row, 5})
            Check.IsTrue(f.tTip.GetToolTip(f.fgResult).Contains("Espèces"), "the errors as tooltip")
        End Using
    End Sub

    <Fact>
    Public Sub ZoomOpensTheTillThenRereadsItsFlagsAndItsDay()
        Using f As frmCaisseValidStats = OpenAndSearch()
            ' Till 7's closed and divers flags and its day's divers flag are overwritten in the
            ' grid. The checks after the zoom then prove these values are read back rather than
            ' left as set.
            Dim t As Row = Till(f, 7)
            t(2) = True
            t(4) = False
            Days(f)(3)(4) = True
            Dim tickets As Integer = -1
            ' frmCaisseEdit opens modally, so its step is queued before the zoom. The step counts
            ' the tickets in the first ListView and closes the window so that ZoomGrid can return.
            [Step](Function() Find(Of Syvoza.slCaisse.frmCaisseEdit)() IsNot Nothing,
                   Sub()
                       tickets = FindControl(Of ListView)(Find(Of Syvoza.slCaisse.frmCaisseEdit)()).Items.Count
                       Find(Of Syvoza.slCaisse.frmCaisseEdit)().Close()
                   End Sub)
            GetType(frmCaisseValidStats).GetMethod("ZoomGrid", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {t})
            WaitSteps()
            Check.IsTrue(tickets > 0, "the till's tickets listed")
            Check.AreEqual(False, t(2), "closed, read again")
            Check.AreEqual(True, t(4), "divers, read again")
            Check.AreEqual(False, Days(f)(3)(4), "its day computed again")
            ' The zoom changes the shared store selection, and the test expects the 3 stores to be
            ' selected again afterwards.
            Check.AreEqual(3, Syvoza.slCommun.defs.gMagSelector.Selected.Count, "store selection restored")
        End Using
    End Sub
End Class
