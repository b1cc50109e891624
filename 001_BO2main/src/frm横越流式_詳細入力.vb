Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports BochoApp
Imports 部品集G.部品集

Partial Public Class frm横越流式_詳細入力
    Inherits System.Windows.Forms.Form

#Region "画面の状態"
    ''' <summary>
    ''' Starts as 修正. ra sets it to 入力済 when no required condition is missing, and back to 修正
    ''' otherwise. A rejection (-1) leaves it unchanged. re copies it both into the pond data and
    ''' into the project's status for the pond.
    ''' </summary>
    Private _pondStatus As Integer = BO2Status.修正      'ra で判定した池のステータス（re で池に付ける）
    ''' <summary>
    ''' ra clears this at its start and sets it only when it rejects a non-numeric field or table.
    ''' OnSetClick then passes it to 入力欄を表示 to open the right tab and focus the field.
    ''' </summary>
    Private _errorControl As Control = Nothing           'ra が断った入力欄（または表）
    ''' <summary>
    ''' A value of -1 means no infiltration facility is selected. In that case the get routines do
    ''' nothing, ra skips the facility field checks, the delete button is disabled, and every
    ''' facility input field is hidden.
    ''' </summary>
    Private _sintouIndex As Integer = -1                 '表示中の浸透施設（_sintouInput は SintouData のこの要素）
    ''' <summary>
    ''' A value of -1 means no release facility is selected. It has the same effects as for
    ''' infiltration, and also gates CheckBox8 in rd and the orifice-only controls in 放流施設の表示.
    ''' </summary>
    Private _horyuIndex As Integer = -1                  '表示中の放流施設（_horyuInput は HoryuData のこの要素）
    ''' <summary>
    ''' Set to True for the whole of 浸透施設の表示 and 放流施設の表示. While it is set, the get routines and the
    ''' combo/check handlers return at once. Setting SelectedIndex or Checked from code therefore
    ''' cannot write half-shown values back or start the display again.
    ''' </summary>
    Private _isShowing As Boolean = False                '施設の諸元を表示中（画面部品のイベントで値を取らない）
    ''' <summary>
    ''' OnGridLeaveCell fills this, keyed by the grid that raised the event. 選択セル falls back to
    ''' Point.Empty (row 0, column 0) for a grid with no entry. Insert, delete and paste menu items
    ''' act on that position.
    ''' </summary>
    Private ReadOnly _activeCells As New Dictionary(Of FpSpread, Point)   '表ごとの選択セル（X:列 Y:行）

    '放流施設の種類（ComboBox8 の並び）
    Private Shared ReadOnly HoryuNoList() As Integer = {1, 2, 3, 6, 7}
    ''' <summary>
    ''' Upper limit on release facilities. OnAddHoryuClick refuses to add beyond it, and rd disables
    ''' Button25 once HoryuData.Count reaches it.
    ''' </summary>
    Private Const HoryuMax As Integer = 6
#End Region

