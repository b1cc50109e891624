' Stands in for the commercial FarPoint Spread grid: a working replacement with only the members this program calls.
' FarPoint.Win.Spread: the sheet (cell store, rows, columns, spans, borders) and its cell, row and column views.
Imports System.ComponentModel
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Namespace FarPoint.Win.Spread

    ' 1セル分の保存内容
    Friend Class CellData
        Public Value As Object
        Public CellType As ICellType
        Public BackColor As Color = Color.Empty
        Public ForeColor As Color = Color.Empty
        Public Font As Font
        Public HorizontalAlignment As CellHorizontalAlignment
        Public Border As ComplexBorder
        Public Function Clone() As CellData
            Return DirectCast(MemberwiseClone(), CellData)
        End Function
    End Class

    Public Class SheetView
        Implements ISupportInitialize

        Friend Const DefaultRowHeight As Single = 20, DefaultColumnWidth As Single = 64
        Friend Data As New Dictionary(Of Integer, Dictionary(Of Integer, CellData))   ' 行 → 列 → セル
        Friend Heights As New Dictionary(Of Integer, Single)
        Friend Widths As New Dictionary(Of Integer, Single)
        Friend PageBreaks As New Dictionary(Of Integer, Boolean)
        Friend Spans As New List(Of CellRange)
        Friend Owner As FpSpread
        Friend ActiveRow, ActiveColumn, TopRow, LeftColumn As Integer
        Private _rowCount, _columnCount As Integer

        Public Property SheetName As String
        Public Property Protect As Boolean
        Public Property PrintInfo As PrintInfo
        Public Property HorizontalGridLine As GridLine
        Public Property VerticalGridLine As GridLine

        Public Sub New()
            Reset()
        End Sub

        Public Sub Reset()
            Data.Clear() : Heights.Clear() : Widths.Clear() : PageBreaks.Clear() : Spans.Clear()
            _rowCount = 100 : _columnCount = 26
            SheetName = "Sheet1" : Protect = False : PrintInfo = New PrintInfo
            HorizontalGridLine = New GridLine(GridLineType.Flat) : VerticalGridLine = New GridLine(GridLineType.Flat)
            ActiveRow = 0 : ActiveColumn = 0 : TopRow = 0 : LeftColumn = 0
            Changed()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Changed()
        End Sub

        Public Property RowCount As Integer
            Get
                Return _rowCount
            End Get
            Set(value As Integer)
                _rowCount = Math.Max(0, value) : Changed()
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return _columnCount
            End Get
            Set(value As Integer)
                _columnCount = Math.Max(0, value) : Changed()
            End Set
        End Property

        Public ReadOnly Property Cells As Cells
            Get
                Return New Cells(Me)
            End Get
        End Property
        Public ReadOnly Property Rows As Rows
            Get
                Return New Rows(Me)
            End Get
        End Property
        Public ReadOnly Property Columns As Columns
            Get
                Return New Columns(Me)
            End Get
        End Property

        Public Sub SetActiveCell(row As Integer, column As Integer)
            ActiveRow = row : ActiveColumn = column
            If Owner IsNot Nothing Then Owner.ShowActiveCell(Me)
        End Sub

        Public Sub SetRowPageBreak(row As Integer, value As Boolean)
            If value Then PageBreaks(row) = True Else PageBreaks.Remove(row)
        End Sub

        Public Function GetRowHeight(row As Integer) As Single
            Dim h As Single
            Return If(Heights.TryGetValue(row, h), h, DefaultRowHeight)
        End Function

        ''' <summary>
        ''' The flags argument is ignored and only a stored value that is neither Nothing nor an
        ''' empty string makes a row count, unlike FarPoint Spread, where the NonEmptyItemFlag value
        ''' chooses which kinds of cell content make a row non-empty.
        ''' </summary>
        Public Function GetLastNonEmptyRow(flags As NonEmptyItemFlag) As Integer
            Dim last = -1
            For Each row In Data
                If row.Key > last AndAlso row.Value.Values.Any(Function(d) d.Value IsNot Nothing AndAlso Not "".Equals(d.Value)) Then last = row.Key
            Next
            Return last
        End Function

        Public Sub AddSpanCell(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Spans.RemoveAll(Function(s) s.Row = row AndAlso s.Column = column)
            Spans.Add(New CellRange(row, column, rowCount, columnCount))
            _rowCount = Math.Max(_rowCount, row + rowCount) : _columnCount = Math.Max(_columnCount, column + columnCount)
            Changed()
        End Sub

        Public Sub SetOutlineBorder(range As CellRange, border As ComplexBorder)
            For r = range.Row To range.Row + range.RowCount - 1
                For c = range.Column To range.Column + range.ColumnCount - 1
                    MergeBorder(r, c, If(c = range.Column, border.Left, Nothing), If(r = range.Row, border.Top, Nothing),
                                If(c = range.Column + range.ColumnCount - 1, border.Right, Nothing), If(r = range.Row + range.RowCount - 1, border.Bottom, Nothing))
                Next
            Next
        End Sub

        ' 範囲内側の線：左右の辺が縦線、上下の辺が横線
        Public Sub SetInsideBorder(range As CellRange, border As ComplexBorder)
            For r = range.Row To range.Row + range.RowCount - 1
                For c = range.Column To range.Column + range.ColumnCount - 1
                    MergeBorder(r, c, If(c > range.Column, border.Left, Nothing), If(r > range.Row, border.Top, Nothing),
                                If(c < range.Column + range.ColumnCount - 1, border.Right, Nothing), If(r < range.Row + range.RowCount - 1, border.Bottom, Nothing))
                Next
            Next
        End Sub

        Private Sub MergeBorder(r As Integer, c As Integer, l As ComplexBorderSide, t As ComplexBorderSide, rt As ComplexBorderSide, b As ComplexBorderSide)
            If l Is Nothing AndAlso t Is Nothing AndAlso rt Is Nothing AndAlso b Is Nothing Then Return
            Dim d = GetData(r, c, True)
            d.Border = If(d.Border Is Nothing, New ComplexBorder(l, t, rt, b), d.Border.Merge(l, t, rt, b))
            Changed()
        End Sub

        Public Sub AddRows(row As Integer, count As Integer)
            ShiftRows(row, count)
            _rowCount += count
            Changed()
        End Sub

        Public Sub RemoveRows(row As Integer, count As Integer)
            ShiftRows(row, -count)
            _rowCount = Math.Max(0, _rowCount - count)
            If ActiveRow >= _rowCount Then ActiveRow = Math.Max(0, _rowCount - 1)
            Changed()
        End Sub

        Public Sub RemoveColumns(column As Integer, count As Integer)
            For Each row In Data.Values
                Shift(row, column, -count)
            Next
            Shift(Widths, column, -count)
            For Each s In Spans.ToArray()
                If Not Squeeze(s.Column, s.ColumnCount, column, -count) Then Spans.Remove(s)
            Next
            _columnCount = Math.Max(0, _columnCount - count)
            If ActiveColumn >= _columnCount Then ActiveColumn = Math.Max(0, _columnCount - 1)
            Changed()
        End Sub

        Public Sub CopyRange(fromRow As Integer, fromColumn As Integer, toRow As Integer, toColumn As Integer, rowCount As Integer, columnCount As Integer, dataOnly As Boolean)
            Dim src(rowCount - 1, columnCount - 1) As CellData
            For r = 0 To rowCount - 1
                For c = 0 To columnCount - 1
                    Dim d = GetData(fromRow + r, fromColumn + c, False)
                    If d IsNot Nothing Then src(r, c) = d.Clone()
                Next
            Next
            Dim srcSpans = Spans.Where(Function(s) s.Row >= fromRow AndAlso s.Row < fromRow + rowCount AndAlso s.Column >= fromColumn AndAlso s.Column < fromColumn + columnCount).ToList()
            For r = 0 To rowCount - 1
                For c = 0 To columnCount - 1
                    If dataOnly Then
                        If src(r, c) IsNot Nothing OrElse GetData(toRow + r, toColumn + c, False) IsNot Nothing Then
                            GetData(toRow + r, toColumn + c, True).Value = If(src(r, c) Is Nothing, Nothing, src(r, c).Value)
                        End If
                    ElseIf src(r, c) Is Nothing Then
                        If Data.ContainsKey(toRow + r) Then Data(toRow + r).Remove(toColumn + c)
                    Else
                        GetData(toRow + r, toColumn + c, True)
                        Data(toRow + r)(toColumn + c) = src(r, c)
                    End If
                Next
            Next
            If Not dataOnly Then
                Spans.RemoveAll(Function(s) s.Row >= toRow AndAlso s.Row < toRow + rowCount AndAlso s.Column >= toColumn AndAlso s.Column < toColumn + columnCount)
                For Each s In srcSpans
                    Spans.Add(New CellRange(s.Row - fromRow + toRow, s.Column - fromColumn + toColumn, s.RowCount, s.ColumnCount))
                Next
            End If
            Changed()
        End Sub

        ' --- 内部 ---

        ' セルの保存内容。create のときは無ければ作り、行数・列数を広げる
        Friend Function GetData(r As Integer, c As Integer, create As Boolean) As CellData
            Dim row As Dictionary(Of Integer, CellData) = Nothing
            Dim d As CellData = Nothing
            If Data.TryGetValue(r, row) AndAlso row.TryGetValue(c, d) Then Return d
            If Not create Then Return Nothing
            If r < 0 OrElse c < 0 Then Throw New ArgumentOutOfRangeException(If(r < 0, "row", "column"))
            If row Is Nothing Then row = New Dictionary(Of Integer, CellData) : Data(r) = row
            d = New CellData : row(c) = d
            If r >= _rowCount Then _rowCount = r + 1
            If c >= _columnCount Then _columnCount = c + 1
            Return d
        End Function

        Friend Function GetText(r As Integer, c As Integer) As String
            Dim d = GetData(r, c, False)
            Return If(d Is Nothing, "", TextCellType.FormatValue(d.CellType, d.Value))
        End Function

        Friend Function ColumnWidth(c As Integer) As Single
            Dim w As Single
            Return If(Widths.TryGetValue(c, w), w, DefaultColumnWidth)
        End Function

        Friend Function FindSpan(r As Integer, c As Integer) As CellRange
            For Each s In Spans
                If s.Contains(r, c) Then Return s
            Next
            Return Nothing
        End Function

        Friend Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

        Private Sub ShiftRows(row As Integer, count As Integer)
            Shift(Data, row, count) : Shift(Heights, row, count) : Shift(PageBreaks, row, count)
            For Each s In Spans.ToArray()
                If Not Squeeze(s.Row, s.RowCount, row, count) Then Spans.Remove(s)
            Next
        End Sub

        ' count > 0: at の位置に count 個挿入、count < 0: at から -count 個削除して詰める
        Private Shared Sub Shift(Of T)(d As Dictionary(Of Integer, T), at As Integer, count As Integer)
            Dim moved = d.Where(Function(kv) kv.Key >= at).ToList()
            For Each kv In moved
                d.Remove(kv.Key)
            Next
            For Each kv In moved
                If count > 0 OrElse kv.Key >= at - count Then d(kv.Key + count) = kv.Value
            Next
        End Sub

        ' 結合範囲 (start, len) を行・列の挿入・削除に合わせる。消えたら False
        Private Shared Function Squeeze(ByRef start As Integer, ByRef len As Integer, at As Integer, count As Integer) As Boolean
            If count > 0 Then
                If start >= at Then start += count Else If start + len > at Then len += count
                Return True
            End If
            Dim n = -count
            Dim map = Function(x As Integer) If(x <= at, x, If(x >= at + n, x - n, at))
            Dim e = map(start + len)
            start = map(start) : len = e - start
            Return len > 0
        End Function

        Friend Shared Function PngBytes(img As Image) As Byte()
            Using bmp As New Bitmap(Math.Max(1, img.Width), Math.Max(1, img.Height)), ms As New IO.MemoryStream
                Using g = Graphics.FromImage(bmp)
                    g.DrawImage(img, 0, 0, bmp.Width, bmp.Height)
                End Using
                bmp.Save(ms, Imaging.ImageFormat.Png)
                Return ms.ToArray()
            End Using
        End Function
    End Class

    Public Class Cells
        Private ReadOnly _sheet As SheetView
        Friend Sub New(sheet As SheetView)
            _sheet = sheet
        End Sub
        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return New Cell(_sheet, row, column)
            End Get
        End Property
    End Class

    ' セルの窓口：読むときは保存内容（無ければ既定値）、書くときは保存内容を作る
    Public Class Cell
        Private ReadOnly _sheet As SheetView, _row, _column As Integer
        Friend Sub New(sheet As SheetView, row As Integer, column As Integer)
            _sheet = sheet : _row = row : _column = column
        End Sub

        Private ReadOnly Property D As CellData
            Get
                Return If(_sheet.GetData(_row, _column, False), New CellData)
            End Get
        End Property
        Private ReadOnly Property W As CellData
            Get
                _sheet.Changed()
                Return _sheet.GetData(_row, _column, True)
            End Get
        End Property

        Public Property Value As Object
            Get
                Return D.Value
            End Get
            Set(value As Object)
                W.Value = value
            End Set
        End Property

        ' Text を設定すると Value はその文字列になる
        Public Property Text As String
            Get
                Return _sheet.GetText(_row, _column)
            End Get
            Set(value As String)
                W.Value = value
            End Set
        End Property

        Public Property CellType As ICellType
            Get
                Return D.CellType
            End Get
            Set(value As ICellType)
                W.CellType = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return D.BackColor
            End Get
            Set(value As Color)
                W.BackColor = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return D.ForeColor
            End Get
            Set(value As Color)
                W.ForeColor = value
            End Set
        End Property

        Public Property Font As Font
            Get
                Return D.Font
            End Get
            Set(value As Font)
                W.Font = value
            End Set
        End Property

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return D.HorizontalAlignment
            End Get
            Set(value As CellHorizontalAlignment)
                W.HorizontalAlignment = value
            End Set
        End Property

        Public Property Border As ComplexBorder
            Get
                Return D.Border
            End Get
            Set(value As ComplexBorder)
                W.Border = value
            End Set
        End Property
    End Class

    Public Class Rows
        Private ReadOnly _sheet As SheetView
        Friend Sub New(sheet As SheetView)
            _sheet = sheet
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return New Row(_sheet, index)
            End Get
        End Property
    End Class

    Public Class Row
        Private ReadOnly _sheet As SheetView, _index As Integer
        Friend Sub New(sheet As SheetView, index As Integer)
            _sheet = sheet : _index = index
        End Sub
        Public Property Height As Single
            Get
                Return _sheet.GetRowHeight(_index)
            End Get
            Set(value As Single)
                _sheet.Heights(_index) = value : _sheet.Changed()
            End Set
        End Property
    End Class

    Public Class Columns
        Private ReadOnly _sheet As SheetView
        Friend Sub New(sheet As SheetView)
            _sheet = sheet
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return New Column(_sheet, index)
            End Get
        End Property
    End Class

    Public Class Column
        Private ReadOnly _sheet As SheetView, _index As Integer
        Friend Sub New(sheet As SheetView, index As Integer)
            _sheet = sheet : _index = index
        End Sub
        Public Property Width As Single
            Get
                Return _sheet.ColumnWidth(_index)
            End Get
            Set(value As Single)
                _sheet.Widths(_index) = value : _sheet.Changed()
            End Set
        End Property
    End Class

End Namespace
