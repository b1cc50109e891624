Imports System.Windows.Forms
Imports BochoApp
Imports BO2main
Imports BO2main.ClassBO2Data
Imports BO2main.ClassBO2Data.ClsBo2Data

''' <summary>
''' 池の詳細データ入力（frm横越流式_詳細入力）：タブごとの入力、表の操作、入力の確認、池のステータス
''' </summary>
Public Class DetailInputTests

    '案件に池を１つ作る（属性設定の済んだ「修正」の池）
    Private Shared Function NewPond(Optional ByVal zokusei As Integer = 0) As ClsPondOneData
        ' NewPond replaces the data, settings and solver globals so each test starts with an empty
        ' job. It also resets the change and import flags, so any later JobDataChangeFlag
        ' assertion only sees what the form did. Pond 1 is made active, which is the same index
        ' that Stored reads back.
        AppGlobals.Bo2data = New ClsBo2Data
        AppGlobals.modCommon = New ClsIniSettei
        AppGlobals.Bo2solve = New ClassBO2Calc.ClsBo2AnaData
        AppGlobals.JobDataChangeFlag = False
        AppGlobals.BOCHO2_ImportFlag = False
        AppGlobals.Bo2data.ActivePond_J = 1
        ' The returned pond object is edited in place. Status 修正 is the starting point that the
        ' status tests expect to move to 入力済. A zokusei of 1 gives the hydro-file pond that the
        ' hydrograph tests use.
        Dim p As ClsPondOneData = AppGlobals.Bo2data.GetPondOneData(1)
        p.ShortName = "第１調節池"
        p.PondZokusei = zokusei
        p.PondStatus = BO2Status.修正
        Return p
    End Function

    '必要な条件がすべて入った池
    Private Shared Function CompletePond() As ClsPondOneData
        ' These are the values the status test needs for 入力済 after one edit. The second shape
        ' point's volume is the trapezoid rule over levels 9 to 13: (1000 + 1200) / 2 × 4 = 4400.
        ' River sections are placed at 0 m and 200 m.
        Dim p As ClsPondOneData = NewPond()
        p.KozuiArrivalTime = 10 : p.Qc = 0.5 : p.RainContinueTime = 24
        p.ShoriKuiki_AllMenseki = 12.5 : p.ShoriKuiki_AllExtKeisu = 0.8
        p.a1 = 5000 : p.b1 = 40 : p.n1 = 1 : p.m1 = 1 : p.RainHakei = 1 : p.RainFallMagnificationRatio = 1
        p.DamHb = 10 : p.DamHc = 12 : p.DamHWL = 13 : p.DamL = 50 : p.DamFr = 1 : p.DamFlowHeadFactor = 1 : p.DamFlowCoefficientNo = 1
        For Each d As Double In {0, 200}
            p.RiverShape.Add(New ClsRiverShapeData With {.Distance = d, .KasenKobai = 1000, .SodoKeisu = 0.03, .BW1 = 20, .KL1 = 2, .KR1 = 2, .HL1 = 4, .HR1 = 4})
        Next
        p.PondShapeHWL = 12.5 : p.PondShapeBWL = 9
        p.PondShapeTaisa.Add(New PondShapePoint With {.WaterLevel = 9, .WaterMenseki = 1000})
        p.PondShapeTaisa.Add(New PondShapePoint With {.WaterLevel = 13, .WaterMenseki = 1200, .WaterVolume = 4400})
        p.HoryuData.Add(New ClsHoryuInputData With {.HoryuNo = 1, .HoryuLevel = 9, .HoryuBL = 0.5, .HoryuDL = 0.5, .HoryuC1 = 0.6, .HoryuC2 = 1.6, .KasenHoryuKeisanFlag = 1})
        ' The outlet count is a separate field from the HoryuData list, so it is set to match the
        ' single entry added above.
        p.HoryuDataNum = 1
        Return p
    End Function

    Private Shared Function Open() As frm横越流式_詳細入力
        ' Show, not ShowDialog, returns at once so the test can drive controls. Values reach the
        ' stored pond only through Button1 or Close, which is why assertions on Stored come after
        ' each Using block.
        Dim frm As New frm横越流式_詳細入力
        frm.Show()
        Return frm
    End Function

    Private Shared ReadOnly Property Stored As ClsPondOneData
        Get
            ' The pond is fetched again on every read because saving may replace the object; the
            ' status test checks this with Assert.NotSame.
            Return AppGlobals.Bo2data.GetPondOneData(1)
        End Get
    End Property

    <Fact>
    Public Sub 計算条件のタブは計算方式と到達時間と連続降雨を池に入れる()
        CompletePond()
        Using frm = Open()
            ' Label9 shows 一般流下型 for the pond as CompletePond leaves it. Sheet1 cell (0,0) mirrors
            ' RainContinueTime 24.
            Assert.Contains("一般流下型", frm.Label9.Text)
            Assert.Equal("10", frm.TextBox3.Text)
            Assert.True(frm.RadioButton33.Checked)
            Assert.Equal("24", frm.Sheet1.Cells(0, 0).Text)
            ' These radio choices are expected to store PondPlan2sousiki 1 and intcalculation 0.
            ' TextBox3 is the arrival time and TextBox4 is Qc.
            frm.RadioButton34.Checked = True
            frm.RadioButton36.Checked = True
            frm.TextBox3.Text = "15"
            frm.TextBox4.Text = "0.8"
            frm.TextBox38.Text = "48"
            frm.RadioButton35.Checked = True
            ' The Fs1 grid is asserted enabled once CheckBox4 is checked. Only then are the R24
            ' and R48 cells in column 1 (rows 0 and 1) entered.
            frm.CheckBox4.Checked = True
            Assert.True(frm.Fs1.Enabled)
            frm.Sheet1.Cells(0, 1).Text = "180"
            frm.Sheet1.Cells(1, 1).Text = "250"
            frm.Button1.PerformClick()
        End Using
        With Stored
            Assert.Equal(1, .PondPlan2sousiki)
            Assert.Equal(0, .intcalculation)
            Assert.Equal(15.0, .KozuiArrivalTime)
            Assert.Equal(0.8, .Qc)
            Assert.Equal(48, .RainContinueTime)
            Assert.Equal(1, .RainContinueFlag)
            ' Row 0 column 1 maps to RainR24 and row 1 column 1 maps to RainR48.
            Assert.Equal(180.0, .RainR24)
            Assert.Equal(250.0, .RainR48)
        End With
    End Sub

    <Fact>
    Public Sub 貯留処理区域の内訳は合計面積と加重平均の流出係数になる()
        Dim p = CompletePond()
        ' PondPlanZokusei 1 is the case in which the area breakdown grid Sheet2 and the
        ' permeability group are used. Before editing, Sheet2 cell (0,1) shows the stored total of
        ' 12.5.
        p.PondPlanZokusei = 1
        Using frm = Open()
            Assert.Equal("12.5", frm.Sheet2.Cells(0, 1).Text)
            frm.Sheet2.Cells(0, 0).Text = "宅地" : frm.Sheet2.Cells(0, 1).Text = "10" : frm.Sheet2.Cells(0, 2).Text = "0.9"
            frm.Sheet2.Cells(1, 0).Text = "畑" : frm.Sheet2.Cells(1, 1).Text = "30" : frm.Sheet2.Cells(1, 2).Text = "0.5"
            ' The totals are checked only after switching to tab 1, the point at which the labels
            ' are expected to be recomputed from Sheet2.
            frm.TabControl1.SelectedIndex = 1
            ' The total area is 10 + 30 = 40. The weighted runoff coefficient is (10 × 0.9 + 30 ×
            ' 0.5) / 40 = 24 / 40 = 0.6. Both are shown with three decimals.
            Assert.Equal("40.000", frm.Label54.Text)
            Assert.Equal("0.600", frm.Label57.Text)
            Assert.True(frm.GroupBox15.Enabled)
            ' RadioButton38 is expected to give permeableModel 2 and to enable TextBox16.
            ' TextBox14, 15 and 16 map to infiltration, void and water-permeability values in that
            ' order.
            frm.RadioButton38.Checked = True
            Assert.True(frm.TextBox16.Enabled)
            frm.TextBox14.Text = "36" : frm.TextBox15.Text = "120" : frm.TextBox16.Text = "300"
            frm.Button1.PerformClick()
        End Using
        With Stored
            Assert.Equal(40.0, .ShoriKuiki_AllMenseki, 9)
            Assert.Equal(0.6, .ShoriKuiki_AllExtKeisu, 9)
            Assert.Equal(2, .permeableModel)
            Assert.Equal({36.0, 120.0, 300.0}, {.ShoriKuiki_AllSinto, .ShoriKuiki_AllKugeki, .ShoriKuiki_AllSuitou})
        End With
    End Sub

    <Fact>
    Public Sub 降雨条件のタブは降雨強度式と波形と実績降雨を池に入れる()
        CompletePond()
        Using frm = Open()
            frm.TabControl1.SelectedIndex = 2
            ' With a1 = 5000, b1 = 40 and n1 = m1 = 1, the label reads 50.0 mm/hr, which equals
            ' 5000 / (60 + 40).
            Assert.Contains("50.0 mm/hr", frm.Label78.Text)
            ' ComboBox2 index 2 is expected to store a return period of 300 years, ComboBox9 index
            ' 1 to store TiTani 1, and RadioButton21 to store KouuKyodoSiki 1.
            frm.ComboBox2.SelectedIndex = 2
            frm.ComboBox9.SelectedIndex = 1
            frm.RadioButton21.Checked = True
            frm.TextBox19.Text = "600" : frm.TextBox20.Text = "0.2" : frm.TextBox22.Text = "3" : frm.TextBox24.Text = "4"
            ' After the unit change, the expected label is 600 / 1.2^0.75, about 523.3 mm/hr, so
            ' the text must follow the edited a, b, n and m boxes.
            Assert.Contains(Format(600 / (1 + 0.2) ^ 0.75, "0.0") & " mm/hr", frm.Label78.Text)
            ' CheckBox9 turns on a second formula, with TextBox25 to TextBox28 stored as a2, b2,
            ' n2 and m2, and SikiNum 1. ComboBox3 index 0 and TextBox29 give the combination
            ' method 0 and the switch time of 120.
            frm.CheckBox9.Checked = True
            Assert.True(frm.TextBox25.Enabled)
            frm.TextBox25.Text = "700" : frm.TextBox26.Text = "1" : frm.TextBox27.Text = "1" : frm.TextBox28.Text = "2"
            frm.ComboBox3.SelectedIndex = 0
            frm.TextBox29.Text = "120"
            ' The waveform combo index is not the stored value. Index 2 stores RainHakei 1 with
            ' RainHakeiNextPos 1, and index 5 (below) stores RainHakei 4.
            frm.ComboBox6.SelectedIndex = 2
            frm.TextBox18.Text = "1.2"
            frm.Button1.PerformClick()
        End Using
        With Stored
            Assert.Equal(300, .RainKakurituNen)
            Assert.Equal(1, .KouuKyodoSiki)
            Assert.Equal(1, .TiTani)
            Assert.Equal({600, 0.2, 3, 4, 700, 1, 1, 2}, {.a1, .b1, .n1, .m1, .a2, .b2, .n2, .m2})
            Assert.Equal(1, .SikiNum)
            Assert.Equal(0, .SikiGoseiHo)
            Assert.Equal(120, .SikiChangeTime)
            Assert.Equal(1, .RainHakei)
            Assert.Equal(1, .RainHakeiNextPos)
            Assert.Equal(1.2, .RainFallMagnificationRatio)
        End With

        ' 実績降雨：波形を実績降雨にすると表に雨量を入力できる
        Using frm = Open()
            ' The observed-rain group is disabled until the waveform is set to index 5; after that
            ' the intensity-formula group GroupBox7 is expected to be disabled.
            Assert.False(frm.GroupBox21.Enabled)
            frm.ComboBox6.SelectedIndex = 5
            Assert.True(frm.GroupBox21.Enabled)
            Assert.False(frm.GroupBox7.Enabled)
            ' TextBox13 is the rain step in minutes and is stored as StepTime. Column 1 of Sheet3
            ' receives rainfall 1, 3 and 5.
            frm.TextBox13.Text = "10"
            For Each r In {0, 1, 2}
                frm.Sheet3.Cells(r, 1).Text = CStr(r * 2 + 1)
            Next
            frm.TabControl1.SelectedIndex = 2
            ' Label91 is the rainfall total: 1 + 3 + 5 = 9.0.
            Assert.Equal("9.0", frm.Label91.Text)
            ' With a 10-minute step, row 2 is expected to read start + 30 minutes, which is (2 +
            ' 1) × 10. Each row's time is therefore the end of its step.
            Assert.Equal(Format(frm.DateTimePicker1.Value.AddMinutes(30), "MM/dd HH:mm"), frm.Sheet3.Cells(2, 0).Text)
            frm.Button1.PerformClick()
        End Using
        Assert.Equal(4, Stored.RainHakei)
        Assert.Equal(10, Stored.StepTime)
        Assert.Equal({1.0, 3.0, 5.0}, Stored.RainFall.ToArray())
    End Sub

    <Fact>
    Public Sub ハイドロファイルの池は河道に入る流量を入力し降雨のタブを使わない()
        ' A zokusei of 1 makes a hydro-file pond. In that mode the rain inputs TextBox19 and Fs2
        ' are disabled, and the inflow table Sheet4 is editable.
        Dim p = NewPond(1)
        p.HdgStepTime = 10
        p.HdgData.AddRange({0.0, 2.0, 1.0})
        Using frm = Open()
            Assert.Equal("ハイドロファイル", frm.Label13.Text)
            Assert.False(frm.TextBox19.Enabled)
            Assert.False(frm.Fs2.Enabled)
            frm.TabControl1.SelectedIndex = 3
            ' The time column is the row index times the step: 2 × 10 = 20. Label101 is the
            ' largest inflow, 2.000.
            Assert.Equal("20", frm.Sheet4.Cells(2, 0).Text)
            Assert.Equal("2.000", frm.Label101.Text)
            Assert.False(frm.Sheet4.Protect)
            ' 次画面は処理区域と降雨のタブを飛ばす
            frm.TabControl1.SelectedIndex = 0
            ' Button18 moves from tab 0 straight to tab 3, skipping the area and rain tabs for
            ' this kind of pond.
            frm.Button18.PerformClick()
            Assert.Equal(3, frm.TabControl1.SelectedIndex)
            frm.TextBox12.Text = "30"
            ' Writing into row 3, one past the three stored values, extends the series to four
            ' values at the new 30-minute step. For that series the stored HdgContinueTime is
            ' expected to be 2.
            frm.Sheet4.Cells(3, 1).Text = "0.5"
            frm.Button1.PerformClick()
        End Using
        With Stored
            Assert.Equal(30, .HdgStepTime)
            Assert.Equal({0.0, 2.0, 1.0, 0.5}, .HdgData.ToArray())
            Assert.Equal(2, .HdgContinueTime)
        End With

        ' 降雨から計算する池では計算したハイドログラフを表示するだけ
        p = CompletePond()
        p.HdgData.AddRange({0.0, 1.0})
        Using frm = Open()
            ' For a pond computed from rain, Sheet4 is protected. Inserting a row leaves the
            ' values in place ((1,1) still 1), and saving other edits keeps HdgData as it was.
            Assert.True(frm.Sheet4.Protect)
            frm.行挿入ToolStripMenuItemFs4.PerformClick()
            Assert.Equal("1", frm.Sheet4.Cells(1, 1).Text)
            frm.TextBox3.Text = "11"
            frm.Button1.PerformClick()
        End Using
        Assert.Equal({0.0, 1.0}, Stored.HdgData.ToArray())
    End Sub

    '表の選択セルを矢印キーで動かす（利用者がキーを押すのと同じ経路で LeaveCell が起きる）
    Private Shared Sub PressKey(ByVal grid As FarPoint.Win.Spread.FpSpread, ByVal key As Keys)
        ' ProcessCmdKey is non-public, so it is found with NonPublic or Instance and invoked with
        ' an empty Message. If GetMethod returned Nothing, the Invoke call would throw.
        GetType(FarPoint.Win.Spread.FpSpread).GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, New Object() {New Message(), key})
    End Sub

    <Fact>
    Public Sub 河道に入る流量の表はコピーして最後に貼付けると同じ流量がもう一度続く()
        Dim p = NewPond(1)
        p.HdgStepTime = 30
        p.HdgData.AddRange({0.0, 2.0, 1.5, 0.5})
        Using frm = Open()
            frm.TabControl1.SelectedIndex = 3
            ' The copy is one column: each value is followed by CrLf, and whole numbers are
            ' written without decimals.
            frm.コピーToolStripMenuItemFs4.PerformClick()
            Assert.Equal("0" & vbCrLf & "2" & vbCrLf & "1.5" & vbCrLf & "0.5" & vbCrLf, Clipboard.GetText())
            ' 表の終わりの次の行（5 行目）に移って貼付ける
            For i = 1 To 4
                PressKey(frm.Fs4, Keys.Down)
            Next
            ' Pasting at row 4 repeats rows 0 to 3 into rows 4 to 7, and row 8 stays empty. The
            ' time column continues at 30-minute steps, so row 7 shows 7 × 30 = 210.
            frm.貼付けToolStripMenuItemFs4.PerformClick()
            For r = 0 To 3
                Assert.Equal(frm.Sheet4.Cells(r, 1).Text, frm.Sheet4.Cells(r + 4, 1).Text)
            Next
            Assert.Equal("210", frm.Sheet4.Cells(7, 0).Text)
            Assert.Equal("", frm.Sheet4.Cells(8, 1).Text)
            frm.Button1.PerformClick()
        End Using
        Assert.Equal({0.0, 2.0, 1.5, 0.5, 0.0, 2.0, 1.5, 0.5}, Stored.HdgData.ToArray())
        Assert.Equal(30, Stored.HdgStepTime)
    End Sub

    <Fact>
    Public Sub 横越流堰のタブは堰の諸元と越流係数と水位流量関係を池に入れる()
        CompletePond()
        Using frm = Open()
            frm.TabControl1.SelectedIndex = 4
            ' TextBox23 shows the stored crest height DamHc of 12. ComboBox4 index 1 selects
            ' coefficient table 2. Sheet8 row 2 column 1 is then expected to equal that table's
            ' KanzenPramA from the settings.
            Assert.Equal("12", frm.TextBox23.Text)
            frm.ComboBox4.SelectedIndex = 1
            Dim no2 = AppGlobals.modCommon.GetEturyuKeisu(2)
            Assert.Equal(no2.KanzenPramA, CDbl(frm.Sheet8.Cells(2, 1).Value))
            ' The boxes map in order to DamHb (21), DamHc (23), DamHWL (30), DamL (31), DamFr (2)
            ' and DamFlowHeadFactor (34).
            frm.TextBox21.Text = "10.5" : frm.TextBox23.Text = "12.2" : frm.TextBox30.Text = "13.4" : frm.TextBox31.Text = "80"
            frm.TextBox2.Text = "0.9" : frm.TextBox34.Text = "1.1"
            ' CheckBox7 shows 行う in Sheet8 row 9 and stores DamHonmaHoseiFlag 1. RadioButton10
            ' stores CaseOfoverflow 2, and ComboBox1 index 4 stores a pitch of 0.5.
            frm.CheckBox7.Checked = True
            Assert.Equal("行う", frm.Sheet8.Cells(9, 1).Text)
            frm.RadioButton10.Checked = True
            frm.ComboBox1.SelectedIndex = 4
            ' The level–flow rows in Sheet5 become DamFlowRatesData with DamFlowRatesFlag 1. Row 1
            ' holds the flow of 80 that is checked below.
            frm.Sheet5.Cells(0, 0).Text = "10.5" : frm.Sheet5.Cells(0, 1).Text = "0"
            frm.Sheet5.Cells(1, 0).Text = "12" : frm.Sheet5.Cells(1, 1).Text = "80"
            frm.Button1.PerformClick()
        End Using
        With Stored
            Assert.Equal({10.5, 12.2, 13.4, 80, 0.9, 1.1}, {.DamHb, .DamHc, .DamHWL, .DamL, .DamFr, .DamFlowHeadFactor})
            Assert.Equal(2, .DamFlowCoefficientNo)
            Assert.Equal(1, .DamHonmaHoseiFlag)
            Assert.Equal(2, .CaseOfoverflow)
            Assert.Equal(0.5, .DamFlowRatesPitch)
            Assert.Equal(1, .DamFlowRatesFlag)
            Assert.Equal(80.0, .DamFlowRatesData(1).FlowRate)
        End With
    End Sub

    <Fact>
    Public Sub 河道形状のタブは断面と補間と堰天端の勾配を池に入れる()
        CompletePond()
        Using frm = Open()
            frm.TabControl1.SelectedIndex = 5
            ' Label142 counts the river sections, 2 for CompletePond. Sheet12 column 1 is the bed
            ' slope denominator, 1000.
            Assert.Equal("2", frm.Label142.Text)
            Assert.Equal("1000", frm.Sheet12.Cells(1, 1).Text)
            ' RadioButton37 is expected to disable TextBox33, and RadioButton30 to enable
            ' TextBox32, the crest slope, which is saved as DamKobaiIs 500. Together they are
            ' expected to give RiverShapeFlag 1 and DamKobaiFlag 1.
            frm.RadioButton37.Checked = True
            Assert.False(frm.TextBox33.Enabled)
            frm.RadioButton30.Checked = True
            Assert.True(frm.TextBox32.Enabled)
            frm.TextBox32.Text = "500"
            ' The 14 columns map in order to Distance, KasenKobai, SodoKeisu, BW1, KL1, KR1, HL1,
            ' HR1, BWL2, BWR2, KL2, KR2, HL2 and HR2. Writing them in row 2 adds a third section.
            Dim row() As String = {"100", "800", "0.035", "18", "1.5", "1.5", "3.5", "3.5", "2", "2", "2", "2", "1", "1"}
            For c = 0 To 13
                frm.Sheet12.Cells(2, c).Text = row(c)
            Next
            frm.Button1.PerformClick()
        End Using
        With Stored
            Assert.Equal(1, .RiverShapeFlag)
            Assert.Equal(1, .DamKobaiFlag)
            Assert.Equal(500.0, .DamKobaiIs)
            Assert.Equal(3, .RiverShape.Count)
            With .RiverShape(2)
                Assert.Equal({100, 800, 0.035, 18, 1.5, 1.5, 3.5, 3.5, 2, 2, 2, 2, 1, 1}, {.Distance, .KasenKobai, .SodoKeisu, .BW1, .KL1, .KR1, .HL1, .HR1, .BWL2, .BWR2, .KL2, .KR2, .HL2, .HR2})
            End With
        End With

        ' 水平は勾配 0
        Using frm = Open()
            ' Choosing RadioButton39 (horizontal) keeps DamKobaiFlag at 1 but stores a slope of 0.
            frm.RadioButton39.Checked = True
            frm.Button1.PerformClick()
        End Using
        Assert.Equal(1, Stored.DamKobaiFlag)
        Assert.Equal(0.0, Stored.DamKobaiIs)
    End Sub

    <Fact>
    Public Sub 貯留池の形状は面積から貯留量を計算するか貯留量を入力する()
        CompletePond()
        Using frm = Open()
            ' TextBox35 and TextBox36 are the pond's HWL and bottom level. The three rows give
            ' levels 9, 10 and 11 with areas 1000, 1100 and 1200.
            frm.TextBox35.Text = "11.5" : frm.TextBox36.Text = "8.5"
            For Each r In {0, 1, 2}
                frm.Sheet7.Cells(r, 0).Text = CStr(9 + r)
                frm.Sheet7.Cells(r, 1).Text = CStr(1000 + 100 * r)
            Next
            frm.TabControl1.SelectedIndex = 6
            ' Volumes use the trapezoid rule from the first row: (1000 + 1100) / 2 = 1050, then +
            ' (1100 + 1200) / 2 = 2200. Sheet10 on the same tab is expected to hold at least the
            ' three rows.
            Assert.Equal("2200", frm.Sheet7.Cells(2, 2).Text)
            Assert.True(frm.Sheet10.RowCount >= 3)
            frm.Button1.PerformClick()
        End Using
        With Stored
            Assert.Equal(11.5, .PondShapeHWL)
            Assert.Equal(8.5, .PondShapeBWL)
            Assert.Equal(0, .PondShapeInputMethod)
            Assert.Equal({0.0, 1050.0, 2200.0}, .PondShapeTaisa.Select(Function(s) s.WaterVolume).ToArray())
        End With

        ' 貯留量だけを入力：面積は貯留量の増え方から
        Using frm = Open()
            ' Clearing the areas and entering only volumes 0, 500 and 1000 switches
            ' PondShapeInputMethod to 1. The area is then derived from the volume gain per level
            ' step: (1000 − 500) / (11 − 10) = 500.
            For Each r In {0, 1, 2}
                frm.Sheet7.Cells(r, 1).Text = ""
                frm.Sheet7.Cells(r, 2).Text = CStr(500 * r)
            Next
            frm.Button1.PerformClick()
        End Using
        With Stored
            Assert.Equal(1, .PondShapeInputMethod)
            Assert.Equal({0.0, 500.0, 1000.0}, .PondShapeTaisa.Select(Function(s) s.WaterVolume).ToArray())
            Assert.Equal(500.0, .PondShapeTaisa(2).WaterMenseki)
        End With
    End Sub

    <Fact>
    Public Sub 浸透施設は追加して種類ごとの諸元を入力し削除できる()
        CompletePond()
        Using frm = Open()
            frm.TabControl1.SelectedIndex = 7
            ' The facility inputs are hidden until Button21 adds a row to Sheet6.
            Assert.False(frm.SintouPT01.Visible)
            frm.Button21.PerformClick()
            Assert.Equal(1, frm.Sheet6.RowCount)
            ' ComboBox5 index 3 stores SintouNo 4. It shows SintouPT03, labelled 直径, and hides
            ' PT04. PT01, 02, 03 and 05 map to top level, depth, width and count; PT11 to PT14 map
            ' to Ko, Cw, Cm and the void ratio. CheckBox12 sets the water-pressure flag.
            frm.ComboBox5.SelectedIndex = 3
            Assert.True(frm.SintouPT03.Visible)
            Assert.False(frm.SintouPT04.Visible)
            Assert.Equal("直径", frm.SintouPL03.Text)
            frm.SintouPT01.Text = "9.5" : frm.SintouPT02.Text = "1.5" : frm.SintouPT03.Text = "0.6" : frm.SintouPT05.Text = "4"
            frm.SintouPT11.Text = "0.1" : frm.SintouPT12.Text = "0.9" : frm.SintouPT13.Text = "0.8" : frm.SintouPT14.Text = "40"
            frm.CheckBox12.Checked = True
            frm.Button21.PerformClick()
            frm.ComboBox5.SelectedIndex = 0
            Assert.True(frm.SintouPT06.Visible)
            Assert.False(frm.ComboBox7.Visible)
            Assert.Equal(2, frm.Sheet6.RowCount)
            ' Button22 removes the second facility, which is the current row, so the one saved
            ' entry is the first, with type 4 and its values.
            frm.Button22.PerformClick()
            frm.Button1.PerformClick()
        End Using
        With Stored
            Assert.Equal(1, .SintouDataNum)
            With .SintouData(0)
                Assert.Equal(4, .SintouNo)
                Assert.Equal("9.5", .SintouTopLevelText)
                Assert.Equal({9.5, 1.5, 0.6, 0.1, 0.9, 0.8, 40}, {.SintouTopLevel, .SintouDepth, .SintouWidth, .SintouPermeabilityKo, .SintouEffectiveFactorCw, .SintouEffectiveFactorCm, .SintouVoidRatio})
                Assert.Equal(4, .SintouNum)
                Assert.Equal(1, .SintouLoadWaterPressure)
                Assert.Equal("1", .SintouSurfacePosition.Substring(0, 1))
            End With
        End With
    End Sub

    <Fact>
    Public Sub 放流施設は種類ごとの諸元を入力し六つまで追加できる()
        CompletePond()
        Using frm = Open()
            frm.TabControl1.SelectedIndex = 8
            ' The tab opens showing HoryuPT14 at 0.25 and HoryuPT15 at 3.5 for the existing
            ' outlet. CheckBox3, 11 and 8 are expected to store KasenKouryoFlag, extcalculation,
            ' and the first outlet's C1 and destination flags as 1.
            Assert.Equal("0.25", frm.HoryuPT14.Text)
            Assert.Equal("3.5", frm.HoryuPT15.Text)
            frm.CheckBox3.Checked = True
            frm.CheckBox11.Checked = True
            frm.CheckBox8.Checked = True
            frm.Button25.PerformClick()
            ' ComboBox8 index 4 stores HoryuNo 7, so the index is not the type number. It shows
            ' PT07 and hides PT04. PT01, 02, 05 and 07 map to level, bottom width, C2 and KobaiM2.
            frm.ComboBox8.SelectedIndex = 4
            Assert.True(frm.HoryuPT07.Visible)
            Assert.False(frm.HoryuPT04.Visible)
            Assert.Equal("底幅", frm.HoryuPL02.Text)
            frm.HoryuPT01.Text = "12" : frm.HoryuPT02.Text = "3" : frm.HoryuPT05.Text = "1.8" : frm.HoryuPT07.Text = "0.5"
            ' Four more clicks bring the outlet count to six, after which Button25 is disabled.
            ' Button26 then removes one, leaving five, with the edited outlet still at index 1.
            For i = 3 To 6
                frm.Button25.PerformClick()
            Next
            Assert.False(frm.Button25.Enabled)
            frm.Button26.PerformClick()
            frm.Button1.PerformClick()
        End Using
        With Stored
            Assert.Equal(5, .HoryuDataNum)
            Assert.Equal(1, .KasenKouryoFlag)
            Assert.Equal(1, .extcalculation)
            Assert.Equal(1, .HoryuData(0).HoryuMiekenC1)
            Assert.Equal(1, .HoryuData(0).HoryuDestination)
            With .HoryuData(1)
                Assert.Equal(7, .HoryuNo)
                Assert.Equal({12, 3, 1.8, 0.5}, {.HoryuLevel, .HoryuBL, .HoryuC2, .HoryuKobaiM2})
            End With
        End With
    End Sub

    <Fact>
    Public Sub 表の行を挿入し削除しクリップボードから貼付ける()
        Dim p = CompletePond()
        p.DamFlowRatesData.Add(New ClsFlowRatesData With {.WaterLevel = 10, .FlowRate = 0})
        p.DamFlowRatesData.Add(New ClsFlowRatesData With {.WaterLevel = 11, .FlowRate = 20})
        Using frm = Open()
            frm.TabControl1.SelectedIndex = 4
            ' Inserting at row 0 pushes the level-10 row down. Two deletes remove the blank row
            ' and the level-10 row, leaving level 11 on top.
            frm.行挿入ToolStripMenuItemFs5.PerformClick()
            Assert.Equal("", frm.Sheet5.Cells(0, 0).Text)
            Assert.Equal("10", frm.Sheet5.Cells(1, 0).Text)
            frm.行削除ToolStripMenuItemFs5.PerformClick()
            frm.行削除ToolStripMenuItemFs5.PerformClick()
            Assert.Equal("11", frm.Sheet5.Cells(0, 0).Text)

            ' Tab-separated rows from the clipboard are pasted from row 0, overwriting the 11 row.
            ' The three pasted pairs become the saved level–flow data.
            Clipboard.SetText("9.5" & vbTab & "0" & vbCrLf & "12" & vbTab & "50" & vbCrLf & "13" & vbTab & "90" & vbCrLf)
            frm.貼付けToolStripMenuItemFs5.PerformClick()
            Assert.Equal("12", frm.Sheet5.Cells(1, 0).Text)
            frm.コピーToolStripMenuItemFs5.PerformClick()
            Assert.StartsWith("9.5" & vbTab & "0" & vbCrLf & "12" & vbTab & "50", Clipboard.GetText())
            frm.Button1.PerformClick()
        End Using
        Assert.Equal({9.5, 12, 13}, Stored.DamFlowRatesData.Select(Function(d) d.WaterLevel).ToArray())
        Assert.Equal({0.0, 50, 90}, Stored.DamFlowRatesData.Select(Function(d) d.FlowRate).ToArray())
    End Sub

    <Fact>
    Public Sub 数値でない入力は断り池を変えない()
        CompletePond()
        Dim msg As String = ""
        Using frm = Open()
            ' The full-width text １０分 is not accepted as a number. The test expects -1 and a
            ' message naming 洪水到達時間.
            frm.TextBox3.Text = "１０分"
            frm.C()
            Assert.Equal(-1, frm.ra(1, msg))
            Assert.Contains("洪水到達時間", msg)
            frm.TextBox3.Text = "10"
            frm.Sheet12.Cells(1, 2).Text = "n=0.03"
            frm.C()
            Assert.Equal(-1, frm.ra(1, msg))
            Assert.Contains("河道形状条件", msg)
            ' A bad value in Sheet12 row index 1 is reported as 2 行目, so rows in the message count
            ' from 1.
            Assert.Contains("2 行目", msg)
            frm.Sheet12.Cells(1, 2).Text = "0.03"
            frm.TabControl1.SelectedIndex = 8
            frm.HoryuPT04.Text = "abc"
            frm.C()
            Assert.Equal(-1, frm.ra(1, msg))
            Assert.Contains("流量係数 C1", msg)
            frm.HoryuPT04.Text = "0.6"
            ' The later assertions show that none of the rejected entries reached the pond. After
            ' Button28 the status stays 修正 and the job is not marked as changed.
            frm.Button28.PerformClick()
        End Using
        Assert.Equal(10.0, Stored.KozuiArrivalTime)
        Assert.Equal(BO2Status.修正, CType(Stored.PondStatus, BO2Status))
        Assert.False(AppGlobals.JobDataChangeFlag)
    End Sub

    <Fact>
    Public Sub 必要な条件がそろうと池は済になり欠けると修正のまま()
        Dim before = CompletePond()
        Dim msg As String = ""
        Using frm = Open()
            frm.TextBox3.Text = "12"
            frm.C()
            Assert.Equal(CInt(BO2Status.入力済), frm.ra(1, msg))
            Assert.Equal("", msg)
            frm.Button1.PerformClick()
        End Using
        Assert.Equal(BO2Status.入力済, CType(AppGlobals.Bo2data.GetPondStatus(1), BO2Status))
        Assert.Equal(12.0, Stored.KozuiArrivalTime)
        ' Saving puts a new pond object in the job rather than editing the old one, and it sets
        ' JobDataChangeFlag.
        Assert.NotSame(before, Stored)
        Assert.True(AppGlobals.JobDataChangeFlag)

        ' 処理区域の面積を消すと修正に戻る（閉じるときにも池に戻す）
        AppGlobals.JobDataChangeFlag = False
        Using frm = Open()
            ' Blanking the area gives status 修正 with a 処理区域 message. Close, not Button1, still
            ' writes the Qc edit back and marks the job as changed.
            frm.Sheet2.Cells(0, 1).Text = ""
            frm.C()
            Assert.Equal(CInt(BO2Status.修正), frm.ra(1, msg))
            Assert.Contains("処理区域", msg)
            frm.TextBox4.Text = "0.6"
            frm.Close()
        End Using
        Assert.Equal(BO2Status.修正, CType(AppGlobals.Bo2data.GetPondStatus(1), BO2Status))
        Assert.Equal(0.6, Stored.Qc)
        Assert.True(AppGlobals.JobDataChangeFlag)

        ' 何も変えずに閉じれば池はそのまま
        AppGlobals.JobDataChangeFlag = False
        ' Opening and closing without edits keeps the very same pond object and leaves the change
        ' flag False.
        Dim same = Stored
        Using frm = Open()
            frm.Close()
        End Using
        Assert.Same(same, Stored)
        Assert.False(AppGlobals.JobDataChangeFlag)
    End Sub

    <Fact>
    Public Sub 水路貯留型の池は浸透能力が0だと設定しても入力済にならない()
        Dim p = CompletePond()
        ' A channel-storage pond with zero infiltration capacity is still saved by Button1, but
        ' its status stays 修正 until a non-zero value such as 36 is entered.
        p.PondPlanZokusei = 1
        p.ShoriKuiki_AllSinto = 0
        Dim msg As String = ""
        Using frm = Open()
            Assert.Equal("0", frm.TextBox14.Text)
            frm.C()
            Assert.Equal(CInt(BO2Status.修正), frm.ra(1, msg))
            Assert.Contains("浸透能力", msg)
            frm.Button1.PerformClick()
        End Using
        Assert.Equal(BO2Status.修正, CType(AppGlobals.Bo2data.GetPondStatus(1), BO2Status))

        ' 浸透能力を入れると入力済
        Using frm = Open()
            frm.TextBox14.Text = "36"
            frm.Button1.PerformClick()
        End Using
        Assert.Equal(36.0, Stored.ShoriKuiki_AllSinto)
        Assert.Equal(BO2Status.入力済, CType(AppGlobals.Bo2data.GetPondStatus(1), BO2Status))
    End Sub
End Class