#Region "画面の表示"

    '                                    画面の表示
    '*******************************************************************************

    Private Sub rf()

        '**********************************************************************************************************
        '   処理内容　：　池のデータを画面に表示する
        '
        '**********************************************************************************************************

        Call 表の初期化()

        ' Every control is loaded from _pondData inside this block. C reads the same controls
        ' back, so each mapping here must stay the exact inverse of the one in C, or values will
        ' drift on each open and save.
        With _pondData

            '計算条件
            Label9.Text = New String() {"一般流下型（囲い型を含む）", "水路貯留型", "全流量配分型（Ｔ型分水工）", "貯留排水型（地下河川、地下式トンネル）"}(Math.Max(0, Math.Min(3, .PondPlanZokusei)))
            ' _lastSheetIndex = 1 marks a hydrograph-file pond. The same test drives rj, the page
            ' skipping in the next/previous buttons, and whether C reads the hydrograph table.
            Label13.Text = If(_lastSheetIndex = 1, "ハイドロファイル", "降雨から計算する")
            ' Each radio pair is set as "stored value = 1" and its opposite. Any stored value
            ' other than 1 therefore selects the second button, and C writes it back as 0.
            RadioButton34.Checked = (.PondPlan2sousiki = 1)
            RadioButton33.Checked = Not RadioButton34.Checked
            RadioButton36.Checked = (.intcalculation = 1)
            RadioButton35.Checked = Not RadioButton36.Checked
            TextBox3.Text = CStr(.KozuiArrivalTime)
            TextBox4.Text = CStr(.Qc)
            TextBox38.Text = CStr(.RainContinueTime)
            CheckBox4.Checked = (.RainContinueFlag = 1)
            ' The fourth row's duration is RainContinueTime when that is over 72 hours, and 120
            ' otherwise. For example, RainContinueTime 96 gives rows 24, 48, 72, 96. C stores any
            ' row with an hour value over 72 into RainR120.
            Dim hours() As Integer = {24, 48, 72, If(.RainContinueTime > 72, .RainContinueTime, 120)}
            Dim rains() As Double = {.RainR24, .RainR48, .RainR72, .RainR120}
            For i As Integer = 0 To 3
                Sheet1.Cells(i, 0).Value = hours(i)
                ' A stored rainfall of 0 leaves the cell blank rather than showing 0. C reads a
                ' blank cell back as 0 through Val.
                If rains(i) <> 0 Then Sheet1.Cells(i, 1).Value = rains(i)
            Next

            '貯留処理区域
            RadioButton12.Checked = (.PondPlanShoriKuiki = 1)
            RadioButton11.Checked = Not RadioButton12.Checked
            ' Only the total area and the average runoff coefficient are stored, so the breakdown
            ' comes back as one summary row. C re-derives area and weighted coefficient from all
            ' rows, so this single row reproduces the stored values exactly.
            If .ShoriKuiki_AllMenseki <> 0 Then
                Sheet2.Cells(0, 0).Value = "処理区域"
                Sheet2.Cells(0, 1).Value = .ShoriKuiki_AllMenseki
                Sheet2.Cells(0, 2).Value = .ShoriKuiki_AllExtKeisu
            End If
            ' Any permeableModel other than 1 or 2 selects RadioButton23, and C saves that choice
            ' as 0.
            RadioButton23.Checked = (.permeableModel <> 1 And .permeableModel <> 2)
            RadioButton24.Checked = (.permeableModel = 1)
            RadioButton38.Checked = (.permeableModel = 2)
            TextBox14.Text = CStr(.ShoriKuiki_AllSinto)
            TextBox15.Text = CStr(.ShoriKuiki_AllKugeki)
            TextBox16.Text = CStr(.ShoriKuiki_AllSuitou)

            '降雨条件
            ComboBox9.SelectedIndex = Math.Max(0, Math.Min(3, .KouuKyodoSiki))
            RadioButton21.Checked = (.TiTani = 1)
            RadioButton20.Checked = Not RadioButton21.Checked
            TextBox19.Text = CStr(.a1)
            TextBox20.Text = CStr(.b1)
            TextBox22.Text = CStr(.n1)
            TextBox24.Text = CStr(.m1)
            TextBox25.Text = CStr(.a2)
            TextBox26.Text = CStr(.b2)
            TextBox27.Text = CStr(.n2)
            TextBox28.Text = CStr(.m2)
            CheckBox9.Checked = (.SikiNum = 1)
            TextBox29.Text = CStr(.SikiChangeTime)
            ' Maps the stored waveform to ComboBox6 as follows: 0→0, 1→1 (or 2 when
            ' RainHakeiNextPos is 1), 2→3, 3→4, 4→5 (recorded rainfall). C reverses this with the
            ' table {0,1,1,2,3,4} and sets RainHakeiNextPos only for index 2.
            Select Case .RainHakei
                Case 1 : ComboBox6.SelectedIndex = If(.RainHakeiNextPos = 1, 2, 1)
                Case 2 : ComboBox6.SelectedIndex = 3
                Case 3 : ComboBox6.SelectedIndex = 4
                Case 4 : ComboBox6.SelectedIndex = 5
                Case Else : ComboBox6.SelectedIndex = 0
            End Select
            TextBox17.Text = CStr(.PeakRatio)
            TextBox18.Text = CStr(.RainFallMagnificationRatio)
            TextBox13.Text = CStr(.StepTime)
            ' Rows are the value count plus 30 spare, with at least 50. For example, 40 values
            ' give 70 rows and 10 values give 50.
            Sheet3.RowCount = Math.Max(50, .RainFall.Count + 30)
            For i As Integer = 0 To .RainFall.Count - 1
                Sheet3.Cells(i, 1).Value = .RainFall(i)
            Next
            ' Rebuilds the list of recorded-rainfall files from the table folder, so the list
            ' reflects the files on disk each time the data is shown.
            Call 実績降雨ファイルの一覧()

            '河道に入る流量
            Call ハイドログラフの表示()

            '横越流堰
            TextBox21.Text = CStr(.DamHb)
            TextBox23.Text = CStr(.DamHc)
            TextBox30.Text = CStr(.DamHWL)
            TextBox31.Text = CStr(.DamL)
            TextBox2.Text = CStr(.DamFr)
            TextBox34.Text = CStr(.DamFlowHeadFactor)
            ' DamFlowCoefficientNo is one-based and clamped to 1–5 for the five ComboBox4 entries.
            ' C stores SelectedIndex + 1.
            ComboBox4.SelectedIndex = Math.Max(0, Math.Min(4, .DamFlowCoefficientNo - 1))
            CheckBox7.Checked = (.DamHonmaHoseiFlag = 1)
            ' Overflow cases 1–3 each have their own button. Any other value shows RadioButton8,
            ' which C saves as 0.
            Select Case .CaseOfoverflow
                Case 1 : RadioButton9.Checked = True
                Case 2 : RadioButton10.Checked = True
                Case 3 : RadioButton32.Checked = True
                Case Else : RadioButton8.Checked = True
            End Select
            Sheet5.RowCount = Math.Max(50, .DamFlowRatesData.Count + 30)
            For i As Integer = 0 To .DamFlowRatesData.Count - 1
                Sheet5.Cells(i, 0).Value = .DamFlowRatesData(i).WaterLevel
                Sheet5.Cells(i, 1).Value = .DamFlowRatesData(i).FlowRate
            Next

            '河道形状
            RadioButton37.Checked = (.RiverShapeFlag = 1)
            RadioButton31.Checked = Not RadioButton37.Checked
            TextBox33.Text = CStr(.RiverCalPitch)
            ' The crest slope is three-way. Flag 0 means RadioButton22. A non-zero flag with a
            ' positive slope means RadioButton30. A non-zero flag with a slope of 0 or less means
            ' RadioButton39. C saves RadioButton39 as flag 1 with DamKobaiIs 0.
            RadioButton22.Checked = (.DamKobaiFlag = 0)
            RadioButton30.Checked = (.DamKobaiFlag <> 0 And .DamKobaiIs > 0)
            RadioButton39.Checked = (.DamKobaiFlag <> 0 And .DamKobaiIs <= 0)
            TextBox32.Text = CStr(.DamKobaiIs)
            Sheet12.RowCount = Math.Max(20, .RiverShape.Count + 10)
            For i As Integer = 0 To .RiverShape.Count - 1
                ' Each river section becomes one row of 14 columns, in the order given by 河道断面の値.
                ' 河道断面 rebuilds the object from the same order when C reads the table back.
                Dim v() As Double = 河道断面の値(.RiverShape(i))
                For c As Integer = 0 To v.Length - 1
                    Sheet12.Cells(i, c).Value = v(c)
                Next
            Next

            '貯留池の形状
            TextBox35.Text = CStr(.PondShapeHWL)
            TextBox36.Text = CStr(.PondShapeBWL)
            TextBox37.Text = CStr(.DamShapeHWL)
            Sheet7.RowCount = Math.Max(50, .PondShapeTaisa.Count + 30)
            For i As Integer = 0 To .PondShapeTaisa.Count - 1
                Sheet7.Cells(i, 0).Value = .PondShapeTaisa(i).WaterLevel
                ' The area column is filled only for input method 0. With method 1 the column
                ' stays blank, so 面積の入力あり returns False and C keeps method 1 on the next save.
                If .PondShapeInputMethod = 0 Then Sheet7.Cells(i, 1).Value = .PondShapeTaisa(i).WaterMenseki
                Sheet7.Cells(i, 2).Value = .PondShapeTaisa(i).WaterVolume
            Next

            '浸透施設・放流施設
            CheckBox3.Checked = (.KasenKouryoFlag = 1)
            ' Opening the data selects the first facility of each kind, or none when its list is
            ' empty. rd(True) later shows that selection.
            _sintouIndex = If(.SintouData.Count > 0, 0, -1)
            _horyuIndex = If(.HoryuData.Count > 0, 0, -1)
            If _sintouIndex >= 0 Then _sintouInput = .SintouData(0)
            If _horyuIndex >= 0 Then _horyuInput = .HoryuData(0)

        End With

    End Sub

    ''' <summary>
    ''' Fixes column widths and minimum row counts for every grid. rf calls it before loading
    ''' values, so rows added during the last display are reset first.
    ''' </summary>
    Private Sub 表の初期化()

        '表の列と行（列の見出しは表の上のラベル）
        表の設定(Sheet1, New Single() {110, 110}, 10)
        表の設定(Sheet2, New Single() {200, 100, 100}, 50)
        表の設定(Sheet3, New Single() {130, 100}, 50)
        表の設定(Sheet4, New Single() {110, 110}, 50)
        表の設定(Sheet5, New Single() {110, 110}, 50)
        表の設定(Sheet8, New Single() {240, 120}, 12)
        表の設定(Sheet12, New Single() {80, 80, 80, 80, 80, 80, 80, 80, 80, 80, 80, 80, 80, 80}, 20)
        表の設定(Sheet7, New Single() {110, 110, 110}, 50)
        表の設定(Sheet10, New Single() {110, 110, 110}, 0)
        表の設定(Sheet6, New Single() {40, 170, 90, 90, 80}, 0)
        表の設定(Sheet9, New Single() {40, 170, 90, 90, 90}, 0)

        '計算で求める表は書き換えられない
        Sheet8.Protect = True
        ' Sheet8 (weir coefficients), Sheet10 (storage with voids) and Sheet6 (infiltration list)
        ' are protected because their contents are rebuilt from other inputs. Sheet9, the release
        ' list, stays editable, and Fs9_Change reads its edits.
        Sheet10.Protect = True
        Sheet6.Protect = True

    End Sub

    ''' <summary>
    ''' For a hydrograph pond, the catchment and rainfall inputs are disabled and only the inflow
    ''' hydrograph can be edited. Otherwise the reverse applies.
    ''' </summary>
    Private Sub rj(ByVal v As Boolean)

        '**********************************************************************************************************
        '   処理内容　：　池の属性による画面部品の使用可不可
        '               （ハイドロファイルの池は処理区域と降雨を使わず、河道に入る流量を入力する）
        '**********************************************************************************************************

        Dim hydro As Boolean = (_lastSheetIndex = 1)

        ' Every control on TabPage2 follows "not hydrograph pond".
        For Each ctl As Control In TabPage2.Controls
            ctl.Enabled = Not hydro
        Next
        For Each ctl As Control In TabPage3.Controls
            ' On TabPage3, buttons stay enabled even for a hydrograph pond, while every other
            ' control there is disabled for it.
            ctl.Enabled = Not hydro Or TypeOf ctl Is Button
        Next
        GroupBox18.Enabled = Not hydro
        TextBox3.Enabled = Not hydro

        ' Sheet4 is protected for non-hydrograph ponds. TextBox12 (hydrograph step) and Button30
        ' (read .HDG) are enabled only for hydrograph ponds. The Fs4 menu items and handlers
        ' repeat this test.
        Sheet4.Protect = Not hydro
        TextBox12.Enabled = hydro
        Button30.Enabled = hydro

    End Sub

    ''' <summary>
    ''' Called with True once for the first display, and with False from the rainfall option
    ''' handlers. Each False call recomputes the enable states from the current control values, not
    ''' from _pondData.
    ''' </summary>
    Private Sub re(ByVal v As Boolean)

        '**********************************************************************************************************
        '   処理内容　：　計算条件・処理区域・降雨の入力可不可をセット
        '               （v = True は初期表示：Load で作った選択肢に池の値を選ぶ）
        '**********************************************************************************************************

        If v Then
            ' ComboBox2 items are strings, so the return period is looked up by its text. If the
            ' value is not in the list, the selection stays unchanged.
            Dim idx As Integer = ComboBox2.Items.IndexOf(CStr(_pondData.RainKakurituNen))
            If idx >= 0 Then ComboBox2.SelectedIndex = idx
            ' SikiGoseiHo is clamped to the three ComboBox3 entries (0–2).
            ComboBox3.SelectedIndex = Math.Max(0, Math.Min(2, _pondData.SikiGoseiHo))
        End If

        ' For a hydrograph pond nothing below applies, so the disabled state left by rj is kept.
        If _lastSheetIndex = 1 Then Exit Sub

        '連続降雨の累加雨量（降雨波形から計算するときだけ）
        CheckBox4.Enabled = RadioButton35.Checked
        ' Cumulative rainfall can be entered only when runoff is calculated from the waveform
        ' (RadioButton35). The Fs1 table additionally needs CheckBox4 ticked.
        Fs1.Enabled = RadioButton35.Checked And CheckBox4.Checked

        '処理区域の内訳と浸透のモデル
        Fs2.Enabled = RadioButton11.Checked
        ' Depends on the stored PondPlanZokusei, not on a control. The infiltration capacity field
        ' is enabled only for attribute 1. Void storage and channel length also need model 2
        ' (RadioButton38).
        GroupBox15.Enabled = (_pondData.PondPlanZokusei = 1)
        TextBox14.Enabled = GroupBox15.Enabled
        TextBox15.Enabled = GroupBox15.Enabled And RadioButton38.Checked
        TextBox16.Enabled = GroupBox15.Enabled And RadioButton38.Checked

        '降雨強度式と実績降雨
        Dim jisseki As Boolean = (ComboBox6.SelectedIndex = 5)
        GroupBox7.Enabled = Not jisseki
        GroupBox21.Enabled = jisseki
        ' The peak-position ratio is used only with waveform index 4.
        TextBox17.Enabled = (ComboBox6.SelectedIndex = 4)
        TextBox25.Enabled = CheckBox9.Checked
        TextBox26.Enabled = CheckBox9.Checked
        TextBox27.Enabled = CheckBox9.Checked
        TextBox28.Enabled = CheckBox9.Checked
        ComboBox3.Enabled = CheckBox9.Checked
        ' The switch time is editable only when the second formula is used and the combining
        ' method is index 0.
        TextBox29.Enabled = CheckBox9.Checked And ComboBox3.SelectedIndex = 0
        ' Both images are chosen by indexing an array with the current selection, clamped to 0 so
        ' that no selection (-1) shows the first image. The arrays hold 4 and 6 images to match
        ' the item counts of ComboBox9 and ComboBox6.
        PictureBox12.Image = New Image() {My.Resources.Resources.降雨式_一般_, My.Resources.Resources.降雨式_長野_, My.Resources.Resources.降雨式_近畿_, My.Resources.Resources.降雨式_山梨_}(Math.Max(0, ComboBox9.SelectedIndex))
        PictureBox13.Image = New Image() {My.Resources.Resources.前方集中, My.Resources.Resources.中央集中, My.Resources.Resources.中央集中, My.Resources.Resources.後方集中, My.Resources.Resources.中央集中, My.Resources.Resources.実績降雨}(Math.Max(0, ComboBox6.SelectedIndex))
        ' Refreshes the sample I60 value because the formula type may have changed.
        Call 降雨強度の例()

    End Sub

    ''' <summary>
    ''' Called with True for the first display, and with False from OnRiverOptionChanged whenever a
    ''' weir, river or method option changes.
    ''' </summary>
    Private Sub tb(ByVal v As Boolean)

        '**********************************************************************************************************
        '   処理内容　：　横越流堰・河道・貯留池の入力可不可をセット
        '               （v = True は初期表示：Load で作った水位ピッチの選択肢に池の値を選ぶ）
        '**********************************************************************************************************

        If v Then
            ' ComboBox1 items are formatted with three leading spaces, so the pitch is formatted
            ' the same way before the lookup. For example, 0.5 becomes "   0.5". A pitch not in
            ' the list leaves the selection alone.
            Dim idx As Integer = ComboBox1.Items.IndexOf(Format(_pondData.DamFlowRatesPitch, "   0.0"))
            If idx >= 0 Then ComboBox1.SelectedIndex = idx
        End If

        ' Interpolation pitch applies only with RadioButton31. Crest slope N applies only with
        ' RadioButton30. Weir design water level applies only with RadioButton34.
        TextBox33.Enabled = RadioButton31.Checked
        TextBox32.Enabled = RadioButton30.Checked
        TextBox37.Enabled = RadioButton34.Checked

    End Sub

    ''' <summary>
    ''' rd(False) is also called at the end of both facility display routines. Calling the display
    ''' routines only when v is True keeps the two from calling each other endlessly.
    ''' </summary>
    Private Sub rd(ByVal v As Boolean)

        '**********************************************************************************************************
        '   処理内容　：　浸透施設・放流施設の入力可不可をセット
        '               （v = True は初期表示：選んでいる施設の諸元を表示する）
        '**********************************************************************************************************

        If v Then
            Call 浸透施設の表示()
            Call 放流施設の表示()
        End If

        ' CheckBox8 needs three things: river level considered (CheckBox3), a selected facility,
        ' and that facility being an orifice (type 1 or 2).
        CheckBox8.Enabled = CheckBox3.Checked And (_horyuInput.HoryuNo = 1 Or _horyuInput.HoryuNo = 2) And _horyuIndex >= 0
        Button22.Enabled = (_sintouIndex >= 0)
        Button26.Enabled = (_horyuIndex >= 0)
        ' Adding is allowed while fewer than HoryuMax (6) release facilities exist.
        Button25.Enabled = (_pondData.HoryuData.Count < HoryuMax)

    End Sub

    ''' <summary>
    ''' Runs each tab's recalculation in a fixed order. Fs7_Chnge runs after the others so that the
    ''' infiltration facility data it uses has already been pulled in by earlier steps. The method
    ''' then opens the remembered page.
    ''' </summary>
    Private Sub tj(ByVal v As Boolean)

        '**********************************************************************************************************
        '   処理内容　：　各タブの表を計算し直して、最初のタブを表示する
        '
        '**********************************************************************************************************

        Call Fs1_Change()
        Call Fs2_Change(v)
        Call Fs3_Change(v)
        Call Fs4_Change(v)
        ' Passing False refreshes the weir-coefficient table without marking non-numeric cells in
        ' Sheet5.
        Call Fs5_LeaveCell(False)
        Call Fs12_Change(v)
        Call Fs7_Chnge(v)
        TabControl1.SelectedIndex = _currentPage

    End Sub

    ''' <summary>
    ''' Builds the window title from the pond label for _activePond and the pond's short name.
    ''' </summary>
    Private Sub tt(ByVal v As Boolean)

        '**********************************************************************************************************
        '   処理内容　：　タイトルに池の名称を表示する
        '
        '**********************************************************************************************************

        Me.Text = "池の詳細データ入力　" & AppGlobals.MakePondLabelName(_activePond) & "　" & _pondData.ShortName

    End Sub

#End Region

#Region "データの取得と確認"

    '                                 データの取得と確認
    '*******************************************************************************

    Friend Sub C()

        '**********************************************************************************************************
        '   処理内容　：　画面のデータを池のデータ（編集用の複製）に取り込む
        '
        '**********************************************************************************************************

        Call 浸透施設の取得()
        ' Both facility get routines run first so the panel values of the shown facilities reach
        ' SintouData and HoryuData. SintouDataNum, HoryuDataNum and extcalculation below are
        ' computed from those lists.
        Call 放流施設の取得()

        With _pondData

            '計算条件
            .PondPlan2sousiki = If(RadioButton34.Checked, 1, 0)
            .intcalculation = If(RadioButton36.Checked, 1, 0)
            .KozuiArrivalTime = Val(TextBox3.Text)
            .Qc = Val(TextBox4.Text)
            .RainContinueTime = CInt(Val(TextBox38.Text))
            .RainContinueFlag = If(CheckBox4.Checked, 1, 0)
            ' The four totals are cleared first, so deleting a row resets its value to 0. Rows are
            ' matched by their hour value: 24, 48, 72, or anything over 72 for R120. Other hours
            ' are ignored, and a later row with the same hour overwrites an earlier one.
            .RainR24 = 0 : .RainR48 = 0 : .RainR72 = 0 : .RainR120 = 0
            For r As Integer = 0 To Sheet1.RowCount - 1
                Dim rain As Double = Val(セルの文字(Sheet1, r, 1))
                Select Case Val(セルの文字(Sheet1, r, 0))
                    Case 24 : .RainR24 = rain
                    Case 48 : .RainR48 = rain
                    Case 72 : .RainR72 = rain
                    Case Is > 72 : .RainR120 = rain
                End Select
            Next

            '貯留処理区域（内訳の合計面積と面積で重みを付けた流出係数）
            .PondPlanShoriKuiki = If(RadioButton12.Checked, 1, 0)
            ' Area is the sum of column 1. The coefficient is weighted by area. For example, rows
            ' (10, 0.9) and (30, 0.5) give area 40, weighted sum 9 + 15 = 24, and coefficient 0.6.
            ' A total area of 0 stores coefficient 0.
            Dim area As Double = 0, fa As Double = 0
            For r As Integer = 0 To Sheet2.RowCount - 1
                area = area + Val(セルの文字(Sheet2, r, 1))
                fa = fa + Val(セルの文字(Sheet2, r, 1)) * Val(セルの文字(Sheet2, r, 2))
            Next
            .ShoriKuiki_AllMenseki = area
            .ShoriKuiki_AllExtKeisu = If(area > 0, fa / area, 0)
            ' The three-way model is saved as 1 for RadioButton24, 2 for RadioButton38, and 0
            ' otherwise. rf maps it back the same way.
            .permeableModel = If(RadioButton24.Checked, 1, If(RadioButton38.Checked, 2, 0))
            .ShoriKuiki_AllSinto = Val(TextBox14.Text)
            .ShoriKuiki_AllKugeki = Val(TextBox15.Text)
            .ShoriKuiki_AllSuitou = Val(TextBox16.Text)

            '降雨条件
            .RainKakurituNen = CInt(Val(ComboBox2.Text))
            .KouuKyodoSiki = Math.Max(0, ComboBox9.SelectedIndex)
            .TiTani = If(RadioButton21.Checked, 1, 0)
            .a1 = Val(TextBox19.Text)
            .b1 = Val(TextBox20.Text)
            .n1 = Val(TextBox22.Text)
            .m1 = Val(TextBox24.Text)
            .a2 = Val(TextBox25.Text)
            .b2 = Val(TextBox26.Text)
            .n2 = Val(TextBox27.Text)
            .m2 = Val(TextBox28.Text)
            .SikiNum = If(CheckBox9.Checked, 1, 0)
            .SikiGoseiHo = Math.Max(0, ComboBox3.SelectedIndex)
            .SikiChangeTime = CInt(Val(TextBox29.Text))
            ' Inverse of the mapping in rf. Indexes 1 and 2 both store waveform 1, and only index
            ' 2 sets RainHakeiNextPos. No selection (-1) is clamped to waveform 0.
            .RainHakei = New Integer() {0, 1, 1, 2, 3, 4}(Math.Max(0, ComboBox6.SelectedIndex))
            .RainHakeiNextPos = If(ComboBox6.SelectedIndex = 2, 1, 0)
            .PeakRatio = Val(TextBox17.Text)
            .RainFallMagnificationRatio = Val(TextBox18.Text)
            .StepTime = CInt(Val(TextBox13.Text))
            ' The list is rebuilt from row 0 up to the last row 最終行 reports for column 1. Blank
            ' cells in between become 0 through Val, so the positions of the later values are
            ' kept.
            .RainFall.Clear()
            For r As Integer = 0 To 最終行(Sheet3, 1)
                .RainFall.Add(Val(セルの文字(Sheet3, r, 1)))
            Next

            '河道に入る流量（ハイドロファイルの池で入力）
            If _lastSheetIndex = 1 Then
                .HdgStepTime = CInt(Val(TextBox12.Text))
                .HdgData.Clear()
                For r As Integer = 0 To 最終行(Sheet4, 1)
                    .HdgData.Add(Val(セルの文字(Sheet4, r, 1)))
                Next
                ' Duration in hours is the intervals times the step, rounded up. For example, 13
                ' values at 10 minutes give 12 × 10 / 60 = 2. Fourteen values give 130 / 60 =
                ' 2.17, which rounds up to 3.
                .HdgContinueTime = CInt(Math.Ceiling(Math.Max(0, .HdgData.Count - 1) * .HdgStepTime / 60.0))
            End If

            '横越流堰（水位流量関係を２点以上入力したときはそれを使う）
            .DamHb = Val(TextBox21.Text)
            .DamHc = Val(TextBox23.Text)
            .DamHWL = Val(TextBox30.Text)
            .DamL = Val(TextBox31.Text)
            .DamFr = Val(TextBox2.Text)
            .DamFlowHeadFactor = Val(TextBox34.Text)
            ' Saved one-based to match rf's clamp. No selection gives 0.
            .DamFlowCoefficientNo = ComboBox4.SelectedIndex + 1
            .DamHonmaHoseiFlag = If(CheckBox7.Checked, 1, 0)
            ' Nested If maps RadioButton9, RadioButton10 and RadioButton32 to 1, 2 and 3. Anything
            ' else, including RadioButton8, is 0.
            .CaseOfoverflow = If(RadioButton9.Checked, 1, If(RadioButton10.Checked, 2, If(RadioButton32.Checked, 3, 0)))
            ' Val skips the leading spaces in the ComboBox1 text, so "   0.5" reads as 0.5.
            .DamFlowRatesPitch = Val(ComboBox1.Text)
            .DamFlowRatesData.Clear()
            For r As Integer = 0 To Sheet5.RowCount - 1
                ' Only rows with both water level and flow filled are kept. A half-filled row is
                ' dropped silently.
                If セルの文字(Sheet5, r, 0) <> "" And セルの文字(Sheet5, r, 1) <> "" Then
                    .DamFlowRatesData.Add(New ClsFlowRatesData With {.WaterLevel = Val(セルの文字(Sheet5, r, 0)), .FlowRate = Val(セルの文字(Sheet5, r, 1))})
                End If
            Next
            ' The rating table is flagged for use only when it has at least two points.
            .DamFlowRatesFlag = If(.DamFlowRatesData.Count >= 2, 1, 0)

            '河道形状
            .RiverShapeFlag = If(RadioButton37.Checked, 1, 0)
            .RiverCalPitch = Val(TextBox33.Text)
            ' DamKobaiIs is forced to 0 for the horizontal option, whatever TextBox32 still
            ' contains.
            .DamKobaiFlag = If(RadioButton22.Checked, 0, 1)
            .DamKobaiIs = If(RadioButton39.Checked, 0, Val(TextBox32.Text))
            .RiverShape.Clear()
            For r As Integer = 0 To Sheet12.RowCount - 1
                If Not 空の行(Sheet12, r, 0) Then
                    ' v(13) declares 14 elements, one per column of Sheet12, in the order 河道断面
                    ' expects.
                    Dim v(13) As Double
                    For c As Integer = 0 To 13
                        v(c) = Val(セルの文字(Sheet12, r, c))
                    Next
                    .RiverShape.Add(河道断面(v))
                End If
            Next

            '貯留池の形状（面積を入力した行があれば面積から貯留量を計算、なければ貯留量の入力）
            .PondShapeHWL = Val(TextBox35.Text)
            .PondShapeBWL = Val(TextBox36.Text)
            .DamShapeHWL = Val(TextBox37.Text)
            ' If any row has both a level and an area, the whole table is treated as areas (method
            ' 0). Otherwise the volume column is used (method 1). 池の水位と貯留量 fills whichever of the
            ' two values is not entered.
            .PondShapeInputMethod = If(面積の入力あり(), 0, 1)
            .PondShapeTaisa.Clear()
            For Each p As PondShapePoint In 池の水位と貯留量(.PondShapeInputMethod)
                .PondShapeTaisa.Add(p)
            Next

            '浸透施設・放流施設（諸元は施設ごとに取り込み済み）
            .SintouDataNum = .SintouData.Count
            .HoryuDataNum = .HoryuData.Count
            .KasenKouryoFlag = If(CheckBox3.Checked, 1, 0)
            .extcalculation = If(.HoryuData.Exists(Function(h) h.HoryuMiekenC1 <> 0), 1, 0)

        End With

    End Sub

    ''' <summary>
    ''' Checks in two stages. Any non-numeric text returns -1 at the first one found. Only then are
    ''' required values checked on _pondData. The second stage reads _pondData, so C must run first,
    ''' as OnSetClick does.
    ''' </summary>
    Friend Function ra(ByVal pond As Integer, ByRef msg As String) As Integer

        '**********************************************************************************************************
        '   処理内容　：　入力の確認
        '               数値でない入力があれば断る（-1 を返し、msg に理由）。それ以外は池のステータスを返す：
        '               必要な条件がすべてあれば入力済（5）、未入力の条件があれば修正（1。msg に未入力の条件）
        '**********************************************************************************************************

        _errorControl = Nothing

        '数値の入力欄
        Dim fields As Object(,) = 数値の入力欄()
        ' Fields are checked in the order given by 数値の入力欄, so that order decides which error the
        ' user sees first. Blank fields pass.
        For i As Integer = 0 To fields.GetUpperBound(0)
            If Not 数値か(CType(fields(i, 0), TextBox).Text) Then
                _errorControl = CType(fields(i, 0), Control)
                msg = "「" & CStr(fields(i, 1)) & "」は数値で入力してください"
                Return -1
            End If
        Next
        ' Only the fields used by the shown facility's type are checked, and only for the facility
        ' currently on the panel. The get routines never store non-numeric text, so the other
        ' facilities hold numbers already.
        If _sintouIndex >= 0 Then
            For Each i As Integer In 浸透の使用欄(_sintouInput.SintouNo)
                If Not 数値か(浸透の入力欄(i).Text) Then
                    _errorControl = 浸透の入力欄(i)
                    ' The message takes its field name from the matching SintouPL## label, whose
                    ' text may have been renamed by 浸透施設の表示 (for example 直径 for type 4).
                    msg = "浸透施設 No." & CStr(_sintouIndex + 1) & " の「" & CType(GroupBox26.Controls("SintouPL" & Format(i, "00")), Label).Text & "」は数値で入力してください"
                    Return -1
                End If
            Next
        End If
        If _horyuIndex >= 0 Then
            For Each i As Integer In 放流の使用欄(_horyuInput.HoryuNo, _horyuInput.KasenHoryuKeisanFlag)
                If Not 数値か(放流の入力欄(i).Text) Then
                    _errorControl = 放流の入力欄(i)
                    msg = "放流施設 No." & CStr(_horyuIndex + 1) & " の「" & CType(GroupBox27.Controls("HoryuPL" & Format(i, "00")), Label).Text & "」は数値で入力してください"
                    Return -1
                End If
            Next
        End If

        '表の数値
        Dim grids() As FpSpread = {Fs1, Fs2, Fs3, Fs4, Fs5, Fs12, Fs7, Fs9}
        ' cols(i) lists the columns to check in grids(i), so the two arrays must stay aligned. Fs2
        ' skips its name column 0, and Fs9 checks only columns 2–4.
        Dim cols()() As Integer = {New Integer() {0, 1}, New Integer() {1, 2}, New Integer() {1}, New Integer() {1}, New Integer() {0, 1},
                                   New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13}, New Integer() {0, 1, 2}, New Integer() {2, 3, 4}}
        For i As Integer = 0 To grids.Length - 1
            ' A negative return means every listed cell is numeric. Otherwise the value is the
            ' zero-based row, shown to the user as row + 1.
            Dim row As Integer = 数値でないセル(grids(i).ActiveSheet, cols(i))
            If row >= 0 Then
                _errorControl = grids(i)
                ' The table is named by its parent control's Text, for example a group box
                ' caption.
                msg = "「" & CType(grids(i).Parent, Control).Text & "」の表の " & CStr(row + 1) & " 行目に数値でない値があります"
                Return -1
            End If
        Next

        '必要な条件
        Dim missing As New List(Of String)
        With _pondData
            If .RainContinueTime <= 0 Then missing.Add("降雨継続時間")
            ' This branch uses the project's attribute for the pond number passed in, not
            ' _lastSheetIndex. A pond with attribute 1 is checked only for its inflow hydrograph,
            ' and all catchment and rainfall checks are skipped.
            If AppGlobals.Bo2data.GetPondZokusei(pond) = 1 Then
                If .HdgData.Count < 2 Or .HdgStepTime <= 0 Then missing.Add("河道に入る流量")
            Else
                If .KozuiArrivalTime <= 0 Then missing.Add("洪水到達時間")
                If .PondPlanShoriKuiki = 0 And (.ShoriKuiki_AllMenseki <= 0 Or .ShoriKuiki_AllExtKeisu <= 0) Then missing.Add("処理区域の面積と流出係数")
                If .PondPlanZokusei = 1 And .ShoriKuiki_AllSinto <= 0 Then missing.Add("浸透能力")
                ' Recorded rainfall (waveform 4) needs at least two values and a positive step.
                ' Other waveforms need the formula coefficients and the multiplier instead.
                If .RainHakei = 4 Then
                    If .RainFall.Count < 2 Or .StepTime <= 0 Then missing.Add("実績降雨")
                Else
                    If .a1 <= 0 Or .m1 <= 0 Or (.SikiNum = 1 And (.a2 <= 0 Or .m2 <= 0)) Then missing.Add("降雨強度式")
                    If .RainFallMagnificationRatio <= 0 Then missing.Add("降雨の倍率")
                    If .RainContinueFlag = 1 And .intcalculation = 0 Then
                        ' R24 and R48 are always required. R72 is also needed when the duration
                        ' exceeds 48 hours, and R120 when it exceeds 72. For example, a 60-hour
                        ' duration needs R24, R48 and R72.
                        If .RainR24 <= 0 Or .RainR48 <= 0 Or (.RainContinueTime > 48 And .RainR72 <= 0) Or (.RainContinueTime > 72 And .RainR120 <= 0) Then missing.Add("累加雨量")
                    End If
                End If
            End If
            ' The weir needs a positive length, and both its crest height and the river HWL must
            ' be above the bed.
            If .DamL <= 0 Or .DamHc <= .DamHb Or .DamHWL <= .DamHb Then missing.Add("横越流堰")
            ' Needs at least two sections, each with positive slope, roughness and bottom width.
            If .RiverShape.Count < 2 OrElse .RiverShape.Exists(Function(s) s.KasenKobai <= 0 Or s.SodoKeisu <= 0 Or s.BW1 <= 0) Then missing.Add("河道の断面")
            If .PondShapeTaisa.Count < 2 Or .PondShapeHWL <= 0 Then missing.Add("貯留池の形状")
            For i As Integer = 0 To .SintouData.Count - 1
                Dim s As ClsSintouInputData = .SintouData(i)
                ' A facility whose top-level text is blank is not checked at all.
                If s.SintouTopLevelText <> "" Then
                    For Each f As Integer In 浸透の使用欄(s.SintouNo)
                        ' Only these field numbers are required to be positive, and only when the
                        ' facility's type uses them. Exit For limits each facility to one entry in
                        ' the list.
                        If f = 2 Or f = 3 Or f = 4 Or f = 5 Or f = 6 Or f = 9 Or f = 11 Then
                            If 浸透の値(s, f) <= 0 Then
                                missing.Add("浸透施設 No." & CStr(i + 1))
                                Exit For
                            End If
                        End If
                    Next
                End If
            Next
            For i As Integer = 0 To .HoryuData.Count - 1
                Dim h As ClsHoryuInputData = .HoryuData(i)
                For Each f As Integer In 放流の使用欄(h.HoryuNo, h.KasenHoryuKeisanFlag)
                    ' For release facilities, fields 2–5 and 11 must be positive when the type and
                    ' formula flag use them.
                    If f = 2 Or f = 3 Or f = 4 Or f = 5 Or f = 11 Then
                        If 放流の値(h, f) <= 0 Then
                            missing.Add("放流施設 No." & CStr(i + 1))
                            Exit For
                        End If
                    End If
                Next
            Next
        End With

        If missing.Count = 0 Then
            msg = ""
            _pondStatus = BO2Status.入力済
        Else
            msg = "未入力の条件があります：" & String.Join("、", missing)
            _pondStatus = BO2Status.修正
        End If
        Return _pondStatus

    End Function

    ''' <summary>
    ''' This overload takes a pond number and stores data. The Boolean re sets enable states. The
    ''' pond number is one-based, since element pond - 1 is replaced.
    ''' </summary>
    Friend Sub re(ByVal pond As Integer)

        '**********************************************************************************************************
        '   処理内容　：　入力したデータを案件の池に戻し、池のステータスを ra の判定にする
        '
        '**********************************************************************************************************

        _pondData.PondStatus = _pondStatus
        With AppGlobals.Bo2data
            .GetPondOneData(pond)
            ' The project's pond is replaced by the result of DeepCopy on _pondData, and SetStatus
            ' records the same status for that pond.
            .PondData(pond - 1) = .DeepCopy(Of ClsPondOneData)(_pondData)
            .SetStatus(pond, _pondStatus, True)
        End With
        ' The project is marked changed. The form's own change flag is cleared because its data
        ' has now been stored.
        AppGlobals.JobDataChangeFlag = True
        _hasChanges = False

    End Sub

    '数値の入力欄と項目名
    Private Function 数値の入力欄() As Object(,)
        ' Two columns per row: the text box, then the name used in ra's message. ra casts column 0
        ' to TextBox, so only text boxes belong here.
        Return New Object(,) {
            {TextBox3, "洪水到達時間"}, {TextBox4, "許容放流量"}, {TextBox38, "降雨継続時間"},
            {TextBox14, "浸透能力"}, {TextBox15, "空隙貯留量"}, {TextBox16, "水路延長"},
            {TextBox19, "式１の a"}, {TextBox20, "式１の b"}, {TextBox22, "式１の n"}, {TextBox24, "式１の m"},
            {TextBox25, "式２の a"}, {TextBox26, "式２の b"}, {TextBox27, "式２の n"}, {TextBox28, "式２の m"},
            {TextBox29, "式の切替時間"}, {TextBox17, "ピーク位置の比率"}, {TextBox18, "降雨の倍率"}, {TextBox13, "実績降雨の時間間隔"},
            {TextBox12, "ハイドログラフの時間間隔"},
            {TextBox21, "河床高"}, {TextBox23, "越流堰天端高"}, {TextBox30, "河川の計画高水位"}, {TextBox31, "越流堰長"},
            {TextBox2, "限界フルード数"}, {TextBox34, "流速水頭の補正係数"}, {TextBox33, "補間のピッチ"}, {TextBox32, "越流堰天端の勾配"},
            {TextBox35, "計画高水位 HWL"}, {TextBox36, "池底高 BWL"}, {TextBox37, "越流堤の設計水位 HHWL"}}
    End Function

    '空欄か数値
    Private Shared Function 数値か(ByVal s As String) As Boolean
        ' A blank string counts as valid and is read later as 0 by Val. Surrounding spaces are
        ' ignored, so " 1.5 " passes and "abc" does not.
        Return s.Trim() = "" OrElse IsNumeric(s.Trim())
    End Function

    '断った入力欄のタブを開いて選ぶ
    Private Sub 入力欄を表示(ByVal ctl As Control)
        ' Walks up the parent chain to the nearest TabPage, opens that tab, then selects the
        ' control. A control outside any tab is only selected.
        If ctl Is Nothing Then Exit Sub
        Dim p As Control = ctl.Parent
        Do While p IsNot Nothing AndAlso Not TypeOf p Is TabPage
            p = p.Parent
        Loop
        If p IsNot Nothing Then TabControl1.SelectedTab = CType(p, TabPage)
        ctl.Select()
    End Sub

