' Stand-in for the third-party grid control (namespace C1.Win.C1FlexGrid: C1FlexGrid, Row, Column,
' RowCollection, ColumnCollection, Node, GridTree, CellStyle) that no registry serves. Only the members that
' the program's forms and the product libraries call: a control holding and drawing a grid of cells under
' fixed header rows, with an outline tree (nodes with +/- symbols, collapsed nodes hide their rows), styles,
' auto-sized columns, the cell under the mouse and printing.
Imports System.ComponentModel
Imports System.Drawing.Printing

Namespace C1.Win.C1FlexGrid

    <Flags> Public Enum TreeStyleFlags
        None = 0
        Symbols = 2
    End Enum

    Public Enum NodeTypeEnum
        Parent
        FirstChild
        NextSibling
    End Enum

    ''' <summary>
    ''' Only BackColor and Font exist and are drawn in this stub. C1FlexGrid's CellStyle also
    ''' carries ForeColor, text alignment, borders and more.
    ''' </summary>
    Public Class CellStyle
        Public Property BackColor As Color = Color.Empty
        Public Property Font As Font
    End Class

    Public Class CellStyleCollection
        Private ReadOnly d As New Dictionary(Of String, CellStyle)(StringComparer.OrdinalIgnoreCase)
        Default Public ReadOnly Property Item(ByVal name As String) As CellStyle
            Get
                If Not d.ContainsKey(name) Then d(name) = New CellStyle
                Return d(name)
            End Get
        End Property
    End Class

    Public Class Column
        Friend grid As C1FlexGrid
        Private m_visible As Boolean = True
        Public Property Caption As String = ""
        Public Property Width As Integer = 80
        ''' <summary>Format string applied to the cells' formattable values (dates, numbers).</summary>
        Public Property Format As String = ""
        Public Property Visible As Boolean
            Get
                Return m_visible
            End Get
            Set(ByVal value As Boolean)
                m_visible = value
                grid.Invalidate()
            End Set
        End Property
    End Class

    Public Class Row
        Friend grid As C1FlexGrid
        Friend ReadOnly cells As New Dictionary(Of Integer, Object)
        ''' <summary>Outline level of a node row, -1 for a row that is not a node.</summary>
        Friend level As Integer = -1
        Friend collapsed As Boolean
        Private m_style As CellStyle

        Public Property Style As CellStyle
            Get
                Return m_style
            End Get
            Set(ByVal value As CellStyle)
                m_style = value
                grid.Invalidate()
            End Set
        End Property

        Default Public Property Item(ByVal col As Integer) As Object
            Get
                Dim v As Object = Nothing
                cells.TryGetValue(col, v)
                Return v
            End Get
            Set(ByVal value As Object)
                cells(col) = value
                grid.Invalidate()
            End Set
        End Property

        ''' <summary>The row's outline node; a row that is not a node has one with no parent nor children.</summary>
        Public ReadOnly Property Node As Node
            Get
                Return New Node(Me)
            End Get
        End Property
    End Class

    Public Class Node
        Public ReadOnly Property Row As Row

        Friend Sub New(ByVal r As Row)
            Row = r
        End Sub

        Public Property Expanded As Boolean
            Get
                Return Not Row.collapsed
            End Get
            Set(ByVal value As Boolean)
                Row.collapsed = Not value
                Row.grid.Invalidate()
            End Set
        End Property

        ''' <summary>Number of direct children.</summary>
        Public ReadOnly Property Children As Integer
            Get
                Dim n As Integer = 0
                Dim c As Node = GetNode(NodeTypeEnum.FirstChild)
                While c IsNot Nothing
                    n += 1
                    c = c.GetNode(NodeTypeEnum.NextSibling)
                End While
                Return n
            End Get
        End Property

        Public Function GetNode(ByVal type As NodeTypeEnum) As Node
            Dim l As List(Of Row) = Row.grid.Rows.list, lv As Integer = Row.level
            If lv < 0 Then Return Nothing
            Dim stp As Integer = If(type = NodeTypeEnum.Parent, -1, 1)
            Dim i As Integer = l.IndexOf(Row) + stp
            While i >= 0 AndAlso i < l.Count
                Dim r As Row = l(i)
                If r.level >= 0 Then
                    Select Case type
                        Case NodeTypeEnum.Parent
                            If r.level < lv Then Return r.Node
                        Case NodeTypeEnum.FirstChild
                            Return If(r.level > lv, r.Node, Nothing)
                        Case Else
                            If r.level = lv Then Return r.Node
                            If r.level < lv Then Return Nothing
                    End Select
                End If
                i += stp
            End While
            Return Nothing
        End Function
    End Class

    ''' <summary>The rows or the columns of a grid: Count adds or removes items at the end.</summary>
    Public MustInherit Class GridItemCollection(Of T)
        Friend grid As C1FlexGrid
        Friend ReadOnly list As New List(Of T)

        Protected MustOverride Function NewItem() As T

        Public Property Count As Integer
            Get
                Return list.Count
            End Get
            Set(ByVal value As Integer)
                If value < list.Count Then list.RemoveRange(value, list.Count - value)
                While list.Count < value
                    list.Add(NewItem())
                End While
                grid.Invalidate()
            End Set
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As T
            Get
                Return list(index)
            End Get
        End Property
    End Class

    Public Class RowCollection
        Inherits GridItemCollection(Of Row)
        ''' <summary>Row height in pixels.</summary>
        Public Property DefaultSize As Integer = 17
        ''' <summary>Number of header rows at the top; row 0 shows the column captions.</summary>
        Public Property Fixed As Integer = 1

        Protected Overrides Function NewItem() As Row
            Return New Row With {.grid = grid}
        End Function

        Public Function Add() As Row
            Count += 1
            Return list(list.Count - 1)
        End Function

        Public Function InsertNode(ByVal index As Integer, ByVal level As Integer) As Node
            Dim r As New Row With {.grid = grid, .level = level}
            list.Insert(index, r)
            grid.Invalidate()
            Return r.Node
        End Function
    End Class

    Public Class ColumnCollection
        Inherits GridItemCollection(Of Column)

        Protected Overrides Function NewItem() As Column
            Return New Column With {.grid = grid}
        End Function
    End Class

    Public Class GridTree
        Friend grid As C1FlexGrid
        ''' <summary>Column that holds the outline (indentation and symbols).</summary>
        Public Property Column As Integer
        Public Property Style As TreeStyleFlags

        ''' <summary>Expands the nodes above the level and collapses those at the level and below.</summary>
        Public Sub Show(ByVal level As Integer)
            For Each r As Row In grid.Rows.list
                If r.level >= 0 Then r.collapsed = r.level >= level
            Next
            grid.Invalidate()
        End Sub
    End Class

    Public Class C1FlexGrid
        Inherits Control
        Implements ISupportInitialize

        Private Const Indent As Integer = 12
        Private ReadOnly vs As New VScrollBar With {.Dock = DockStyle.Right, .Visible = False}
        Private ReadOnly hs As New HScrollBar With {.Dock = DockStyle.Bottom, .Visible = False}

        Public ReadOnly Property Rows As RowCollection
        Public ReadOnly Property Cols As ColumnCollection
        Public ReadOnly Property Tree As GridTree
        Public ReadOnly Property Styles As New CellStyleCollection
        ''' <summary>Style description kept as given; the stand-in draws with its own styles.</summary>
        Public Property StyleInfo As String
        ''' <summary>When set, a click on a check box cell toggles it.</summary>
        Public Property AllowEditing As Boolean
        ''' <summary>Row and column of the cell under the mouse, -1 where there is none.</summary>
        Public ReadOnly Property MouseRow As Integer = -1
        Public ReadOnly Property MouseCol As Integer = -1

        Public Sub New()
            Rows = New RowCollection With {.grid = Me}
            Cols = New ColumnCollection With {.grid = Me}
            Tree = New GridTree With {.grid = Me}
            With Styles("GrandTotal")
                .BackColor = Color.FromArgb(214, 226, 244)
                .Font = New Font(Font, FontStyle.Bold)
            End With
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.Selectable, True)
            BackColor = SystemColors.Window
            Controls.Add(vs)
            Controls.Add(hs)
            AddHandler vs.ValueChanged, Sub() Invalidate()
            AddHandler hs.ValueChanged, Sub() Invalidate()
        End Sub

        Default Public Property Item(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                Return Rows.list(row)(col)
            End Get
            Set(ByVal value As Object)
                Rows.list(row)(col) = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private ReadOnly Property RowH As Integer
            Get
                Return Math.Max(Rows.DefaultSize, Font.Height + 4)
            End Get
        End Property

        Private Function VisCols() As List(Of Integer)
            Return Enumerable.Range(0, Cols.Count).Where(Function(c) Cols.list(c).Visible).ToList()
        End Function

        ''' <summary>Indexes of the data rows that show, i.e. not under a collapsed node.</summary>
        Private Function ShownRows() As List(Of Integer)
            Dim res As New List(Of Integer), hide As Integer = -1
            For i As Integer = Rows.Fixed To Rows.Count - 1
                Dim r As Row = Rows.list(i)
                If r.level >= 0 AndAlso r.level <= hide Then hide = -1
                If hide < 0 Then
                    res.Add(i)
                    If r.level >= 0 AndAlso r.collapsed Then hide = r.level
                End If
            Next
            Return res
        End Function

        Private Function TreeIndent(ByVal r As Row, ByVal col As Integer) As Integer
            If col <> Tree.Column OrElse Tree.Style = TreeStyleFlags.None OrElse r.level < 0 Then Return 0
            Return r.level * Indent + 15
        End Function

        Private Shared Function CellText(ByVal v As Object, ByVal col As Column) As String
            If v Is Nothing OrElse v Is DBNull.Value Then Return ""
            If col.Format <> "" AndAlso TypeOf v Is IFormattable Then Return DirectCast(v, IFormattable).ToString(col.Format, Nothing)
            Return If(TypeOf v Is IConvertible, CStr(v), v.ToString())
        End Function

        ''' <summary>Sets each column's width to fit its caption and the cells of the rows that show.</summary>
        Public Sub AutoSizeCols()
            Dim shown As List(Of Integer) = ShownRows()
            shown.AddRange(Enumerable.Range(1, Math.Max(0, Math.Min(Rows.Fixed, Rows.Count) - 1)))
            For Each c As Integer In VisCols()
                Dim col As Column = Cols.list(c)
                Dim w As Integer = TextRenderer.MeasureText(col.Caption, Font).Width
                For Each i As Integer In shown
                    Dim r As Row = Rows.list(i), v As Object = r(c)
                    w = Math.Max(w, TreeIndent(r, c) + If(TypeOf v Is Boolean, 16, TextRenderer.MeasureText(CellText(v, col), If(r.Style?.Font, Font)).Width))
                Next
                col.Width = w + 8
            Next
            Invalidate()
        End Sub

        ''' <summary>Draws the fixed rows, then the shown rows from start on, as many as fit in rc;
        ''' returns the position in shown after the last row drawn.</summary>
        Friend Function DrawRows(ByVal g As Graphics, ByVal rc As Rectangle, ByVal shown As List(Of Integer), ByVal start As Integer, ByVal dx As Integer) As Integer
            Dim y As Integer = rc.Top, h As Integer = RowH, vc As List(Of Integer) = VisCols()
            For i As Integer = 0 To Math.Min(Rows.Fixed, Rows.Count) - 1
                DrawRow(g, i, vc, rc.Left - dx, y, h)
                y += h
            Next
            Dim k As Integer = start
            While k < shown.Count AndAlso y + h <= rc.Bottom
                DrawRow(g, shown(k), vc, rc.Left - dx, y, h)
                y += h
                k += 1
            End While
            Return k
        End Function

        Private Sub DrawRow(ByVal g As Graphics, ByVal i As Integer, ByVal vc As List(Of Integer), ByVal x As Integer, ByVal y As Integer, ByVal h As Integer)
            Dim r As Row = Rows.list(i), fixedRow As Boolean = i < Rows.Fixed, st As CellStyle = r.Style
            Dim f As Font = If(st?.Font, Font)
            Dim back As Color = If(fixedRow, SystemColors.Control, If(st IsNot Nothing AndAlso Not st.BackColor.IsEmpty, st.BackColor, BackColor))
            Using b As New SolidBrush(back), fb As New SolidBrush(ForeColor), sf As New StringFormat(StringFormatFlags.NoWrap)
                sf.LineAlignment = StringAlignment.Center
                sf.Trimming = StringTrimming.EllipsisCharacter
                For Each c As Integer In vc
                    Dim col As Column = Cols.list(c), rc As New Rectangle(x, y, col.Width, h)
                    x += col.Width
                    g.FillRectangle(b, rc)
                    g.DrawRectangle(If(fixedRow, SystemPens.ControlDark, Pens.Gainsboro), rc.X, rc.Y, rc.Width - 1, rc.Height - 1)
                    ' Row 0 always shows the column captions and never its own cells. In
                    ' C1FlexGrid, Caption and the cell of the first fixed row are the same value,
                    ' so writing either one changes both.
                    Dim v As Object = If(i = 0, col.Caption, r(c)), ind As Integer = TreeIndent(r, c)
                    If ind > 0 Then
                        If r.Node.Children > 0 Then
                            Dim sx As Integer = rc.X + ind - 13, sy As Integer = rc.Y + (h - 9) \ 2
                            g.FillRectangle(Brushes.White, sx, sy, 8, 8)
                            g.DrawRectangle(Pens.Gray, sx, sy, 8, 8)
                            g.DrawLine(Pens.Black, sx + 2, sy + 4, sx + 6, sy + 4)
                            If r.collapsed Then g.DrawLine(Pens.Black, sx + 4, sy + 2, sx + 4, sy + 6)
                        End If
                        rc = New Rectangle(rc.X + ind, rc.Y, rc.Width - ind, h)
                    End If
                    If TypeOf v Is Boolean Then
                        ControlPaint.DrawCheckBox(g, rc.X + (rc.Width - 13) \ 2, rc.Y + (h - 13) \ 2, 13, 13, If(CBool(v), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
                    Else
                        sf.Alignment = If(Not fixedRow AndAlso v IsNot Nothing AndAlso Not TypeOf v Is String AndAlso IsNumeric(v), StringAlignment.Far, StringAlignment.Near)
                        g.DrawString(CellText(v, col), f, fb, RectangleF.FromLTRB(rc.Left + 2, rc.Top, rc.Right - 2, rc.Bottom), sf)
                    End If
                Next
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim shown As List(Of Integer) = ShownRows(), h As Integer = RowH
            Dim tw As Integer = VisCols().Sum(Function(c) Cols.list(c).Width)
            Dim w As Integer = ClientSize.Width, hh As Integer = ClientSize.Height - Rows.Fixed * h
            Dim hsOn As Boolean = tw > w, vsOn As Boolean = shown.Count * h > hh - If(hsOn, hs.Height, 0)
            hsOn = tw > w - If(vsOn, vs.Width, 0)
            vsOn = shown.Count * h > hh - If(hsOn, hs.Height, 0)
            SetBar(vs, vsOn, shown.Count, Math.Max(1, (hh - If(hsOn, hs.Height, 0)) \ h))
            SetBar(hs, hsOn, tw, Math.Max(1, w - If(vsOn, vs.Width, 0)))
            e.Graphics.Clear(BackColor)
            DrawRows(e.Graphics, New Rectangle(0, 0, w, ClientSize.Height - If(hsOn, hs.Height, 0)), shown, vs.Value, hs.Value)
        End Sub

        Private Shared Sub SetBar(ByVal b As ScrollBar, ByVal show As Boolean, ByVal total As Integer, ByVal page As Integer)
            If b.Visible <> show Then b.Visible = show
            If Not show Then
                If b.Value <> 0 Then b.Value = 0
                Return
            End If
            If b.Maximum <> total - 1 Then b.Maximum = total - 1
            If b.LargeChange <> page Then b.LargeChange = page
            If b.Value > total - page Then b.Value = Math.Max(0, total - page)
        End Sub

        ''' <summary>Row and column at (x, y), -1 where there is none; cx is x within the cell.</summary>
        Private Sub HitTest(ByVal x As Integer, ByVal y As Integer, ByRef row As Integer, ByRef col As Integer, ByRef cx As Integer)
            Dim k As Integer = y \ RowH
            row = -1
            col = -1
            If k < Math.Min(Rows.Fixed, Rows.Count) Then
                row = k
            ElseIf k >= Rows.Fixed Then
                Dim shown As List(Of Integer) = ShownRows(), j As Integer = k - Rows.Fixed + vs.Value
                If j < shown.Count Then row = shown(j)
            End If
            cx = x + hs.Value
            For Each c As Integer In VisCols()
                If cx < Cols.list(c).Width Then
                    col = c
                    Exit For
                End If
                cx -= Cols.list(c).Width
            Next
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            Dim cx As Integer
            HitTest(e.X, e.Y, _MouseRow, _MouseCol, cx)
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            _MouseRow = -1
            _MouseCol = -1
            MyBase.OnMouseLeave(e)
        End Sub

        ''' <summary>A click on a node's symbol opens or closes it; with AllowEditing, a click on a check box toggles it.</summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            ' Apart from the symbol and check box handling, focusing is all a click does here.
            ' This stub keeps no cursor cell or selection and handles no keys, while C1FlexGrid
            ' moves its cursor and selection on a click and navigates with the arrow keys.
            Focus()
            Dim cx As Integer
            HitTest(e.X, e.Y, _MouseRow, _MouseCol, cx)
            If _MouseRow >= Rows.Fixed AndAlso _MouseCol >= 0 Then
                Dim r As Row = Rows.list(_MouseRow), ind As Integer = TreeIndent(r, _MouseCol)
                If ind > 0 AndAlso cx >= ind - 15 AndAlso cx < ind AndAlso r.Node.Children > 0 Then
                    r.collapsed = Not r.collapsed
                    Invalidate()
                ElseIf AllowEditing AndAlso TypeOf r(_MouseCol) Is Boolean Then
                    r(_MouseCol) = Not CBool(r(_MouseCol))
                End If
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            If vs.Visible Then vs.Value = Math.Max(0, Math.Min(vs.Maximum - vs.LargeChange + 1, vs.Value - e.Delta \ 40))
            MyBase.OnMouseWheel(e)
        End Sub

        ''' <summary>A document printing the rows that show (fixed rows on each page) under a title.</summary>
        Public Function CreatePrintDocument(ByVal title As String) As PrintDocument
            Dim pd As New PrintDocument With {.DocumentName = title}
            Dim shown As List(Of Integer) = Nothing, k As Integer = 0
            AddHandler pd.BeginPrint, Sub()
                                          shown = ShownRows()
                                          k = 0
                                      End Sub
            AddHandler pd.PrintPage, Sub(s As Object, e As PrintPageEventArgs)
                                         k = DrawPage(e.Graphics, e.MarginBounds, title, shown, k)
                                         e.HasMorePages = k < shown.Count
                                     End Sub
            Return pd
        End Function

        ''' <summary>The same pages as images (A4 at 100 dpi, 1 inch margins), for where no printer is installed.</summary>
        Public Function PrintToImages(ByVal title As String) As List(Of Bitmap)
            Dim pages As New List(Of Bitmap), shown As List(Of Integer) = ShownRows(), k As Integer = 0
            Do
                Dim bmp As New Bitmap(827, 1169)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    k = DrawPage(g, New Rectangle(100, 100, 627, 969), title, shown, k)
                End Using
                pages.Add(bmp)
            Loop While k < shown.Count
            Return pages
        End Function

        Private Function DrawPage(ByVal g As Graphics, ByVal m As Rectangle, ByVal title As String, ByVal shown As List(Of Integer), ByVal k As Integer) As Integer
            Using tf As New Font(Font.FontFamily, 12, FontStyle.Bold)
                g.DrawString(title, tf, Brushes.Black, m.Left, m.Top)
            End Using
            Return DrawRows(g, New Rectangle(m.Left, m.Top + 30, m.Width, m.Height - 30), shown, k, 0)
        End Function
    End Class

End Namespace
