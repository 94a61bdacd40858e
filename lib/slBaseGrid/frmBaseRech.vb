''' <summary>
''' Base of the search forms: frmBaseGrid with a search part above the grid: elemSel, the stores of
''' slCommun.defs.gMagSelector with check boxes (8, 8, 200, 72), btSearch (552, 8, 80, 26) anchored top right,
''' lblNoResult (216, 64) shown when a search gave nothing; gbResult moves to (8, 88, 624, 288).
''' The search records the selected stores for the session first.
''' </summary>
Public Class frmBaseRech
    Inherits frmBaseGrid

    Public WithEvents elemSel As CheckedListBox
    Public WithEvents lblNoResult As Label
    Public WithEvents btSearch As Button

    Public Sub New()
        elemSel = New CheckedListBox With {.Bounds = New Rectangle(8, 8, 200, 72), .CheckOnClick = True, .IntegralHeight = False}
        lblNoResult = New Label With {.Text = "Aucun résultat", .AutoSize = True, .ForeColor = Color.Red, .Location = New Point(216, 64), .Visible = False}
        lblNoResult.Font = New Font(lblNoResult.Font, FontStyle.Bold)
        btSearch = New Button With {.Text = "&Rechercher", .Bounds = New Rectangle(552, 8, 80, 26), .Anchor = AnchorStyles.Top Or AnchorStyles.Right}
        gbResult.Bounds = New Rectangle(8, 88, 624, 288)
        szDialog.Controls.AddRange({elemSel, lblNoResult, btSearch})
    End Sub

    Protected Overrides Sub PostInitializeDialog()
        MyBase.PostInitializeDialog()
        Dim sel As slCommun.cMagSelector = slCommun.defs.gMagSelector
        elemSel.Items.Clear()
        For Each m As KeyValuePair(Of Integer, String) In sel.MagList
            elemSel.Items.Add(m.Value, sel.Selected.Contains(m.Key))
        Next
    End Sub

    Private Sub elemSel_ItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs) Handles elemSel.ItemCheck
        Dim sel As slCommun.cMagSelector = slCommun.defs.gMagSelector
        Dim id As Integer = sel.MagList(e.Index).Key
        sel.Selected.Remove(id)
        If e.NewValue = CheckState.Checked Then sel.Selected.Add(id)
    End Sub

    Public Overrides Sub ProcessStartSearch()
        lblNoResult.Visible = False
        slCommun.defs.gMagSelector.Store()
        MyBase.ProcessStartSearch()
        lblNoResult.Visible = dataRows = 0
    End Sub

    Private Sub btSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btSearch.Click
        ProcessStartSearch()
    End Sub
End Class
