Imports System.ComponentModel
Imports C1.Win.C1FlexGrid

''' <summary>
''' Base of the result forms: the grid fgResult (columns from ColList) in gbResult, the Print and Close
''' buttons below it, a status bar. ProcessStartSearch clears the rows down to the fixed ones, calls FillGrid,
''' adds the total row (hasTotalRow: sum of the columns flagged 2), calls PostProcessSearch and enables the
''' actions when rows came back. A double-click on a data row calls ZoomGrid, the mouse entering a cell
''' MouseEnterCell. Layout (client 640 x 440): gbResult (8, 8, 624, 368), btPrint (464, 384, 80, 26) and
''' btClose (552, 384, 80, 26) anchored bottom right, commands of AddCustomMenu to the left of btPrint.
''' </summary>
Public Class frmBaseGrid
    Inherits Form

    Private components As IContainer
    Public WithEvents szDialog As C1.Win.C1Sizer.C1Sizer
    Public WithEvents gbResult As GroupBox
    Public WithEvents fgResult As C1FlexGrid
    Public WithEvents btClose As Button
    Public WithEvents btPrint As Button
    Public WithEvents C1StatusBar1 As C1.Win.C1Ribbon.C1StatusBar
    Public WithEvents tTip As ToolTip
    Private ReadOnly lblStatus As New ToolStripStatusLabel With {.Spring = True, .TextAlign = ContentAlignment.MiddleLeft}
    Private ReadOnly pbStatus As New ToolStripProgressBar With {.Visible = False}
    Private ReadOnly customButtons As New List(Of Button)
    Private m_colList As List(Of slCommun.cGridColDesc)
    Private hasTotal As Boolean
    Private lastCell As New Point(-1, -1)

    ''' <summary>A double-click on a node row with children calls ZoomGrid when set, else opens or closes the node.</summary>
    Public Property fgAllowTreeZoom As Boolean
    Public Property hasTotalRow As Boolean
    ''' <summary>The search runs when the form opens.</summary>
    Public Property AutoSearch As Boolean
    ''' <summary>Access level the user needs to open the form (compared with slBase.defs.gUserAccess).</summary>
    Public Property RequiredAccess As slBase.UserAccess = slBase.UserAccess.wr
    ''' <summary>Visual style of the third-party controls; the stand-ins draw in the system style.</summary>
    Public Property VisualStyleHolder As C1.Win.C1Ribbon.VisualStyle

    Public Sub New()
        components = New Container
        ClientSize = New Size(640, 440)
        ' Sized before its children are added, so that their anchors keep these distances.
        szDialog = New C1.Win.C1Sizer.C1Sizer With {.Size = New Size(640, 418), .Dock = DockStyle.Fill}
        gbResult = New GroupBox With {.Text = "Résultats", .Bounds = New Rectangle(8, 8, 624, 368), .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
        fgResult = New C1FlexGrid With {.Dock = DockStyle.Fill}
        btPrint = New Button With {.Text = "&Imprimer", .Bounds = New Rectangle(464, 384, 80, 26), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
        btClose = New Button With {.Text = "&Fermer", .Bounds = New Rectangle(552, 384, 80, 26), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
        C1StatusBar1 = New C1.Win.C1Ribbon.C1StatusBar With {.AutoSize = False, .Height = 22}
        tTip = New ToolTip(components) With {.ShowAlways = True} ' cell tips show in an inactive window too
        C1StatusBar1.Items.AddRange({lblStatus, pbStatus})
        gbResult.Controls.Add(fgResult)
        szDialog.Controls.AddRange({gbResult, btPrint, btClose})
        Controls.Add(szDialog)
        Controls.Add(C1StatusBar1)
        CancelButton = btClose
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>The grid's columns, in order; setting it lays out the grid's columns.</summary>
    Public Property ColList As List(Of slCommun.cGridColDesc)
        Get
            Return m_colList
        End Get
        Set(ByVal value As List(Of slCommun.cGridColDesc))
            m_colList = value
            fgResult.Cols.Count = value.Count
            For i As Integer = 0 To value.Count - 1
                value(i).SetupColumn(fgResult.Cols(i))
            Next
        End Set
    End Property

    Public Property fgAllowEdit As Boolean
        Get
            Return fgResult.AllowEditing
        End Get
        Set(ByVal value As Boolean)
            fgResult.AllowEditing = value
        End Set
    End Property

    ''' <summary>Number of header rows of the grid (row 0 holds the captions).</summary>
    Public Property fixedRows As Integer
        Get
            Return fgResult.Rows.Fixed
        End Get
        Set(ByVal value As Integer)
            fgResult.Rows.Fixed = value
        End Set
    End Property

    Public Property BackgroundColor As Color
        Get
            Return BackColor
        End Get
        Set(ByVal value As Color)
            BackColor = value
        End Set
    End Property

    ''' <summary>Rows that the search gave, without the fixed rows and the total row.</summary>
    Public ReadOnly Property dataRows As Integer
        Get
            Return fgResult.Rows.Count - fgResult.Rows.Fixed - If(hasTotal, 1, 0)
        End Get
    End Property

    Public ReadOnly Property firstDataRow As Integer
        Get
            Return fgResult.Rows.Fixed
        End Get
    End Property

    Public ReadOnly Property lastDataRow As Integer
        Get
            Return firstDataRow + dataRows - 1
        End Get
    End Property

    Protected Sub SetIcon(ByVal img As Image)
        Icon = Icon.FromHandle(New Bitmap(img).GetHicon())
    End Sub

    ''' <summary>A user below RequiredAccess is told why and the form closes; else the dialog initialises
    ''' (PostInitializeDialog) and searches when AutoSearch is set.</summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        If RequiredAccess > slBase.defs.gUserAccess Then
            slTools.SyvozaMessage.Show("Vous n'avez pas les droits nécessaires pour ouvrir cette fenêtre.", "Erreur d'accès")
            Close()
            Return
        End If
        MyBase.OnLoad(e)
        fgResult.Rows.Count = fgResult.Rows.Fixed
        PostInitializeDialog()
        EnableActionButtons(False)
        If AutoSearch Then ProcessStartSearch()
    End Sub

    Public Overridable Sub ProcessStartSearch()
        EnableActionButtons(False)
        Cursor = Cursors.WaitCursor
        hasTotal = False
        fgResult.Rows.Count = fgResult.Rows.Fixed
        Try
            FillGrid()
            If hasTotalRow AndAlso dataRows > 0 Then AddTotalRow()
            PostProcessSearch()
        Finally
            Cursor = Cursors.Default
            pbStatus.Visible = False
        End Try
        lblStatus.Text = String.Format("{0} ligne(s)", dataRows)
        EnableActionButtons(dataRows > 0)
    End Sub

    ''' <summary>Last row: "Total" in the first shown column that isn't summed, the sums of the leaf rows in
    ''' the columns flagged 2.</summary>
    Private Sub AddTotalRow()
        Dim last As Integer = lastDataRow, labelled As Boolean = False
        Dim t As Row = fgResult.Rows.Add()
        t.Style = fgResult.Styles("GrandTotal")
        For c As Integer = 0 To m_colList.Count - 1
            If (m_colList(c).Flags And slCommun.cGridColDesc.flagTotal) <> 0 Then
                Dim s As Decimal = 0
                For i As Integer = firstDataRow To last
                    Dim v As Object = fgResult(i, c)
                    If fgResult.Rows(i).Node.Children = 0 AndAlso v IsNot Nothing AndAlso IsNumeric(v) Then s += CDec(v)
                Next
                t(c) = s
            ElseIf Not labelled AndAlso fgResult.Cols(c).Visible Then
                t(c) = "Total"
                labelled = True
            End If
        Next
        hasTotal = True
    End Sub

    Protected Sub BeginDatabaseSearch()
        lblStatus.Text = "Recherche en cours..."
        pbStatus.Value = 0
        pbStatus.Visible = True
        C1StatusBar1.Refresh()
    End Sub

    Protected Sub EndDatabaseSearch()
        lblStatus.Text = "Chargement des résultats..."
        C1StatusBar1.Refresh()
    End Sub

    ''' <summary>Shows the part done, from 0 to 1.</summary>
    Protected Sub StepProgressBar(ByVal fraction As Double)
        pbStatus.Visible = True
        pbStatus.Value = CInt(Math.Max(0, Math.Min(1, fraction)) * 100)
    End Sub

    ''' <summary>Adds a command button, left of the others, that calls HandleCustomMenu&lt;n&gt;.</summary>
    Protected Sub AddCustomMenu(ByVal n As Integer, ByVal text As String, ByVal image As Image)
        Dim handler As Action = CType([Delegate].CreateDelegate(GetType(Action), Me, "HandleCustomMenu" & n), Action)
        Dim b As New Button With {.Text = text, .Image = image, .TextImageRelation = TextImageRelation.ImageBeforeText, .Anchor = btPrint.Anchor, .Enabled = btPrint.Enabled}
        b.Size = New Size(TextRenderer.MeasureText(text, b.Font).Width + If(image Is Nothing, 24, image.Width + 30), btPrint.Height)
        b.Location = New Point(If(customButtons.Count = 0, btPrint, customButtons.Last).Left - 8 - b.Width, btPrint.Top)
        AddHandler b.Click, Sub() handler()
        customButtons.Add(b)
        btPrint.Parent.Controls.Add(b)
    End Sub

    Protected Overridable Function FillGrid() As Integer
        Return 0
    End Function

    Protected Overridable Function PostProcessSearch() As Boolean
        fgResult.AutoSizeCols()
        Return True
    End Function

    Protected Overridable Sub EnableActionButtons(ByVal enable As Boolean)
        btPrint.Enabled = enable
        For Each b As Button In customButtons
            b.Enabled = enable
        Next
    End Sub

    Protected Overridable Sub ZoomGrid(ByVal gridRow As Row)
    End Sub

    Protected Overridable Sub MouseEnterCell(ByVal row As Integer, ByVal col As Integer)
    End Sub

    Protected Overridable Sub PostInitializeDialog()
    End Sub

    Protected Overridable Sub HandleCustomMenu1()
    End Sub

    Private Sub fgResult_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles fgResult.MouseMove
        Dim cell As New Point(fgResult.MouseCol, fgResult.MouseRow)
        If cell = lastCell Then Return
        lastCell = cell
        tTip.SetToolTip(fgResult, "")
        If cell.X >= 0 AndAlso cell.Y >= 0 Then MouseEnterCell(cell.Y, cell.X)
    End Sub

    Private Sub fgResult_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles fgResult.DoubleClick
        Dim i As Integer = fgResult.MouseRow
        If i < firstDataRow OrElse i > lastDataRow Then Return
        Dim r As Row = fgResult.Rows(i)
        If r.Node.Children > 0 AndAlso Not fgAllowTreeZoom Then
            r.Node.Expanded = Not r.Node.Expanded
        Else
            ZoomGrid(r)
        End If
    End Sub

    Private Sub btClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btClose.Click
        Close()
    End Sub

    ''' <summary>Print preview of the grid; where no printer is installed, the pages go to PNG files in the temp folder.</summary>
    Private Sub btPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPrint.Click
        If Printing.PrinterSettings.InstalledPrinters.Count > 0 Then
            Using pd As Printing.PrintDocument = fgResult.CreatePrintDocument(Text), dlg As New PrintPreviewDialog With {.Document = pd}
                dlg.ShowDialog(Me)
            End Using
            Return
        End If
        Dim pages As List(Of Bitmap) = fgResult.PrintToImages(Text), path As String = IO.Path.Combine(IO.Path.GetTempPath(), "impression_" & Name)
        For i As Integer = 0 To pages.Count - 1
            pages(i).Save(path & "_" & (i + 1) & ".png", Imaging.ImageFormat.Png)
            pages(i).Dispose()
        Next
        slTools.SyvozaMessage.Show(String.Format("Aucune imprimante n'est installée : {0} page(s) enregistrée(s) dans {1}_*.png", pages.Count, path), Text)
    End Sub
End Class