#End Region

#Region "表の再計算（タブを開いたとき）"

    '                             表の再計算（タブを開いたとき）
    '*******************************************************************************

    Private Sub Fs1_Change()

        '連続降雨の累加雨量
        Fs1.Enabled = CheckBox4.Enabled And CheckBox4.Checked
        数値でないセル(Sheet1, New Integer() {0, 1})

    End Sub

    ''' <summary>
    ''' Uses the same area-weighted sum as C to show the total and average coefficient while
    ''' editing. The coefficient label is blank when the total area is 0.
    ''' </summary>
    Private Sub Fs2_Change(ByVal v As Boolean)

        '処理区域の合計面積と平均流出係数
        Dim area As Double = 0, fa As Double = 0
        For r As Integer = 0 To Sheet2.RowCount - 1
            area = area + Val(セルの文字(Sheet2, r, 1))
            fa = fa + Val(セルの文字(Sheet2, r, 1)) * Val(セルの文字(Sheet2, r, 2))
        Next
        Label54.Text = Format(area, "0.000")
        Label57.Text = If(area > 0, Format(fa / area, "0.000"), "")
        数値でないセル(Sheet2, New Integer() {1, 2})

    End Sub

    ''' <summary>
    ''' Relabels every row from the start date and step and recomputes the total rainfall. The v
    ''' argument does not change what it does.
    ''' </summary>
    Private Sub Fs3_Change(ByVal v As Boolean)

        '実績降雨の時刻（開始日時から時間間隔ごと）と総雨量
        Dim stepTime As Integer = CInt(Val(TextBox13.Text))
        Dim last As Integer = 最終行(Sheet3, 1)
        Dim total As Double = 0
        For r As Integer = 0 To Sheet3.RowCount - 1
            ' Rows past the last rainfall value, or any row when the step is not positive, get an
            ' empty time.
            If r <= last And stepTime > 0 Then
                ' Row r shows the end of its interval. For example, a start of 10:00 with a
                ' 10-minute step labels row 0 as 10:10 and row 1 as 10:20.
                Sheet3.Cells(r, 0).Value = Format(DateTimePicker1.Value.AddMinutes((r + 1) * stepTime), "MM/dd HH:mm")
            Else
                Sheet3.Cells(r, 0).Value = Nothing
            End If
            ' The time column is colored read-only on every row, including the empty ones.
            Sheet3.Cells(r, 0).BackColor = AppGlobals.ReadOnlyColor
            total = total + Val(セルの文字(Sheet3, r, 1))
        Next
        Label91.Text = Format(total, "0.0")
        数値でないセル(Sheet3, New Integer() {1})

    End Sub

    ''' <summary>
    ''' Time column, duration and peak for the inflow hydrograph. The time column is always rebuilt
    ''' from the step, not typed.
    ''' </summary>
    Private Sub Fs4_Change(ByVal v As Boolean)

        '河道に入る流量の時間（0 分から時間間隔ごと）、継続時間とピーク流量
        Dim stepTime As Integer = CInt(Val(TextBox12.Text))
        Dim last As Integer = 最終行(Sheet4, 1)
        Dim peak As Double = 0
        For r As Integer = 0 To Sheet4.RowCount - 1
            ' Row r is at r × step minutes, starting at 0. Rows past the last flow are cleared.
            Sheet4.Cells(r, 0).Value = If(r <= last, CObj(r * stepTime), Nothing)
            Sheet4.Cells(r, 0).BackColor = AppGlobals.ReadOnlyColor
            peak = Math.Max(peak, Val(セルの文字(Sheet4, r, 1)))
        Next
        ' Duration is last row × step in hours. For example, last row 12 at 10 minutes gives 2.0,
        ' and an empty table (last = -1) gives 0.0.
        Label98.Text = Format(Math.Max(0, last) * stepTime / 60.0, "0.0")
        Label101.Text = Format(peak, "0.000")
        数値でないセル(Sheet4, New Integer() {1})

    End Sub

    ''' <summary>
    ''' The Boolean overload shares its name with the LeaveCell handler below. The handler calls it
    ''' with True, and tj and OnWeirOptionChanged call it with False.
    ''' </summary>
    Private Sub Fs5_LeaveCell(ByVal v As Boolean)

        '越流係数（初期設定の No の値）を表示し、水位流量関係の数値でないセルを赤字にする
        Sheet8.RowCount = 0
        If AppGlobals.modCommon IsNot Nothing Then
            ' The coefficient set is fetched by the one-based number C saves (SelectedIndex + 1).
            Dim prm As ClsEturyuSekiParam = AppGlobals.modCommon.GetEturyuKeisu(ComboBox4.SelectedIndex + 1)
            Dim names() As String = {"完全越流の限界 h2/h1 (a)", "不完全越流の限界 h2/h1 (b)", "完全越流 A", "完全越流 B",
                                     "不完全越流 Au", "不完全越流 Bu", "不完全越流 μu", "もぐり越流 A", "もぐり越流 B"}
            Dim values() As Double = {prm.H2H1a, prm.H2H1b, prm.KanzenPramA, prm.KanzenPramB, prm.NotKanzenPramAu,
                                      prm.NotKanzenPramBu, prm.ParamUu, prm.MoguriPramA, prm.MoguriPramB}
            ' One row per parameter plus a final row for the Honma correction setting.
            Sheet8.RowCount = names.Length + 1
            For i As Integer = 0 To names.Length - 1
                Sheet8.Cells(i, 0).Value = names(i)
                Sheet8.Cells(i, 1).Value = values(i)
            Next
            Sheet8.Cells(names.Length, 0).Value = "本間公式の補正"
            Sheet8.Cells(names.Length, 1).Value = If(CheckBox7.Checked, "行う", "行わない")
        End If
        ' Non-numeric cells in the rating table are marked only when v is True.
        If v Then 数値でないセル(Sheet5, New Integer() {0, 1})

    End Sub

    ''' <summary>
    ''' Shows the number of non-empty section rows. TextBox33 is re-enabled here because this runs
    ''' when the river tab is refreshed.
    ''' </summary>
    Private Sub Fs12_Change(ByVal v As Boolean)

        '河道の断面数
        Dim n As Integer = 0
        For r As Integer = 0 To Sheet12.RowCount - 1
            If Not 空の行(Sheet12, r, 0) Then n = n + 1
        Next
        Label142.Text = CStr(n)
        TextBox33.Enabled = RadioButton31.Checked
        数値でないセル(Sheet12, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13})

    End Sub

    ''' <summary>
    ''' Works in two steps. First it fills the volume column from entered areas. Then it builds
    ''' Sheet10 with the storage including infiltration-facility voids, using
    ''' ClassBO2Calc.CalPondShape.
    ''' </summary>
    Private Sub Fs7_Chnge(ByVal v As Boolean)

        '面積を入力した行の貯留量を計算し、浸透施設の空隙を含めた貯留量の表を作る
        If 数値でないセル(Sheet7, New Integer() {0, 1, 2}) >= 0 Then Exit Sub
        Dim method As Integer = If(面積の入力あり(), 0, 1)
        Dim points As List(Of PondShapePoint) = 池の水位と貯留量(method)
        ' points holds one entry per row with a level, in row order. k walks it in step with those
        ' rows, so each computed volume goes back to its own row.
        If method = 0 Then
            Dim k As Integer = 0
            For r As Integer = 0 To Sheet7.RowCount - 1
                If セルの文字(Sheet7, r, 0) <> "" Then
                    Sheet7.Cells(r, 2).Value = Math.Round(points(k).WaterVolume, 3)
                    k = k + 1
                End If
            Next
        End If

        ' Sheet10 is emptied first, so it stays empty when there are fewer than two points or the
        ' calculation throws.
        Sheet10.RowCount = 0
        If points.Count < 2 Then Exit Sub
        ' A scratch pond holds only the shape points and infiltration facilities. The current
        ' panel is pulled into SintouData first so unsaved edits are included.
        Dim work As New ClsPondOneData
        work.PondShapeTaisa = points
        Call 浸透施設の取得()
        work.SintouData = _pondData.SintouData
        work.SintouDataNum = _pondData.SintouData.Count
        Dim shape As New List(Of PondShapePoint)
        ' Any exception ends the method and leaves Sheet10 empty.
        Try
            ClassBO2Calc.CalPondShape(work, shape)
        Catch ex As Exception
            Exit Sub
        End Try
        Sheet10.RowCount = shape.Count
        For r As Integer = 0 To shape.Count - 1
            Sheet10.Cells(r, 0).Value = Math.Round(shape(r).WaterLevel, 3)
            Sheet10.Cells(r, 1).Value = Math.Round(shape(r).WaterMenseki, 3)
            Sheet10.Cells(r, 2).Value = Math.Round(shape(r).WaterVolume, 3)
        Next

    End Sub

    ''' <summary>
    ''' Refreshes the infiltration tab. It pulls in the panel, redraws the list and fields, and
    ''' shows the pond's HWL and BWL as numbers.
    ''' </summary>
    Private Sub セルの有無(ByVal v As Boolean)

        '浸透施設のタブ：施設の一覧、選んだ施設の種類で使う入力欄、池の水位
        Call 浸透施設の取得()
        Call 浸透施設の表示()
        SintouBWL.Text = CStr(Val(TextBox36.Text))
        SintouHWL.Text = CStr(Val(TextBox35.Text))

    End Sub

    ''' <summary>
    ''' Refreshes the release tab by pulling in the panel and redrawing the list and fields.
    ''' </summary>
    Private Sub フォーム初期化時処理(ByVal v As Boolean)

        '放流・洪水吐のタブ：施設の一覧、選んだ施設の種類で使う入力欄
        Call 放流施設の取得()
        Call 放流施設の表示()

    End Sub

