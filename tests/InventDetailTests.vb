Imports Syvoza.Detail

''' <summary>
''' frmInventDetail on the demo inventory log 1 (Magasin Centre, 4 rows, gaps -2, +1, -1, +3).
''' </summary>
Public Class InventDetailTests
    <Fact>
    Public Sub ShowsTheLogWithItsTotalPrintsAndExportsItToPHL()
        Login(Syvoza.slBase.UserAccess.wr)
        ' The export file and the page image are deleted first, so the existence checks reflect
        ' this run only.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "invent1.phl")
        IO.File.Delete(file)
        Dim shown As String = Nothing, total As Object = Nothing
        Dim page As String = IO.Path.Combine(IO.Path.GetTempPath(), "impression_frmInventDetail_1.png")
        IO.File.Delete(page)
        Messages.Clear()
        ' ShowDialog blocks the test, so every step is queued beforehand. This first step reads
        ' labels and cells, prints, then clicks the export button found by its text beside
        ' btPrint.
        [Step](Function() Find(Of frmInventDetail)() IsNot Nothing,
               Sub()
                   Dim f As frmInventDetail = Find(Of frmInventDetail)()
                   shown = String.Join("|", f.lblMag.Text, f.lblDesc.Text, f.fgResult.Rows.Count, f.fgResult(1, 0), f.fgResult(1, 1))
                   total = f.fgResult(5, 2)
                   f.btPrint.PerformClick()
                   f.btPrint.Parent.Controls.OfType(Of Button)().First(Function(b) b.Text = "Exporter en PHL").PerformClick()
               End Sub)
        ' Printing reports that no printer is available in a message box, which this step records
        ' and closes.
        CloseMessageBox()
        ' The save dialog is found by its class name. The path is typed into its editable combo
        ' box, then Save is clicked.
        [Step](Function() OpenForm("DialogForm") IsNot Nothing,
               Sub()
                   Dim d As Form = OpenForm("DialogForm")
                   d.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                   d.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
               End Sub)
        ' The form is closed only once the file exists, so ShowDialog returns after the export is
        ' written.
        [Step](Function() IO.File.Exists(file), Sub() Find(Of frmInventDetail)().Close())
        Using f As New frmInventDetail
            f.ShowDialog(1)
        End Using
        WaitSteps()
        Check.AreEqual("Magasin Centre|Inventaire tournant pulls et jeans|6|100001|Pull col V", shown, "labels and rows")
        ' Cell (5, 2) holds the sum of the gaps: -2 + 1 - 1 + 3 = 1.
        Check.AreEqual(1D, total, "total of the gaps")
        Check.IsTrue(IO.File.Exists(page) AndAlso Messages.Single().Contains("Aucune imprimante"), "printed to an image, no printer here")
        Check.AreEqual("100001;-2|100002;1|100003;-1|100005;3", String.Join("|", IO.File.ReadAllLines(file)), "PHL file")
    End Sub

    <Fact>
    Public Sub AnUnknownLogShowsNothing()
        Login(Syvoza.slBase.UserAccess.wr)
        Dim shown As String = Nothing
        [Step](Function() Find(Of frmInventDetail)() IsNot Nothing,
               Sub()
                   Dim f As frmInventDetail = Find(Of frmInventDetail)()
                   shown = f.lblMag.Text & "|" & f.lblDate.Text & "|" & f.fgResult.Rows.Count
                   f.Close()
               End Sub)
        Using f As New frmInventDetail
            ' Log 99 does not exist, so the labels stay empty and the grid keeps only its header
            ' row.
            f.ShowDialog(99)
        End Using
        WaitSteps()
        Check.AreEqual("||1", shown, "empty labels, no rows")
    End Sub
End Class
