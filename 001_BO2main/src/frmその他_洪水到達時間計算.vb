Imports BochoApp
Imports FarPoint.Win.Spread

''' <summary>
''' Three grids of flow sections (velocity input, Manning, natural channel) plus inflow time feed
''' ClassBO2Calc.CalKozuiTotatu. Every edit rebuilds a fresh ClsKozuiTotatuData from the screen, and
''' that record replaces the job's only when all input is valid and loading has finished.
''' </summary>
Public Class frmその他_洪水到達時間計算

    '読込みが終わるまで（Load の前も）計算結果を案件へ書かない
    Private _isLoading As Boolean = True

    '表の見出し（1 行目）。先頭から 入力列数 の列が入力、残りは計算値
    Private Shared ReadOnly 見出し()() As String = {
        New String() {"区間名", "延長L(m)", "流速V(m/s)", "流下時間(秒)"},
        New String() {"区間名", "延長L(m)", "粗度係数n", "勾配I", "径深R(m)", "流速V(m/s)", "流下時間(秒)"},
        New String() {"区間名", "延長L(m)", "高低差H(m)", "勾配I", "流速W(m/s)", "流下時間(秒)"}}
    Private Shared ReadOnly 入力列数() As Integer = {3, 5, 3}
    Private Shared ReadOnly 表の名前() As String = {"流下区間（流速を入力）", "流下区間（マニング式）", "自然河道区間"}

    ''' <summary>
    ''' The order Fs1, Fs2, Fs3 must match the index order of 見出し, 入力列数, 表の名前 and the three section
    ''' lists, because Array.IndexOf on this array maps a grid back to its index.
    ''' </summary>
    Private Function 表() As FpSpread()
        Return {Fs1, Fs2, Fs3}
    End Function

    Private Sub InitializeForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.SuperBO2_32
        Me.Left = CInt(AppGlobals.FormPosX)
        Me.Top = CInt(AppGlobals.FormPosY)

        _isLoading = True
        ' 保存されている入力を表示し、計算し直して結果を表示
        With AppGlobals.Bo2data.KozuiTotatuData
            TextBox1.Text = .Title
            TextBox9.Text = .PointName
            TextBox8.Text = CStr(.InflowTime)
            TextBox14.Text = CStr(.KravenW1)
            TextBox15.Text = CStr(.KravenW2)
            TextBox16.Text = CStr(.KravenW3)
            ' RyusokuMode 1 selects the Manning table; any other value selects the velocity table.
            RadioButton4.Checked = (.RyusokuMode = 1)
            RadioButton3.Checked = (.RyusokuMode <> 1)
            CheckBox3.Checked = .KravenFlag
            Dim kukan() As List(Of ClsBo2Data.ClsKozuiTotatuData.ClsKukan) = {.Kukan, .ManningKukan, .KravenKukan}
            For i As Integer = 0 To 2
                Dim sh As SheetView = 表()(i).ActiveSheet
                sh.Columns(0).Width = 90
                For c As Integer = 1 To sh.ColumnCount - 1
                    sh.Columns(c).Width = 76
                Next
                ' The sheet grows to hold the heading, the saved sections and 10 spare rows. It is
                ' never shrunk here.
                sh.RowCount = Math.Max(sh.RowCount, kukan(i).Count + 11)
                For r As Integer = 0 To kukan(i).Count - 1
                    Dim k As ClsBo2Data.ClsKozuiTotatuData.ClsKukan = kukan(i)(r)
                    Dim values() As String = {k.Name, CStr(k.L), CStr(k.V), CStr(k.n), CStr(k.I), CStr(k.R), CStr(k.H)}
                    ' This picks which entries of values go into the table's input columns. Table
                    ' 0 takes Name, L, V; table 1 takes Name, L, n, I, R; table 2 takes Name, L,
                    ' H. Data starts at row 1 because row 0 is the heading.
                    Dim cols() As Integer = New Integer()() {New Integer() {0, 1, 2}, New Integer() {0, 1, 3, 4, 5}, New Integer() {0, 1, 6}}(i)
                    For c As Integer = 0 To 入力列数(i) - 1
                        sh.Cells(r + 1, c).Text = values(cols(c))
                    Next
                Next
            Next
        End With
        ' OnModeChanged is called directly because setting Checked to its current value raises no
        ' CheckedChanged. Its 再計算 does nothing while loading, so 計算 is called explicitly. It shows
        ' results but does not write the job.
        OnModeChanged(Nothing, Nothing)
        計算()
        ' The flag is cleared only after the first calculation, so later edits are saved to the
        ' job.
        _isLoading = False
    End Sub

    '選んだ方法の表と入力欄だけを使えるようにする
    Private Sub OnModeChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged, RadioButton4.CheckedChanged, CheckBox3.CheckedChanged
        ' Only the table for the selected velocity method accepts input. Fs3 and the three W boxes
        ' follow CheckBox3.
        Fs1.Enabled = RadioButton3.Checked
        Fs2.Enabled = RadioButton4.Checked
        For Each c As Control In New Control() {Fs3, TextBox14, TextBox15, TextBox16}
            c.Enabled = CheckBox3.Checked
        Next
        再計算()
    End Sub

    Private Sub OnInputChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged, TextBox8.TextChanged, TextBox9.TextChanged, TextBox14.TextChanged, TextBox15.TextChanged, TextBox16.TextChanged
        再計算()
    End Sub

    '表の入力：数値の列に数値以外を入れたら取り消す
    Private Sub OnGridChange(ByVal sender As Object, ByVal e As ChangeEventArgs) Handles Fs1.Change, Fs2.Change, Fs3.Change
        ' Each cell edit is checked first, so a rejected value is already cleared when the
        ' recalculation reads the sheet.
        Dim msg As String = セルを確認(CType(sender, FpSpread), e.Row, e.Column)
        If msg <> "" Then MsgBox(msg, MsgBoxStyle.Exclamation)
        再計算()
    End Sub

    '数値の列のセルが数値でなければ空にしてメッセージを返す
    Friend Function セルを確認(ByVal fs As FpSpread, ByVal row As Integer, ByVal col As Integer) As String
        Dim i As Integer = Array.IndexOf(表(), fs)
        Dim cell As Cell = fs.ActiveSheet.Cells(row, col)
        ' It returns "" without touching the cell for the heading row, the name column, computed
        ' columns, empty cells and numeric text. For example, "abc" typed into Fs2 column 2 is
        ' cleared and the message uses 粗度係数n.
        If row < 1 OrElse col < 1 OrElse col >= 入力列数(i) OrElse cell.Text = "" OrElse IsNumeric(cell.Text) Then Return ""
        cell.Text = ""
        Return 表の名前(i) & "の " & 見出し(i)(col) & " には数値を入力してください"
    End Function

    '入力のある行（見出しを除く）
    Private Shared Function 使用行(ByVal sh As SheetView, ByVal n As Integer) As List(Of Integer)
        ' A row counts if any input column is non-blank, so leftover computed values alone do not
        ' keep a row. Rows come back in ascending order, which 計算 and 結果表示 both rely on to pair
        ' rows with sections.
        Dim rows As New List(Of Integer)
        For r As Integer = 1 To sh.RowCount - 1
            For c As Integer = 0 To n - 1
                If sh.Cells(r, c).Text.Trim() <> "" Then rows.Add(r) : Exit For
            Next
        Next
        Return rows
    End Function

    '入力欄の数値（min 以上、positive なら 0 より大）。誤りはメッセージを返す
    Private Shared Function 数値(ByVal text As String, ByVal name As String, ByRef value As Double, ByVal positive As Boolean) As String
        ' IsNumeric runs first, so CDbl never sees bad text. "0" passes when positive is False and
        ' fails when it is True, while "-1" always fails. On error, value keeps its previous
        ' content.
        If Not IsNumeric(text) OrElse CDbl(text) < 0 OrElse (positive AndAlso CDbl(text) = 0) Then
            Return name & " には" & If(positive, " 0 より大きい", " 0 以上の") & "数値を入力してください"
        End If
        value = CDbl(text)
        Return ""
    End Function

    '画面の入力を読んで計算する。誤りがあればメッセージを返し、案件は変えない
    Friend Function 計算() As String
        ' A new record is built so that invalid input never overwrites the job's saved record. The
        ' job's record is swapped only at the end.
        Dim d As New ClsBo2Data.ClsKozuiTotatuData
        Dim msg As String
        d.Title = TextBox1.Text
        d.PointName = TextBox9.Text
        d.RyusokuMode = If(RadioButton4.Checked, 1, 0)
        d.KravenFlag = CheckBox3.Checked
        ' Each text box's Tag supplies the field name used in the message. Every later check runs
        ' only while msg is still "", so only the first error is reported.
        msg = 数値(TextBox8.Text, TextBox8.Tag, d.InflowTime, False)
        If d.KravenFlag Then
            If msg = "" Then msg = 数値(TextBox14.Text, TextBox14.Tag, d.KravenW1, True)
            If msg = "" Then msg = 数値(TextBox15.Text, TextBox15.Tag, d.KravenW2, True)
            If msg = "" Then msg = 数値(TextBox16.Text, TextBox16.Tag, d.KravenW3, True)
        End If
        Dim kukan() As List(Of ClsBo2Data.ClsKozuiTotatuData.ClsKukan) = {d.Kukan, d.ManningKukan, d.KravenKukan}
        For i As Integer = 0 To 2
            Dim sh As SheetView = 表()(i).ActiveSheet
            ' Sections are added even after an error, but the whole record is discarded by the
            ' early return below.
            For Each r As Integer In 使用行(sh, 入力列数(i))
                ' v(0) is unused, so v(c) lines up with column c; for example, v(1) is L for every
                ' table.
                Dim v(入力列数(i) - 1) As Double
                For c As Integer = 1 To 入力列数(i) - 1
                    '行は表の行見出しの番号（見出し行が 1）。高低差 H は 0 でもよい
                    If msg = "" Then msg = 数値(sh.Cells(r, c).Text, 表の名前(i) & "の " & (r + 1) & " 行目の " & 見出し(i)(c), v(c), Not (i = 2 AndAlso c = 2))
                Next
                Dim k As New ClsBo2Data.ClsKozuiTotatuData.ClsKukan With {.Name = sh.Cells(r, 0).Text, .L = v(1)}
                Select Case i
                    Case 0 : k.V = v(2)
                    Case 1 : k.n = v(2) : k.I = v(3) : k.R = v(4)
                    Case 2 : k.H = v(2)
                End Select
                kukan(i).Add(k)
            Next
        Next
        If msg <> "" Then
            ' These cleared boxes are the ones 結果表示 fills with the formatted times and totals, so
            ' an invalid input leaves them blank.
            For Each tb As TextBox In {TextBox19, TextBox20, TextBox21, TextBox22, TextBox23}
                tb.Text = ""
            Next
            Return msg
        End If

        ' The calculation fills each section's I, V and T and the record's RyukaTime and
        ' TotatuTime, which 結果表示 reads.
        ClassBO2Calc.CalKozuiTotatu(d)
        結果表示(d)
        ' During Load the results are only displayed. EffectiveData and the job's record are set
        ' here and nowhere else in this form.
        If Not _isLoading Then
            d.EffectiveData = True
            AppGlobals.Bo2data.KozuiTotatuData = d
            AppGlobals.JobDataChangeFlag = True
        End If
        Return ""
    End Function

    Private Sub 再計算()
        If Not _isLoading Then 計算()
    End Sub

    '計算結果（表の計算値の列と、合計・到達時間）
    Private Sub 結果表示(ByVal d As ClsBo2Data.ClsKozuiTotatuData)
        Dim kukan() As List(Of ClsBo2Data.ClsKozuiTotatuData.ClsKukan) = {d.Kukan, d.ManningKukan, d.KravenKukan}
        For i As Integer = 0 To 2
            Dim sh As SheetView = 表()(i).ActiveSheet
            ' The heading row is rewritten on every display so it always matches 見出し.
            For c As Integer = 0 To 見出し(i).Length - 1
                sh.Cells(0, c).Text = 見出し(i)(c)
                sh.Cells(0, c).BackColor = SystemColors.Control
            Next
            Dim rows As List(Of Integer) = 使用行(sh, 入力列数(i))
            For r As Integer = 1 To sh.RowCount - 1
                ' A row's position in rows equals its section's index in kukan(i), because 計算
                ' added sections in the same ascending order from the same unchanged sheet.
                Dim j As Integer = rows.IndexOf(r)
                Dim values As New List(Of String)
                If j >= 0 Then
                    Dim k As ClsBo2Data.ClsKozuiTotatuData.ClsKukan = kukan(i)(j)
                    ' The values fill the computed columns left to right: T for table 0; V and T
                    ' for table 1; I, W and T for table 2. That gives 1, 2 and 3 values, matching
                    ' the heading length minus 入力列数.
                    If i = 2 Then values.Add(Format(k.I, "0.00000"))
                    If i > 0 Then values.Add(Format(k.V, "#0.00"))
                    values.Add(Format(k.T, "#0.0"))
                End If
                For c As Integer = 入力列数(i) To sh.ColumnCount - 1
                    sh.Cells(r, c).Text = If(j >= 0, values(c - 入力列数(i)), "")
                    sh.Cells(r, c).BackColor = Color.WhiteSmoke
                Next
            Next
        Next
        '選んだ区間と自然河道区間の合計
        Dim used As IEnumerable(Of ClsBo2Data.ClsKozuiTotatuData.ClsKukan) = If(d.RyusokuMode = 1, d.ManningKukan, d.Kukan)
        If d.KravenFlag Then used = used.Concat(d.KravenKukan)
        Dim sumL As Double = used.Sum(Function(k) k.L)
        Dim sumT As Double = used.Sum(Function(k) k.T)
        TextBox21.Text = Format(sumL, "#0.0")
        TextBox22.Text = Format(sumT, "#0.0")
        ' The mean speed is left blank when the total time is 0, which avoids dividing by zero.
        TextBox23.Text = If(sumT > 0, Format(sumL / sumT, "#0.00"), "")
        TextBox19.Text = Format(d.RyukaTime, "#0.00")
        TextBox20.Text = Format(d.TotatuTime, "#0.00")
    End Sub

#Region "表のメニュー（PopupMenu1 は Fs1、PopupMenu2 は Fs2、PopupMenu3 は Fs3）"
    Private Function GridOf(ByVal menuItem As Object) As FpSpread
        ' The clicked item's Owner is the context menu, and its position among the three menus
        ' selects the grid.
        Dim menu As ToolStrip = CType(menuItem, ToolStripItem).Owner
        Return 表()(Array.IndexOf(New ToolStrip() {PopupMenu1, PopupMenu2, PopupMenu3}, menu))
    End Function

    '選択セル（行, 列）。見出しの行は除く
    Private Shared Function ActiveCellOf(ByVal fs As FpSpread) As Point
        ' Tag holds the current cell as (column, row), set by OnGridLeaveCell. Before any move it
        ' defaults to column 0, row 1, and the row is clamped to 1 so paste and insert never touch
        ' the heading.
        Dim p As Point = If(fs.Tag Is Nothing, New Point(0, 1), CType(fs.Tag, Point))
        Return New Point(p.X, Math.Max(1, p.Y))
    End Function

    Private Sub OnGridLeaveCell(ByVal sender As Object, ByVal e As LeaveCellEventArgs) Handles Fs1.LeaveCell, Fs2.LeaveCell, Fs3.LeaveCell
        ' LeaveCell reports the destination cell, so Tag tracks the cell now selected.
        CType(sender, FpSpread).Tag = New Point(e.NewColumn, e.NewRow)
    End Sub

    '貼付けはクリップボードに文字があるとき
    Private Sub OnPopupMenuOpening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles PopupMenu1.Opening, PopupMenu2.Opening, PopupMenu3.Opening
        Dim items() As ToolStripItem = {貼付けToolStripMenuItemFs1, 貼付けToolStripMenuItemFs2, 貼付けToolStripMenuItemFs3}
        items(Array.IndexOf(New ContextMenuStrip() {PopupMenu1, PopupMenu2, PopupMenu3}, sender)).Enabled = Clipboard.ContainsText()
    End Sub

    '[コピー] 表の入力行をタブ区切りで
    Private Sub OnGridCopyClick(ByVal sender As Object, ByVal e As EventArgs) Handles コピーToolStripMenuItemFs1.Click, コピーToolStripMenuItemFs2.Click, コピーToolStripMenuItemFs3.Click
        Dim sh As SheetView = GridOf(sender).ActiveSheet
        ' A last row below 1 means only the heading has data, so nothing is copied. Computed
        ' columns are copied too, both into AppGlobals.ClipBoardText and as tab-separated text.
        Dim last As Integer = sh.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
        If last < 1 Then Return
        AppGlobals.ClipBoardText = New AppGlobals.TextGrid(last, sh.ColumnCount)
        Dim txt As New System.Text.StringBuilder
        For r As Integer = 1 To last
            For c As Integer = 0 To sh.ColumnCount - 1
                AppGlobals.ClipBoardText.Str(r - 1, c) = sh.Cells(r, c).Text
                txt.Append(sh.Cells(r, c).Text).Append(If(c < sh.ColumnCount - 1, vbTab, vbCrLf))
            Next
        Next
        Clipboard.SetText(txt.ToString())
    End Sub

    '[貼付け] 選択セルから（数値の列に数値以外があれば取り消す）
    Private Sub OnGridPasteClick(ByVal sender As Object, ByVal e As EventArgs) Handles 貼付けToolStripMenuItemFs1.Click, 貼付けToolStripMenuItemFs2.Click, 貼付けToolStripMenuItemFs3.Click
        Dim fs As FpSpread = GridOf(sender)
        Dim p As Point = ActiveCellOf(fs)
        AppGlobals.ClipBoardGetText()
        Dim msg As String = ""
        With AppGlobals.ClipBoardText
            ' The sheet grows so the pasted rows fit, with one spare row. Columns are never added;
            ' the block is clipped at the right edge. For example, 4 columns pasted at column 2 of
            ' a 4-column sheet write only 2.
            fs.ActiveSheet.RowCount = Math.Max(fs.ActiveSheet.RowCount, p.Y + .RowCount + 1)
            For r As Integer = 0 To .RowCount - 1
                For c As Integer = 0 To Math.Min(.ColCount, fs.ActiveSheet.ColumnCount - p.X) - 1
                    fs.ActiveSheet.Cells(p.Y + r, p.X + c).Text = .Str(r, c)
                    ' Checking stops at the first rejected cell, whose message is shown once after
                    ' the loop.
                    If msg = "" Then msg = セルを確認(fs, p.Y + r, p.X + c)
                Next
            Next
        End With
        If msg <> "" Then MsgBox(msg, MsgBoxStyle.Exclamation)
        再計算()
    End Sub

    '[行挿入] [行削除] 選択セルの行
    Private Sub OnGridInsertRowClick(ByVal sender As Object, ByVal e As EventArgs) Handles 行挿入ToolStripMenuItemFs1.Click, 行挿入ToolStripMenuItemFs2.Click, 行挿入ToolStripMenuItemFs3.Click
        Dim fs As FpSpread = GridOf(sender)
        ' The new blank row pushes the selected row down, so the sheet grows by one row.
        fs.ActiveSheet.AddRows(ActiveCellOf(fs).Y, 1)
        再計算()
    End Sub

    Private Sub OnGridDeleteRowClick(ByVal sender As Object, ByVal e As EventArgs) Handles 行削除ToolStripMenuItemFs1.Click, 行削除ToolStripMenuItemFs2.Click, 行削除ToolStripMenuItemFs3.Click
        Dim fs As FpSpread = GridOf(sender)
        ' This returns when the selected row is not a row of the sheet.
        If ActiveCellOf(fs).Y >= fs.ActiveSheet.RowCount Then Return
        fs.ActiveSheet.RemoveRows(ActiveCellOf(fs).Y, 1)
        ' A blank row is appended so the row count stays the same after the delete.
        fs.ActiveSheet.AddRows(fs.ActiveSheet.RowCount, 1)
        再計算()
    End Sub
#End Region

    '[計算書出力] 計算し直して印刷画面を開く（開いている間は洪水到達時間のフラグを立てておく）
    Private Sub OnPrintClick(sender As Object, e As EventArgs) Handles Button5.Click
        ' The record is recalculated first so that the report matches the screen; because loading
        ' is over, this also stores it in the job.
        Dim msg As String = 計算()
        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.Exclamation)
            Return
        End If

        ' The print flag's previous value is restored once the dialog closes, so the flag is set
        ' only while the print form is open.
        Dim saved As Boolean = AppGlobals.PrnCalculationKozuiArrivalFlag
        AppGlobals.PrnCalculationKozuiArrivalFlag = True
        Dim frm As New frm横越流式_結果印刷
        frm.ShowDialog(Me)
        frm.Dispose()
        AppGlobals.PrnCalculationKozuiArrivalFlag = saved
    End Sub

End Class