#End Region

#Region "河道・貯留池の表"

    '河道断面の表の列（距離、勾配、粗度係数、底幅、法勾配、岸高、小段幅、上法勾配、上岸高）
    Private Shared Function 河道断面の値(ByVal s As ClsRiverShapeData) As Double()
        ' Column order of Sheet12. It must match the order in 河道断面, and ra's column list 0–13
        ' relies on it.
        Return New Double() {s.Distance, s.KasenKobai, s.SodoKeisu, s.BW1, s.KL1, s.KR1, s.HL1, s.HR1, s.BWL2, s.BWR2, s.KL2, s.KR2, s.HL2, s.HR2}
    End Function

    ''' <summary>
    ''' Inverse of 河道断面の値. v must have 14 elements.
    ''' </summary>
    Private Shared Function 河道断面(ByVal v() As Double) As ClsRiverShapeData
        Return New ClsRiverShapeData With {.Distance = v(0), .KasenKobai = v(1), .SodoKeisu = v(2), .BW1 = v(3), .KL1 = v(4), .KR1 = v(5),
                                          .HL1 = v(6), .HR1 = v(7), .BWL2 = v(8), .BWR2 = v(9), .KL2 = v(10), .KR2 = v(11), .HL2 = v(12), .HR2 = v(13)}
    End Function

    '貯留池の表に面積を入力した行があるか
    Private Function 面積の入力あり() As Boolean
        ' True as soon as any row has both a level and an area. This one row switches the whole
        ' table to method 0.
        For r As Integer = 0 To Sheet7.RowCount - 1
            If セルの文字(Sheet7, r, 0) <> "" And セルの文字(Sheet7, r, 1) <> "" Then Return True
        Next
        Return False
    End Function

    '貯留池の表の水位・面積・貯留量（method 0：面積から台形公式で貯留量、1：貯留量の増え方から面積）
    Private Function 池の水位と貯留量(ByVal method As Integer) As List(Of PondShapePoint)
        ' Rows without a level are skipped, so blank rows never become points. Method 0 adds
        ' trapezoids between successive rows. For example, rows (0, 100), (1, 200), (2, 300) after
        ' a first volume V0 give V0 + 150 and V0 + 400.
        Dim points As New List(Of PondShapePoint)
        For r As Integer = 0 To Sheet7.RowCount - 1
            If セルの文字(Sheet7, r, 0) <> "" Then
                Dim p As New PondShapePoint With {.WaterLevel = Val(セルの文字(Sheet7, r, 0)), .WaterInput = True}
                If method = 0 Then
                    p.WaterMenseki = Val(セルの文字(Sheet7, r, 1))
                    If points.Count > 0 Then
                        Dim b As PondShapePoint = points(points.Count - 1)
                        p.WaterVolume = b.WaterVolume + (b.WaterMenseki + p.WaterMenseki) * (p.WaterLevel - b.WaterLevel) / 2.0
                    End If
                Else
                    p.WaterVolume = Val(セルの文字(Sheet7, r, 2))
                    ' Method 1 derives an area as volume increase over level increase. For
                    ' example, (0, 0), (1, 150), (2, 400) give areas 150 and 250. A level that
                    ' does not rise leaves the area unset.
                    If points.Count > 0 AndAlso p.WaterLevel > points(points.Count - 1).WaterLevel Then
                        Dim b As PondShapePoint = points(points.Count - 1)
                        p.WaterMenseki = (p.WaterVolume - b.WaterVolume) / (p.WaterLevel - b.WaterLevel)
                        ' The first point has no row below it, so it takes the second point's
                        ' area.
                        If points.Count = 1 Then b.WaterMenseki = p.WaterMenseki
                    End If
                End If
                ' One side of a square with the same area. Negative areas are clamped to 0 before
                ' the square root.
                p.WaterOneSide = Math.Sqrt(Math.Max(0, p.WaterMenseki))
                points.Add(p)
            End If
        Next
        ' The first point's side is computed again because its area may have been set after it was
        ' added.
        If points.Count > 0 Then points(0).WaterOneSide = Math.Sqrt(Math.Max(0, points(0).WaterMenseki))
        Return points
    End Function

#End Region

#Region "降雨"

    '式１の 60 分間降雨強度（入力した係数の確かめ）
    Private Sub 降雨強度の例()
        ' Evaluates formula 1 for a 60-minute duration with the time-unit flag, formula type and
        ' a, b, n, m as typed, so coefficients can be checked before saving.
        Dim i60 As Double = CalcRunoffRateByType(If(RadioButton21.Checked, 1, 0), Math.Max(0, ComboBox9.SelectedIndex), 60,
                                                 Val(TextBox19.Text), Val(TextBox20.Text), Val(TextBox22.Text), Val(TextBox24.Text))
        Label78.Text = "式１による 60 分間の降雨強度　I60 ＝ " & Format(i60, "0.0") & " mm/hr"
    End Sub

    '実績降雨ファイル（.ARF）の一覧
    Private Sub 実績降雨ファイルの一覧()
        ' The list is cleared first, so a missing folder leaves it empty. Only file names are
        ' listed, and the read and delete handlers rebuild the full path from the folder.
        ListBox2.Items.Clear()
        If String.IsNullOrEmpty(AppGlobals.TableFolderARF) OrElse Not IO.Directory.Exists(AppGlobals.TableFolderARF) Then Exit Sub
        Dim names() As String = Nothing
        If AppGlobals.GetJisekiKouuName(AppGlobals.TableFolderARF, names) > 0 Then
            For Each name As String In names
                ListBox2.Items.Add(IO.Path.GetFileName(name))
            Next
        End If
    End Sub

#End Region

#Region "河道に入る流量"

    'ハイドログラフ（池の HdgData）を表示する
    Private Sub ハイドログラフの表示()
        ' Column 1 is written on every row, clearing rows beyond the data. Fs4_Change fills column
        ' 0 afterwards.
        With _pondData
            TextBox12.Text = CStr(.HdgStepTime)
            Sheet4.RowCount = Math.Max(50, .HdgData.Count + 30)
            For r As Integer = 0 To Sheet4.RowCount - 1
                Sheet4.Cells(r, 1).Value = If(r < .HdgData.Count, CObj(.HdgData(r)), Nothing)
            Next
        End With
    End Sub

#End Region

#Region "浸透施設"

    '種類ごとに使う入力欄（SintouPT の番号）
    Private Shared Function 浸透の使用欄(ByVal no As Integer) As Integer()
        ' Numbers refer to SintouPT01–15. Field 15 is shown but never read back, since the get
        ' routine reads 01 separately and 02–14 in a loop. Unknown types return no fields, so all
        ' are hidden and none are checked.
        Select Case no
            Case 1 : Return New Integer() {1, 2, 4, 5, 6, 7, 8, 15}
            Case 2 : Return New Integer() {1, 2, 9, 10, 11, 12, 13, 14, 15}
            Case 3, 6, 7 : Return New Integer() {1, 2, 3, 4, 5, 11, 12, 13, 14, 15}
            Case 4, 5 : Return New Integer() {1, 2, 3, 5, 11, 12, 13, 14, 15}
            Case Else : Return New Integer() {}
        End Select
    End Function

    Private Function 浸透の入力欄(ByVal i As Integer) As TextBox
        Return CType(GroupBox26.Controls("SintouPT" & Format(i, "00")), TextBox)
    End Function

    ''' <summary>
    ''' Field numbers 1–14 map to properties in the same order as 浸透の値を設定. Any other number,
    ''' including 15, gives 0.
    ''' </summary>
    Private Shared Function 浸透の値(ByVal s As ClsSintouInputData, ByVal i As Integer) As Double
        Select Case i
            Case 1 : Return s.SintouTopLevel
            Case 2 : Return s.SintouDepth
            Case 3 : Return s.SintouWidth
            Case 4 : Return s.SintouLength
            Case 5 : Return s.SintouNum
            Case 6 : Return s.SintouAbilityQ
            Case 7 : Return s.SintouInclinationA
            Case 8 : Return s.SintouInclinationLimitLevel
            Case 9 : Return s.SintouBottomMensekiS1
            Case 10 : Return s.SintouTopMensekiS2
            Case 11 : Return s.SintouPermeabilityKo
            Case 12 : Return s.SintouEffectiveFactorCw
            Case 13 : Return s.SintouEffectiveFactorCm
            Case 14 : Return s.SintouVoidRatio
        End Select
        Return 0
    End Function

    Private Shared Sub 浸透の値を設定(ByVal s As ClsSintouInputData, ByVal i As Integer, ByVal v As Double)
        Select Case i
            Case 1 : s.SintouTopLevel = v
            Case 2 : s.SintouDepth = v
            Case 3 : s.SintouWidth = v
            Case 4 : s.SintouLength = v
            ' The count is an integer. CInt rounds half to even, so 2.5 becomes 2.
            Case 5 : s.SintouNum = CInt(v)
            Case 6 : s.SintouAbilityQ = v
            Case 7 : s.SintouInclinationA = v
            Case 8 : s.SintouInclinationLimitLevel = v
            Case 9 : s.SintouBottomMensekiS1 = v
            Case 10 : s.SintouTopMensekiS2 = v
            Case 11 : s.SintouPermeabilityKo = v
            Case 12 : s.SintouEffectiveFactorCw = v
            Case 13 : s.SintouEffectiveFactorCm = v
            Case 14 : s.SintouVoidRatio = v
        End Select
    End Sub

    '選んでいる施設に画面の諸元を取り込む（数値でない欄は取り込まない）
    Private Sub 浸透施設の取得()
        ' Does nothing when no facility is selected, or while a display routine is filling the
        ' fields.
        If _sintouIndex < 0 Or _isShowing Then Exit Sub
        With _sintouInput
            ' The facility type is SelectedIndex + 1, matching how 浸透施設の表示 selects it.
            If ComboBox5.SelectedIndex >= 0 Then .SintouNo = ComboBox5.SelectedIndex + 1
            For i As Integer = 2 To 14
                ' Non-numeric text is skipped, and the facility keeps its previous value. ra
                ' reports that field by name. Hidden fields are read as well.
                If 数値か(浸透の入力欄(i).Text) Then 浸透の値を設定(_sintouInput, i, Val(浸透の入力欄(i).Text))
            Next
            ' Field 01 is kept both as text and as a number. A blank entry stores "" with level 0,
            ' which makes ra skip the facility's required-value checks.
            If 数値か(SintouPT01.Text) Then
                .SintouTopLevelText = SintouPT01.Text.Trim()
                .SintouTopLevel = Val(SintouPT01.Text)
            End If
            .SintouSurfacePosition = ComboBox7.Text
            .SintouLoadWaterPressure = If(CheckBox12.Checked, 1, 0)
        End With
    End Sub

    '施設の一覧と選んでいる施設の諸元を表示し、種類で使わない入力欄を隠す
    Private Sub 浸透施設の表示()
        ' Redraws the whole list from SintouData, then loads the selected facility into the panel
        ' with _isShowing set, so change events triggered here are ignored.
        _isShowing = True
        Dim list As List(Of ClsSintouInputData) = _pondData.SintouData
        Sheet6.RowCount = list.Count
        For r As Integer = 0 To list.Count - 1
            Sheet6.Cells(r, 0).Value = r + 1
            ' The type column shows the matching ComboBox5 item without its first two characters.
            ' A type outside 1–7 shows blank.
            Sheet6.Cells(r, 1).Value = If(list(r).SintouNo >= 1 And list(r).SintouNo <= 7, CStr(ComboBox5.Items(list(r).SintouNo - 1)).Substring(2), "")
            Sheet6.Cells(r, 2).Value = list(r).SintouTopLevelText
            Sheet6.Cells(r, 3).Value = list(r).SintouDepth
            Sheet6.Cells(r, 4).Value = list(r).SintouNum
            ' The number cell of the selected row is highlighted.
            Sheet6.Cells(r, 0).BackColor = If(r = _sintouIndex, AppGlobals.HeaderBackColor, Color.Empty)
        Next

        Dim used() As Integer = {}
        If _sintouIndex >= 0 Then
            With _sintouInput
                ComboBox5.SelectedIndex = If(.SintouNo >= 1 And .SintouNo <= 7, .SintouNo - 1, -1)
                SintouPT01.Text = .SintouTopLevelText
                For i As Integer = 2 To 14
                    浸透の入力欄(i).Text = CStr(浸透の値(_sintouInput, i))
                Next
                ' Shown value = pond HWL (TextBox35) − (top level − depth). For example, HWL 10,
                ' top 8 and depth 2 give 10 − 6 = 4. Blank top-level text shows blank.
                SintouPT15.Text = If(.SintouTopLevelText = "", "", CStr(Math.Round(Val(TextBox35.Text) - (.SintouTopLevel - .SintouDepth), 3)))
                ' The leading digit of the stored surface text picks the ComboBox7 item. For
                ' example, text starting with 3 selects index 2. Otherwise the text is shown as
                ' typed.
                Dim pos As Integer = CInt(Val(AppGlobals.StrLeft(.SintouSurfacePosition, 1))) - 1
                If pos >= 0 And pos < ComboBox7.Items.Count Then ComboBox7.SelectedIndex = pos Else ComboBox7.Text = .SintouSurfacePosition
                CheckBox12.Checked = (.SintouLoadWaterPressure = 1)
                used = 浸透の使用欄(.SintouNo)
                ' Field 03's label depends on the type: diameter for 4, side length for 5, width
                ' otherwise.
                SintouPL03.Text = If(.SintouNo = 4, "直径", If(.SintouNo = 5, "一辺の長さ", "幅"))
            End With
        End If
        Dim units() As Label = {Label163, Label164, Label165, Label166, Label167, Label168, Label169, Label170, Label171, Label172, Label173, Label174, Label175, Label176, Label177}
        ' Each field, its label and its unit label are shown only if the type uses that field.
        ' With nothing selected, all 15 are hidden.
        For i As Integer = 1 To 15
            浸透の入力欄(i).Visible = (Array.IndexOf(used, i) >= 0)
            GroupBox26.Controls("SintouPL" & Format(i, "00")).Visible = 浸透の入力欄(i).Visible
            units(i - 1).Visible = 浸透の入力欄(i).Visible
        Next
        ComboBox5.Enabled = (_sintouIndex >= 0)
        ' The surface and water-pressure controls apply only to types 2 and above.
        ComboBox7.Visible = (_sintouIndex >= 0 AndAlso _sintouInput.SintouNo >= 2)
        SintouPL16.Visible = ComboBox7.Visible
        CheckBox12.Visible = ComboBox7.Visible
        ' Picks the guide image by type, clamped to 0–6, or the no-facility image when nothing is
        ' selected.
        PictureBox22.Image = If(_sintouIndex < 0, My.Resources.Resources.施設なし,
            New Image() {My.Resources.Resources._1_一定量差引モデル入力ガイド図, My.Resources.Resources._2_砕石空隙貯留_底面浸透_,
                         My.Resources.Resources._3_砕石空隙貯留_トレンチ_入力ガイド図, My.Resources.Resources._4_砕石空隙貯留_円筒ます_入力ガイド図,
                         My.Resources.Resources._5_砕石空隙貯留_正方形ます_入力ガイド図, My.Resources.Resources._6_大型貯留槽_矩形_入力ガイド図,
                         My.Resources.Resources.浸透施設}(Math.Max(0, Math.Min(6, _sintouInput.SintouNo - 1))))
        ' Refreshes the add/delete buttons and CheckBox8 for the new selection.
        Call rd(False)
        _isShowing = False
    End Sub

    '一覧で選んだ施設に切り替える
    Private Sub 浸透施設を選ぶ(ByVal index As Integer)
        ' Ignores out-of-range rows and reselecting the same row. The current panel is saved
        ' before switching so its edits are not lost.
        If index < 0 Or index >= _pondData.SintouData.Count Or index = _sintouIndex Then Exit Sub
        Call 浸透施設の取得()
        _sintouIndex = index
        _sintouInput = _pondData.SintouData(index)
        Call 浸透施設の表示()
    End Sub

#End Region

#Region "放流施設"

    '種類ごとに使う入力欄（HoryuPT の番号）。オリフィスは樋門公式（flag 0）のとき放流管の欄も使う
    Private Shared Function 放流の使用欄(ByVal no As Integer, ByVal flag As Integer) As Integer()
        ' Numbers refer to HoryuPT01–15. Orifices (1, 2) with flag 0 also use pipe fields 8–10.
        ' Pumps (3) use only 11–13. Fields 14 and 15 are display-only and are never read back.
        Select Case no
            Case 1 : Return If(flag = 0, New Integer() {1, 2, 3, 4, 5, 8, 9, 10, 14, 15}, New Integer() {1, 2, 3, 4, 5, 14, 15})
            Case 2 : Return If(flag = 0, New Integer() {1, 2, 4, 5, 6, 8, 9, 10, 14, 15}, New Integer() {1, 2, 4, 5, 6, 14, 15})
            Case 3 : Return New Integer() {11, 12, 13}
            Case 6 : Return New Integer() {1, 2, 5, 15}
            Case 7 : Return New Integer() {1, 2, 5, 7, 15}
            Case Else : Return New Integer() {}
        End Select
    End Function

    ''' <summary>
    ''' Finds HoryuPT## in GroupBox27 by its two-digit name.
    ''' </summary>
    Private Function 放流の入力欄(ByVal i As Integer) As TextBox
        Return CType(GroupBox27.Controls("HoryuPT" & Format(i, "00")), TextBox)
    End Function

    ''' <summary>
    ''' Fields 1–13 map to properties in the same order as 放流の値を設定. Any other number gives 0.
    ''' </summary>
    Private Shared Function 放流の値(ByVal h As ClsHoryuInputData, ByVal i As Integer) As Double
        Select Case i
            Case 1 : Return h.HoryuLevel
            Case 2 : Return h.HoryuBL
            Case 3 : Return h.HoryuDL
            Case 4 : Return h.HoryuC1
            Case 5 : Return h.HoryuC2
            Case 6 : Return h.HoryuC3
            Case 7 : Return h.HoryuKobaiM2
            Case 8 : Return h.HoryuLen
            Case 9 : Return h.HoryuLambda
            Case 10 : Return h.HoryuSodo
            Case 11 : Return h.HoryuPumpQo
            Case 12 : Return h.HoryuPumpUpSL
            Case 13 : Return h.HoryuPumpUpEL
        End Select
        Return 0
    End Function

    Private Shared Sub 放流の値を設定(ByVal h As ClsHoryuInputData, ByVal i As Integer, ByVal v As Double)
        Select Case i
            Case 1 : h.HoryuLevel = v
            Case 2 : h.HoryuBL = v
            Case 3 : h.HoryuDL = v
            Case 4 : h.HoryuC1 = v
            Case 5 : h.HoryuC2 = v
            Case 6 : h.HoryuC3 = v
            Case 7 : h.HoryuKobaiM2 = v
            Case 8 : h.HoryuLen = v
            Case 9 : h.HoryuLambda = v
            Case 10 : h.HoryuSodo = v
            Case 11 : h.HoryuPumpQo = v
            Case 12 : h.HoryuPumpUpSL = v
            Case 13 : h.HoryuPumpUpEL = v
        End Select
    End Sub

    '選んでいる施設に画面の諸元を取り込む（数値でない欄は取り込まない）
    Private Sub 放流施設の取得()
        ' Same guards as the infiltration version.
        If _horyuIndex < 0 Or _isShowing Then Exit Sub
        With _horyuInput
            ' ComboBox8 positions map through HoryuNoList. For example, index 3 stores type 6 and
            ' index 4 stores type 7.
            If ComboBox8.SelectedIndex >= 0 Then .HoryuNo = HoryuNoList(ComboBox8.SelectedIndex)
            ' Only fields 1–13 are read. Field 14 (area) and field 15 (design depth) are computed
            ' by 放流の計算値.
            For i As Integer = 1 To 13
                If 数値か(放流の入力欄(i).Text) Then 放流の値を設定(_horyuInput, i, Val(放流の入力欄(i).Text))
            Next
            ' The formula flag is stored only when a choice is made, and the two checkboxes are
            ' stored as 1 or 0.
            If ComboBox12.SelectedIndex >= 0 Then .KasenHoryuKeisanFlag = ComboBox12.SelectedIndex
            .HoryuMiekenC1 = If(CheckBox11.Checked, 1, 0)
            .HoryuDestination = If(CheckBox8.Checked, 1, 0)
        End With
    End Sub

    '施設の一覧と選んでいる施設の諸元を表示し、種類で使わない入力欄を隠す
    Private Sub 放流施設の表示()
        ' Redraws the release list and panel with _isShowing set, in the same way as the
        ' infiltration display.
        _isShowing = True
        Dim list As List(Of ClsHoryuInputData) = _pondData.HoryuData
        Sheet9.RowCount = list.Count
        For r As Integer = 0 To list.Count - 1
            ' k is the list position of the type in HoryuNoList. A type not in the list gives -1
            ' and a blank name.
            Dim k As Integer = Array.IndexOf(HoryuNoList, list(r).HoryuNo)
            Sheet9.Cells(r, 0).Value = r + 1
            Sheet9.Cells(r, 1).Value = If(k >= 0, CStr(ComboBox8.Items(k)).Substring(2), "")
            Sheet9.Cells(r, 2).Value = list(r).HoryuLevel
            Sheet9.Cells(r, 3).Value = list(r).HoryuBL
            Sheet9.Cells(r, 4).Value = list(r).HoryuDL
            Sheet9.Cells(r, 0).BackColor = If(r = _horyuIndex, AppGlobals.HeaderBackColor, Color.Empty)
        Next

        Dim used() As Integer = {}
        If _horyuIndex >= 0 Then
            With _horyuInput
                ' A type not in HoryuNoList leaves ComboBox8 with no selection.
                ComboBox8.SelectedIndex = Array.IndexOf(HoryuNoList, .HoryuNo)
                For i As Integer = 1 To 13
                    放流の入力欄(i).Text = CStr(放流の値(_horyuInput, i))
                Next
                ' Any flag other than 1 is shown as index 0.
                ComboBox12.SelectedIndex = If(.KasenHoryuKeisanFlag = 1, 1, 0)
                CheckBox11.Checked = (.HoryuMiekenC1 <> 0)
                CheckBox8.Checked = (.HoryuDestination = 1)
                used = 放流の使用欄(.HoryuNo, .KasenHoryuKeisanFlag)
                ' Field labels depend on the type. Spillways (6, 7) use crest height and weir
                ' coefficient. Orifices and pumps use sill height and discharge coefficient.
                HoryuPL01.Text = If(.HoryuNo >= 6, "越流頂高", "敷高")
                HoryuPL02.Text = If(.HoryuNo = 2, "直径", If(.HoryuNo = 6, "越流幅", If(.HoryuNo = 7, "底幅", "幅")))
                HoryuPL05.Text = If(.HoryuNo >= 6, "越流係数 C", "流量係数 C2")
                Call 放流の計算値()
            End With
        End If
        Dim units() As Label = {Label189, Label190, Label191, Label192, Label193, Label194, Label195, Label196, Label197, Label198, Label199, Label200, Label201, Label202, Label203}
        For i As Integer = 1 To 15
            放流の入力欄(i).Visible = (Array.IndexOf(used, i) >= 0)
            GroupBox27.Controls("HoryuPL" & Format(i, "00")).Visible = 放流の入力欄(i).Visible
            units(i - 1).Visible = 放流の入力欄(i).Visible
        Next
        ' Orifice-only controls are the formula flag combo, the apparent-coefficient check and the
        ' destination check.
        Dim orifice As Boolean = _horyuIndex >= 0 AndAlso (_horyuInput.HoryuNo = 1 Or _horyuInput.HoryuNo = 2)
        ComboBox8.Enabled = (_horyuIndex >= 0)
        ComboBox12.Enabled = orifice
        CheckBox11.Visible = orifice
        CheckBox8.Visible = orifice
        ' The image follows the type's position in HoryuNoList, clamped to 0, or shows the
        ' no-facility image.
        PictureBox26.Image = If(_horyuIndex < 0, My.Resources.Resources.施設なし,
            New Image() {My.Resources.Resources._1_矩形オリフィス, My.Resources.Resources._2_円形オリフィス, My.Resources.Resources._3_ポンプ,
                         My.Resources.Resources._6_矩形洪水吐, My.Resources.Resources._7_台形洪水吐}(Math.Max(0, Array.IndexOf(HoryuNoList, _horyuInput.HoryuNo))))
        Call rd(False)
        _isShowing = False
    End Sub

    '断面積と設計水深（計画高水位 HWL − 敷高）を表示する
    Private Sub 放流の計算値()
        ' The area is width × height for a rectangle (1) and π·D²/4 with D in HoryuBL for a circle
        ' (2). For example, D = 0.3 gives 0.0707.
        With _horyuInput
            Select Case .HoryuNo
                Case 1 : HoryuPT14.Text = CStr(Math.Round(.HoryuBL * .HoryuDL, 4))
                Case 2 : HoryuPT14.Text = CStr(Math.Round(Math.PI * .HoryuBL ^ 2 / 4, 4))
                Case Else : HoryuPT14.Text = ""
            End Select
            ' Design depth = pond HWL − sill or crest height. It is blank for pumps.
            HoryuPT15.Text = If(.HoryuNo = 3, "", CStr(Math.Round(Val(TextBox35.Text) - .HoryuLevel, 3)))
        End With
    End Sub

    '一覧で選んだ施設に切り替える
    Private Sub 放流施設を選ぶ(ByVal index As Integer)
        ' Ignores out-of-range rows and the current row, and saves the panel before switching.
        If index < 0 Or index >= _pondData.HoryuData.Count Or index = _horyuIndex Then Exit Sub
        Call 放流施設の取得()
        _horyuIndex = index
        _horyuInput = _pondData.HoryuData(index)
        Call 放流施設の表示()
    End Sub

#End Region

#Region "ボタン"

    '                                      ボタン
    '*******************************************************************************

    Private Sub OnSetClick(sender As Object, e As EventArgs) Handles Button1.Click

        '設定：入力を確かめて池に戻し、画面を閉じる（数値でない入力はその欄を示して断る）
        Dim msg As String = ""
        ' The order is fixed: C copies the screen into _pondData, ra checks it, and re stores it.
        ' Only non-numeric input blocks closing. Missing conditions are saved with status 修正.
        Call C()
        If ra(_activePond, msg) < 0 Then
            MsgBox(msg, MsgBoxStyle.Exclamation)
            Call 入力欄を表示(_errorControl)
            Exit Sub
        End If
        Call re(_activePond)
        Me.Close()

    End Sub

    Private Sub OnCancelClick(sender As Object, e As EventArgs) Handles Button28.Click

        '中止：入力を池に戻さずに閉じる
        _hasChanges = False
        Me.Close()

    End Sub

    Private Sub OnNextPageClick(sender As Object, e As EventArgs) Handles Button18.Click, Button12.Click, Button29.Click, Button33.Click, Button35.Click, Button17.Click, Button20.Click, Button24.Click

        '次画面（ハイドロファイルの池は処理区域と降雨のタブを飛ばす）
        Dim idx As Integer = TabControl1.SelectedIndex + 1
        ' For a hydrograph pond, pages 1 and 2 are skipped. Next from page 0 goes to 3, and
        ' Previous from 3 goes to 0.
        If _lastSheetIndex = 1 And (idx = 1 Or idx = 2) Then idx = 3
        If idx < TabControl1.TabCount Then TabControl1.SelectedIndex = idx

    End Sub

    Private Sub OnPrevPageClick(sender As Object, e As EventArgs) Handles Button19.Click, Button14.Click, Button32.Click, Button34.Click, Button36.Click, Button37.Click, Button23.Click, Button27.Click

        '前画面（ハイドロファイルの池は処理区域と降雨のタブを飛ばす）
        Dim idx As Integer = TabControl1.SelectedIndex - 1
        If _lastSheetIndex = 1 And (idx = 1 Or idx = 2) Then idx = 0
        If idx >= 0 Then TabControl1.SelectedIndex = idx

    End Sub

    Private Sub OnReadRainFileClick(sender As Object, e As EventArgs) Handles Button13.Click

        '一覧で選んだ実績降雨ファイルを読込む（XML の .ARF、または Ver7 の形式）
        If ListBox2.SelectedIndex < 0 Then
            MsgBox("読込む実績降雨ファイルを選んでください")
            Exit Sub
        End If
        Dim path As String = AppGlobals.TableFolderARF & "\" & CStr(ListBox2.SelectedItem)
        Dim jisseki As New ClsJisekiKouu
        ' A file whose text starts with "<" (after whitespace) is read as XML .ARF. Anything else
        ' goes to the Ver7 reader.
        If IO.File.ReadAllText(path).TrimStart().StartsWith("<") Then
            AppGlobals.ReadJisekiFile_ARF(path, jisseki)
        Else
            AppGlobals.ReadJisekiFile_V7(path, jisseki)
        End If
        ' A file with no rainfall values changes nothing on screen.
        If jisseki.RainFall.Count = 0 Then Exit Sub

        TextBox13.Text = CStr(jisseki.StepTime)
        Try
            ' If the date and time text cannot be parsed, the picker keeps its current value.
            DateTimePicker1.Value = Date.Parse(jisseki.StartDate & " " & jisseki.StartTime)
        Catch ex As Exception
        End Try
        Sheet3.RowCount = Math.Max(50, jisseki.RainFall.Count + 30)
        For r As Integer = 0 To Sheet3.RowCount - 1
            Sheet3.Cells(r, 1).Value = If(r < jisseki.RainFall.Count, CObj(jisseki.RainFall(r).Rain), Nothing)
        Next
        ' Switches the waveform to recorded rainfall so the loaded values are used. Fs3_Change
        ' then relabels the rows for the new start and step.
        ComboBox6.SelectedIndex = 5
        Call Fs3_Change(True)
        Call 変更あり()

    End Sub

    Private Sub OnSaveRainFileClick(sender As Object, e As EventArgs) Handles Button15.Click

        '実績降雨を .ARF ファイル（XML）に保存する
        Dim last As Integer = 最終行(Sheet3, 1)
        If last < 0 Then
            MsgBox("保存する実績降雨がありません")
            Exit Sub
        End If
        Dim stepTime As Integer = CInt(Val(TextBox13.Text))
        ' Each value is stored with its start time r × step. Duration is the rows times the step,
        ' rounded up to hours. For example, 13 rows at 10 minutes give 130 / 60, which rounds up
        ' to 3.
        Dim jisseki As New ClsJisekiKouu With {.StartDate = Format(DateTimePicker1.Value, "yyyy/MM/dd"), .StartTime = Format(DateTimePicker1.Value, "HH:mm"),
                                               .UpdateTime = Format(Now, "yyyy/MM/dd HH:mm"), .StepTime = stepTime,
                                               .ContinueTime = CInt(Math.Ceiling((last + 1) * stepTime / 60.0))}
        For r As Integer = 0 To last
            jisseki.RainFall.Add(New ClsJisekiKouu.ClsRainFall With {.Rain = Val(セルの文字(Sheet3, r, 1)), .TimeMM = r * stepTime})
        Next
        If テーブルファイルを保存(AppGlobals.TableFolderARF, "実績降雨ファイル(*.ARF)|*.ARF", "実績降雨ファイル", jisseki) Then Call 実績降雨ファイルの一覧()

    End Sub

    Private Sub OnDeleteRainFileClick(sender As Object, e As EventArgs) Handles Button16.Click

        '一覧で選んだ実績降雨ファイルを削除する（ごみ箱へ）
        If ListBox2.SelectedIndex < 0 Then
            MsgBox("削除する実績降雨ファイルを選んでください")
            Exit Sub
        End If
        Dim name As String = CStr(ListBox2.SelectedItem)
        If MsgBox("ファイル名＝" & name & vbCrLf & "を削除しますか", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        Dim path As String = AppGlobals.TableFolderARF & "\" & name
        Try
            ' Sends the file to the recycle bin. If that throws, the file is deleted directly, and
            ' any error from that deletion is not caught here.
            My.Computer.FileSystem.DeleteFile(path, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
        Catch ex As Exception
            'ごみ箱のない環境ではそのまま削除する
            IO.File.Delete(path)
        End Try
        Call 実績降雨ファイルの一覧()

    End Sub

    Private Sub OnReadHdgFileClick(sender As Object, e As EventArgs) Handles Button30.Click

        'ハイドロファイル（.HDG）を読込んで河道に入る流量にする
        Dim names() As String = Nothing
        Dim hdg As New ClsHdgData
        Using dlg As New OpenFileDialog
            dlg.Filter = "ハイドロファイル(*.HDG)|*.HDG|すべてのファイル(*.*)|*.*"
            dlg.FilterIndex = 1
            dlg.Title = "ハイドロファイルを選択してください"
            dlg.CheckFileExists = True
            ' When the table folder exists, the dialog starts there with the first name from
            ' GetHdgFileName preselected.
            If Not String.IsNullOrEmpty(AppGlobals.TableFolderHDG) AndAlso IO.Directory.Exists(AppGlobals.TableFolderHDG) Then
                dlg.InitialDirectory = AppGlobals.TableFolderHDG
                If AppGlobals.GetHdgFileName(AppGlobals.TableFolderHDG, names) > 0 Then dlg.FileName = IO.Path.GetFileName(names(0))
            End If
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            AppGlobals.ReadHdgFile(dlg.FileName, hdg)
        End Using
        If hdg.HdgData.Count = 0 Then Exit Sub
        ' The file's data goes straight into _pondData, then the table is redrawn from it. C reads
        ' it back from the table later, for hydrograph ponds only.
        AppGlobals.SetHdgDataToPond(hdg, _pondData)
        Call ハイドログラフの表示()
        Call Fs4_Change(True)
        Call 変更あり()

    End Sub

    Private Sub OnSaveHdgFileClick(sender As Object, e As EventArgs) Handles Button31.Click

        '河道に入る流量を .HDG ファイル（XML）に保存する
        Dim last As Integer = 最終行(Sheet4, 1)
        If last < 0 Then
            MsgBox("保存するハイドログラフがありません")
            Exit Sub
        End If
        Dim hdg As New ClsHdgData With {.StepTime = CInt(Val(TextBox12.Text))}
        For r As Integer = 0 To last
            hdg.HdgData.Add(Val(セルの文字(Sheet4, r, 1)))
        Next
        ' Duration = last row × step in hours, rounded up, matching what Fs4_Change shows. For
        ' example, last row 12 at 10 minutes gives 2.
        hdg.ContinueTime = CInt(Math.Ceiling(last * hdg.StepTime / 60.0))
        テーブルファイルを保存(AppGlobals.TableFolderHDG, "ハイドロファイル(*.HDG)|*.HDG", "ハイドロファイル", hdg)

    End Sub

    'テーブルファイル（.ARF、.HDG）の保存：保存先を選び、XML（UTF-8）で書く
    Private Function テーブルファイルを保存(ByVal folder As String, ByVal filter As String, ByVal kind As String, ByVal data As Object) As Boolean
        Using dlg As New SaveFileDialog
            dlg.InitialDirectory = folder
            dlg.Filter = filter & "|すべてのファイル(*.*)|*.*"
            dlg.FilterIndex = 1
            dlg.Title = kind & "の保存先を指定してください"
            dlg.OverwritePrompt = True
            dlg.RestoreDirectory = True
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return False
            Try
                ' Serializes the object's runtime type as UTF-8 without a byte-order mark. True is
                ' returned only after the write finishes, so callers refresh the file list only on
                ' success.
                Using sw As New IO.StreamWriter(dlg.FileName, False, New System.Text.UTF8Encoding(False))
                    Call New System.Xml.Serialization.XmlSerializer(data.GetType()).Serialize(sw, data)
                End Using
            Catch ex As Exception
                MsgBox("保存中にエラーが発生しました" & vbCrLf & ex.Message)
                Return False
            End Try
        End Using
        Return True
    End Function

    Private Sub OnAddSintouClick(sender As Object, e As EventArgs) Handles Button21.Click

        '浸透施設の追加（選んでいる施設の後ろに、選んでいる種類で）
        Call 浸透施設の取得()
        ' Inserts after the selected facility, or at the end when none is selected, and saves the
        ' current panel first.
        Call 浸透施設の挿入(If(_sintouIndex < 0, _pondData.SintouData.Count, _sintouIndex + 1))

    End Sub

    Private Sub OnDeleteSintouClick(sender As Object, e As EventArgs) Handles Button22.Click

        '選んでいる浸透施設の削除
        Call 浸透施設の削除(_sintouIndex)

    End Sub

    Private Sub OnAddHoryuClick(sender As Object, e As EventArgs) Handles Button25.Click

        '放流施設の追加（選んでいる施設の後ろに、選んでいる種類で。６つまで）
        If _pondData.HoryuData.Count >= HoryuMax Then
            MsgBox("放流施設は６つまで入力できます")
            Exit Sub
        End If
        Call 放流施設の取得()
        ' The new facility takes the type shown in ComboBox8, or orifice type 1 when nothing is
        ' chosen. It is inserted after the selection and then selected.
        Dim h As New ClsHoryuInputData With {.HoryuNo = If(ComboBox8.SelectedIndex >= 0, HoryuNoList(ComboBox8.SelectedIndex), 1)}
        Dim idx As Integer = If(_horyuIndex < 0, _pondData.HoryuData.Count, _horyuIndex + 1)
        _pondData.HoryuData.Insert(idx, h)
        _horyuIndex = idx
        _horyuInput = h
        Call 放流施設の表示()
        Call 変更あり()

    End Sub

    Private Sub OnDeleteHoryuClick(sender As Object, e As EventArgs) Handles Button26.Click

        '選んでいる放流施設の削除
        If _horyuIndex < 0 Then Exit Sub
        _pondData.HoryuData.RemoveAt(_horyuIndex)
        ' After removal, the same position stays selected, or the last facility when the removed
        ' one was last. An empty list selects -1 with a new blank object.
        _horyuIndex = Math.Min(_horyuIndex, _pondData.HoryuData.Count - 1)
        _horyuInput = If(_horyuIndex >= 0, _pondData.HoryuData(_horyuIndex), New ClsHoryuInputData)
        Call 放流施設の表示()
        Call 変更あり()

    End Sub

    '浸透施設を index の位置に挿入して選ぶ
    Private Sub 浸透施設の挿入(ByVal index As Integer)
        ' A new facility gets the chosen type (or 1), a count of 1, both efficiency factors 1, and
        ' the first surface option.
        Dim s As New ClsSintouInputData With {.SintouNo = If(ComboBox5.SelectedIndex >= 0, ComboBox5.SelectedIndex + 1, 1), .SintouNum = 1,
                                              .SintouEffectiveFactorCw = 1, .SintouEffectiveFactorCm = 1, .SintouSurfacePosition = CStr(ComboBox7.Items(0))}
        ' The index is clamped so a row picked below the list still inserts at the end.
        index = Math.Max(0, Math.Min(index, _pondData.SintouData.Count))
        _pondData.SintouData.Insert(index, s)
        _sintouIndex = index
        _sintouInput = s
        Call 浸透施設の表示()
        Call 変更あり()
    End Sub

    '浸透施設を削除して、その位置の施設を選ぶ
    Private Sub 浸透施設の削除(ByVal index As Integer)
        ' The deleted row's position stays selected, clamped to the new last index. An empty list
        ' gives -1.
        If index < 0 Or index >= _pondData.SintouData.Count Then Exit Sub
        _pondData.SintouData.RemoveAt(index)
        _sintouIndex = Math.Min(index, _pondData.SintouData.Count - 1)
        _sintouInput = If(_sintouIndex >= 0, _pondData.SintouData(_sintouIndex), New ClsSintouInputData)
        Call 浸透施設の表示()
        Call 変更あり()
    End Sub

#End Region

#Region "表のメニュー（コピー・貼付け・行の挿入と削除）"

    '                    表のメニュー（コピー・貼付け・行の挿入と削除）
    '*******************************************************************************

    '表の選択セル（LeaveCell で記録した移動先。記録がなければ左上）
    Private Function 選択セル(ByVal grid As FpSpread) As Point
        ' Returns the stored position, or Point.Empty (row 0, column 0) when nothing has been
        ' recorded for that grid.
        Dim p As Point
        If _activeCells.TryGetValue(grid, p) Then Return p
        Return Point.Empty
    End Function

    Private Sub OnGridLeaveCell(sender As Object, e As LeaveCellEventArgs) Handles Fs1.LeaveCell, Fs2.LeaveCell, Fs3.LeaveCell, Fs4.LeaveCell, Fs5.LeaveCell, SpreadSheet6.LeaveCell, Fs7.LeaveCell, Fs9.LeaveCell, Fs12.LeaveCell
        ' Stores the cell being moved to, with X as column and Y as row. Fs4, Fs5, Fs7,
        ' SpreadSheet6 and Fs9 also have their own LeaveCell handlers.
        _activeCells(CType(sender, FpSpread)) = New Point(e.NewColumn, e.NewRow)
    End Sub

    Private Sub OnGridChange(sender As Object, e As ChangeEventArgs) Handles Fs1.Change, Fs2.Change, Fs3.Change, Fs4.Change, Fs5.Change, Fs7.Change, Fs12.Change

        '表を書き換えたら合計などを計算し直す
        Call 変更あり()
        ' Only the area and rainfall totals are recomputed on every edit. The other tables are
        ' recomputed when their cells are left or their menus are used.
        If sender Is Fs2 Then Call Fs2_Change(False)
        If sender Is Fs3 Then Call Fs3_Change(False)

    End Sub

    Private Sub On行挿入Fs1Click(sender As Object, e As EventArgs) Handles 行挿入ToolStripMenuItemFs1.Click
        行挿入(Sheet1, 選択セル(Fs1).Y)
        Call 変更あり()
    End Sub

    Private Sub On行削除Fs1Click(sender As Object, e As EventArgs) Handles 行削除ToolStripMenuItemFs1.Click
        行削除(Sheet1, 選択セル(Fs1).Y)
        Call 変更あり()
    End Sub

    Private Sub On行挿入Fs2Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        行挿入(Sheet2, 選択セル(Fs2).Y)
        Call 変更あり()
    End Sub

    Private Sub On行削除Fs2Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        行削除(Sheet2, 選択セル(Fs2).Y)
        ' Deleting an area row changes the total, so the sums are recomputed immediately.
        Call Fs2_Change(False)
        Call 変更あり()
    End Sub

    Private Sub OnPopupMenu2Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles PopupMenu2.Opening
        '実績降雨の表：コピーは雨量があるとき、ペーストはクリップボードに文字があるときだけ
        コピーToolStripMenuItem.Enabled = (最終行(Sheet3, 1) >= 0)
        ペーストToolStripMenuItem.Enabled = Clipboard.ContainsText()
    End Sub

    Private Sub OnCopyFs3Click(sender As Object, e As EventArgs) Handles コピーToolStripMenuItem.Click
        表のコピー(Sheet3, 1)
    End Sub

    Private Sub OnPasteFs3Click(sender As Object, e As EventArgs) Handles ペーストToolStripMenuItem.Click
        表の貼付け(Sheet3, 選択セル(Fs3).Y, 1)
        Call Fs3_Change(True)
        Call 変更あり()
    End Sub

    Private Sub OnPopupMenu3Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles PopupMenu3.Opening
        '河道に入る流量の表：書き換えはハイドロファイルの池だけ
        Dim hydro As Boolean = (_lastSheetIndex = 1)
        コピーToolStripMenuItemFs4.Enabled = (最終行(Sheet4, 1) >= 0)
        貼付けToolStripMenuItemFs4.Enabled = hydro And Clipboard.ContainsText()
        行削除ToolStripMenuItemFs4.Enabled = hydro
        行挿入ToolStripMenuItemFs4.Enabled = hydro
    End Sub

    Private Sub OnCopyFs4Click(sender As Object, e As EventArgs) Handles コピーToolStripMenuItemFs4.Click
        表のコピー(Sheet4, 1)
    End Sub

    Private Sub OnPasteFs4Click(sender As Object, e As EventArgs) Handles 貼付けToolStripMenuItemFs4.Click
        ' Checks again for a hydrograph pond, because the handler can run even when the menu items
        ' were not disabled by OnPopupMenu3Opening.
        If _lastSheetIndex <> 1 Then Exit Sub
        表の貼付け(Sheet4, 選択セル(Fs4).Y, 1)
        Call Fs4_Change(True)
        Call 変更あり()
    End Sub

    Private Sub On行削除Fs4Click(sender As Object, e As EventArgs) Handles 行削除ToolStripMenuItemFs4.Click
        If _lastSheetIndex <> 1 Then Exit Sub
        行削除(Sheet4, 選択セル(Fs4).Y)
        Call Fs4_Change(True)
        Call 変更あり()
    End Sub

    Private Sub On行挿入Fs4Click(sender As Object, e As EventArgs) Handles 行挿入ToolStripMenuItemFs4.Click
        If _lastSheetIndex <> 1 Then Exit Sub
        行挿入(Sheet4, 選択セル(Fs4).Y)
        Call Fs4_Change(True)
        Call 変更あり()
    End Sub

    Private Sub OnCopyFs5Click(sender As Object, e As EventArgs) Handles コピーToolStripMenuItemFs5.Click
        表のコピー(Sheet5, 0)
    End Sub

    Private Sub OnPasteFs5Click(sender As Object, e As EventArgs) Handles 貼付けToolStripMenuItemFs5.Click
        Dim p As Point = 選択セル(Fs5)
        表の貼付け(Sheet5, p.Y, p.X)
        Call Fs5_LeaveCell(True)
        Call 変更あり()
    End Sub

    Private Sub On行削除Fs5Click(sender As Object, e As EventArgs) Handles 行削除ToolStripMenuItemFs5.Click
        行削除(Sheet5, 選択セル(Fs5).Y)
        Call 変更あり()
    End Sub

    Private Sub On行挿入Fs5Click(sender As Object, e As EventArgs) Handles 行挿入ToolStripMenuItemFs5.Click
        行挿入(Sheet5, 選択セル(Fs5).Y)
        Call 変更あり()
    End Sub

    'PopupMenu5 を開いた表（貯留池の形状 Fs7、または浸透施設の一覧 SpreadSheet6）
    Private Function PopupMenu5の表() As FpSpread
        ' Uses the control that opened the menu when it is a grid. Otherwise it chooses by tab:
        ' the infiltration tab means SpreadSheet6, and anything else means Fs7.
        If TypeOf PopupMenu5.SourceControl Is FpSpread Then Return CType(PopupMenu5.SourceControl, FpSpread)
        Return If(TabControl1.SelectedTab Is TabPage8, SpreadSheet6, Fs7)
    End Function

    Private Sub OnPopupMenu5Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles PopupMenu5.Opening
        '浸透施設の一覧には貼付けない（施設は追加してから諸元を入力する）
        貼付けToolStripMenuItemFs67.Enabled = PopupMenu5の表() Is Fs7 And Clipboard.ContainsText()
    End Sub

    Private Sub OnCopyFs67Click(sender As Object, e As EventArgs) Handles コピーToolStripMenuItemFs67.Click
        If PopupMenu5の表() Is Fs7 Then 表のコピー(Sheet7, 0) Else 表のコピー(Sheet6, 0)
    End Sub

    Private Sub OnPasteFs67Click(sender As Object, e As EventArgs) Handles 貼付けToolStripMenuItemFs67.Click
        If PopupMenu5の表() IsNot Fs7 Then Exit Sub
        Dim p As Point = 選択セル(Fs7)
        表の貼付け(Sheet7, p.Y, p.X)
        Call Fs7_Chnge(True)
        Call 変更あり()
    End Sub

    Private Sub On行削除Fs67Click(sender As Object, e As EventArgs) Handles 行削除ToolStripMenuItemFs67.Click
        If PopupMenu5の表() Is Fs7 Then
            行削除(Sheet7, 選択セル(Fs7).Y)
            Call Fs7_Chnge(True)
            Call 変更あり()
        Else
            ' On the facility list, deleting a row deletes the facility at the remembered row.
            Call 浸透施設の削除(選択セル(SpreadSheet6).Y)
        End If
    End Sub

    Private Sub On行挿入Fs67Click(sender As Object, e As EventArgs) Handles 行挿入ToolStripMenuItemFs67.Click
        If PopupMenu5の表() Is Fs7 Then
            行挿入(Sheet7, 選択セル(Fs7).Y)
            Call 変更あり()
        Else
            ' On the facility list, inserting a row saves the panel and inserts a new facility at
            ' the remembered row.
            Call 浸透施設の取得()
            Call 浸透施設の挿入(選択セル(SpreadSheet6).Y)
        End If
    End Sub

    Private Sub OnCopyFs12Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        表のコピー(Sheet12, 0)
    End Sub

    Private Sub OnPasteFs12Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        Dim p As Point = 選択セル(Fs12)
        表の貼付け(Sheet12, p.Y, p.X)
        Call Fs12_Change(True)
        Call 変更あり()
    End Sub

    Private Sub On行削除Fs12Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        行削除(Sheet12, 選択セル(Fs12).Y)
        Call Fs12_Change(True)
        Call 変更あり()
    End Sub

    Private Sub On行挿入Fs12Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        行挿入(Sheet12, 選択セル(Fs12).Y)
        Call Fs12_Change(True)
        Call 変更あり()
    End Sub

#End Region

#Region "入力の変化"

    '                                     入力の変化
    '*******************************************************************************

    '入力が変わった（読込み中を除く）
    Private Sub 変更あり()
        ' Sets _hasChanges only while _hasHoryuData is False.
        If _hasHoryuData = False Then _hasChanges = True
    End Sub

    Private Sub OnRainOptionChanged(sender As Object, e As EventArgs) Handles RadioButton11.CheckedChanged, RadioButton12.CheckedChanged, RadioButton23.CheckedChanged, RadioButton24.CheckedChanged, RadioButton38.CheckedChanged, RadioButton35.CheckedChanged, RadioButton36.CheckedChanged, CheckBox4.CheckedChanged, CheckBox9.CheckedChanged

        '処理区域・浸透のモデル・流出量の計算方法・連続降雨・２式の使用で入力欄を切り替える
        Call re(False)
        Call Fs1_Change()

    End Sub

    Private Sub OnTimeUnitChanged(sender As Object, e As EventArgs) Handles RadioButton20.CheckedChanged, RadioButton21.CheckedChanged

        't の単位で降雨強度の例が変わる
        Call 降雨強度の例()

    End Sub

    Private Sub OnRainFactorChanged(sender As Object, e As EventArgs) Handles TextBox19.TextChanged, TextBox20.TextChanged, TextBox22.TextChanged, TextBox24.TextChanged

        '式１の係数で降雨強度の例が変わる
        Call 降雨強度の例()

    End Sub

    Private Sub OnRainComboChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged, ComboBox6.SelectedIndexChanged, ComboBox9.SelectedIndexChanged

        '２式の合成方法・波形の型・式の型で入力欄と図を切り替える
        Call re(False)
        Call 変更あり()

    End Sub

    Private Sub OnComboChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, ComboBox10.SelectedIndexChanged

        '水位のピッチ・確率年（値は設定のときに取り込む）
        Call 変更あり()

    End Sub

    Private Sub OnDateChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged

        '実績降雨の時刻を開始日時から付け直す
        Call Fs3_Change(False)

    End Sub

    Private Sub OnFs4LeaveCell(sender As Object, e As LeaveCellEventArgs) Handles Fs4.LeaveCell

        '河道に入る流量の時間と継続時間・ピーク流量
        Call Fs4_Change(False)

    End Sub

    Private Sub Fs5_LeaveCell(sender As Object, e As LeaveCellEventArgs) Handles Fs5.LeaveCell

        '水位流量関係の数値でないセルを示す
        Call Fs5_LeaveCell(True)

    End Sub

    Private Sub OnWeirOptionChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged, CheckBox7.CheckedChanged

        '越流係数の No と本間公式の補正を表示し直す
        Call Fs5_LeaveCell(False)
        Call 変更あり()

    End Sub

    Private Sub OnRiverOptionChanged(sender As Object, e As EventArgs) Handles RadioButton22.CheckedChanged, RadioButton30.CheckedChanged, RadioButton39.CheckedChanged, RadioButton31.CheckedChanged, RadioButton37.CheckedChanged, RadioButton33.CheckedChanged, RadioButton34.CheckedChanged

        '堰天端の勾配・計算に使う断面・計算方式で入力欄を切り替える
        Call tb(False)

    End Sub

    ''' <summary>
    ''' A slope N of 0 or less switches the crest to horizontal. Non-numeric text is left for ra to
    ''' report.
    ''' </summary>
    Private Sub OnKobaiLeave(sender As Object, e As EventArgs) Handles TextBox32.Leave

        '勾配 1/N の N が 0 以下なら水平とする
        If RadioButton30.Checked AndAlso 数値か(TextBox32.Text) AndAlso Val(TextBox32.Text) <= 0 Then RadioButton39.Checked = True

    End Sub

    Private Sub OnFs7LeaveCell(sender As Object, e As LeaveCellEventArgs) Handles Fs7.LeaveCell

        '貯留量と浸透施設を含めた貯留量を計算し直す
        Call Fs7_Chnge(False)

    End Sub

    ''' <summary>
    ''' Moving to a row in the facility list selects that facility. Rows outside the list are
    ''' ignored by 浸透施設を選ぶ.
    ''' </summary>
    Private Sub OnSintouListLeaveCell(sender As Object, e As LeaveCellEventArgs) Handles SpreadSheet6.LeaveCell

        '一覧で選んだ浸透施設の諸元を表示する
        Call 浸透施設を選ぶ(e.NewRow)

    End Sub

    Private Sub OnSintouChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, CheckBox12.CheckedChanged

        '浸透施設の種類・浸透面・水圧を取り込み、種類で使う入力欄を切り替える
        If _isShowing Then Exit Sub
        ' The type is stored first so the redraw shows the fields for the new type.
        Call 浸透施設の取得()
        Call 浸透施設の表示()
        Call 変更あり()

    End Sub

    Private Sub OnSurfaceLeave(sender As Object, e As EventArgs) Handles ComboBox7.Leave

        '浸透面は番号（先頭の数字）で選ぶ。選択肢にない入力は施設の値に戻す
        Dim pos As Integer = CInt(Val(AppGlobals.StrLeft(ComboBox7.Text, 1))) - 1
        ' Typed text whose leading digit matches an item selects that item. Otherwise the
        ' facility's stored text is restored, and then the panel is saved.
        If pos >= 0 And pos < ComboBox7.Items.Count Then
            ComboBox7.SelectedIndex = pos
        ElseIf _sintouIndex >= 0 Then
            ComboBox7.Text = _sintouInput.SintouSurfacePosition
        End If
        Call 浸透施設の取得()

    End Sub

    Private Sub OnSintouFieldLeave(sender As Object, e As EventArgs) Handles SintouPT01.Leave, SintouPT02.Leave, SintouPT03.Leave, SintouPT04.Leave, SintouPT05.Leave, SintouPT06.Leave, SintouPT07.Leave, SintouPT08.Leave, SintouPT09.Leave, SintouPT10.Leave, SintouPT11.Leave, SintouPT12.Leave, SintouPT13.Leave, SintouPT14.Leave, SintouPT15.Leave

        '諸元を施設に取り込み、一覧と設計水頭を表示し直す
        If _sintouIndex < 0 Then Exit Sub
        ' Saves the panel and updates only the selected row's top level, depth and count in the
        ' list, plus the derived head, without a full redraw.
        Call 浸透施設の取得()
        With _sintouInput
            Sheet6.Cells(_sintouIndex, 2).Value = .SintouTopLevelText
            Sheet6.Cells(_sintouIndex, 3).Value = .SintouDepth
            Sheet6.Cells(_sintouIndex, 4).Value = .SintouNum
            SintouPT15.Text = If(.SintouTopLevelText = "", "", CStr(Math.Round(Val(TextBox35.Text) - (.SintouTopLevel - .SintouDepth), 3)))
        End With

    End Sub

    Private Sub OnSintouPageLeave(sender As Object, e As EventArgs) Handles TabPage8.Leave

        '浸透施設のタブを離れるとき、表示中の施設の諸元を取り込む
        Call 浸透施設の取得()

    End Sub

    Private Sub OnHoryuListLeaveCell(sender As Object, e As LeaveCellEventArgs) Handles Fs9.LeaveCell

        '一覧で選んだ放流施設の諸元を表示する
        Call 放流施設を選ぶ(e.NewRow)

    End Sub

    Private Sub Fs9_Change(sender As Object, e As ChangeEventArgs) Handles Fs9.Change

        '放流施設の一覧で書き換えた敷高・幅・高さを施設に取り込む
        If e.Row >= _pondData.HoryuData.Count Then Exit Sub
        Dim s As String = セルの文字(Sheet9, e.Row, e.Column)
        ' List columns 2–4 map to fields 1–3 (height, width, depth) by subtracting 1. Only numeric
        ' edits to those columns are stored.
        If e.Column >= 2 And e.Column <= 4 AndAlso s <> "" AndAlso IsNumeric(s) Then
            ' The panel is saved first so the redraw below does not discard its edits.
            Call 放流施設の取得()
            放流の値を設定(_pondData.HoryuData(e.Row), e.Column - 1, Val(s))
            Call 変更あり()
        End If
        ' The list is always redrawn, so a rejected or out-of-range edit reverts to the stored
        ' values.
        Call 放流施設の表示()

    End Sub

    Private Sub OnHoryuChanged(sender As Object, e As EventArgs) Handles ComboBox8.SelectedIndexChanged, ComboBox12.SelectedIndexChanged, CheckBox11.CheckedChanged, CheckBox8.CheckedChanged

        '放流施設の種類・計算式・見掛けの流量係数・放流先を取り込み、使う入力欄を切り替える
        If _isShowing Then Exit Sub
        Call 放流施設の取得()
        Call 放流施設の表示()
        Call 変更あり()

    End Sub

    Private Sub OnRiverLevelChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged

        '放流先の河川水位を考慮するときだけ放流先を選べる
        Call rd(False)

    End Sub

    ''' <summary>
    ''' Only fields 01–07 are wired to this handler. It refreshes the list columns and the computed
    ''' area and depth for the selected facility.
    ''' </summary>
    Private Sub OnHoryuFieldLeave(sender As Object, e As EventArgs) Handles HoryuPT01.Leave, HoryuPT02.Leave, HoryuPT03.Leave, HoryuPT04.Leave, HoryuPT05.Leave, HoryuPT06.Leave, HoryuPT07.Leave

        '諸元を施設に取り込み、一覧と断面積・設計水深を表示し直す
        If _horyuIndex < 0 Then Exit Sub
        Call 放流施設の取得()
        With _horyuInput
            Sheet9.Cells(_horyuIndex, 2).Value = .HoryuLevel
            Sheet9.Cells(_horyuIndex, 3).Value = .HoryuBL
            Sheet9.Cells(_horyuIndex, 4).Value = .HoryuDL
        End With
        Call 放流の計算値()

    End Sub

    ''' <summary>
    ''' Leaving the release tab saves the shown facility so C and the other tabs see its current
    ''' values.
    ''' </summary>
    Private Sub OnHoryuPageLeave(sender As Object, e As EventArgs) Handles TabPage9.Leave

        '放流・洪水吐のタブを離れるとき、表示中の施設の諸元を取り込む
        Call 放流施設の取得()

    End Sub

#End Region

End Class
