Imports System.Windows.Forms
Imports Microsoft.Win32
Imports BochoApp
Imports BO2main
Imports BO2main.ClassBO2Data

''' <summary>
''' 洪水吐・越流堰の計算（frmその他_洪水吐計算）：幅と越流水深、形状ごとの計算、越流堰のデータ、入力の誤り
''' </summary>
Public Class SpillwayTests

    '画面を表示して入力する：A = 10 ha、f = 0.9、タルボット型 r = 5000/(t+40) で t = 10 分なら r = 100 mm/h、
    '流量の倍率 1.2 で Q = 0.9×100×10/360×1.2 = 3.0 m3/s。天端高 11.5、H.W.L 10、余裕高 0.6 なので h ≦ 0.9
    Private Shared Function Input(ByVal frm As frmその他_洪水吐計算, Optional ByVal shape As Integer = 0) As frmその他_洪水吐計算
        ' The form is shown before the radio button and text values are set, so values the form
        ' fills in while loading cannot overwrite the test inputs.
        frm.Show()
        Dim shapes() As RadioButton = {frm.RadioButton1, frm.RadioButton2, frm.RadioButton3}
        ' shape indexes the three shape buttons; the trapezoid test shows that 1 and 2 are stored
        ' as KozuibakiKeijyo 1 and 2.
        shapes(shape).Checked = True
        Dim boxes() As TextBox = {frm.TextBox1, frm.TextBox2, frm.TextBox3, frm.TextBox4, frm.TextBox5, frm.TextBox6, frm.TextBox7,
                                  frm.TextBox12, frm.TextBox13, frm.TextBox14, frm.TextBox15}
        ' values pairs with boxes by index, so both arrays must keep the same length and order.
        ' The missing-input test shows that TextBox1 holds the crest height and TextBox12 the
        ' coefficient a.
        Dim values() As String = {"11.5", "10", "0.6", "10", "0.9", "10", "1.2", "5000", "40", "1", "1"}
        For i As Integer = 0 To boxes.Length - 1
            boxes(i).Text = values(i)
        Next
        Return frm
    End Function

    Private Shared Function NewForm(Optional ByVal weir As Boolean = False) As frmその他_洪水吐計算
        ' Each form gets fresh data and settings objects, so results from an earlier test cannot
        ' leak in. The weir flag is set before the form exists, so the form loads weir data when
        ' it is shown, as the weir test checks.
        AppGlobals.Bo2data = New ClsBo2Data
        AppGlobals.modCommon = New ClsIniSettei
        AppGlobals.PrnCalculationEturyuSekiFlag = weir
        Return New frmその他_洪水吐計算
    End Function

    '初期設定のキー（ClsIniSettei と同じ）と改ページ処理の値の名前
    Private Const IniSetteiKey As String = "JalveVan\SuperBOCHO2\IniSettei"
    Private Const PageNoName As String = "OutputPageNo"

    '保存されている改ページ処理の値（なければ Nothing）
    Private Shared Function StoredPageNo() As Object
        ' CreateSubKey opens the key and creates it if it is absent, so reading does not fail
        ' where the settings were never saved. GetValue gives Nothing for a missing value.
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(IniSetteiKey)
            Return key.GetValue(PageNoName)
        End Using
    End Function

    '改ページ処理の値を書く。Nothing なら値を消す（テストの前の状態に戻す）
    Private Shared Sub StorePageNo(ByVal value As Object)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(IniSetteiKey)
            If value Is Nothing Then
                ' Passing False means no exception is thrown when the value is already absent, so
                ' restoring an originally missing value also works.
                key.DeleteValue(PageNoName, False)
            Else
                key.SetValue(PageNoName, value)
            End If
        End Using
    End Sub

    '余裕高を満たす最初の行
    Private Shared Function Found() As ClassBO2Calc.ClsBo2AnaData.ClsAnaKozuiBakiData
        ' Find returns the first row whose Hantei is set. If no row passes it returns Nothing, and
        ' callers reading .L or .H would then throw.
        Return ClassBO2Calc.AnaKozuiBakiData.Find(Function(x) x.Hantei)
    End Function

    <Fact>
    Public Sub 矩形の洪水吐は堰の公式で手計算した幅と越流水深になる()
        ' Clearing the flag first makes the last flag assertion prove that the calculate button
        ' itself marks the job as changed.
        AppGlobals.JobDataChangeFlag = False
        Using frm = Input(NewForm())
            frm.Button1.PerformClick()
            ' h = (Q/(C・L))^(2/3) ≦ 0.9 となる 0.1 m 刻みの最小の L：L ≧ 3.0/(1.8×0.9^1.5) = 1.952
            Dim L As Double = 0.1
            ' The 1e-9 tolerance stops floating error from the repeated 0.1 additions rejecting a
            ' width that meets the limit exactly. With Q = 3.0 and C = 1.8, L = 1.9 gives h ≈
            ' 0.916 and L = 2.0 gives h ≈ 0.886, so the loop stops at 2.0.
            Do While (3.0 / (1.8 * L)) ^ (2 / 3) > 0.9 + 0.000000001
                L += 0.1
            Loop
            Assert.Equal(2.0, L, 9)
            Assert.Equal(2.0, Found().L, 9)
            Assert.Equal((3.0 / (1.8 * 2.0)) ^ (2 / 3), Found().H, 12)
            ' This links the stored input back to the hand-derived design flow.
            Assert.Equal(3.0, frmその他_洪水吐計算.設計流量(AppGlobals.Bo2data.KozuiBakiData), 12)
            Assert.True(AppGlobals.Bo2data.KozuiBakiData.EffectiveData)
            Assert.True(AppGlobals.JobDataChangeFlag)
            ' The labels show rounded results: L to one decimal and h to three, so 0.8856 appears
            ' as 0.886.
            Assert.Contains("L = 2.0", frm.Label24.Text)
            Assert.Contains("h = 0.886", frm.Label25.Text)
        End Using
    End Sub

    <Fact>
    Public Sub 台形と排水塔はそれぞれの公式で計算する()
        Using frm = Input(NewForm(), 1)
            frm.Button1.PerformClick()
            Assert.Equal(1, AppGlobals.Bo2data.KozuiBakiData.KozuibakiKeijyo)
            ' 台形堰 Q = 2/15・C・√(2g)・(3B1+2B2)・h^1.5、B2 = B1 + 2mh（C = 0.6、m = 0.5）
            With Found()
                ' With m = 0.5 the top width is B1 + h, which checks that the side slope was
                ' applied to the found depth.
                Assert.Equal(.B1 + 2 * 0.5 * .H, .B2, 9)
                ' Putting the found B1, B2 and h back into the trapezoid formula must give 3.0 to
                ' four decimals. This checks the chosen row without depending on how the width was
                ' searched.
                Assert.Equal(3.0, 2 / 15 * 0.6 * Math.Sqrt(2 * 9.8) * (3 * .B1 + 2 * .B2) * .H ^ 1.5, 4)
                ' The water level elH must not exceed 11.5 − 0.6 = 10.9, which is the
                ' margin-height rule behind Hantei.
                Assert.True(.elH <= 11.5 - 0.6)
            End With
        End Using
        Using frm = Input(NewForm(), 2)
            frm.Button1.PerformClick()
            Assert.Equal(2, AppGlobals.Bo2data.KozuiBakiData.KozuibakiKeijyo)
            ' 排水塔は四辺から越流する：L = 4B、h = (Q/(C・L))^(2/3)（C = 1.8）
            With Found()
                Assert.Equal(4 * .B, .L, 9)
                Assert.Equal((3.0 / (1.8 * .L)) ^ (2 / 3), .H, 12)
                ' For the tower, Label24 states the overflow length as four sides of width B.
                Assert.Contains("L = 4B", frm.Label24.Text)
            End With
        End Using
    End Sub

    <Fact>
    Public Sub 越流堰の計算は越流堰のデータを読み書きし洪水吐のデータに触れない()
        Try
            ' PrnCalculationEturyuSekiFlag is shared global state, so Finally resets it; otherwise
            ' later tests' forms would open in weir mode.
            Using frm = NewForm(True)
                With AppGlobals.Bo2data.EturyuSekiData
                    ' The weir inputs go straight into EturyuSekiData before Show, so the form
                    ' must load them. TextBox1 shows 21, and KouuKyodoInpMode = 1 selects
                    ' RadioButton5, the direct-intensity input.
                    .EffectiveData = True : .TopAltitude = 21 : .HWL = 20 : .MarginHeight = 0.3 : .ShoriKuiki_AllMenseki = 5
                    .ShoriKuiki_AllExtKeisu = 0.8 : .KouuKyodoInpMode = 1 : .KouuKyodoInp = 90 : .KouuKyodoBai = 1 : .Qbai = 1
                    .FlowCoefficientC0 = 1.8
                End With
                frm.Show()
                Assert.Equal("21", frm.TextBox1.Text)
                Assert.True(frm.RadioButton5.Checked)
                Assert.Contains("越流堰", frm.Text)
                ' Changing the intensity to 120 and calculating must write 120 back to the weir
                ' data. The spillway data must keep their fresh defaults: not effective, intensity
                ' 0.
                frm.TextBox16.Text = "120"
                frm.Button1.PerformClick()
                Assert.Equal(120, AppGlobals.Bo2data.EturyuSekiData.KouuKyodoInp)
                Assert.False(AppGlobals.Bo2data.KozuiBakiData.EffectiveData)
                Assert.Equal(0, AppGlobals.Bo2data.KozuiBakiData.KouuKyodoInp)
            End Using
        Finally
            AppGlobals.PrnCalculationEturyuSekiFlag = False
        End Try
    End Sub

    <Fact>
    Public Sub 計算書出力で矩形形状のシートに幅ごとの結果が書かれる()
        Dim sheets As New List(Of String)
        Dim adopted As String = Nothing
        Dim flagWhileOpen As Boolean
        ' 印刷画面が開いたらシートを読んで閉じる
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    Dim prn = Application.OpenForms.OfType(Of frm横越流式_結果印刷)().FirstOrDefault()
                                    If prn Is Nothing Then Return
                                    closer.Stop()
                                    ' The flag is read while the print form is open; the final
                                    ' assertion checks that it is False again afterwards.
                                    flagWhileOpen = AppGlobals.PrnCalculationKozuiBakiFlag
                                    For i As Integer = 0 To prn.fpSpread1.Sheets.Count - 1
                                        sheets.Add(prn.fpSpread1.Sheets(i).SheetName)
                                    Next
                                    Dim sheet = prn.fpSpread1.Sheets(sheets.IndexOf("矩形形状"))
                                    For r As Integer = 0 To sheet.RowCount - 1
                                        ' Column 7 holds the judgement and column 1 the width; the
                                        ' first OK row should be the 2.00 width found by the
                                        ' rectangle test.
                                        If sheet.Cells(r, 7).Text = "OK" Then adopted = sheet.Cells(r, 1).Text : Exit For
                                    Next
                                    prn.Close()
                                End Sub
        ' 計算書出力は改ページ処理の設定を保存するので、元の値に戻す
        Dim saved As Object = StoredPageNo()
        Try
            Using frm = Input(NewForm())
                closer.Start()
                frm.Button2.PerformClick()
                ' Disposing stops the timer even if the print form was never found.
                closer.Dispose()
            End Using
        Finally
            ' Restoring in Finally means a failing step still leaves the stored page setting as it
            ' was.
            StorePageNo(saved)
        End Try
        Assert.True(flagWhileOpen)
        Assert.Equal({"表紙", "矩形形状"}, sheets)
        Assert.Equal("2.00", adopted)
        Assert.False(AppGlobals.PrnCalculationKozuiBakiFlag)
    End Sub

    <Fact>
    Public Sub 計算書出力は改ページ処理を保存し次の起動とほかの画面が読む()
        Dim saved As Object = StoredPageNo()
        Try
            ' Storing "1" first makes the checkbox start checked, so unchecking it is a real
            ' change that the output must save.
            StorePageNo("1")
            Using frm = Input(NewForm())
                Assert.True(frm.PageNo.Checked)
                frm.PageNo.Checked = False
                ' 印刷画面は開いたら閉じる
                Answering(Sub() frm.Button2.PerformClick(), Function(f) "")
            End Using
            ' The value is saved as the string "0", in the same form as the "1" written above.
            Assert.Equal("0", StoredPageNo())
            ' 次の起動（初期設定の読込み）でも 0
            AppGlobals.OutputPageNo = 1
            Dim ini As New ClsIniSettei
            ini.GetIniDataFromReg()
            Assert.Equal(0, AppGlobals.OutputPageNo)
            ' 洪水吐の画面を開き直しても、別の画面が残した値でなく保存された値で外れたまま
            AppGlobals.OutputPageNo = 1
            Using frm = NewForm()
                frm.Show()
                Assert.False(frm.PageNo.Checked)
                Assert.Equal(0, AppGlobals.OutputPageNo)
            End Using
        Finally
            StorePageNo(saved)
        End Try
    End Sub

    <Fact>
    Public Sub 必要な入力が欠けていれば断る()
        Using frm = Input(NewForm())
            Dim errBox As TextBox = Nothing
            frm.TextBox1.Text = ""
            ' CheckInput returns a message naming the missing field and sets errBox to that text
            ' box. It returns "" when every required input is present.
            Assert.Contains("天端高", frm.CheckInput(errBox))
            Assert.Same(frm.TextBox1, errBox)
            ' Each field is refilled before the next one is cleared, so only one error is in play
            ' at a time.
            frm.TextBox1.Text = "11.5"
            frm.TextBox12.Text = ""
            Assert.Contains("降雨強度式の a", frm.CheckInput(errBox))
            ' 降雨強度を入力するなら式の係数は要らず、降雨強度が要る
            frm.RadioButton5.Checked = True
            Assert.Contains("降雨強度", frm.CheckInput(errBox))
            Assert.Same(frm.TextBox16, errBox)
            frm.TextBox16.Text = "100"
            Assert.Equal("", frm.CheckInput(errBox))
            ' CheckInput only validates; passing it does not mark the spillway data as effective.
            Assert.False(AppGlobals.Bo2data.KozuiBakiData.EffectiveData)
        End Using
    End Sub

End Class
