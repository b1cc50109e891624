Imports FarPoint.Win.Spread

Namespace Global.部品集G

    ''' <summary>
    ''' 表（FpSpread）の共通処理：列の設定、値の読取り、行の挿入・削除、コピー・貼付け
    ''' </summary>
    Public Module 部品集

        '表の列数・列幅・行数を設定する
        Public Sub 表の設定(ByVal sheet As SheetView, ByVal widths() As Single, ByVal rowCount As Integer)
            ' The sheet ends with exactly one column per width, so passing three widths leaves
            ' three columns, whatever the count was before.
            sheet.ColumnCount = widths.Length
            sheet.RowCount = rowCount
            For c As Integer = 0 To widths.Length - 1
                sheet.Columns(c).Width = widths(c)
            Next
        End Sub

        'セルの文字（前後の空白を除く）
        Public Function セルの文字(ByVal sheet As SheetView, ByVal row As Integer, ByVal col As Integer) As String
            ' Trimming makes a cell that holds only spaces count as empty in 空の行, 最終行 and 数値でないセル.
            Return sheet.Cells(row, col).Text.Trim()
        End Function

        'firstCol から右の列がすべて空の行か
        Public Function 空の行(ByVal sheet As SheetView, ByVal row As Integer, ByVal firstCol As Integer) As Boolean
            ' Columns left of firstCol are not looked at, so a row with text only there still
            ' counts as empty.
            For c As Integer = firstCol To sheet.ColumnCount - 1
                If セルの文字(sheet, row, c) <> "" Then Return False
            Next
            Return True
        End Function

        '値のある最後の行（なければ -1）
        Public Function 最終行(ByVal sheet As SheetView, ByVal firstCol As Integer) As Integer
            ' Scanning from the bottom makes the first non-empty row found the last one; with
            ' RowCount 0 the loop never runs and -1 comes back.
            For r As Integer = sheet.RowCount - 1 To 0 Step -1
                If Not 空の行(sheet, r, firstCol) Then Return r
            Next
            Return -1
        End Function

        '数値でないセルを赤字にする。数値でないセルの最初の行を返す（なければ -1）
        Public Function 数値でないセル(ByVal sheet As SheetView, ByVal cols() As Integer) As Integer
            Dim first As Integer = -1
            For r As Integer = 0 To sheet.RowCount - 1
                For Each c As Integer In cols
                    Dim s As String = セルの文字(sheet, r, c)
                    ' Blank cells pass, and IsNumeric decides the rest, so "1.5" passes and "abc"
                    ' turns red.
                    If s <> "" AndAlso Not IsNumeric(s) Then
                        sheet.Cells(r, c).ForeColor = Color.Red
                        ' Only the first failing row is kept, though every failing cell is
                        ' painted: bad cells in rows 4 and 7 return 4.
                        If first < 0 Then first = r
                    ElseIf sheet.Cells(r, c).ForeColor = Color.Red Then
                        sheet.Cells(r, c).ForeColor = Color.Empty
                    End If
                Next
            Next
            Return first
        End Function

        'row の位置に空の行を挿入する
        Public Sub 行挿入(ByVal sheet As SheetView, ByVal row As Integer)
            ' The row is clamped into 0..RowCount: with 10 rows, -1 inserts at the top and 15
            ' appends at index 10.
            sheet.AddRows(Math.Max(0, Math.Min(row, sheet.RowCount)), 1)
        End Sub

        'row の行を削除して下の行を詰める（行数は変えない）
        Public Sub 行削除(ByVal sheet As SheetView, ByVal row As Integer)
            If row < 0 OrElse row >= sheet.RowCount Then Exit Sub
            sheet.RemoveRows(row, 1)
            ' Adding one row at the end after the removal keeps RowCount as it was.
            sheet.AddRows(sheet.RowCount, 1)
        End Sub

        'firstCol から右の値をタブ区切りでクリップボードにコピーする
        Public Sub 表のコピー(ByVal sheet As SheetView, ByVal firstCol As Integer)
            Dim last As Integer = 最終行(sheet, firstCol)
            ' A sheet with no values returns before Clipboard.SetText, so the clipboard keeps its
            ' old content.
            If last < 0 Then Exit Sub
            Dim sb As New System.Text.StringBuilder
            For r As Integer = 0 To last
                For c As Integer = firstCol To sheet.ColumnCount - 1
                    ' Tabs go only between columns and every row ends in CRLF, up to the last row
                    ' with values; the text is not trimmed here, unlike セルの文字.
                    If c > firstCol Then sb.Append(vbTab)
                    sb.Append(sheet.Cells(r, c).Text)
                Next
                sb.Append(vbCrLf)
            Next
            Clipboard.SetText(sb.ToString())
        End Sub

        'クリップボードの表（タブ区切り）を row, col から貼付ける。足りない行は増やし、はみ出す列は捨てる。貼付けた行数を返す
        Public Function 表の貼付け(ByVal sheet As SheetView, ByVal row As Integer, ByVal col As Integer) As Integer
            ' This fills BochoApp.AppGlobals.ClipBoardText, whose RowCount, ColCount and Str are
            ' read below.
            BochoApp.AppGlobals.ClipBoardGetText()
            With BochoApp.AppGlobals.ClipBoardText
                For i As Integer = 0 To .RowCount - 1
                    ' Rows grow to fit: pasting 5 rows at row 8 into a 10-row sheet makes RowCount
                    ' 13.
                    If row + i >= sheet.RowCount Then sheet.RowCount = row + i + 1
                    For j As Integer = 0 To .ColCount - 1
                        ' Columns past the right edge are skipped rather than added.
                        If col + j < sheet.ColumnCount Then sheet.Cells(row + i, col + j).Text = .Str(i, j)
                    Next
                Next
                ' The count is the clipboard's row count, including rows whose columns all fell
                ' outside the sheet.
                Return .RowCount
            End With
        End Function

    End Module

End Namespace
