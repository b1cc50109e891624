Imports System.Windows.Forms
Imports BochoApp
Imports BO2main
Imports BO2main.ClassBO2Data
Imports BO2main.ClassBO2Data.ClsBo2Data

''' <summary>
''' ハイドロファイル出力（frm横越流式_ハイドロ出力）：.HDG の書き込みと読込み、属性 1 の池の流入
''' </summary>
Public Class HydrographTests

    '降雨から流入量を計算する入力済の池（a/(t+b)、流下時間 10 分、継続 3 時間、単一ピーク、100 ha × 0.8）
    Private Shared Function NewRainPond() As ClsPondOneData
        ' The pond is marked as fully entered (PondStatus 5) with attribute 0, so its inflow comes
        ' from the rain formula. Its storage table is linear: the area stays 10000 m2 from level
        ' −3 to 1, so the volume grows by 10000 m3 per metre, and 4 m × 10000 = 40000 m3 at the
        ' top. It has one outlet at the bottom level of −3.
        Dim pond As New ClsPondOneData With {.ShortName = "上流池", .PondStatus = 5, .PondZokusei = 0,
            .KouuKyodoSiki = 0, .TiTani = 0, .a1 = 5000, .b1 = 40, .n1 = 1, .m1 = 1, .SikiNum = 0,
            .RainHakei = 1, .PeakRatio = 0.5, .RainContinueTime = 3, .KozuiArrivalTime = 10,
            .ShoriKuiki_AllMenseki = 100, .ShoriKuiki_AllExtKeisu = 0.8,
            .DamHb = 0, .DamHc = 1.0, .DamHWL = 3, .DamL = 50, .DamFr = 1, .DamFlowHeadFactor = 1,
            .DamFlowRatesPitch = 0.1, .DamFlowCoefficientNo = 1, .RiverCalPitch = 10, .HoryuDataNum = 1}
        For Each dist As Double In {0, 50}
            pond.RiverShape.Add(New ClsRiverShapeData With {.Distance = dist, .BW1 = 10, .HL1 = 5, .HR1 = 5, .KasenKobai = 1000, .SodoKeisu = 0.03})
        Next
        pond.PondShapeTaisa.Add(New PondShapePoint With {.WaterLevel = -3, .WaterMenseki = 10000, .WaterVolume = 0})
        pond.PondShapeTaisa.Add(New PondShapePoint With {.WaterLevel = 1, .WaterMenseki = 10000, .WaterVolume = 40000})
        pond.HoryuData.Add(New ClsHoryuInputData With {.HoryuNo = 1, .HoryuLevel = -3, .HoryuBL = 0.5, .HoryuDL = 0.5, .HoryuC1 = 0.6, .HoryuC2 = 1.8})
        Return pond
    End Function

    '池 j を計算する（計算結果の出力と同じ：ActivePond_J と ActivePJ をその池にする）
    Private Shared Function RunPond(ByVal j As Integer) As ClassBO2Calc.ClsBo2AnaData.ClsAnaPondOne
        AppGlobals.Bo2data.ActivePond_J = j
        AppGlobals.ActivePJ = j
        Dim ana As New ClassBO2Calc.ClsBo2AnaData.ClsAnaPondOne
        ' CalSuperBocho2 fills the ClsAnaPondOne passed to it from the pond's data. The same
        ' object is returned, so the caller reads the run's results from it.
        ClassBO2Calc.CalSuperBocho2(AppGlobals.Bo2data.GetPondOneData(j), ana)
        Return ana
    End Function

    'ReadHdgFile が出す「…を読み込みます」のメッセージを閉じながら読む
    Private Shared Function ReadHdg(ByVal path As String) As ClsHdgData
        Dim hdg As ClsHdgData = Nothing
        ' The Answering helper answers each dialog with an empty button text. The messages it
        ' collects are counted, and reading must raise exactly one; a missing or extra message
        ' fails the test.
        Dim closed As Integer = Answering(Sub() AppGlobals.ReadHdgFile(path, hdg), Function(f) "").Count
        Assert.Equal(1, closed)
        Return hdg
    End Function

    <Fact>
    Public Sub 書き出したハイドロファイルを属性1の池が読むと同じ流入量になる()
        ' AppGlobals is shared by all the tests, so each global the form and the engine read is
        ' replaced here. The assembly's CollectionBehavior attribute keeps tests from running at
        ' the same time on these globals.
        AppGlobals.Bo2data = New ClsBo2Data
        AppGlobals.Bo2data.PondData.Add(NewRainPond())
        AppGlobals.Bo2data.ActivePond_J = 1
        AppGlobals.modCommon = New ClsIniSettei
        AppGlobals.Bo2solve = New ClassBO2Calc.ClsBo2AnaData
        AppGlobals.ActivePJ = 1
        ' A GUID file name in the temp folder keeps runs from colliding, and the Finally block
        ' deletes the file even when an assertion fails.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".HDG")
        Try
            Using frm As New frm横越流式_ハイドロ出力
                frm.Show()
                ' Opening the form fills the case label, the active pond's short name and a
                ' default path that ends in that name plus .HDG.
                Assert.Equal("検討Case ①", frm.Label1.Text)
                Assert.Equal("上流池", frm.Label2.Text)
                Assert.EndsWith("上流池.HDG", frm.TextBox1.Text)
                ' WriteHdgFile returns an empty string on success and a message otherwise, as the
                ' refusal test below relies on.
                Assert.Equal("", frm.WriteHdgFile(path))
                ' Label4 must show the peak of the written inflow series, formatted to three
                ' decimals.
                Assert.Contains(Format(frm.HdgData.HdgData.Max(), "#0.000"), frm.Label4.Text)
            End Using
            ' UTF-8（BOM なし）の XML
            Assert.Equal(AscW("<"c), IO.File.ReadAllBytes(path)(0))

            Dim hdg As ClsHdgData = ReadHdg(path)
            Assert.Equal(10, hdg.StepTime)
            Assert.Equal(3, hdg.ContinueTime)

            ' 池１を計算すると、池の HdgData（エンジンが使う流入量）はファイルと同じ
            Dim ana1 = RunPond(1)
            Dim pond1 As ClsPondOneData = AppGlobals.Bo2data.GetPondOneData(1)
            ' After the calculation, the pond's Hdg fields hold the inflow the engine used. The
            ' file must reproduce the series element for element, with no tolerance.
            Assert.Equal(pond1.HdgStepTime, hdg.StepTime)
            Assert.Equal(pond1.HdgContinueTime, hdg.ContinueTime)
            Assert.Equal(pond1.HdgData, hdg.HdgData)
            Assert.True(hdg.HdgData.Max() > 0)

            ' 属性 1（ハイドロファイル）の池２にファイルのデータを入れて計算する
            Dim pond2 As ClsPondOneData = AppGlobals.Bo2data.DeepCopy(NewRainPond())
            pond2.PondZokusei = 1
            pond2.ShortName = "下流池"
            AppGlobals.Bo2data.PondData.Add(pond2)
            AppGlobals.SetHdgDataToPond(hdg, pond2)
            ' The sample includes times off the 10-step grid (5, 35, 95) and times past 180
            ' minutes, so GetHdgData on both ponds must agree between steps and beyond the series
            ' as well as on it.
            For Each t As Long In {0, 5, 10, 35, 60, 95, 120, 190, 200}
                Assert.Equal(pond1.GetHdgData(t), pond2.GetHdgData(t), 12)
            Next
            Dim ana2 = RunPond(2)
            ' With identical inflow, the peak inflow and the per-record Qi must match. Checking
            ' every 15th record keeps the loop short while spanning the whole run.
            Assert.Equal(ana1.QiMax, ana2.QiMax, 9)
            Assert.Equal(ana1.AnaYokoBosaiCyosetu.Count, ana2.AnaYokoBosaiCyosetu.Count)
            For i As Integer = 0 To ana1.AnaYokoBosaiCyosetu.Count - 1 Step 15
                Assert.Equal(ana1.AnaYokoBosaiCyosetu(i).Qi, ana2.AnaYokoBosaiCyosetu(i).Qi, 9)
            Next
        Finally
            IO.File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub 空のファイル名と入力の済んでいない池は断る()
        AppGlobals.Bo2data = New ClsBo2Data
        AppGlobals.Bo2data.PondData.Add(NewRainPond())
        AppGlobals.Bo2data.ActivePond_J = 1
        Using frm As New frm横越流式_ハイドロ出力
            frm.Show()
            ' A name that is only a space is refused with a message about the file name, and
            ' nothing is written.
            Assert.Contains("ファイル名", frm.WriteHdgFile(" "))
        End Using
        ' After SetStatus(1, 4, False), the form builds no HdgData. WriteHdgFile then answers with
        ' a request for the detailed input instead of writing.
        AppGlobals.Bo2data.SetStatus(1, 4, False)
        Using frm As New frm横越流式_ハイドロ出力
            frm.Show()
            Assert.Null(frm.HdgData)
            Assert.Contains("詳細データの入力", frm.WriteHdgFile(IO.Path.Combine(IO.Path.GetTempPath(), "x.HDG")))
        End Using
    End Sub

End Class
