Imports BochoApp

''' <summary>
''' 初期設定：越流係数（No.1～5）、本間公式の補正、計算の設定、印刷の設定
''' </summary>
Partial Class frm初期設定

    '越流係数の欄の並び（ClsEturyuSekiParam のフィールド名。見出しは Label19～27）
    Private Shared ReadOnly 係数名() As String = {"H2H1a", "KanzenPramA", "KanzenPramB", "H2H1b", "NotKanzenPramAu", "NotKanzenPramBu", "ParamUu", "MoguriPramA", "MoguriPramB"}
    ''' <summary>
    ''' Two rows of nine boxes. Row 0 shows set No.表示No and row 1 shows No.表示No+1. The column order
    ''' matches 係数名, so 係数欄(row)(col) edits the field named 係数名(col).
    ''' </summary>
    Private 係数欄()() As TextBox
    ''' <summary>
    ''' Indexes 0 to 5, with index 0 unused; No.1 to 5 sit at their own index. Edits stay here until
    ''' Button1 saves them, and Button2 discards them with the form.
    ''' </summary>
    Private 越流係数(5) As ClsEturyuSekiParam
    ''' <summary>
    ''' The starting 0 means no page is shown yet, so the first page change stores nothing.
    ''' </summary>
    Private 表示No As Integer = 0   '表示している頁の先頭の No（1, 3, 5）

    Public Sub New()
        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()
        係数欄 = {New TextBox() {TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox9, TextBox10, TextBox11},
                  New TextBox() {TextBox12, TextBox13, TextBox14, TextBox15, TextBox16, TextBox17, TextBox18, TextBox19, TextBox20}}
    End Sub

    '現在の設定を表示する
    Private Sub frm初期設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With AppGlobals.modCommon
            ' All five sets are loaded before the page is first shown, because the page change
            ' reads them from 越流係数.
            For no As Integer = 1 To 5
                越流係数(no) = .GetEturyuKeisu(no)
            Next
            TextBox21.Text = CStr(._HoseiI)
            TextBox22.Text = CStr(._HoseiDeg)
            TextBox23.Text = CStr(._HoseiAlf)
            RadioButton1.Checked = (.GetcircleOrificeFlag() <> 0)
            RadioButton2.Checked = Not RadioButton1.Checked
            TextBox24.Text = CStr(.GetkasenHoryuKeisanFlag())
            TextBox25.Text = CStr(._kasenHoryuMiekenFlag)
        End With
        RadioButton3.Checked = (AppGlobals.OutputA4TateOnly = 1)
        RadioButton4.Checked = Not RadioButton3.Checked
        CheckBox1.Checked = (AppGlobals.OutputPageNo = 1)
        TextBox1.Text = CStr(AppGlobals.OutputMaxTime)
        TextBox26.Text = CStr(AppGlobals.OutputNoDate)
        ' This change raises SelectedIndexChanged, which shows No.1 and No.2 without validating
        ' because 表示No is still 0.
        ComboBox1.SelectedIndex = 0
    End Sub

    '越流係数の頁（2 組ずつ）を替える
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Index 0 gives No.1, index 1 gives No.3 and index 2 gives No.5.
        Dim no As Integer = ComboBox1.SelectedIndex * 2 + 1
        If no = 表示No Then Exit Sub
        ' Before leaving a page, its values are validated and stored. On failure the combo goes
        ' back to the page still shown (表示No 3 gives index 1), and that re-entry exits at the
        ' check above.
        If 表示No > 0 AndAlso Not 係数を取込む() Then
            ComboBox1.SelectedIndex = (表示No - 1) \ 2
            Exit Sub
        End If
        表示No = no
        Label28.Text = "No." & no
        ' Page No.5 has no second set, so its second row is blank and disabled.
        Label29.Text = If(no < 5, "No." & (no + 1), "")
        For row As Integer = 0 To 1
            ' Each field is read by reflection under its name in 係数名. A name missing from
            ' ClsEturyuSekiParam makes GetField return Nothing, and the call then throws.
            For col As Integer = 0 To 8
                係数欄(row)(col).Enabled = (no + row <= 5)
                係数欄(row)(col).Text = If(no + row <= 5, CStr(GetType(ClsEturyuSekiParam).GetField(係数名(col)).GetValue(越流係数(no + row))), "")
            Next
        Next
    End Sub

    '数値でない欄があれば、その欄とメッセージを返す
    Friend Function 入力を確かめる(ByRef errBox As TextBox) As String
        Dim 見出し() As Label = {Label19, Label20, Label21, Label22, Label23, Label24, Label25, Label26, Label27}
        For row As Integer = 0 To 1
            For col As Integer = 0 To 8
                ' Disabled boxes, such as the second row on page No.5, are not checked.
                If 係数欄(row)(col).Enabled AndAlso Not IsNumeric(係数欄(row)(col).Text) Then
                    errBox = 係数欄(row)(col)
                    Return "越流係数 No." & (表示No + row) & " の " & 見出し(col).Text & " は数値で入力してください。"
                End If
            Next
        Next
        ' The remaining settings are checked in this order, and the first non-numeric box is
        ' reported.
        For Each tb As TextBox In {TextBox21, TextBox22, TextBox23, TextBox24, TextBox25, TextBox1, TextBox26}
            If Not IsNumeric(tb.Text) Then
                errBox = tb
                Return "数値で入力してください。"
            End If
        Next
        Return ""
    End Function

    '表示している越流係数を取込む（数値でなければ断る）
    Private Function 係数を取込む() As Boolean
        Dim errBox As TextBox = Nothing
        Dim msg As String = 入力を確かめる(errBox)
        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.Exclamation, Me.Text)
            errBox.Focus()
            Return False
        End If
        ' Only the sets shown on this page are written. Sets on other pages were stored when their
        ' page was left.
        For row As Integer = 0 To 1
            If 表示No + row <= 5 Then
                For col As Integer = 0 To 8
                    GetType(ClsEturyuSekiParam).GetField(係数名(col)).SetValue(越流係数(表示No + row), CDbl(係数欄(row)(col).Text))
                Next
            End If
        Next
        Return True
    End Function

    '設定：レジストリへ保存し、計算に使う設定を読み直す
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' This stores the shown page and checks every other box, so the CDbl and CInt calls below
        ' get numeric text. CInt rounds a tie to even, so "2.5" gives 2.
        If Not 係数を取込む() Then Exit Sub
        Dim ini As New ClsIniSettei With {._HoseiI = CDbl(TextBox21.Text), ._HoseiDeg = CDbl(TextBox22.Text),
                                          ._HoseiAlf = CDbl(TextBox23.Text), ._kasenHoryuMiekenFlag = CInt(TextBox25.Text)}
        AppGlobals.OutputA4TateOnly = If(RadioButton3.Checked, 1, 0)
        AppGlobals.OutputPageNo = If(CheckBox1.Checked, 1, 0)
        AppGlobals.OutputMaxTime = CInt(TextBox1.Text)
        AppGlobals.OutputNoDate = CInt(TextBox26.Text)
        ini.SetIniDataToReg(越流係数, CInt(TextBox24.Text), If(RadioButton1.Checked, 1, 0))
        ' Reloading from the registry lets the calculation settings in modCommon match what was
        ' just saved.
        AppGlobals.modCommon.GetIniDataFromReg()
        Me.Close()
    End Sub

    'キャンセル：保存しないで閉じる
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Edits held only in this form's 越流係数 are dropped.
        Me.Close()
    End Sub
End Class
