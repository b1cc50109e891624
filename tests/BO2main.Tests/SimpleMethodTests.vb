Imports System.Windows.Forms
Imports BochoApp
Imports BO2main
Imports BO2main.ClassBO2Data

''' <summary>
''' 簡便法による貯留池の容量計算（frmその他_簡便計算）：入力、[設定]、結果のページ、表の貼付け
''' </summary>
Public Class SimpleMethodTests

    ''' <summary>
    ''' The change flag starts false so that tests can tell whether [設定] stored the data.
    ''' </summary>
    Private Shared Function OpenForm() As frmその他_簡便計算
        AppGlobals.Bo2data = New ClsBo2Data
        AppGlobals.modCommon = New ClsIniSettei
        AppGlobals.JobDataChangeFlag = False
        Dim frm As New frmその他_簡便計算
        frm.Show()
        Return frm
    End Function

    '一般の簡便法・貯留単独：タルボット型 r = 5000/(t+40)、T = 3 時間、Qc = 0.125、Z = 1.25、直接流出域 2 ha・f = 0.9
    Private Shared Sub TypeBasicInputs(ByVal frm As frmその他_簡便計算)
        ' TextBox10 to 13 hold a, b, n and m of the rain formula.
        frm.TextBox10.Text = "5000"
        frm.TextBox11.Text = "40"
        frm.TextBox12.Text = "1"
        frm.TextBox13.Text = "1"
        frm.TextBox2.Text = "3"
        frm.TextBox4.Text = "0.125"
        frm.TextBox5.Text = "1.25"
        ' Row 0 of Sheet1 is the header, so the area rows start at row 1.
        frm.Sheet1.Cells(1, 0).Text = "宅地"
        frm.Sheet1.Cells(1, 1).Text = "2"
        frm.Sheet1.Cells(1, 2).Text = "0.9"
    End Sub

    <Fact>
    Public Sub 一般の簡便法は手計算どおりの必要調節容量を出しグラフを描く()
        Using frm = OpenForm()
            TypeBasicInputs(frm)
            frm.Button1.PerformClick()

            ' 手計算：rc = 360・Qc/(f・A) = 25、V(t) = (r(t) − rc/Z)・60t・f・A/360 は
            ' dV/dt = 0 の t = √(a・b・Z/rc) − b = 60 分で最大 V = (50 − 20)・60・60・0.9・2/360 = 540 m3
            Dim peak = ClassBO2Calc.AnaKanbenData.OrderByDescending(Function(d) d.V).First()
            ' Exact equality on Time needs minute 60 to be one of the computed times. Checking the
            ' formula: rc = 360 × 0.125 / 1.8 = 25, and t = √(5000 × 40 × 1.25 / 25) − 40 = 60.
            Assert.Equal(60, peak.Time)
            Assert.Equal(540.0, peak.V, 9)
            Assert.Equal(25.0, peak.rc, 9)
            With AppGlobals.Bo2data.KanbenData
                Assert.True(.EffectiveData)
                Assert.Equal(2.0, .ShoriKuiki_AllMenseki)
                Assert.Equal("宅地", .ShoriKuiki(0).KuikiName)
            End With
            ' A successful [設定] marks the job changed, switches to the results page and draws the
            ' graph.
            Assert.True(AppGlobals.JobDataChangeFlag)
            Assert.Same(frm.TabPage3, frm.TabControl1.SelectedTab)
            Assert.NotNull(frm.PictureBox2.Image)
        End Using
        ' 開き直すと保存した入力と結果が表示される
        Using frm As New frmその他_簡便計算
            frm.Show()
            Assert.Equal("0.125", frm.TextBox4.Text)
            Assert.Equal("宅地", frm.Sheet1.Cells(1, 0).Text)
            Assert.NotNull(frm.PictureBox2.Image)
        End Using
    End Sub

    <Fact>
    Public Sub 静岡県の解法は放流量と容量と放流口の結果を出す()
        Using frm = OpenForm()
            ' RadioButton11 selects the method recorded as KanbenMethod 1.
            frm.RadioButton11.Checked = True
            ' With Tc = 10, the three sets give r50 = 5000/50 = 100, r1 = 3000/40 = 75 and r100 =
            ' 6000/50 = 120.
            Dim coef() As String = {"5000", "40", "1", "1", "3000", "30", "1", "1", "6000", "40", "1", "1"}
            Dim boxes() As TextBox = {frm.TextBox10, frm.TextBox11, frm.TextBox12, frm.TextBox13, frm.TextBox20, frm.TextBox21,
                                      frm.TextBox22, frm.TextBox23, frm.TextBox30, frm.TextBox31, frm.TextBox32, frm.TextBox33}
            For i = 0 To boxes.Length - 1
                boxes(i).Text = coef(i)
            Next
            frm.TextBox3.Text = "10"
            frm.TextBox51.Text = "2"
            frm.TextBox52.Text = "1"
            frm.TextBox53.Text = "0.5"
            frm.TextBox54.Text = "0.9"
            frm.TextBox55.Text = "0.6"
            frm.TextBox56.Text = "2"
            frm.TextBox58.Text = "2"
            frm.TextBox59.Text = "3"
            frm.Button1.PerformClick()

            ' 手計算（Tc = 10 分）：r50 = 100、r1 = 75、Q2 = 0.6・75・3.5/360、Q1 = 0.9・100・0.5/360、
            ' Qc = Q2 − Q1 = 0.3125、rc = 360・Qc/(0.6・3) = 62.5、V1 = (100・0.9 − 31.25・0.6)・2・10・60・2/360 = 475
            With ClassBO2Calc.AnaKanbenShizuoka
                ' Q2 = 157.5/360 = 0.4375 and Q1 = 45/360 = 0.125, so Qc = 0.3125.
                Assert.Equal(100.0, .r50, 9)
                Assert.Equal(120.0, .r100, 9)
                Assert.Equal(0.3125, .Qc, 9)
                Assert.Equal(62.5, .rc, 9)
                Assert.Equal(475.0, .V1)
                ' Ori_A = 0.3125 / (0.6 × 6.261) ≈ 0.0832 m2.
                Assert.Equal(.Qc / (0.6 * Math.Sqrt(2 * 9.8 * 2)), .Ori_A, 9)
            End With
            Assert.Equal(1, AppGlobals.Bo2data.KanbenData.KanbenMethod)
            ' The labels show Qc to four decimals and rc to two.
            Assert.Contains("0.3125", frm.Label100.Text)
            Assert.Contains("62.50", frm.Label101.Text)
        End Using
    End Sub

    '貯留浸透併用：直接流出域（TypeBasicInputs）に加えて浸透処理区域 1 ha・f = 0.9、方式は site（オンサイトかオフサイト）
    Private Shared Sub TypeCombinedInputs(ByVal frm As frmその他_簡便計算, ByVal site As RadioButton)
        ' RadioButton3 selects storage combined with infiltration, and row 1 of Sheet2 holds the
        ' infiltration area.
        frm.RadioButton3.Checked = True
        site.Checked = True
        frm.Sheet2.Cells(1, 0).Text = "浸透"
        frm.Sheet2.Cells(1, 1).Text = "1"
        frm.Sheet2.Cells(1, 2).Text = "0.9"
    End Sub

    ' オンサイトは浸透処理区域と直接流出区域の容量を、オフサイトは一つの必要調節容量を、それぞれの方式のシートに書く
    <Fact>
    Public Sub 貯留浸透併用は選んだ方式のシートに容量を書く()
        Try
            ' Each pass reads only the first print form that appears and answers every dialog with
            ' an empty answer.
            For Each site In {"オンサイト", "オフサイト"}
                Dim found As String = Nothing
                Using frm = OpenForm()
                    TypeBasicInputs(frm)
                    TypeCombinedInputs(frm, If(site = "オンサイト", frm.RadioButton4, frm.RadioButton5))
                    frm.TextBox3.Text = "10"
                    frm.Button1.PerformClick()
                    Answering(Sub() frm.Button4.PerformClick(),
                              Function(f)
                                  Dim prn = TryCast(f, frm横越流式_結果印刷)
                                  ' The sheets whose names start with 貯留浸透併用 are collected, and
                                  ' cell (3, 1) of each is paired with the sheet name.
                                  If prn IsNot Nothing AndAlso found Is Nothing Then
                                      Dim sheets = Enumerable.Range(0, prn.fpSpread1.Sheets.Count).Select(Function(i) prn.fpSpread1.Sheets(i)).Where(Function(sh) sh.SheetName.StartsWith("貯留浸透併用")).ToList()
                                      found = String.Join("|", sheets.Select(Function(sh) sh.SheetName & ":" & sh.Cells(3, 1).Text))
                                  End If
                                  Return ""
                              End Function)
                End Using
                Assert.Equal(If(site = "オンサイト", "貯留浸透併用（オンサイト）:浸透処理区域 V1", "貯留浸透併用（オフサイト）:必要調節容量 V"), found)
            Next
        Finally
            ' Button4 leaves PrnCalculationKanbenFlag set, so it is cleared for later tests.
            AppGlobals.PrnCalculationKanbenFlag = False
        End Try
    End Sub

    <Fact>
    Public Sub 計算書の時間ごとの表は流入量と浸透量を容量の単位で書く()
        ' CalKanbenMethod の Qi と Qs は流量に 60·t を掛けた t 分間の量
        Dim header As String = Nothing
        Try
            Using frm = OpenForm()
                TypeBasicInputs(frm)
                frm.Button1.PerformClick()
                ' 印刷画面が開いたら「貯留単独」の表の見出し（9 行目）を読んで閉じる
                Answering(Sub() frm.Button4.PerformClick(),
                          Function(f)
                              Dim prn = TryCast(f, frm横越流式_結果印刷)
                              If prn IsNot Nothing AndAlso header Is Nothing Then
                                  Dim sheet = Enumerable.Range(0, prn.fpSpread1.Sheets.Count).Select(Function(i) prn.fpSpread1.Sheets(i)).First(Function(sh) sh.SheetName = "貯留単独")
                                  ' Index 8 is the ninth row, and columns 1 to 6 hold the
                                  ' headings.
                                  header = String.Join("|", Enumerable.Range(1, 6).Select(Function(c) sheet.Cells(8, c).Text))
                              End If
                              Return ""
                          End Function)
            End Using
        Finally
            AppGlobals.PrnCalculationKanbenFlag = False
        End Try
        ' Qi and Qs are headed in m3, as volumes, while qo is a discharge in m3/s.
        Assert.Equal("時間(分)|ri(mm/hr)|Qi(m3)|Qs(m3)|qo(m3/s)|V(m3)", header)
    End Sub

    ' 許容放流量が数値でないか空のとき、貯留浸透併用（オンサイト）で洪水到達時間が空のとき（降雨継続時間は入力済み）
    <Fact>
    Public Sub 数値でないか空の入力は入力の確認で断る()
        Using frm = OpenForm()
            TypeBasicInputs(frm)
            ' 断りのメッセージ（MsgBox）を閉じる
            Dim shown = Answering(Sub()
                                      For Each bad In {"abc", ""}
                                          frm.TabControl1.SelectedTab = frm.TabPage2
                                          frm.TextBox4.Text = bad
                                          frm.Button1.PerformClick()
                                          Assert.Same(frm.TabPage1, frm.TabControl1.SelectedTab)
                                      Next
                                      frm.TextBox4.Text = "0.125"
                                      TypeCombinedInputs(frm, frm.RadioButton4)
                                      frm.Button1.PerformClick()
                                  End Sub, Function(f) "")
            ' The refusals store nothing, so KanbenData stays ineffective and the change flag
            ' stays false.
            Assert.Equal(3, shown.Count)
            Assert.Contains("洪水到達時間 Tc が未入力です", shown(2))
            Assert.False(AppGlobals.Bo2data.KanbenData.EffectiveData)
            Assert.False(AppGlobals.JobDataChangeFlag)
        End Using
    End Sub

    <Fact>
    Public Sub 貼り付けた表の文字が選択セルから入る()
        Using frm = OpenForm()
            ' Two tab-separated rows are pasted starting at row 1, below the header.
            Clipboard.SetText("宅地" & vbTab & "1.5" & vbTab & "0.9" & vbCrLf & "緑地" & vbTab & "0.5" & vbTab & "0.3" & vbCrLf)
            frm.貼付けToolStripMenuItemFs1.PerformClick()
            Assert.Equal("宅地", frm.Sheet1.Cells(1, 0).Text)
            Assert.Equal("0.9", frm.Sheet1.Cells(1, 2).Text)
            Assert.Equal("緑地", frm.Sheet1.Cells(2, 0).Text)
            Assert.Equal("0.3", frm.Sheet1.Cells(2, 2).Text)
            ' Row 3 stays empty, so only the pasted lines are written.
            Assert.Equal("", frm.Sheet1.Cells(3, 0).Text)
            '見出しの行はそのまま
            Assert.Equal("区域名", frm.Sheet1.Cells(0, 0).Text)
        End Using
    End Sub

End Class
