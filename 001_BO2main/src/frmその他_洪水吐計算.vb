Imports BochoApp

Public Class frmその他_洪水吐計算

    '越流堰の計算として開かれたとき True（入力は EturyuSekiData、計算書は越流堰）
    Private _eturyuSekiMode As Boolean

    '入力データ（洪水吐 / 越流堰）
    Private ReadOnly Property 入力データ() As ClsBo2Data.ClsKozuibakiData
        Get
            ' Both modes use the same data class, so every read and write in this form goes
            ' through this property; it switches on _eturyuSekiMode, which must already be set
            ' when the property is first read.
            If _eturyuSekiMode Then Return AppGlobals.Bo2data.EturyuSekiData
            Return AppGlobals.Bo2data.KozuiBakiData
        End Get
    End Property

    Private Sub InitializeForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.SuperBO2_32
        Me.Left = CInt(AppGlobals.FormPosX)
        Me.Top = CInt(AppGlobals.FormPosY)

        ' This has to come before the With block below reads 入力データ; otherwise the spillway data
        ' would be loaded even when the form opens for the weir.
        _eturyuSekiMode = AppGlobals.PrnCalculationEturyuSekiFlag
        If _eturyuSekiMode Then Me.Text = "越流堰の計算（洪水吐幅・水深）"

        ' The combo boxes get a selection of 0 first so they are never empty when no valid data is
        ' stored; saved indexes replace these below.
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
        Helpers.LoadOutputPageNo(Me)   '改ページ処理は初期設定の保存値
        PageNo.Checked = (AppGlobals.OutputPageNo = 1)

        ' 保存されている入力を表示し、計算し直して結果を表示
        With 入力データ
            ' EffectiveData is set only by StoreAndCalculate, so fields are restored only after at
            ' least one input has been checked and saved; otherwise the boxes keep their designer
            ' values.
            If (.EffectiveData = True) Then
                Dim shapes() As RadioButton = {RadioButton1, RadioButton2, RadioButton3}
                ' KozuibakiKeijyo indexes this array directly, so it must be 0, 1 or 2, using the
                ' same numbering that 形状番号 returns.
                shapes(.KozuibakiKeijyo).Checked = True
                TextBox1.Text = CStr(.TopAltitude)
                TextBox2.Text = CStr(.HWL)
                TextBox3.Text = CStr(.MarginHeight)
                TextBox4.Text = CStr(.ShoriKuiki_AllMenseki)
                TextBox5.Text = CStr(.ShoriKuiki_AllExtKeisu)
                TextBox6.Text = CStr(.KozuiArrivalTime)
                TextBox7.Text = CStr(.Qbai)
                TextBox8.Text = CStr(.FlowCoefficientC0)
                TextBox9.Text = CStr(.FlowCoefficientC1)
                TextBox10.Text = CStr(.FlowCoefficientC2)
                TextBox11.Text = CStr(.KobaiM2)
                ' Mode 1 means the rainfall intensity is typed in directly, and mode 0 means it is
                ' calculated with the formula; StoreAndCalculate writes the inverse mapping.
                RadioButton5.Checked = (.KouuKyodoInpMode = 1)
                ComboBox1.SelectedIndex = .KouuKyodoSiki
                ComboBox2.SelectedIndex = .TiTani
                TextBox12.Text = CStr(.a1)
                TextBox13.Text = CStr(.b1)
                TextBox14.Text = CStr(.n1)
                TextBox15.Text = CStr(.m1)
                TextBox16.Text = CStr(.KouuKyodoInp)
                TextBox17.Text = CStr(.KouuKyodoBai)
                CheckBox1.Checked = (.checkHiryuRyo = 1)
                TextBox18.Text = CStr(.HiryuRyoC)
                TextBox19.Text = CStr(.HiryuRyoA)
                ' The result list is rebuilt from the restored input so that ShowResult has
                ' results to read.
                ClassBO2Calc.CalKouzuiBaki(入力データ, ClassBO2Calc.AnaKozuiBakiData)
                ShowResult()
            End If
        End With
        ' This is called once with Nothing arguments to apply the enable rules to the loaded
        ' state, because CheckedChanged fires only when a value changes.
        OnInputModeChanged(Nothing, Nothing)
    End Sub

    '選んだ方法の入力欄だけを使えるようにする
    Private Sub OnInputModeChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged, RadioButton4.CheckedChanged, CheckBox1.CheckedChanged
        ' RadioButton1 and RadioButton3 are not handled, but any change to or from the trapezoid
        ' shape also raises RadioButton2.CheckedChanged. Formula inputs are enabled only in
        ' formula mode (RadioButton4), and the direct intensity box only in the other mode.
        For Each c As Control In New Control() {ComboBox1, ComboBox2, TextBox12, TextBox13, TextBox14, TextBox15}
            c.Enabled = RadioButton4.Checked
        Next
        TextBox16.Enabled = Not RadioButton4.Checked
        TextBox18.Enabled = CheckBox1.Checked
        TextBox19.Enabled = CheckBox1.Checked
        TextBox11.Enabled = RadioButton2.Checked
    End Sub

    '形状 0:矩形 1:台形 2:排水塔
    Private Function 形状番号() As Integer
        ' The numbering matches the shapes array in InitializeForm and the coefficient boxes
        ' chosen in CheckInput. For example, a trapezoid (1) selects TextBox9.
        If RadioButton2.Checked Then Return 1
        If RadioButton3.Checked Then Return 2
        Return 0
    End Function

    '入力値のチェック（誤りがあればメッセージを返し、errBox にその入力欄を返す）
    Friend Function CheckInput(ByRef errBox As TextBox) As String
        ' 数値 boxes only need to be numeric and may be zero or negative. 正数 boxes must be greater
        ' than 0. Only the active boxes are added, such as the flow coefficient of the selected
        ' shape and the slope for a trapezoid.
        Dim 数値 As New List(Of TextBox) From {TextBox1, TextBox2, TextBox3}
        Dim 正数 As New List(Of TextBox) From {TextBox4, TextBox5, TextBox7, TextBox17}
        正数.Add({TextBox8, TextBox9, TextBox10}(形状番号()))
        If RadioButton2.Checked Then 数値.Add(TextBox11)
        If RadioButton4.Checked Then
            正数.AddRange({TextBox6, TextBox12, TextBox14, TextBox15})
            数値.Add(TextBox13)
        Else
            正数.Add(TextBox16)
        End If
        If CheckBox1.Checked Then 正数.AddRange({TextBox18, TextBox19})

        ' errBox is the ByRef parameter reused as the loop variable, so an early return leaves it
        ' pointing at the failing box. All numeric-only boxes are checked before any
        ' positive-value box.
        For Each errBox In 数値
            If Not IsNumeric(errBox.Text) Then Return errBox.Tag & " には数値を入力してください"
        Next
        For Each errBox In 正数
            If Not IsNumeric(errBox.Text) OrElse CDbl(errBox.Text) <= 0 Then
                Return errBox.Tag & " には 0 より大きい数値を入力してください"
            End If
        Next
        ' On success the caller receives Nothing together with an empty message.
        errBox = Nothing
        Return ""
    End Function

    '数値が入力されていればその値、なければ元の値
    Private Shared Function 入力値(ByVal tb As TextBox, ByVal old As Double) As Double
        ' Disabled or blank boxes keep the stored value. CheckInput validates only the active
        ' boxes, so this fallback preserves, for example, KobaiM2 when the shape is not a
        ' trapezoid.
        Return If(IsNumeric(tb.Text), CDbl(tb.Text), old)
    End Function

    '入力を確かめて保存し、計算する（誤りがあればメッセージを出して False）
    Private Function StoreAndCalculate() As Boolean
        Dim errBox As TextBox = Nothing
        Dim msg As String = CheckInput(errBox)

        ' A non-empty message comes only from inside the loops, so errBox is set here.
        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.Exclamation)
            errBox.Focus()
            Return False
        End If

        With 入力データ
            .KozuibakiKeijyo = 形状番号()
            .TopAltitude = 入力値(TextBox1, .TopAltitude)
            .HWL = 入力値(TextBox2, .HWL)
            .MarginHeight = 入力値(TextBox3, .MarginHeight)
            .ShoriKuiki_AllMenseki = 入力値(TextBox4, .ShoriKuiki_AllMenseki)
            .ShoriKuiki_AllExtKeisu = 入力値(TextBox5, .ShoriKuiki_AllExtKeisu)
            .KozuiArrivalTime = 入力値(TextBox6, .KozuiArrivalTime)
            .Qbai = 入力値(TextBox7, .Qbai)
            .FlowCoefficientC0 = 入力値(TextBox8, .FlowCoefficientC0)
            .FlowCoefficientC1 = 入力値(TextBox9, .FlowCoefficientC1)
            .FlowCoefficientC2 = 入力値(TextBox10, .FlowCoefficientC2)
            .KobaiM2 = 入力値(TextBox11, .KobaiM2)
            .KouuKyodoInpMode = If(RadioButton4.Checked, 0, 1)
            .KouuKyodoSiki = ComboBox1.SelectedIndex
            .TiTani = ComboBox2.SelectedIndex
            .a1 = 入力値(TextBox12, .a1)
            .b1 = 入力値(TextBox13, .b1)
            .n1 = 入力値(TextBox14, .n1)
            .m1 = 入力値(TextBox15, .m1)
            .KouuKyodoInp = 入力値(TextBox16, .KouuKyodoInp)
            .KouuKyodoBai = 入力値(TextBox17, .KouuKyodoBai)
            .checkHiryuRyo = If(CheckBox1.Checked, 1, 0)
            .HiryuRyoC = 入力値(TextBox18, .HiryuRyoC)
            .HiryuRyoA = 入力値(TextBox19, .HiryuRyoA)
            '降雨強度式による洪水到達時間の降雨強度
            If .KouuKyodoInpMode = 0 Then .KouuKyodoCal = ClassBO2Calc.CalKouKyodo(.TiTani, .KouuKyodoSiki, .KozuiArrivalTime, .a1, .b1, .n1, .m1)
            ' Marks the data as valid so that the next load restores these values and
            ' recalculates.
            .EffectiveData = True
        End With
        AppGlobals.JobDataChangeFlag = True
        ' This refills ClassBO2Calc.AnaKozuiBakiData, which ShowResult reads next.
        ClassBO2Calc.CalKouzuiBaki(入力データ, ClassBO2Calc.AnaKozuiBakiData)
        Return True
    End Function

    '設計流量 Q = max(f・r・A/360, 比流量・A/100)・Qbai（ClassBO2Calc.CalKouzuiBaki と同じ式）
    Friend Shared Function 設計流量(ByVal d As ClsBo2Data.ClsKozuibakiData) As Double
        With d
            ' For example, f=0.8, r=100 and A=36 give Q=0.8·100·36/360=8, and with Qbai=1.2 the
            ' result is 9.6.
            Dim r As Double = If(.KouuKyodoInpMode = 0, .KouuKyodoCal, .KouuKyodoInp) * .KouuKyodoBai
            Dim Q As Double = .ShoriKuiki_AllExtKeisu * r * .ShoriKuiki_AllMenseki / 360
            If .checkHiryuRyo = 1 Then
                ' The specific-discharge term C·A^(A^−0.05 − 1)·A/100 replaces Q only when it is
                ' larger. With A=1 the power is 1, so the term is C/100.
                Q = Math.Max(Q, .HiryuRyoC * .HiryuRyoA ^ (.HiryuRyoA ^ (-0.05) - 1) * .ShoriKuiki_AllMenseki / 100)
            End If
            Return Q * .Qbai
        End With
    End Function

    '計算結果の表示（余裕高を満たす最小の幅）
    Private Sub ShowResult()
        ' The first entry whose Hantei is True is shown. The design flow is shown even when no
        ' entry qualifies.
        Dim ana = ClassBO2Calc.AnaKozuiBakiData.Find(Function(x) x.Hantei)

        Label23.Text = "設計流量　Q = " & Format(設計流量(入力データ), "#0.000") & " (m3/s)"
        If ana Is Nothing Then
            Label24.Text = "余裕高を満たす幅がない（50 m まで）"
            Label25.Text = ""
            Label26.Text = ""
            Return
        End If
        ' Case 1 is a trapezoid, showing bottom and top widths. Case 2 is a drain tower, where the
        ' overflow length is 4 times its side. Any other value is treated as rectangular.
        Select Case 入力データ.KozuibakiKeijyo
            Case 1
                Label24.Text = "底幅　B1 = " & Format(ana.B1, "#0.0") & " (m)　上幅　B2 = " & Format(ana.B2, "#0.000") & " (m)"
            Case 2
                Label24.Text = "一辺　B = " & Format(ana.B, "#0.0") & " (m)　越流幅　L = 4B = " & Format(ana.L, "#0.0") & " (m)"
            Case Else
                Label24.Text = "洪水吐幅　L = " & Format(ana.L, "#0.0") & " (m)"
        End Select
        Label25.Text = "越流水深　h = " & Format(ana.H, "#0.000") & " (m)"
        Label26.Text = "水位 = H.W.L + h = " & Format(ana.elH, "#0.000") & " (m)　余裕 = " & Format(ana.MarginH, "#0.000") & " (m)"
    End Sub

    '[計算]
    Private Sub OnCalcClick(sender As Object, e As EventArgs) Handles Button1.Click
        If StoreAndCalculate() Then ShowResult()
    End Sub

    '[計算書出力] 計算し直して印刷画面を開く（開いている間は洪水吐か越流堰のフラグを立てておく）
    Private Sub OnReportClick(sender As Object, e As EventArgs) Handles Button2.Click
        ' The report is recalculated from the current inputs, and invalid input stops it before
        ' the print screen opens.
        If Not StoreAndCalculate() Then Return
        ShowResult()
        AppGlobals.OutputPageNo = If(PageNo.Checked, 1, 0)   '改ページ処理（頁番号出力）
        ' The page-number choice is saved immediately, so other screens and later sessions read
        ' the same value.
        Helpers.SaveOutputPageNo()   '次の起動とほかの画面も同じ設定を読む

        ' The global flag is saved and restored around the modal dialog, so the print screen sees
        ' True for the spillway and False for the weir only while it is open.
        Dim saved As Boolean = AppGlobals.PrnCalculationKozuiBakiFlag
        AppGlobals.PrnCalculationKozuiBakiFlag = Not _eturyuSekiMode
        Dim frm As New frm横越流式_結果印刷
        frm.ShowDialog(Me)
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
        ' explicitly.
        frm.Dispose()
        AppGlobals.PrnCalculationKozuiBakiFlag = saved
    End Sub

    '[閉じる]
    Private Sub OnCloseClick(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

End Class
