' Stands in for the commercial FarPoint Spread grid: a working replacement with only the members this program calls.
' FarPoint.Win.Spread: the grid control (painting, selection, editing, keys, scrolling, sheet tabs), its sheet
' collection, and SaveExcel (an .xls through NPOI's HSSF).
Imports System.ComponentModel
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

Namespace FarPoint.Win.Spread

    Public Class SheetViewCollection
        Inherits System.Collections.ObjectModel.Collection(Of SheetView)
        Private ReadOnly _owner As FpSpread

        Friend Sub New(owner As FpSpread)
            _owner = owner
        End Sub

        Public Sub AddRange(sheets As SheetView())
            For Each s In sheets
                Add(s)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As SheetView)
            MyBase.InsertItem(index, item)
            item.Owner = _owner
            If _owner.Active Is Nothing Then _owner.Active = item
            _owner.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim item = Me(index)
            If item Is _owner.Active Then _owner.EndEdit(True)
            MyBase.RemoveItem(index)
            item.Owner = Nothing
            If item Is _owner.Active Then _owner.Active = If(Count = 0, Nothing, Me(Math.Min(index, Count - 1)))
            _owner.Invalidate()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As SheetView)
            RemoveItem(index)
            InsertItem(index, item)
        End Sub

        Protected Overrides Sub ClearItems()
            _owner.EndEdit(True)
            For Each s In Me
                s.Owner = Nothing
            Next
            MyBase.ClearItems()
            _owner.Active = Nothing
            _owner.Invalidate()
        End Sub
    End Class

    Public Class FpSpread
        Inherits Control
        Implements ISupportInitialize

        Private Const HeaderW As Integer = 40, HeaderH As Integer = 20, TabH As Integer = 22, ArrowW As Integer = 18
        Friend Active As SheetView
        Private ReadOnly _sheets As SheetViewCollection
        Private ReadOnly _vsb As New VScrollBar With {.Visible = False}
        Private ReadOnly _hsb As New HScrollBar With {.Visible = False}
        Private ReadOnly _editor As New TextBox With {.Visible = False, .BorderStyle = BorderStyle.None}
        Private ReadOnly _textType As New TextCellType, _imageType As New ImageCellType
        Private ReadOnly _tabRects As New List(Of KeyValuePair(Of Integer, Rectangle))
        Private _editing, _vOn, _hOn As Boolean
        Private _tabFirst As Integer

        Public Event Change As EventHandler(Of ChangeEventArgs)
        Public Event LeaveCell As EventHandler(Of LeaveCellEventArgs)
        Public Event ActiveSheetChanging As EventHandler(Of ActiveSheetChangingEventArgs)
        Public Event ActiveSheetChanged As EventHandler

        ''' <summary>
        ''' EditModePermanent is stored but never read here, so cells leave edit mode as usual; in
        ''' FarPoint, True keeps the active cell in edit mode.
        ''' </summary>
        Public Property EditModePermanent As Boolean
        Public Property EditModeReplace As Boolean      ' F2・ダブルクリックで編集を始めたとき全選択（打鍵で置き換え）
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
        Public Property VerticalScrollBarPolicy As ScrollBarPolicy

        Public Sub New()
            _sheets = New SheetViewCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or
                     ControlStyles.Selectable Or ControlStyles.ResizeRedraw, True)
            Size = New Size(300, 200)
            TabStop = True
            Controls.AddRange(New Control() {_vsb, _hsb, _editor})
            AddHandler _vsb.Scroll, Sub(s, e) ScrollTo(e.NewValue, True)
            AddHandler _hsb.Scroll, Sub(s, e) ScrollTo(e.NewValue, False)
            AddHandler _editor.LostFocus, Sub(s, e) EndEdit(True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Public ReadOnly Property Sheets As SheetViewCollection
            Get
                Return _sheets
            End Get
        End Property

        Public Property ActiveSheetIndex As Integer
            Get
                Return _sheets.IndexOf(Active)
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= _sheets.Count Then Throw New ArgumentOutOfRangeException("ActiveSheetIndex")
                If _sheets(value) Is Active Then Return
                Dim e As New ActiveSheetChangingEventArgs
                RaiseEvent ActiveSheetChanging(Me, e)
                If e.Cancel Then Return
                EndEdit(True)
                Active = _sheets(value)
                Invalidate()
                RaiseEvent ActiveSheetChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ActiveSheet As SheetView
            Get
                Return Active
            End Get
            Set(value As SheetView)
                ActiveSheetIndex = _sheets.IndexOf(value)
            End Set
        End Property

        ' 全シートを .xls に：シート名、セルの値（数値は数値セル、他は表示文字列）、列幅、行高、結合、画像、改ページ
        Public Function SaveExcel(fileName As String) As Boolean
            EndEdit(True)
            Dim wb As New HSSFWorkbook()
            For i = 0 To _sheets.Count - 1
                Dim sh = _sheets(i)
                Dim name = WorkbookUtil.CreateSafeSheetName(If(sh.SheetName, ""))
                If name = "" OrElse wb.GetSheetIndex(name) >= 0 Then name = "Sheet" & (i + 1)
                Dim xs = wb.CreateSheet(name)
                Dim pat As HSSFPatriarch = Nothing
                xs.PrintSetup.Landscape = sh.PrintInfo IsNot Nothing AndAlso sh.PrintInfo.Orientation = PrintOrientation.Landscape
                For Each kv In sh.Widths
                    xs.SetColumnWidth(kv.Key, CInt(Math.Min(255 * 256, kv.Value * 256 / 7)))
                Next
                For Each kv In sh.Heights
                    XRow(xs, kv.Key).HeightInPoints = kv.Value * 0.75F
                Next
                For Each row In sh.Data
                    For Each kv In row.Value
                        Dim v = kv.Value.Value, num As Double
                        If TypeOf v Is Image Then
                            Dim sp = If(sh.FindSpan(row.Key, kv.Key), New CellRange(row.Key, kv.Key, 1, 1))
                            If pat Is Nothing Then pat = DirectCast(xs.CreateDrawingPatriarch(), HSSFPatriarch)
                            Dim pic = wb.AddPicture(SheetView.PngBytes(DirectCast(v, Image)), PictureType.PNG)
                            pat.CreatePicture(New HSSFClientAnchor(0, 0, 0, 0, sp.Column, sp.Row, sp.Column + sp.ColumnCount, sp.Row + sp.RowCount), pic)
                        ElseIf v IsNot Nothing AndAlso Not "".Equals(v) Then
                            Dim xc = XRow(xs, row.Key).CreateCell(kv.Key)
                            If TextCellType.IsNumber(v) OrElse (TypeOf kv.Value.CellType Is NumberCellType AndAlso NumberCellType.TryNumber(v, num)) Then
                                xc.SetCellValue(If(TextCellType.IsNumber(v), Convert.ToDouble(v), num))
                            Else
                                xc.SetCellValue(sh.GetText(row.Key, kv.Key))
                            End If
                        End If
                    Next
                Next
                For Each sp In sh.Spans
                    If sp.RowCount * sp.ColumnCount > 1 Then
                        Try
                            xs.AddMergedRegion(New CellRangeAddress(sp.Row, sp.Row + sp.RowCount - 1, sp.Column, sp.Column + sp.ColumnCount - 1))
                        Catch ex As InvalidOperationException   ' 重なる結合は Excel に書けない
                        End Try
                    End If
                Next
                For Each kv In sh.PageBreaks
                    xs.SetRowBreak(kv.Key)
                Next
            Next
            Using fs As New IO.FileStream(fileName, IO.FileMode.Create)
                wb.Write(fs)
            End Using
            Return True
        End Function

        Private Shared Function XRow(xs As ISheet, r As Integer) As IRow
            Return If(xs.GetRow(r), xs.CreateRow(r))
        End Function

        ' ---- 描画 ----

        ' 見出しを含むセルの領域（スクロールバーとシート見出しを除く）
        Private Function GridArea() As Rectangle
            Return New Rectangle(0, 0, Math.Max(0, Width - If(_vOn, _vsb.Width, 0)), Math.Max(0, Height - TabH - If(_hOn, _hsb.Height, 0)))
        End Function

        Private Function CellArea() As Rectangle
            Dim a = GridArea()
            Return New Rectangle(HeaderW, HeaderH, Math.Max(0, a.Width - HeaderW), Math.Max(0, a.Height - HeaderH))
        End Function

        Private Sub UpdateScrollBars()
            Dim sh = Active
            Dim bw = SystemInformation.VerticalScrollBarWidth, bh = SystemInformation.HorizontalScrollBarHeight
            Dim totalH, totalW As Single
            If sh IsNot Nothing Then
                For r = 0 To sh.RowCount - 1 : totalH += sh.GetRowHeight(r) : Next
                For c = 0 To sh.ColumnCount - 1 : totalW += sh.ColumnWidth(c) : Next
            End If
            ' Only Always is tested, so a bar set to ScrollBarPolicy.Never still shows once
            ' content overflows, while FarPoint's Never keeps that bar hidden.
            _vOn = VerticalScrollBarPolicy = ScrollBarPolicy.Always OrElse totalH > Height - TabH - HeaderH - bh
            _hOn = HorizontalScrollBarPolicy = ScrollBarPolicy.Always OrElse totalW > Width - HeaderW - bw
            _vsb.Bounds = New Rectangle(Width - bw, 0, bw, Math.Max(0, Height - TabH - If(_hOn, bh, 0)))
            _hsb.Bounds = New Rectangle(0, Height - TabH - bh, Math.Max(0, Width - If(_vOn, bw, 0)), bh)
            _vsb.Visible = _vOn : _hsb.Visible = _hOn
            If sh Is Nothing Then Return
            SetBar(_vsb, sh.RowCount, VisibleCount(sh, True), sh.TopRow)
            SetBar(_hsb, sh.ColumnCount, VisibleCount(sh, False), sh.LeftColumn)
        End Sub

        Private Shared Sub SetBar(b As ScrollBar, count As Integer, visible As Integer, value As Integer)
            b.Maximum = Math.Max(0, count - 1)
            b.LargeChange = Math.Max(1, visible)
            b.Value = Math.Max(0, Math.Min(value, b.Maximum))
        End Sub

        ' 先頭から画面に収まる行（列）の数
        Private Function VisibleCount(sh As SheetView, rows As Boolean) As Integer
            Dim a = CellArea(), n = 0
            Dim room = If(rows, a.Height, a.Width)
            Dim i = If(rows, sh.TopRow, sh.LeftColumn)
            While i < If(rows, sh.RowCount, sh.ColumnCount)
                room -= CInt(If(rows, sh.GetRowHeight(i), sh.ColumnWidth(i)))
                If room < 0 Then Exit While
                n += 1 : i += 1
            End While
            Return n
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            UpdateScrollBars()
            Dim g = e.Graphics
            g.Clear(SystemColors.Control)
            If Active IsNot Nothing Then PaintSheet(g, Active)
            PaintTabs(g)
        End Sub

        Private Sub PaintSheet(g As Graphics, sh As SheetView)
            Dim area = CellArea(), grid = GridArea()
            g.FillRectangle(Brushes.White, area)
            Dim st = g.Save()
            g.SetClip(area)
            Dim drawn As New HashSet(Of CellRange)
            Dim y = area.Top, r = sh.TopRow
            While r < sh.RowCount AndAlso y < area.Bottom
                Dim h = CInt(sh.GetRowHeight(r)), x = area.Left, c = sh.LeftColumn
                While c < sh.ColumnCount AndAlso x < area.Right
                    Dim w = CInt(sh.ColumnWidth(c))
                    Dim sp = sh.FindSpan(r, c)
                    If sp Is Nothing Then
                        PaintOneCell(g, sh, r, c, New Rectangle(x, y, w, h), OverflowWidth(sh, r, c, w))
                    ElseIf drawn.Add(sp) Then
                        PaintOneCell(g, sh, sp.Row, sp.Column, CellRect(sh, sp.Row, sp.Column))
                    End If
                    x += w : c += 1
                End While
                y += h : r += 1
            End While
            If sh.RowCount > 0 AndAlso sh.ColumnCount > 0 Then
                Dim ar = CellRect(sh, sh.ActiveRow, sh.ActiveColumn)
                Using p As New Pen(Color.FromArgb(0, 90, 200), 2)
                    g.DrawRectangle(p, ar.X + 1, ar.Y + 1, ar.Width - 2, ar.Height - 2)
                End Using
            End If
            g.Restore(st)
            ' 行・列の見出し
            st = g.Save()
            g.SetClip(grid)
            Using sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                Dim x = area.Left, c = sh.LeftColumn
                While c < sh.ColumnCount AndAlso x < area.Right
                    Dim rc As New Rectangle(x, 0, CInt(sh.ColumnWidth(c)), HeaderH)
                    g.DrawRectangle(Pens.Gray, rc.X, rc.Y, rc.Width - 1, rc.Height - 1)
                    g.DrawString(ColumnLabel(c), Font, Brushes.Black, rc, sf)
                    x += rc.Width : c += 1
                End While
                y = area.Top : r = sh.TopRow
                While r < sh.RowCount AndAlso y < area.Bottom
                    Dim rc As New Rectangle(0, y, HeaderW, CInt(sh.GetRowHeight(r)))
                    g.DrawRectangle(Pens.Gray, rc.X, rc.Y, rc.Width - 1, rc.Height - 1)
                    g.DrawString((r + 1).ToString(), Font, Brushes.Black, rc, sf)
                    y += rc.Height : r += 1
                End While
            End Using
            g.Restore(st)
        End Sub

        ' 左寄せの文字は、右の空いたセルへはみ出して表示する
        Private Function OverflowWidth(sh As SheetView, r As Integer, c As Integer, w As Integer) As Integer
            Dim d = sh.GetData(r, c, False)
            If d Is Nothing OrElse Not TypeOf d.Value Is String OrElse d.CellType IsNot Nothing OrElse
               (d.HorizontalAlignment <> CellHorizontalAlignment.General AndAlso d.HorizontalAlignment <> CellHorizontalAlignment.Left) Then Return w
            Dim cc = c + 1
            While cc < sh.ColumnCount AndAlso sh.FindSpan(r, cc) Is Nothing AndAlso Convert.ToString(If(sh.GetData(r, cc, False)?.Value, "")) = ""
                w += CInt(sh.ColumnWidth(cc)) : cc += 1
            End While
            Return w
        End Function

        Private Sub PaintOneCell(g As Graphics, sh As SheetView, r As Integer, c As Integer, rect As Rectangle, Optional textWidth As Integer = 0)
            Dim d = If(sh.GetData(r, c, False), New CellData)
            Dim st = g.Save()
            Dim textRect As New Rectangle(rect.X, rect.Y, Math.Max(rect.Width, textWidth), rect.Height)
            g.IntersectClip(textRect)
            If Not d.BackColor.IsEmpty Then
                Using b As New SolidBrush(d.BackColor) : g.FillRectangle(b, rect) : End Using
            End If
            If sh.HorizontalGridLine.Type <> GridLineType.None Then g.DrawLine(Pens.LightGray, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1)
            If sh.VerticalGridLine.Type <> GridLineType.None Then g.DrawLine(Pens.LightGray, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1)
            If d.Value IsNot Nothing Then
                Dim ap As New Appearance With {.BackColor = If(d.BackColor.IsEmpty, Color.White, d.BackColor),
                    .ForeColor = If(d.ForeColor.IsEmpty, ForeColor, d.ForeColor), .Font = If(d.Font, Font), .HorizontalAlignment = d.HorizontalAlignment}
                Dim ct = If(d.CellType, If(TypeOf d.Value Is Image, DirectCast(_imageType, ICellType), _textType))
                ct.PaintCell(g, If(IsNumeric(d.Value), rect, textRect), ap, d.Value, r = sh.ActiveRow AndAlso c = sh.ActiveColumn, sh.Protect, 1.0F)
            End If
            If d.Border IsNot Nothing Then
                If d.Border.Left IsNot Nothing Then g.DrawLine(Pens.Black, rect.Left, rect.Top, rect.Left, rect.Bottom - 1)
                If d.Border.Top IsNot Nothing Then g.DrawLine(Pens.Black, rect.Left, rect.Top, rect.Right - 1, rect.Top)
                If d.Border.Right IsNot Nothing Then g.DrawLine(Pens.Black, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1)
                If d.Border.Bottom IsNot Nothing Then g.DrawLine(Pens.Black, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1)
            End If
            g.Restore(st)
        End Sub

        Private Sub PaintTabs(g As Graphics)
            _tabRects.Clear()
            Dim y = Height - TabH
            g.DrawLine(Pens.Gray, 0, y, Width, y)
            Using sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                g.DrawString("<", Font, Brushes.Black, New RectangleF(0, y, ArrowW, TabH), sf)
                g.DrawString(">", Font, Brushes.Black, New RectangleF(ArrowW, y, ArrowW, TabH), sf)
                Dim ai = ActiveSheetIndex, room = Width - 2 * ArrowW - 4
                If ai >= 0 AndAlso ai < _tabFirst Then _tabFirst = ai
                While ai > _tabFirst AndAlso Enumerable.Range(_tabFirst, ai - _tabFirst + 1).Sum(Function(i) TabWidth(g, i)) > room
                    _tabFirst += 1
                End While
                _tabFirst = Math.Max(0, Math.Min(_tabFirst, _sheets.Count - 1))
                Dim x = 2 * ArrowW + 4
                For i = _tabFirst To _sheets.Count - 1
                    Dim rc As New Rectangle(x, y, TabWidth(g, i), TabH - 2)
                    g.FillRectangle(If(_sheets(i) Is Active, Brushes.White, SystemBrushes.ControlLight), rc)
                    g.DrawRectangle(Pens.Gray, rc)
                    g.DrawString(_sheets(i).SheetName, Font, Brushes.Black, rc, sf)
                    _tabRects.Add(New KeyValuePair(Of Integer, Rectangle)(i, rc))
                    x += rc.Width
                    If x > Width Then Exit For
                Next
            End Using
        End Sub

        Private Function TabWidth(g As Graphics, i As Integer) As Integer
            Return CInt(g.MeasureString(_sheets(i).SheetName, Font).Width) + 16
        End Function

        Private Shared Function ColumnLabel(c As Integer) As String
            Dim s = ""
            c += 1
            While c > 0
                s = ChrW(AscW("A"c) + (c - 1) Mod 26) & s
                c = (c - 1) \ 26
            End While
            Return s
        End Function

        Private Function ColX(sh As SheetView, c As Integer) As Integer
            Dim x = HeaderW
            For k = Math.Min(c, sh.LeftColumn) To Math.Max(c, sh.LeftColumn) - 1
                x += If(c >= sh.LeftColumn, 1, -1) * CInt(sh.ColumnWidth(k))
            Next
            Return x
        End Function

        Private Function RowY(sh As SheetView, r As Integer) As Integer
            Dim y = HeaderH
            For k = Math.Min(r, sh.TopRow) To Math.Max(r, sh.TopRow) - 1
                y += If(r >= sh.TopRow, 1, -1) * CInt(sh.GetRowHeight(k))
            Next
            Return y
        End Function

        ' セルの画面上の位置（結合セルは結合範囲全体）
        Private Function CellRect(sh As SheetView, r As Integer, c As Integer) As Rectangle
            Dim sp = If(sh.FindSpan(r, c), New CellRange(r, c, 1, 1))
            Dim x = ColX(sh, sp.Column), y = RowY(sh, sp.Row)
            Return New Rectangle(x, y, ColX(sh, sp.Column + sp.ColumnCount) - x, RowY(sh, sp.Row + sp.RowCount) - y)
        End Function

        ' ---- 操作 ----

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            EndEdit(True)
            If e.Y >= Height - TabH Then
                If e.X < ArrowW Then
                    SwitchSheet(-1)
                ElseIf e.X < 2 * ArrowW Then
                    SwitchSheet(1)
                Else
                    For Each t In _tabRects
                        If t.Value.Contains(e.Location) Then ActiveSheetIndex = t.Key : Exit For
                    Next
                End If
                Return
            End If
            Dim r, c As Integer
            If HitCell(e.Location, r, c) Then MoveTo(r, c)
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim r, c As Integer
            If HitCell(e.Location, r, c) Then StartEdit(Active.GetText(Active.ActiveRow, Active.ActiveColumn), EditModeReplace)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If Active IsNot Nothing Then ScrollTo(Active.TopRow - Math.Sign(e.Delta) * 3, True)
        End Sub

        Private Function HitCell(p As Point, ByRef r As Integer, ByRef c As Integer) As Boolean
            Dim sh = Active, area = CellArea()
            If sh Is Nothing OrElse Not area.Contains(p) Then Return False
            Dim y = area.Top, x = area.Left
            r = sh.TopRow : c = sh.LeftColumn
            While r < sh.RowCount AndAlso y + sh.GetRowHeight(r) <= p.Y
                y += CInt(sh.GetRowHeight(r)) : r += 1
            End While
            While c < sh.ColumnCount AndAlso x + sh.ColumnWidth(c) <= p.X
                x += CInt(sh.ColumnWidth(c)) : c += 1
            End While
            Return r < sh.RowCount AndAlso c < sh.ColumnCount
        End Function

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            Dim sh = Active
            If sh Is Nothing Then Return MyBase.ProcessCmdKey(msg, keyData)
            Select Case keyData
                Case Keys.Enter, Keys.Tab, Keys.Up, Keys.Down, Keys.Shift Or Keys.Enter, Keys.Shift Or Keys.Tab
                    EndEdit(True)
                    Select Case keyData
                        Case Keys.Enter, Keys.Down : MoveBy(1, 0)
                        Case Keys.Up, Keys.Shift Or Keys.Enter : MoveBy(-1, 0)
                        Case Keys.Tab : MoveBy(0, 1)
                        Case Else : MoveBy(0, -1)
                    End Select
                Case Keys.Left, Keys.Right
                    If _editing Then Return MyBase.ProcessCmdKey(msg, keyData)
                    MoveBy(0, If(keyData = Keys.Left, -1, 1))
                Case Keys.PageUp, Keys.PageDown
                    EndEdit(True)
                    MoveBy(If(keyData = Keys.PageUp, -1, 1) * Math.Max(1, VisibleCount(sh, True)), 0)
                Case Keys.Control Or Keys.PageUp, Keys.Control Or Keys.PageDown
                    SwitchSheet(If(keyData = (Keys.Control Or Keys.PageUp), -1, 1))
                Case Keys.Escape
                    If Not _editing Then Return MyBase.ProcessCmdKey(msg, keyData)
                    EndEdit(False)
                Case Keys.F2
                    If _editing Then Return MyBase.ProcessCmdKey(msg, keyData)
                    StartEdit(sh.GetText(sh.ActiveRow, sh.ActiveColumn), EditModeReplace)
                Case Keys.Delete
                    If _editing OrElse sh.Protect Then Return MyBase.ProcessCmdKey(msg, keyData)
                    If sh.GetText(sh.ActiveRow, sh.ActiveColumn) <> "" Then
                        sh.Cells(sh.ActiveRow, sh.ActiveColumn).Value = Nothing
                        RaiseEvent Change(Me, New ChangeEventArgs(sh.ActiveRow, sh.ActiveColumn))
                    End If
                Case Else
                    Return MyBase.ProcessCmdKey(msg, keyData)
            End Select
            Return True
        End Function

        ' 文字を打つとその文字で編集を始める
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If Not _editing AndAlso Not Char.IsControl(e.KeyChar) AndAlso StartEdit(e.KeyChar.ToString(), False) Then e.Handled = True
        End Sub

        Private Function StartEdit(text As String, selectAll As Boolean) As Boolean
            Dim sh = Active
            If sh Is Nothing OrElse sh.Protect OrElse _editing OrElse sh.RowCount = 0 OrElse sh.ColumnCount = 0 Then Return False
            Dim d = sh.GetData(sh.ActiveRow, sh.ActiveColumn, False)
            If d IsNot Nothing AndAlso TypeOf d.CellType Is ImageCellType Then Return False
            ShowActiveCell(sh)
            Dim rc = Rectangle.Intersect(CellRect(sh, sh.ActiveRow, sh.ActiveColumn), CellArea())
            If rc.Width < 4 OrElse rc.Height < 4 Then Return False
            _editing = True
            _editor.Font = If(d Is Nothing OrElse d.Font Is Nothing, Font, d.Font)
            _editor.Bounds = New Rectangle(rc.X + 2, rc.Y + 2, rc.Width - 4, rc.Height - 4)
            _editor.Text = text
            _editor.Visible = True
            _editor.Focus()
            If selectAll Then _editor.SelectAll() Else _editor.SelectionStart = _editor.TextLength
            Return True
        End Function

        ' 編集を終える。確定して文字が変わっていれば Change を起こす
        Friend Sub EndEdit(commit As Boolean)
            If Not _editing Then Return
            _editing = False
            Dim sh = Active, txt = _editor.Text, hadFocus = _editor.Focused
            _editor.Visible = False
            If hadFocus Then Focus()
            If commit AndAlso sh IsNot Nothing AndAlso txt <> sh.GetText(sh.ActiveRow, sh.ActiveColumn) Then
                sh.Cells(sh.ActiveRow, sh.ActiveColumn).Text = txt
                RaiseEvent Change(Me, New ChangeEventArgs(sh.ActiveRow, sh.ActiveColumn))
            End If
            Invalidate()
        End Sub

        Private Sub MoveBy(dr As Integer, dc As Integer)
            Dim sh = Active
            Dim r = sh.ActiveRow, c = sh.ActiveColumn
            Dim sp = sh.FindSpan(r, c)
            If sp IsNot Nothing AndAlso dr > 0 Then r = sp.Row + sp.RowCount - 1
            If sp IsNot Nothing AndAlso dc > 0 Then c = sp.Column + sp.ColumnCount - 1
            MoveTo(r + dr, c + dc)
        End Sub

        ' 選択セルを移す。移る前に LeaveCell（Cancel で取りやめ）
        Private Sub MoveTo(r As Integer, c As Integer)
            Dim sh = Active
            If sh.RowCount = 0 OrElse sh.ColumnCount = 0 Then Return
            r = Math.Max(0, Math.Min(r, sh.RowCount - 1)) : c = Math.Max(0, Math.Min(c, sh.ColumnCount - 1))
            Dim sp = sh.FindSpan(r, c)
            If sp IsNot Nothing Then r = sp.Row : c = sp.Column
            If r = sh.ActiveRow AndAlso c = sh.ActiveColumn Then Return
            Dim e As New LeaveCellEventArgs(sh.ActiveRow, sh.ActiveColumn, r, c)
            RaiseEvent LeaveCell(Me, e)
            If e.Cancel Then Return
            sh.ActiveRow = r : sh.ActiveColumn = c
            ShowActiveCell(sh)
        End Sub

        ' 選択セルが見えるようにスクロールする
        Friend Sub ShowActiveCell(sh As SheetView)
            If sh IsNot Active Then Return
            Dim area = CellArea()
            If sh.ActiveRow < sh.TopRow Then sh.TopRow = Math.Max(0, sh.ActiveRow)
            While sh.TopRow < sh.ActiveRow AndAlso RowY(sh, sh.ActiveRow) + sh.GetRowHeight(sh.ActiveRow) > area.Bottom
                sh.TopRow += 1
            End While
            If sh.ActiveColumn < sh.LeftColumn Then sh.LeftColumn = Math.Max(0, sh.ActiveColumn)
            While sh.LeftColumn < sh.ActiveColumn AndAlso ColX(sh, sh.ActiveColumn) + sh.ColumnWidth(sh.ActiveColumn) > area.Right
                sh.LeftColumn += 1
            End While
            Invalidate()
        End Sub

        Private Sub ScrollTo(v As Integer, rows As Boolean)
            Dim sh = Active
            If sh Is Nothing Then Return
            EndEdit(True)
            If rows Then sh.TopRow = Math.Max(0, Math.Min(v, sh.RowCount - 1)) Else sh.LeftColumn = Math.Max(0, Math.Min(v, sh.ColumnCount - 1))
            Invalidate()
        End Sub

        Private Sub SwitchSheet(d As Integer)
            Dim i = ActiveSheetIndex + d
            If i >= 0 AndAlso i < _sheets.Count Then ActiveSheetIndex = i
        End Sub
    End Class

End Namespace
