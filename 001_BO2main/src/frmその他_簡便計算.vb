Imports BochoApp
Imports FarPoint.Win.Spread

Partial Public Class frmその他_簡便計算
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While True, OnInputChanged and OnAreaUnitChanged ignore the events raised by ShowInputs
    ''' filling the controls.
    ''' </summary>
    Private _isEditing As Boolean = False
    ''' <summary>
    ''' Set while ShowResult runs; OnSetClick returns at once while it is True.
    ''' </summary>
    Private _isCalculating As Boolean = False
    ''' <summary>
    ''' Marks edits not yet saved with [設定]; ConfirmOnClosing asks before discarding them.
    ''' </summary>
    Private _isDirty As Boolean = False
    ''' <summary>
    ''' Starts as an empty record rather than Nothing, so the form holds a calculation record from
    ''' construction onward.
    ''' </summary>
    Private _kanbenData As ClassBO2Data.ClsBo2Data.ClsKanbenData = New ClassBO2Data.ClsBo2Data.ClsKanbenData
    Private _isPrinting As Boolean = False
    ''' <summary>
    ''' Once a close has passed the question, later Closing events skip it.
    ''' </summary>
    Private _isClosing As Boolean = False

    '数値の入力欄と ClsKanbenData の項目（同じ順）
    Private Shared ReadOnly InputNames() As String = {"RainContinueTime", "KozuiArrivalTime", "Qc", "Z",
        "a1", "b1", "n1", "m1", "a2", "b2", "n2", "m2", "a3", "b3", "n3", "m3",
        "ri1", "ri2", "ri3", "Sizuoka_KeizokuTime", "SintoBottomMenseki", "SintoFactorK", "SintoH", "SintoC",
        "Sizuoka_A1", "Sizuoka_A2", "Sizuoka_A3", "Sizuoka_f1", "Sizuoka_f2", "Sizuoka_h1", "Sizuoka_B0", "Sizuoka_B1",
        "Sizuoka_Kobai", "Sizuoka_SodoKeisu"}

    Private Function InputBoxes() As TextBox()
        Return {TextBox2, TextBox3, TextBox4, TextBox5,
            TextBox10, TextBox11, TextBox12, TextBox13, TextBox20, TextBox21, TextBox22, TextBox23, TextBox30, TextBox31, TextBox32, TextBox33,
            TextBox41, TextBox42, TextBox43, TextBox8, TextBox6, TextBox7, TextBox14, TextBox9,
            TextBox51, TextBox52, TextBox53, TextBox54, TextBox55, TextBox56, TextBox58, TextBox59,
            TextBox60, TextBox61}
    End Function

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.Icon = My.Resources.SuperBO2_32
        Me.Left = CInt(AppGlobals.FormPosX)
        Me.Top = CInt(AppGlobals.FormPosY)
        Me.KeyPreview = True

        ' The page-break check box is ticked only when OutputPageNo is exactly 1.
        LoadOutputPageSetting()
        PageNo.Checked = (AppGlobals.OutputPageNo = 1)
        ' These are the choices for the rain graph's vertical maximum; DrawRainGraph falls back to
        ' 200 when the text is not a positive number.
        ComboBox1.Items.AddRange(New Object() {"100", "150", "200", "300", "400", "500"})
        ComboBox1.Text = "200"

        '表の見出し（1 行目）
        SetupSheet(Sheet1, {"区域名", "面積", "流出係数"}, {120, 72, 72})
        ' Sheet2 columns 3 to 11 hold unit, size and amount for trench, box and paving, in the
        ' order StoreInputs reads into v(0) to v(8).
        SetupSheet(Sheet2, {"区域名", "面積", "流出係数", "ﾄﾚﾝﾁ単位", "ﾄﾚﾝﾁ規模", "ﾄﾚﾝﾁ浸透量",
                            "ます単位", "ます規模", "ます浸透量", "舗装単位", "舗装規模", "舗装浸透量"},
                   {100, 60, 64, 70, 70, 80, 70, 70, 80, 70, 70, 80})

        ' 保存されている入力を表示
        _kanbenData = AppGlobals.Bo2data.DeepCopy(AppGlobals.Bo2data.KanbenData)
        ShowInputs()
        ' Handlers are attached after ShowInputs so that the initial fill cannot mark the form
        ' dirty.
        AddChangeHandlers(Me)
        SetControlState()
        If _kanbenData.EffectiveData Then ShowResult()
        _isDirty = False
    End Sub

    Private Sub SetupSheet(ByVal sh As SheetView, ByVal captions() As String, ByVal widths() As Integer)
        ' A heading row plus 20 entry rows; row insert and delete keep this count.
        sh.RowCount = 21
        sh.ColumnCount = captions.Length
        For c As Integer = 0 To captions.Length - 1
            sh.Cells(0, c).Text = captions(c)
            sh.Cells(0, c).BackColor = AppGlobals.HeaderBackColor
            sh.Cells(0, c).HorizontalAlignment = CellHorizontalAlignment.Center
            sh.Columns(c).Width = widths(c)
        Next
        sh.SetActiveCell(1, 0)
    End Sub

    'KanbenData → 画面
    Private Sub ShowInputs()
        Dim boxes() As TextBox = InputBoxes()
        _isEditing = True
        With _kanbenData
            TextBox1.Text = .PondName
            ' SelectRadio maps a stored number to a button by position.
            SelectRadio(.KanbenMethod, RadioButton10, RadioButton11)
            CheckBox4.Checked = (.KouuKyodoInpMode = 1)
            SelectRadio(.KanbenCalNo, RadioButton1, RadioButton2, RadioButton3)
            SelectRadio(.OnOffSite, RadioButton4, RadioButton5)
            SelectRadio(.KouuKyodoSiki, RadioButton01, RadioButton02, RadioButton03, RadioButton04)
            SelectRadio(.TiTani, RadioButton20, RadioButton21)
            SelectRadio(.PermeableInputMethod, RadioButton30, RadioButton31)
            ' Both area-unit pairs are always reset to their first button. Areas are stored in ha
            ' and shown as stored, and ReadKuiki divides by 10000 only when RadioButton9 or
            ' RadioButton13 is checked.
            SelectRadio(0, RadioButton8, RadioButton9)
            SelectRadio(0, RadioButton12, RadioButton13)
            CheckBox1.Checked = True
            CheckBox6.Checked = (.SintoHCFlag = 1)
            CheckBox5.Checked = (.Sizuoka_HoryuKanKento = 1)
            For i As Integer = 0 To boxes.Length - 1
                ' A value of 0 is shown as a blank box, and StoreInputs turns a blank box back
                ' into 0, so zero and empty round-trip the same way.
                Dim v As Double = CDbl(GetType(ClsKanbenData).GetField(InputNames(i)).GetValue(_kanbenData))
                boxes(i).Text = If(v = 0, "", CStr(v))
            Next

            '直接流出域と浸透処理区域の表（面積は ha）
            For r As Integer = 0 To .ShoriKuiki.Count - 1
                ShowKuiki(Sheet1, r + 1, .ShoriKuiki(r))
            Next
            For r As Integer = 0 To .SintoShoriKuiki.Count - 1
                With .SintoShoriKuiki(r)
                    ' Inside the inner With, the outer list is named explicitly; it is the same
                    ' record the With refers to.
                    ShowKuiki(Sheet2, r + 1, _kanbenData.SintoShoriKuiki(r))
                    Dim v() As Double = {.TrenchSinto, .TrenchKibo, .TrenchSintoVol, .BoxSinto, .BoxKibo, .BoxSintoVol, .HosoSinto, .HosoKibo, .HosoSintoVol}
                    For c As Integer = 0 To 8
                        Sheet2.Cells(r + 1, c + 3).Text = If(v(c) = 0, "", CStr(v(c)))
                    Next
                End With
            Next
        End With
        _isEditing = False
    End Sub

    Private Shared Sub ShowKuiki(ByVal sh As SheetView, ByVal r As Integer, ByVal k As ClsShoriKuiki)
        sh.Cells(r, 0).Text = k.KuikiName
        sh.Cells(r, 1).Text = If(k.Menseki = 0, "", CStr(k.Menseki))
        sh.Cells(r, 2).Text = If(k.Keisu = 0, "", CStr(k.Keisu))
    End Sub

    '画面 → _kanbenData（空欄・数値でない入力は 0）
    Private Sub StoreInputs()
        ' Every field is overwritten from the screen and both area lists are rebuilt, so nothing
        ' earlier survives a call.
        Dim boxes() As TextBox = InputBoxes()
        With _kanbenData
            .PondName = TextBox1.Text
            .KanbenMethod = SelectedRadio(RadioButton10, RadioButton11)
            .KouuKyodoInpMode = If(CheckBox4.Checked, 1, 0)
            .KanbenCalNo = SelectedRadio(RadioButton1, RadioButton2, RadioButton3)
            .OnOffSite = SelectedRadio(RadioButton4, RadioButton5)
            .KouuKyodoSiki = SelectedRadio(RadioButton01, RadioButton02, RadioButton03, RadioButton04)
            .TiTani = SelectedRadio(RadioButton20, RadioButton21)
            .PermeableInputMethod = SelectedRadio(RadioButton30, RadioButton31)
            .SintoHCFlag = If(CheckBox6.Checked, 1, 0)
            .Sizuoka_HoryuKanKento = If(CheckBox5.Checked, 1, 0)
            For i As Integer = 0 To boxes.Length - 1
                Dim f As Reflection.FieldInfo = GetType(ClsKanbenData).GetField(InputNames(i))
                ' ToValue gives a Double, and Convert.ChangeType converts it to the field's
                ' declared type so that non-Double fields can be set too.
                f.SetValue(_kanbenData, Convert.ChangeType(ToValue(boxes(i).Text), f.FieldType))
            Next

            .ShoriKuiki.Clear()
            .SintoShoriKuiki.Clear()
            For r As Integer = 1 To Sheet1.RowCount - 1
                ' Fully blank rows are skipped, so gaps in the grid create no records. A row with
                ' only a name becomes a record with zero area.
                If RowIsEmpty(Sheet1, r) Then Continue For
                ' RadioButton9 means the grid shows m²; ReadKuiki divides by 10000 to store ha, so
                ' 2500 becomes 0.25.
                .ShoriKuiki.Add(ReadKuiki(Sheet1, r, New ClsShoriKuiki, RadioButton9.Checked))
            Next
            For r As Integer = 1 To Sheet2.RowCount - 1
                If RowIsEmpty(Sheet2, r) Then Continue For
                ' The cast succeeds because ReadKuiki returns the same ClsSintoShoriKuiki object
                ' passed to it.
                Dim k As ClsSintoShoriKuiki = CType(ReadKuiki(Sheet2, r, New ClsSintoShoriKuiki, RadioButton13.Checked), ClsSintoShoriKuiki)
                Dim v(8) As Double
                For c As Integer = 0 To 8
                    v(c) = ToValue(Sheet2.Cells(r, c + 3).Text)
                Next
                '単位設計浸透量入力のときは 浸透量 = 単位設計浸透量 × 規模
                If .PermeableInputMethod = 0 Then
                    For c As Integer = 2 To 8 Step 3
                        v(c) = v(c - 2) * v(c - 1)
                        Sheet2.Cells(r, c + 3).Text = If(v(c) = 0, "", CStr(v(c)))
                    Next
                End If
                k.TrenchSinto = v(0) : k.TrenchKibo = v(1) : k.TrenchSintoVol = v(2)
                k.BoxSinto = v(3) : k.BoxKibo = v(4) : k.BoxSintoVol = v(5)
                k.HosoSinto = v(6) : k.HosoKibo = v(7) : k.HosoSintoVol = v(8)
                .SintoShoriKuiki.Add(k)
            Next

            '全体の面積と面積で重み付けした流出係数
            .ShoriKuiki_AllMenseki = .ShoriKuiki.Sum(Function(k) k.Menseki)
            .ShoriKuiki_AllExtKeisu = If(.ShoriKuiki_AllMenseki > 0, .ShoriKuiki.Sum(Function(k) k.Menseki * k.Keisu) / .ShoriKuiki_AllMenseki, 0)
            .SintoShoriKuiki_AllMenseki = .SintoShoriKuiki.Sum(Function(k) k.Menseki)
            .SintoShoriKuiki_AllExtKeisu = If(.SintoShoriKuiki_AllMenseki > 0, .SintoShoriKuiki.Sum(Function(k) k.Menseki * k.Keisu) / .SintoShoriKuiki_AllMenseki, 0)
        End With
    End Sub

    Private Shared Function ReadKuiki(ByVal sh As SheetView, ByVal r As Integer, ByVal k As ClsShoriKuiki, ByVal inM2 As Boolean) As ClsShoriKuiki
        k.KuikiName = sh.Cells(r, 0).Text
        ' Menseki is held in ha whatever unit the grid shows.
        k.Menseki = ToValue(sh.Cells(r, 1).Text) / If(inM2, 10000, 1)
        k.Keisu = ToValue(sh.Cells(r, 2).Text)
        Return k
    End Function

    Private Shared Function RowIsEmpty(ByVal sh As SheetView, ByVal r As Integer) As Boolean
        For c As Integer = 0 To sh.ColumnCount - 1
            If sh.Cells(r, c).Text.Trim() <> "" Then Return False
        Next
        Return True
    End Function

    Private Shared Function ToValue(ByVal s As String) As Double
        ' Blank or non-numeric text counts as 0.
        Return If(IsNumeric(s), CDbl(s), 0)
    End Function

    '番号（0 から）のラジオボタンを選ぶ／選ばれている番号を返す
    Private Shared Sub SelectRadio(ByVal no As Integer, ByVal ParamArray buttons() As RadioButton)
        ' A number outside the button range selects the first button.
        buttons(If(no >= 0 AndAlso no < buttons.Length, no, 0)).Checked = True
    End Sub

    Private Shared Function SelectedRadio(ByVal ParamArray buttons() As RadioButton) As Integer
        ' When no button is checked, FindIndex returns -1, which becomes 0.
        Return Math.Max(0, Array.FindIndex(buttons, Function(b) b.Checked))
    End Function

    '計算方法に応じて入力欄と結果の表示を切り替える
    Private Sub SetControlState()
        ' RadioButton11 is KanbenMethod 1, which ShowResult reports as text. CheckBox4
        ' (KouuKyodoInpMode) is enabled only with that method.
        Dim sizuoka As Boolean = RadioButton11.Checked
        Dim direct As Boolean = sizuoka AndAlso CheckBox4.Checked

        GroupBox2.Enabled = Not sizuoka
        GroupBox3.Enabled = Not sizuoka AndAlso RadioButton3.Checked
        CheckBox4.Enabled = sizuoka
        GroupBox4.Enabled = Not direct
        GroupBox7.Visible = direct
        ' In direct mode the first coefficient set and its graph check are disabled. The second
        ' and third sets are usable only in method 1 outside direct mode.
        For Each c As Control In New Control() {TextBox10, TextBox11, TextBox12, TextBox13, CheckBox1}
            c.Enabled = Not direct
        Next
        For Each c As Control In New Control() {TextBox20, TextBox21, TextBox22, TextBox23, CheckBox2, TextBox30, TextBox31, TextBox32, TextBox33, CheckBox3}
            c.Enabled = sizuoka AndAlso Not direct
        Next
        TextBox2.Enabled = Not sizuoka
        TextBox4.Enabled = Not sizuoka
        TextBox5.Enabled = Not sizuoka

        GroupBox11.Visible = Not sizuoka
        GroupBox10.Visible = sizuoka
        ' The infiltration grid and its groups are used only when RadioButton3 (KanbenCalNo 2) is
        ' selected.
        For Each c As Control In New Control() {Fs2, GroupBox9, GroupBox6}
            c.Enabled = RadioButton3.Checked
        Next
        TextBox6.Enabled = RadioButton2.Checked
        TextBox7.Enabled = RadioButton2.Checked
        CheckBox6.Enabled = RadioButton2.Checked
        ' SintoH and SintoC (TextBox14 and TextBox9) need both RadioButton2 and CheckBox6.
        TextBox14.Enabled = RadioButton2.Checked AndAlso CheckBox6.Checked
        TextBox9.Enabled = TextBox14.Enabled
        TextBox60.Enabled = CheckBox5.Checked
        TextBox61.Enabled = CheckBox5.Checked

        PictureBox2.Visible = Not sizuoka
        Label65.Visible = Not sizuoka
        GroupBox12.Visible = sizuoka
    End Sub

    '入力が変わったら「未設定」とし、選択肢なら表示を切り替える
    Private Sub AddChangeHandlers(ByVal parent As Control)
        ' The walk recurses into every container so that text boxes inside group boxes and tab
        ' pages are hooked too.
        For Each c As Control In parent.Controls
            If TypeOf c Is TextBox Then AddHandler c.TextChanged, AddressOf OnInputChanged
            If TypeOf c Is RadioButton Then AddHandler CType(c, RadioButton).CheckedChanged, AddressOf OnInputChanged
            If TypeOf c Is CheckBox Then AddHandler CType(c, CheckBox).CheckedChanged, AddressOf OnInputChanged
            AddChangeHandlers(c)
        Next
    End Sub

    ''' <summary>
    ''' The grids' Change events also land here through Handles. Only radio and check boxes can
    ''' change which controls are available, so only they call SetControlState.
    ''' </summary>
    Private Sub OnInputChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Fs1.Change, Fs2.Change
        If _isEditing Then Exit Sub
        _isDirty = True
        If TypeOf sender Is RadioButton OrElse TypeOf sender Is CheckBox Then SetControlState()
    End Sub

    '面積の単位を切り替えたら表の面積を換算する
    Private Sub OnAreaUnitChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton9.CheckedChanged, RadioButton13.CheckedChanged
        If _isEditing Then Exit Sub
        Dim rb As RadioButton = CType(sender, RadioButton)
        Dim sh As SheetView = If(rb Is RadioButton9, Sheet1, Sheet2)
        For r As Integer = 1 To sh.RowCount - 1
            ' When the pair switches to m² (RadioButton9 or RadioButton13 becomes checked), each
            ' area is multiplied by 10000; when it switches back, by 0.0001. For example, 0.25 ha
            ' becomes 2500 m². Non-numeric cells are left alone.
            If IsNumeric(sh.Cells(r, 1).Text) Then sh.Cells(r, 1).Text = CStr(CDbl(sh.Cells(r, 1).Text) * If(rb.Checked, 10000, 0.0001))
        Next
    End Sub

    '[設定] 入力を確認して保存し、計算して結果のページへ
    Private Sub OnSetClick(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Dim TabTag As String = ""
        Dim TabNo As Integer = -1
        Dim ObjName As TextBox = Nothing
        Dim ObjName2 As FpSpread = Nothing

        If _isCalculating Then Exit Sub
        ' _kanbenData takes the screen values before validation even when validation fails. The
        ' ByRef arguments come back naming the tab page key and the text box or grid to focus.
        StoreInputs()
        If ValidateInputs(TabTag, TabNo, ObjName, ObjName2) = False Then
            '誤りのある入力欄へ
            If TabTag <> "" Then TabControl1.SelectedTab = TabControl1.TabPages(TabTag)
            If ObjName2 IsNot Nothing Then
                ObjName2.Focus()
            ElseIf ObjName IsNot Nothing Then
                ObjName.Focus()
            End If
            Exit Sub
        End If

        _kanbenData.EffectiveData = True
        ' A second deep copy keeps later edits on this form from changing the saved job.
        AppGlobals.Bo2data.KanbenData = AppGlobals.Bo2data.DeepCopy(_kanbenData)
        AppGlobals.JobDataChangeFlag = True
        _isDirty = False
        ShowResult()
        TabControl1.SelectedTab = TabPage3
    End Sub

    '計算して結果（容量のグラフ、静岡県の解法は結果の文）を表示
    Private Sub ShowResult()
        Dim T As Long = 0
        Dim T1 As Long = 0
        _isCalculating = True
        ' The calculation works on the job's saved record, not _kanbenData. Both callers have just
        ' made the two equal, so the branch below can read _kanbenData's fields.
        ClassBO2Calc.CalKanbenMethod(AppGlobals.Bo2data.KanbenData, ClassBO2Calc.AnaKanbenData, T)
        ' Method 1 shows result text; KanbenCalNo 2 with OnOffSite 0 draws the infiltration graph;
        ' every other case draws the pond graph.
        If _kanbenData.KanbenMethod = 1 Then
            ShowResultLabels()
        ElseIf _kanbenData.KanbenCalNo = 2 AndAlso _kanbenData.OnOffSite = 0 Then
            DrawInfiltrationGraph(T, ClassBO2Calc.AnaKanbenData, T1)
        Else
            DrawPondGraph(T, ClassBO2Calc.AnaKanbenData, T1)
        End If
        _isCalculating = False
    End Sub

    '[中止]
    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub ConfirmOnClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The question appears only for unsaved edits; answering No cancels the close and leaves
        ' _isClosing unset.
        If _isDirty AndAlso Not _isClosing Then
            If MsgBox("入力データが変更されています。" & vbCrLf & "設定せずに終了しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        _isClosing = True
    End Sub

    '[次画面] [前画面]
    Private Sub OnNextPageClick(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click, Button7.Click
        TabControl1.SelectedIndex += 1
    End Sub

    Private Sub OnPrevPageClick(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click, Button8.Click
        TabControl1.SelectedIndex -= 1
    End Sub

    '[表示] 降雨強度式のグラフ
    Private Sub OnRainGraphClick(ByVal sender As Object, ByVal e As EventArgs) Handles Button10.Click
        StoreInputs()
        DrawRainGraph()
    End Sub

    '降雨強度式のグラフ（［ｸﾞﾗﾌ］にチェックした式、縦軸の最大値は［最大値］）
    Private Sub DrawRainGraph()
        Dim cGra As New classGraMod.clsPicture
        ' The time axis is in minutes: RainContinueTime in hours × 60, or 180 minutes (3 h) when
        ' unset. Tick labels show t / 60 in hours.
        Dim Tmax As Double = If(_kanbenData.RainContinueTime > 0, _kanbenData.RainContinueTime * 60, 180)
        Dim Rmax As Double = ToValue(ComboBox1.Text)
        If Rmax <= 0 Then Rmax = 200
        Dim checks() As CheckBox = {CheckBox1, CheckBox2, CheckBox3}
        Dim colors() As Color = {GetPen_Red(), GetPen_Blue(), GetPen()}
        Dim t As Double

        cGra.SetPicture(Me.PictureBox10, 0)
        ' The window adds 12% margins left and below for the tick labels, and 8% and 10% space
        ' above the axes.
        cGra.Window(-Tmax * 0.12, Tmax * 1.08, -Rmax * 0.12, Rmax * 1.1)
        Dim sx As Double = cGra.GetScakeFactorX
        Dim sy As Double = cGra.GetScakeFactorY
        cGra.SetPen(New Pen(GetPen(), 1))
        cGra.SetColor(SetBrushBlack())
        cGra.Line(0, 0, Tmax, 0)
        cGra.Line(0, 0, 0, Rmax)
        '横軸（時間）と縦軸（mm/h）の目盛り
        For t = 0 To Tmax Step 60 * Math.Ceiling(Tmax / 720)
            cGra.Line(t, -3 * sy, t, 0)
            cGra.Text(t, -5 * sy, CStr(t / 60), 8, 1, 0)
        Next
        cGra.Text(Tmax + 5 * sx, -5 * sy, "(hr)", 8, 0, 0)
        ' The vertical axis is split into 4 equal steps, so 5 labels are drawn from 0 to Rmax.
        For r As Double = 0 To Rmax Step Rmax / 4
            cGra.Line(-3 * sx, r, 0, r)
            cGra.Text(-5 * sx, r, Format(r, "#0"), 8, 5, 0)
        Next
        cGra.Text(0, Rmax + 5 * sy, "r(mm/h)", 8, 7, 0)

        cGra.LimitWindow(0, Tmax, 0, Rmax)
        With _kanbenData
            Dim coef(,) As Double = {{ .a1, .b1, .n1, .m1}, { .a2, .b2, .n2, .m2}, { .a3, .b3, .n3, .m3}}
            For k As Integer = 0 To 2
                ' A formula is skipped when its check box is off or disabled, or when coefficient
                ' a or m is 0.
                If Not (checks(k).Checked AndAlso checks(k).Enabled) OrElse coef(k, 0) = 0 OrElse coef(k, 3) = 0 Then Continue For
                cGra.SetPen(New Pen(colors(k), 1))
                ' Each curve is drawn as 1-minute segments starting at t = 1.
                For t = 1 To Tmax - 1
                    cGra.Line(t, ClassBO2Calc.CalKouKyodo(.TiTani, .KouuKyodoSiki, t, coef(k, 0), coef(k, 1), coef(k, 2), coef(k, 3)),
                              t + 1, ClassBO2Calc.CalKouKyodo(.TiTani, .KouuKyodoSiki, t + 1, coef(k, 0), coef(k, 1), coef(k, 2), coef(k, 3)))
                Next
            Next
        End With
        cGra.DisposePicture()
    End Sub

    '[計算書出力] 設定した計算の帳票（PrintKanbenReport）
    Private Sub OnReportClick(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        ' The saved job record is checked, not the form's copy, so [設定] must succeed before a
        ' report can be made.
        If Not AppGlobals.Bo2data.KanbenData.EffectiveData Then
            MsgBox("[設定] で計算を行ってから出力してください")
            Exit Sub
        End If
        ' The check box's page-break choice is stored in AppGlobals.OutputPageNo before the print
        ' form opens.
        AppGlobals.OutputPageNo = If(PageNo.Checked, 1, 0)
        AppGlobals.PrnCalculationKanbenFlag = True
        _isPrinting = True
        Using frm As New frm横越流式_結果印刷
            frm.ShowDialog(Me)
        End Using
        _isPrinting = False
    End Sub

    'Enter で次の入力欄へ（Ctrl+Enter で前へ）
    Private Sub OnEnterKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus forward and Ctrl+Enter moves it back. Shift+Enter and Enter on a
        ' button are left alone.
        If e.KeyCode = Keys.Enter AndAlso Not e.Shift AndAlso Not TypeOf Me.ActiveControl Is Button Then
            Me.SelectNextControl(Me.ActiveControl, Not e.Control, True, True, True)
        End If
    End Sub

    Private Sub OnEnterKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(13) Then
            ' This marks the Enter key character as handled.
            e.Handled = True
        End If
    End Sub

    '表のメニュー（PopupMenu1 は Fs1、PopupMenu2 は Fs2）
    Private Function GridOf(ByVal menuItem As Object) As FpSpread
        ' Any menu other than PopupMenu1 maps to Fs2.
        Return If(CType(menuItem, ToolStripItem).Owner Is PopupMenu1, Fs1, Fs2)
    End Function

    '選択セル（行, 列）。見出しの行は除く
    Private Shared Function ActiveCellOf(ByVal fs As FpSpread) As Point
        ' Tag holds the cell last recorded by OnGridLeaveCell as (column, row). The default is row
        ' 1, and the row is clamped to 1 so the heading is never targeted.
        Dim p As Point = If(fs.Tag Is Nothing, New Point(0, 1), CType(fs.Tag, Point))
        Return New Point(p.X, Math.Max(1, p.Y))
    End Function

    Private Sub OnGridLeaveCell(ByVal sender As Object, ByVal e As LeaveCellEventArgs) Handles Fs1.LeaveCell, Fs2.LeaveCell
        CType(sender, FpSpread).Tag = New Point(e.NewColumn, e.NewRow)
    End Sub

    '[コピー] 表の入力行をタブ区切りで
    Private Sub OnGridCopyClick(ByVal sender As Object, ByVal e As EventArgs) Handles コピーToolStripMenuItemFs1.Click, コピーToolStripMenuItemFs2.Click
        Dim sh As SheetView = GridOf(sender).ActiveSheet
        Dim txt As New System.Text.StringBuilder
        ' When only the heading has data, the loop does not run and the clipboard is left
        ' unchanged.
        For r As Integer = 1 To sh.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            For c As Integer = 0 To sh.ColumnCount - 1
                txt.Append(sh.Cells(r, c).Text).Append(If(c < sh.ColumnCount - 1, vbTab, vbCrLf))
            Next
        Next
        If txt.Length > 0 Then Clipboard.SetText(txt.ToString())
    End Sub

    '[貼付け] 選択セルから
    Private Sub OnGridPasteClick(ByVal sender As Object, ByVal e As EventArgs) Handles 貼付けToolStripMenuItemFs1.Click, 貼付けToolStripMenuItemFs2.Click
        Dim fs As FpSpread = GridOf(sender)
        Dim p As Point = ActiveCellOf(fs)
        If Clipboard.ContainsText() Then PasteTextToSheet(fs, p.Y, p.X, Clipboard.GetText())
    End Sub

    '[行挿入] [行削除] 選択セルの行（行数は変えない）
    Private Sub OnGridInsertRowClick(ByVal sender As Object, ByVal e As EventArgs) Handles 行挿入ToolStripMenuItemFs1.Click, 行挿入ToolStripMenuItemFs2.Click
        Dim fs As FpSpread = GridOf(sender)
        ' Insert adds a row and then removes the last one, so the sheet keeps 21 rows and whatever
        ' was in the last row is dropped.
        fs.ActiveSheet.AddRows(ActiveCellOf(fs).Y, 1)
        fs.ActiveSheet.RemoveRows(fs.ActiveSheet.RowCount - 1, 1)
        _isDirty = True
    End Sub

    Private Sub OnGridDeleteRowClick(ByVal sender As Object, ByVal e As EventArgs) Handles 行削除ToolStripMenuItemFs1.Click, 行削除ToolStripMenuItemFs2.Click
        Dim fs As FpSpread = GridOf(sender)
        ' Removing the selected row and appending a blank one keeps the row count at 21.
        fs.ActiveSheet.RemoveRows(ActiveCellOf(fs).Y, 1)
        fs.ActiveSheet.AddRows(fs.ActiveSheet.RowCount, 1)
        _isDirty = True
    End Sub

    '描画の色（黒・青・赤）
    Private Function GetPen() As Color
        Return Color.Black
    End Function

    Private Function GetPen_Blue() As Color
        Return Color.Blue
    End Function

    Private Function GetPen_Red() As Color
        Return Color.Red
    End Function

    '文字のブラシ
    Private Function SetBrushBlack() As Brush
        Return Brushes.Black
    End Function

    Private Function SetBrush() As Brush
        Return Brushes.Blue
    End Function

    Private Function SetBrushRed() As Brush
        Return Brushes.Red
    End Function

    Private Function SetBrushBlue() As Brush
        Return Brushes.Blue
    End Function

    '白地で読める黄色
    Private Function SetBrushYellow() As Brush
        ' DarkGoldenrod stands in for yellow so text stays readable on a white background.
        Return Brushes.DarkGoldenrod
    End Function

End Class
