Imports BochoApp

''' <summary>
''' The form sizes a discharge opening from Q, H and C. It keeps its inputs and results in
''' AppGlobals.Bo2data.OrificeDanmenData, and ClassBO2Calc.CalOrificeDanmen fills in the results.
''' ShowResult formats only values already stored in that record, so it must run after the
''' calculation or after a load that finds EffectiveData set.
''' </summary>
Public Class frmその他_呑口断面計算

    Private Sub InitializeForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.SuperBO2_32
        Me.Left = CInt(AppGlobals.FormPosX)
        Me.Top = CInt(AppGlobals.FormPosY)

        ' 保存されている入力と結果を表示
        With AppGlobals.Bo2data.OrificeDanmenData
            ' C is shown even when no result is stored, so a coefficient entered earlier stays as
            ' the default. Q, H and D are filled only for a stored result.
            TextBox3.Text = CStr(.C)
            If (.EffectiveData = True) Then
                TextBox1.Text = CStr(.Q)
                TextBox2.Text = CStr(.H)
                ' A HoryuD of 0 means no pipe diameter was given, so the box stays blank and
                ' ShowResult checks the computed diameter Ori_D instead.
                If .HoryuD > 0 Then TextBox4.Text = CStr(.HoryuD)
                ShowResult()
            End If
        End With
    End Sub

    '[計算]
    Private Sub OnCalcClick(sender As Object, e As EventArgs) Handles Button1.Click
        Dim errBox As TextBox = Nothing
        Dim msg As String = CheckInput(errBox)

        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.Exclamation)
            ' CheckInput always sets errBox to the failing box when it returns a message, so
            ' errBox is not Nothing here.
            errBox.Focus()
            Return
        End If

        With AppGlobals.Bo2data.OrificeDanmenData
            .Q = CDbl(TextBox1.Text)
            .H = CDbl(TextBox2.Text)
            .C = CDbl(TextBox3.Text)
            ' A blank diameter is stored as 0, which ShowResult reads as "use Ori_D".
            .HoryuD = If(TextBox4.Text.Trim() = "", 0, CDbl(TextBox4.Text))
            ' The inputs are written to the record before the call because the calculation reads
            ' and fills that same record.
            ClassBO2Calc.CalOrificeDanmen(AppGlobals.Bo2data.OrificeDanmenData)
            .EffectiveData = True
        End With
        AppGlobals.JobDataChangeFlag = True
        ShowResult()
    End Sub

    '入力値のチェック（誤りがあればメッセージを返し、errBox にその入力欄を返す）
    Friend Function CheckInput(ByRef errBox As TextBox) As String
        Dim boxes() As TextBox = {TextBox1, TextBox2, TextBox3, TextBox4}
        Dim names() As String = {"許容放流量 Q", "設計水深 H", "流量係数 C", "放流管の管径 D"}

        For i As Integer = 0 To boxes.Length - 1
            ' errBox is set before each test so that on failure the ByRef argument already names
            ' the offending box.
            errBox = boxes(i)
            '放流管の管径は空欄でよい（円形の直径で検討する）
            If errBox Is TextBox4 AndAlso errBox.Text.Trim() = "" Then Continue For
            ' OrElse keeps CDbl from running on non-numeric text. The boxes are checked in order
            ' Q, H, C, D, so only the first error is reported.
            If Not IsNumeric(errBox.Text) OrElse CDbl(errBox.Text) <= 0 Then
                Return names(i) & " には 0 より大きい数値を入力してください"
            End If
        Next
        errBox = Nothing
        Return ""
    End Function

    '計算結果の表示
    Private Sub ShowResult()
        With AppGlobals.Bo2data.OrificeDanmenData
            ' Example: with HoryuD 0 and Ori_D 0.357, the capacity line reports D = 0.357.
            Dim D As Double = If(.HoryuD > 0, .HoryuD, .Ori_D)

            Label6.Text = "必要断面積　A = Q / (C・√(2gH)) = " & Format(.Ori_A, "#0.0000") & " (m2)"
            Label7.Text = "正方形の場合の１辺　B = √A = " & Format(.Ori_B, "#0.000") & " (m)"
            Label8.Text = "円形の場合の直径　D = 2・√(A/π) = " & Format(.Ori_D, "#0.000") & " (m)"
            Label12.Text = "管径 " & Format(D, "#0.000") & " (m) の流下能力　Qp = C・(π・D²/4)・√(2gH) = " & Format(.HoryuQ, "#0.0000") & " (m3/s)"
            ' Both values are rounded to 6 places so that float noise cannot flip the verdict. For
            ' example, HoryuQ 0.49999999 against Q 0.5 rounds to 0.5 ≥ 0.5 and counts as
            ' sufficient.
            If Math.Round(.HoryuQ, 6) >= Math.Round(.Q, 6) Then
                Label13.Text = "Qp ≧ Q　この放流管で許容放流量を流せる"
                Label13.ForeColor = Color.Blue
            Else
                Label13.Text = "Qp < Q　断面が不足する（管径 " & Format(.Ori_D, "#0.000") & " (m) 以上の放流管が必要である）"
                Label13.ForeColor = Color.Red
            End If
        End With
    End Sub

    '[閉じる]
    Private Sub OnCloseClick(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
