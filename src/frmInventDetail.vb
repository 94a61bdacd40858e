' Shows the article discrepancies of one inventory log in a read-only grid with a total row.
' ShowDialog(idLog) stores the log id before the form is shown. DSInventLog_BeforeFill reads that
' id to filter the data set that FillGrid loads, so the id must be set before any fill. FillGrid
' puts the store, date and description from the first row in the header labels and adds one grid
' row per log entry. Custom menu 1 exports the article and discrepancy columns to PHL.
Imports Syvoza.slCommun
Imports Syvoza.slCommun.Utils

Public Class frmInventDetail
    Inherits slBaseGrid.frmBaseGrid

    ''' <summary>
    ''' These are column indexes used by FillGrid and the export, and they follow the order of
    ''' entries in myColList.
    ''' </summary>
    Public Enum colDef As Integer
        idArt = 0
        desc
        ecart
        lastCol
    End Enum

    ''' <summary>
    ''' Only the ecart column carries flagTotal, so it is the one column totalled in the total row.
    ''' </summary>
    Private myColList As New List(Of cGridColDesc) From {New cGridColDesc(My.Resources.ButtonArticle, cGridColDesc.gridColType.article), _
                                                         New cGridColDesc(My.Resources.ButtonDescription, cGridColDesc.gridColType.description), _
                                                         New cGridColDesc(My.Resources.ButtonEcart, cGridColDesc.gridColType.nbDecimal, cGridColDesc.flagTotal)}

    ''' <summary>
    ''' Set by ShowDialog and read by the BeforeFill filter; it stays 0 if the dialog is opened any
    ''' other way.
    ''' </summary>
    Private idLog As Integer

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        szDialog.AutoSizeMode = C1.Win.C1Sizer.AutoSizeEnum.Grid
        Me.fgAllowEdit = False
        Me.hasTotalRow = True

        Me.AutoSearch = True

        Me.ColList = myColList

    End Sub

    Public Overloads Function ShowDialog(ByVal idLog As Integer) As DialogResult
        Me.idLog = idLog
        SetIcon(My.Resources.Invent_Prepare_16)
        Return MyBase.ShowDialog()
    End Function

    Protected Overrides Sub PostInitializeDialog()
        MyBase.PostInitializeDialog()
        MyBase.AddCustomMenu(1, My.Resources.TxtExporterEnPHL, Nothing)
    End Sub

    Protected Overrides Sub HandleCustomMenu1()
        ' The export is skipped on an empty grid; it covers firstDataRow through lastDataRow,
        ' using the article and ecart column indexes.
        If MyBase.dataRows > 0 Then
            Utils.ExportToPHL(fgResult, firstDataRow, lastDataRow, colDef.idArt, colDef.ecart, Nothing, -1, False, False)
        End If
    End Sub

    Protected Overrides Function FillGrid() As Integer

        MyBase.BeginDatabaseSearch()

        ' Clearing before Fill keeps rows from an earlier search out of the results.
        DSInventLog.Clear()
        DSInventLog.Fill()

        ' When there are no rows, EndDatabaseSearch is still called before the early return of 0,
        ' and the labels are blanked.
        If dvInventLog.Count = 0 Then
            lblDate.Text = ""
            lblDesc.Text = ""
            lblMag.Text = ""
            MyBase.EndDatabaseSearch()
            Return 0
        End If

        MyBase.EndDatabaseSearch()

        ' The header labels are read from the first row only.
        lblMag.Text = dvInventLog(0).Item("raison_Sociale")
        lblDate.Text = dvInventLog(0).Item("dateOp")
        lblDesc.Text = dvInventLog(0).Item("description")

        Dim row As C1.Data.C1DataRow

        For i As Integer = 0 To dvInventLog.Count - 1
            ' VB's / operator gives a fractional progress value, so row 5 of 20 gives 0.25.
            MyBase.StepProgressBar(i / dvInventLog.Count)
            row = dvInventLog(i)
            With fgResult.Rows.Add
                .Item(colDef.idArt) = row.Item("idArt")
                ' The description is looked up by the article id as a string rather than read from
                ' the log row.
                .Item(colDef.desc) = cArtInfo.GetArtInfo(CStr(row.Item("idArt")))
                .Item(colDef.ecart) = row.Item("ecart")
            End With
        Next

        Return dvInventLog.Count

    End Function

#Region "DSInventLog"
    Private Sub DSInventLog_BeforeFill(ByVal sender As Object, ByVal e As C1.Data.FillEventArgs) Handles DSInventLog.BeforeFill

        ' Restricts the fill to the chosen log, so idLog 42 yields the condition "id = 42".
        e.Filter.Add(New C1.Data.FilterCondition(Me.DSInventLog, dvInventLog.TableViewName, String.Format("id = {0}", idLog)))

    End Sub

#End Region

End Class
