''' <summary>
''' One store's till of one day: its tickets (time, seller, amount, cancelled) and totals. The
''' ticket at the given "HH:mm" time, when one is given, is selected.
''' </summary>
Public Class frmCaisseEdit
    Inherits Form

    Private ReadOnly lblInfo As New Label With {.Dock = DockStyle.Top, .Height = 28, .Padding = New Padding(6), .Font = New Font(Control.DefaultFont, FontStyle.Bold)}
    Private ReadOnly lvTickets As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .GridLines = True, .HideSelection = False, .MultiSelect = False}
    Private ReadOnly lblTotal As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}
    Private ReadOnly btClose As New Button With {.Text = "Fermer", .Dock = DockStyle.Right, .DialogResult = DialogResult.OK}

    Public Sub New()
        Dim pnBottom As New Panel With {.Dock = DockStyle.Bottom, .Height = 34, .Padding = New Padding(6, 4, 6, 4)}
        ' lblTotal is added before btClose, so the button docks to the right edge first and the
        ' label fills the rest of the panel.
        pnBottom.Controls.AddRange({lblTotal, btClose})
        lvTickets.Columns.Add("Heure", 70)
        lvTickets.Columns.Add("Vendeur", 170)
        lvTickets.Columns.Add("Montant", 90, HorizontalAlignment.Right)
        lvTickets.Columns.Add("Annulé", 70, HorizontalAlignment.Center)
        ' Docking runs from the last control in the collection back to the first, so lblInfo and
        ' pnBottom take their edges before lvTickets fills what is left; if lvTickets came later,
        ' it would run under them.
        Controls.AddRange({lvTickets, pnBottom, lblInfo})
        ' btClose's DialogResult ends the modal dialog without a Click handler; as both
        ' AcceptButton and CancelButton it also answers Enter and Escape.
        AcceptButton = btClose
        CancelButton = btClose
        ClientSize = New Size(440, 360)
        StartPosition = FormStartPosition.CenterParent
        MinimizeBox = False
        ShowInTaskbar = False
    End Sub

    ''' <summary>
    ''' [date] is turned into a Date by CDate under the current culture, and time is compared as
    ''' text with each ticket's "HH:mm"; when time is Nothing, no ticket is selected.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal idMag As Integer, ByVal [date] As String, Optional ByVal time As String = Nothing) As DialogResult
        Dim day As Date = CDate([date])
        Dim nb As Integer = 0, total As Decimal = 0, nbAnnul As Integer = 0, totalAnnul As Decimal = 0
        Text = "Caisse du " & day.ToShortDateString()
        Using cmd As New slConnect.cProcExec("GetCaisseEdit")
            cmd.AddParam("idMag", idMag)
            cmd.AddParam("dateCaisse", day)
            Using rd As SqlClient.SqlDataReader = cmd.ExecReader()
                ' The first result set is one row for the store and day; a null idCaisse means the
                ' day has no till, otherwise closed picks the state. Without that row, lblInfo
                ' stays empty.
                If rd.Read Then
                    lblInfo.Text = CStr(rd("raison_Sociale")) & " - " & day.ToShortDateString() & " - " & _
                        If(IsDBNull(rd("idCaisse")), "aucune caisse", If(CBool(rd("closed")), "caisse clôturée", "caisse ouverte"))
                End If
                ' The second result set holds the tickets.
                rd.NextResult()
                While rd.Read
                    Dim annule As Boolean = CBool(rd("annule")), montant As Decimal = CDec(rd("montant"))
                    Dim heure As String = CDate(rd("dateTicket")).ToString("HH:mm")
                    Dim it As ListViewItem = lvTickets.Items.Add(heure)
                    it.SubItems.AddRange({CStr(rd("vendeur")), montant.ToString("N2"), If(annule, "Oui", "")})
                    ' Cancelled tickets are listed in grey and counted apart from the sales. For
                    ' tickets of 10.00, 5.00 (cancelled) and 7.50, the line reads 2 ticket(s),
                    ' 17.50 and 1 ticket(s), 5.00.
                    If annule Then
                        it.ForeColor = Color.Gray
                        nbAnnul += 1 : totalAnnul += montant
                    Else
                        nb += 1 : total += montant
                    End If
                    ' Only the first ticket at that minute is selected; later ones with the same
                    ' time fail the SelectedItems check.
                    If heure = time AndAlso lvTickets.SelectedItems.Count = 0 Then it.Selected = True : it.Focused = True
                End While
            End Using
        End Using
        lblTotal.Text = String.Format("Ventes : {0} ticket(s), {1:N2}    Annulées : {2} ticket(s), {3:N2}", nb, total, nbAnnul, totalAnnul)
        ' The list is scrolled to the selected ticket only once all rows are in.
        If lvTickets.SelectedItems.Count > 0 Then lvTickets.SelectedItems(0).EnsureVisible()
        ActiveControl = lvTickets
        Return MyBase.ShowDialog()
    End Function

End Class
