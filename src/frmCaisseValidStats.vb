' Lists the cash registers for the selected dates as a two-level tree: one parent row per day and
' one child row per register. The parent row shows the combined state of its registers. FillGrid
' builds the rows from GetCaissePrepStat, and ZoomGrid refreshes one register and its day after
' editing. The action buttons work on the child rows: validating statistics, exporting to
' accounting and checking closing errors. The results of the closing check are kept per grid row,
' and the tooltip on the anomaly column reads them.
Imports Syvoza.slConnect
Imports Syvoza.slBase
Imports Syvoza.slCaisse
Imports C1.Win.C1FlexGrid

Public Class frmCaisseValidStats
    ''' <summary>
    ''' Each value is a column index, so the order here must match the order of the entries in
    ''' myColList.
    ''' </summary>
    Private Enum coldef
        dateCaisse = 0
        nomMag
        pasCloture
        dejaValide
        contientDivers
        anomalieCloture
        idCaisse
        idMag
        lastcol
    End Enum
    ''' <summary>
    ''' One descriptor per coldef value, in the same order; the anomaly column and the two id
    ''' columns start hidden.
    ''' </summary>
    Dim myColList As New List(Of slCommun.cGridColDesc)() From { _
        New slCommun.cGridColDesc(My.Resources.ButtonDate, slCommun.cGridColDesc.gridColType.cDate), _
        New slCommun.cGridColDesc(My.Resources.ButtonMagasin, slCommun.cGridColDesc.gridColType.cString), _
        New slCommun.cGridColDesc(My.Resources.ButtonNonCloturee, slCommun.cGridColDesc.gridColType.checkbox), _
        New slCommun.cGridColDesc(My.Resources.ButtonDejaValidee, slCommun.cGridColDesc.gridColType.checkbox), _
        New slCommun.cGridColDesc(My.Resources.ButtonContientDivers, slCommun.cGridColDesc.gridColType.checkbox), _
        New slCommun.cGridColDesc("Anomalie clôture", slCommun.cGridColDesc.gridColType.checkboxNull, slCommun.cGridColDesc.flagHidden), _
        New slCommun.cGridColDesc("idCaisse", slCommun.cGridColDesc.gridColType.cHidden, slCommun.cGridColDesc.flagHidden), _
        New slCommun.cGridColDesc("idMag", slCommun.cGridColDesc.gridColType.cHidden, slCommun.cGridColDesc.flagHidden) _
        }
    ''' <summary>
    ''' Style applied to day parent rows; the constructor takes it from the grid's GrandTotal style.
    ''' </summary>
    Dim styleJour As CellStyle

    ''' <summary>
    ''' Closing error text for each register, keyed by the grid row index; CheckInfoCloture fills it
    ''' and MouseEnterCell reads it for the tooltip.
    ''' </summary>
    Dim erreursCloture As New Dictionary(Of Integer, String)

    Public Sub New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        szDialog.AutoSizeMode = C1.Win.C1Sizer.AutoSizeEnum.Grid
        fgAllowEdit = False
        fgAllowTreeZoom = True

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

        hasTotalRow = False
        ColList = myColList
        RequiredAccess = UserAccess.wr

        ' Day rows reuse the total-row look, since hasTotalRow is off and that style is otherwise
        ' unused here.
        styleJour = fgResult.Styles("GrandTotal")
        ' The closing check button only appears when at least one unassigned register with a store
        ' has the blind declaration option. It stays disabled until EnableActionButtons turns it
        ' on with the other actions.
        btCheckInfoCloture.Visible = HasCaisseWithClotureAveugle()
        btCheckInfoCloture.Enabled = False

        SetIcon(My.Resources.CaisseMulti_16)
    End Sub

    Protected Overrides Sub EnableActionButtons(ByVal enable As Boolean)
        MyBase.EnableActionButtons(enable)
        btValidStats.Enabled = enable
        btExportComptable.Enabled = enable
        btCheckInfoCloture.Enabled = enable
    End Sub

    ''' <summary>
    ''' Reader columns used are 0 register id, 1 store id, 2 store name, 3 date, 4 closed, 5 stats
    ''' done, 6 has divers. Rows must arrive grouped by date, because a new parent row starts each
    ''' time the date text changes. The return value counts all inserted rows: two registers on one
    ''' day and one on the next give rows 1 to 5, so it returns 5.
    ''' </summary>
    Protected Overrides Function FillGrid() As Integer
        Dim key As String = ""
        Dim nb As Integer = 0
        Dim cpJour As Boolean
        Dim cpStats As Boolean
        Dim cpDivers As Boolean
        Dim RowJour As Integer

        ucDateSel.Store()

        Using Cmd As New cProcExec("GetCaissePrepStat")
            Dim rd As SqlClient.SqlDataReader = Cmd.ExecReader()
            While rd.Read

                ' When the date changes, the day row just finished gets its combined flags before
                ' a new level-0 node is inserted.
                If key <> rd.GetDateTime(3).ToShortDateString Then
                    If key.Length <> 0 Then
                        fgResult(RowJour, coldef.dateCaisse) = key
                        fgResult(RowJour, coldef.pasCloture) = Not cpJour
                        fgResult(RowJour, coldef.contientDivers) = cpDivers
                        fgResult(RowJour, coldef.dejaValide) = cpStats
                    End If
                    nb += 1
                    key = rd.GetDateTime(3).ToShortDateString
                    ' Each day's flags start true and are ANDed with each register's values. The
                    ' day is marked not closed if any register is not closed, validated only if
                    ' all are, and "contains divers" only if all do.
                    fgResult.Rows.InsertNode(nb, 0)
                    fgResult.Rows(nb).Style = styleJour
                    RowJour = nb
                    cpStats = True
                    cpDivers = True
                    cpJour = True
                End If
                ' Register rows are level-1 nodes inserted right after their day row or the
                ' previous register.
                nb += 1
                fgResult.Rows.InsertNode(nb, 1)
                With fgResult.Rows(nb)
                    .Item(coldef.idCaisse) = rd.GetInt32(0)
                    .Item(coldef.idMag) = rd.GetInt32(1)
                    .Item(coldef.nomMag) = rd.GetString(2)
                    .Item(coldef.dateCaisse) = key
                    .Item(coldef.pasCloture) = Not rd.GetBoolean(4)
                    .Item(coldef.dejaValide) = rd.GetBoolean(5)
                    .Item(coldef.contientDivers) = rd.GetBoolean(6)
                    cpJour = cpJour And rd.GetBoolean(4)
                    cpStats = cpStats And rd.GetBoolean(5)
                    cpDivers = cpDivers And rd.GetBoolean(6)
                End With
            End While
            ' The last day has no later date change to flush its flags, so they are written here;
            ' with no data, key stays empty and nothing is written.
            If key.Length <> 0 Then
                fgResult(RowJour, coldef.dateCaisse) = key
                fgResult(RowJour, coldef.pasCloture) = Not cpJour
                fgResult(RowJour, coldef.contientDivers) = cpDivers
                fgResult(RowJour, coldef.dejaValide) = cpStats
            End If
            rd.Close()
        End Using
        Return nb
    End Function

    ''' <summary>
    ''' Expands to level 1 so AutoSizeCols also measures the register rows, then collapses back to
    ''' show only the days.
    ''' </summary>
    Protected Overrides Function PostProcessSearch() As Boolean
        fgResult.Tree.Show(1)
        fgResult.AutoSizeCols()
        fgResult.Tree.Show(0)
        Return True
    End Function

    ''' <summary>
    ''' Checks the options bit mask of the registers that have a store (idMag not 0) and are not
    ''' assigned.
    ''' </summary>
    Private Function HasCaisseWithClotureAveugle() As Boolean
        Using cx As New dcCaisseDataContext(slConnect.defs.gDBConfigMgr.cxString)
            Return (From p As ECaisse.Poste In cx.Postes _
                        Where p.idMag <> 0 And CBool(p.assigned) = False _
                            Select p.options).Any(Function(o As Integer) (o And ECaisse.PosteOptions.DeclarationAveugle) <> 0)
        End Using
    End Function

    ''' <summary>
    ''' Shows the anomaly column, then walks the rows in order. Closed registers are checked one by
    ''' one; registers that are not closed are skipped and keep an empty cell. A register cell is
    ''' true when GetClotureErrors returns Nothing, which means no errors.
    ''' </summary>
    Private Sub CheckInfoCloture()
        Dim crow As Row = Nothing
        Dim ok As Boolean = True

        fgResult.Cols(coldef.anomalieCloture).Visible = True
        erreursCloture.Clear()
        Using log As New slTools.frmStatus()
            log.Show("Vérification des clôtures de caisses")
            For i As Integer = 1 To fgResult.Rows.Count - 1
                Application.DoEvents()
                Dim row As Row = fgResult.Rows(i)
                ' A row without children is a register; any other row is a day and closes the
                ' previous day's group.
                If row.Node.Children = 0 Then
                    If Not CBool(row.Item(coldef.pasCloture)) Then
                        Dim infos As String = Utils.GetClotureErrors(CInt(row.Item(coldef.idCaisse)))
                        ok = ok And infos Is Nothing
                        ' The row index i is the key, matching the row number that MouseEnterCell
                        ' receives.
                        row.Item(coldef.anomalieCloture) = (infos Is Nothing)
                        If infos IsNot Nothing Then
                            erreursCloture.Add(i, infos)
                        End If
                    End If

                Else
                    ' The day row is only written when the next day starts, with the AND of its
                    ' registers' results; ok is then reset for the new group.
                    If crow IsNot Nothing Then
                        crow.Item(coldef.anomalieCloture) = ok
                        ok = True
                    End If
                    crow = row
                End If
            Next

            ' The last day has no following parent row, so its result is written after the loop.
            If crow IsNot Nothing Then
                crow.Item(coldef.anomalieCloture) = ok
            End If
            log.Hide()
        End Using

    End Sub

    ''' <summary>
    ''' Validates every register row that is closed and not yet validated, skipping day rows.
    ''' Failures are listed as "store, date", one per line. The result is true only if none failed.
    ''' </summary>
    Private Function ValidStats() As Boolean
        Dim row As Integer = 0
        Dim cptOk As Integer = 0
        Dim cptKo As Integer = 0
        Dim errLst As String = ""

        Using log As New slTools.frmStatus
            log.Show(My.Resources.TxtValidationDesStatistiquesEnCours)
            For row = 1 To fgResult.Rows.Count - 1
                Application.DoEvents()
                With fgResult.Rows(row)
                    If .Node.Children = 0 AndAlso CBool(.Item(coldef.dejaValide)) = False And CBool(.Item(coldef.pasCloture)) = False Then
                        If Utils.ValidStatsJour(CInt(.Item(coldef.idCaisse))) = False Then
                            cptKo += 1
                            If errLst.Length <> 0 Then errLst &= vbNewLine
                            errLst &= CStr(.Item(coldef.nomMag)) & ", " & CStr(.Item(coldef.dateCaisse))
                        Else
                            cptOk += 1
                        End If
                    End If
                End With
            Next
            log.Hide()
        End Using
        ' cptKo is an Integer used as a condition, so any non-zero failure count selects the
        ' detailed message.
        If cptKo Then
            slTools.SyvozaMessage.Show(String.Format(My.Resources.TxtFormatCaissesOntEteValidees02CaissesNOntPasEteValidees03, vbNewLine, cptOk, cptKo, errLst), My.Resources.TitleValidationDesStatistiques)
            ValidStats = False
        Else
            slTools.SyvozaMessage.Show(String.Format(My.Resources.TxtFormatCaissesOntEteValidees, cptOk), My.Resources.TitleValidationDesStatistiques)
            ValidStats = True
        End If
    End Function

    ''' <summary>
    ''' Collects every closed register, whether or not its statistics are validated. The export is
    ''' skipped when the list is empty.
    ''' </summary>
    Private Sub ExportComptable()
        Dim row As Integer = 0
        Dim lstCaisse As New List(Of Integer)

        Using log As New slTools.frmStatus
            log.Show(My.Resources.TxtExportComptableDesCaissesClotureesEnCours)
            For row = 1 To fgResult.Rows.Count - 1
                With fgResult.Rows(row)
                    If .Node.Children = 0 Then
                        If CBool(.Item(coldef.pasCloture)) = False Then
                            lstCaisse.Add(CInt(.Item(coldef.idCaisse)))
                        End If
                    End If
                End With
            Next
            If lstCaisse.Count Then
                ' The name suffix is the start and end dates, each as yyMMdd, joined by an
                ' underscore.
                Utils.ExportComptable(lstCaisse, ucDateSel.StartDate.ToString("yyMMdd") & "_" & ucDateSel.EndDate.ToString("yyMMdd"))
            End If
            log.Hide()
        End Using
    End Sub

    ''' <summary>
    ''' Only register rows open the editor. Afterwards the register's three flags are read again
    ''' from GetCaissePrepStatInfo output parameters, and its day row is recomputed from all its
    ''' siblings with the same AND rules as FillGrid.
    ''' </summary>
    Protected Overrides Sub ZoomGrid(ByVal gridRow As Row)
        If gridRow.Node.Children = 0 Then
            slCommun.defs.gMagSelector.SaveMagSelection()
            Using frm As New frmCaisseEdit
                frm.ShowDialog(CInt(gridRow.Item(coldef.idMag)), CStr(gridRow.Item(coldef.dateCaisse)))
            End Using
            ' The editor may have changed closure, stats or divers, so the row is refreshed from
            ' the database rather than kept as loaded.
            Using Cmd As New cProcExec("GetCaissePrepStatInfo")
                Cmd.AddParam("idCaisse", CInt(gridRow.Item(coldef.idCaisse)))
                Cmd.AddParam("closed", 0, ParameterDirection.Output)
                Cmd.AddParam("hasStats", 0, ParameterDirection.Output)
                Cmd.AddParam("hasDivers", 0, ParameterDirection.Output)
                Cmd.Exec()
                gridRow.Item(coldef.pasCloture) = Not Cmd.BoolParamValue("closed")
                gridRow.Item(coldef.contientDivers) = Cmd.BoolParamValue("hasDivers")
                gridRow.Item(coldef.dejaValide) = Cmd.BoolParamValue("hasStats")
            End Using
            ' maj des infos parents
            Dim parentDay As Node = gridRow.Node.GetNode(NodeTypeEnum.Parent)
            ' All children of the day are re-read, not just the edited one, because the day flags
            ' combine every register.
            Dim child As Node = parentDay.GetNode(NodeTypeEnum.FirstChild)
            Dim cpStats As Boolean = True
            Dim cpDivers As Boolean = True
            Dim cpJour As Boolean = True

            While child IsNot Nothing
                cpJour = cpJour And (CBool(child.Row.Item(coldef.pasCloture)) = False)
                cpStats = cpStats And CBool(child.Row.Item(coldef.dejaValide))
                cpDivers = cpDivers And CBool(child.Row.Item(coldef.contientDivers))
                child = child.GetNode(NodeTypeEnum.NextSibling)
            End While
            parentDay.Row.Item(coldef.pasCloture) = Not cpJour
            parentDay.Row.Item(coldef.contientDivers) = cpDivers
            parentDay.Row.Item(coldef.dejaValide) = cpStats
            ' Pairs with SaveMagSelection at the start, so the store selection after the zoom is
            ' the same as before it.
            slCommun.defs.gMagSelector.RestoreMagSelection()
        End If
    End Sub

    ''' <summary>
    ''' The return value is ignored; the search runs again so the grid shows the new validation
    ''' state.
    ''' </summary>
    Private Sub btValidStats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btValidStats.Click
        ValidStats()
        ProcessStartSearch()
    End Sub

    Private Sub btExportComptable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExportComptable.Click
        ExportComptable()
    End Sub

    ''' <summary>
    ''' Changing the dates disables the actions, so they can't run on rows loaded for the old range.
    ''' </summary>
    Private Sub ucDateSel_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ucDateSel.ValueChanged
        EnableActionButtons(False)
    End Sub

    Private Sub btCheckInfoCloture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCheckInfoCloture.Click
        CheckInfoCloture()
    End Sub

    ''' <summary>
    ''' A tooltip appears only on anomaly cells of registers where the last closing check found
    ''' errors.
    ''' </summary>
    Protected Overrides Sub MouseEnterCell(ByVal row As Integer, ByVal col As Integer)
        If col = coldef.anomalieCloture AndAlso erreursCloture.ContainsKey(row) Then
            tTip.SetToolTip(fgResult, erreursCloture(row))
        End If
    End Sub

End Class
