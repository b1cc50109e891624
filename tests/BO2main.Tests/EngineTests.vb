Imports System.Linq
Imports BochoApp
Imports BO2main.ClassBO2Data
Imports BO2main.ClassBO2Data.ClsBo2Data
Imports BO2main.ClassBO2Calc.ClsBo2AnaData

''' <summary>
''' 計算エンジン ClassBO2Calc：横越流式調節池の計算、越流量、簡便法、洪水吐、直した不具合
''' </summary>
Public Class EngineTests

    ' 幅 10m の矩形河道（勾配 1/1000、延長 50m、越流堰高 1m）、池底 -3m・面積 1 万 m2 の池、
    ' 池底のオリフィス 0.5m×0.5m。流入は 10 分毎のハイドログラフ（最大 20m3/s、110 分で 0）
    Private Shared Function NewPond(Optional ByVal outlets As Integer = 1) As ClsPondOneData
        ' The pond storage is 10000 m² × (1 − (−3)) m = 40000 m³. The hydrograph has 12 values at
        ' 10-minute steps, so it runs from 0 to 110 minutes. HoryuDataNum follows the number of
        ' outlets added below.
        Dim pond As New ClsPondOneData With {.PondStatus = 5, .PondZokusei = 1, .RainContinueTime = 2,
            .DamHb = 0, .DamHc = 1, .DamHWL = 3, .DamL = 50, .DamFr = 1, .DamFlowHeadFactor = 1,
            .DamFlowRatesPitch = 0.1, .DamFlowCoefficientNo = 1, .RiverCalPitch = 10,
            .HoryuDataNum = outlets, .HdgStepTime = 10}
        pond.HdgData.AddRange({0, 5, 10, 15, 20, 20, 20, 20, 15, 10, 5, 0})
        For Each dist As Double In {0, 50}
            pond.RiverShape.Add(New ClsRiverShapeData With {.Distance = dist, .BW1 = 10, .HL1 = 5, .HR1 = 5, .KasenKobai = 1000, .SodoKeisu = 0.03})
        Next
        pond.PondShapeTaisa.Add(New PondShapePoint With {.WaterLevel = -3, .WaterMenseki = 10000, .WaterVolume = 0})
        pond.PondShapeTaisa.Add(New PondShapePoint With {.WaterLevel = 1, .WaterMenseki = 10000, .WaterVolume = 40000})
        For i As Integer = 1 To outlets
            pond.HoryuData.Add(New ClsHoryuInputData With {.HoryuNo = 1, .HoryuLevel = -3, .HoryuBL = 0.5, .HoryuDL = 0.5, .HoryuC1 = 0.6, .HoryuC2 = 1.8})
        Next
        Return pond
    End Function

    ' 池１だけの案件を作って計算する
    Private Shared Sub SetJob(ByVal pond As ClsPondOneData)
        ' SetJob places the pond directly in PondData as pond 1 and makes it the active pond. The
        ' settings and solver are replaced so that no state carries over between tests.
        AppGlobals.Bo2data = New ClsBo2Data
        AppGlobals.Bo2data.PondData.Add(pond)
        AppGlobals.modCommon = New ClsIniSettei
        AppGlobals.Bo2solve = New ClassBO2Calc.ClsBo2AnaData
        AppGlobals.ActivePJ = 1
    End Sub

    Private Shared Function RunPond(ByVal pond As ClsPondOneData) As ClsAnaPondOne
        SetJob(pond)
        Dim ana As New ClsAnaPondOne
        ClassBO2Calc.CalSuperBocho2(pond, ana)
        Return ana
    End Function

    <Fact>
    Public Sub 横越流で池に入り下流の最大流量は流入より小さく貯留量は収支に合う()
        Dim ana As ClsAnaPondOne = RunPond(NewPond())
        Dim recs As List(Of ClsAnaYokoBosaiCyosetu) = ana.AnaYokoBosaiCyosetu
        Dim last As ClsAnaYokoBosaiCyosetu = recs(recs.Count - 1)
        ' QiMax is the hydrograph peak of 20. The ±1 m³ bound compares the final storage with the
        ' balance over the records from index 1; the ×60 factor treats each record as one minute.
        Assert.Equal(20.0, ana.QiMax)
        Assert.InRange(ana.QoMax, 10.0, 15.0)
        Assert.True(ana.pHMax > last.PondH And last.PondH > -3)
        ' 貯留量 = Σ（越流量 Qi-Qo − 放流量 Qout）×60 秒
        Dim sum As Double = 0
        For i As Integer = 1 To recs.Count - 1
            sum += (recs(i).Sq - recs(i).Qout) * 60
        Next
        Assert.InRange(last.PondV - sum, -1.0, 1.0)
        ' A completed run is expected to set pond 1's status to enumPondResult_S_ZanryuSuii.
        Assert.Equal(CType(CalInfoStatus.enumPondResult_S_ZanryuSuii, Integer), AppGlobals.Bo2data.GetPondStatus(1))
    End Sub

    ' 越流堰高 1m、河川水位 Ho2 と池水位 Hp1 から h2/h1 で完全・不完全・潜り越流を選ぶ（逆流は負）
    <Theory>
    <InlineData(2.0, 0.5, 1.77088)>
    <InlineData(2.0, 1.7, 1.68233)>
    <InlineData(2.0, 1.9, 1.1466)>
    <InlineData(1.5, 2.0, -1.77088)>
    Public Sub 越流量はh2とh1の比で式を選ぶ(ByVal ho2 As Double, ByVal hp1 As Double, ByVal q As Double)
        ' CalculateEturuFlow reads the shared wrkInpPond and wrkEturyuParam, so both are set
        ' first. With the crest at 1 m and Ho2 = 2.0, h1 = 1.0. Hp1 = 1.7 gives h2 = 0.7, whose
        ' ratio lies between 0.667 and 0.8. Hp1 = 1.9 gives 0.9, which is above 0.8. In the
        ' reversed case, with the pond higher, the magnitude of the first case is returned with a
        ' negative sign.
        ClassBO2Calc.wrkInpPond = New ClsPondOneData
        ClassBO2Calc.wrkEturyuParam = New ClsEturyuSekiParam With {.No = 1, .H2H1a = 0.667, .H2H1b = 0.8,
            .KanzenPramA = 0.35, .KanzenPramB = 0.05, .NotKanzenPramAu = 1.5, .NotKanzenPramBu = 2, .ParamUu = 2.6}
        Dim shapes As New List(Of ClsRiverShapeData) From {New ClsRiverShapeData With {.KasenHeight = 0, .EturuHeight = 1, .KasenKobai = 1000}}
        Assert.Equal(q, CDbl(ClassBO2Calc.CalculateEturuFlow(shapes, 0, {ho2}, ho2, hp1)), 4)
    End Sub

    <Fact>
    Public Sub 簡便法は必要調節容量の最大と継続時間を求める()
        ' r = 5000/(t+40)、rc = 360×0.5/(0.8×10) = 22.5、V = (r − rc/2)×60t×0.8×10/360
        Dim kanben As New ClsKanbenData With {.KanbenMethod = 0, .KanbenCalNo = 0, .KouuKyodoSiki = 1, .TiTani = 0,
            .a1 = 5000, .b1 = 40, .n1 = 1, .m1 = 1, .Qc = 0.5, .Z = 2, .ShoriKuiki_AllMenseki = 10,
            .ShoriKuiki_AllExtKeisu = 0.8, .RainContinueTime = 1}
        Dim list As New List(Of ClsAnaKanbenData)
        Dim maybeTime As Long = 0
        ' For the peak at t = 93: r = 5000 / 133 ≈ 37.594, and minus 11.25 this gives 26.344. Then
        ' 26.344 × 60 × 93 × 8 / 360 ≈ 3266.65. The 180 rows are one per minute up to maybeTime.
        ClassBO2Calc.CalKanbenMethod(kanben, list, maybeTime)
        ' 10 分毎の探索は 101 分で減少に転じる → 3 時間
        Assert.Equal(180L, maybeTime)
        Assert.Equal(180, list.Count)
        Dim peak As ClsAnaKanbenData = list.OrderByDescending(Function(d) d.V).First()
        Assert.Equal(93L, peak.Time)
        Assert.Equal(3266.654, peak.V, 2)
        Assert.Equal(22.5, peak.rc, 9)
    End Sub

    <Fact>
    Public Sub 洪水吐は越流水深と余裕高で幅を判定する()
        ' Q = 100×1×36/360×1.2 = 12m3/s、HWL 10m、天端 12m、余裕高 0.6m
        Dim baki As New ClsKozuibakiData With {.KozuibakiKeijyo = 0, .KouuKyodoInpMode = 1, .KouuKyodoInp = 100,
            .KouuKyodoBai = 1, .Qbai = 1.2, .ShoriKuiki_AllMenseki = 36, .ShoriKuiki_AllExtKeisu = 1,
            .HWL = 10, .TopAltitude = 12, .MarginHeight = 0.6, .FlowCoefficientC0 = 2, .FlowCoefficientC1 = 0.6, .KobaiM2 = 1}
        Dim list As New List(Of ClsAnaKozuiBakiData)
        ' With C = 2 and L = 3.6: H = (12 / 7.2)^(2/3) ≈ 1.4057. That puts the water at 11.4057,
        ' leaving a margin of 0.594 below the 12 m top. At L = 3.7: (12 / 7.4)^(2/3) ≈ 1.3803, and
        ' elH = HWL + H = 11.38028, leaving a margin of 0.62.
        ClassBO2Calc.CalKouzuiBaki(baki, list)
        ' 矩形堰 H = (Q/(C・L))^(2/3)：L = 3.6 は余裕高 0.594 で不可、L = 3.7 は H = 1.3803 で可
        Dim first As Integer = list.FindIndex(Function(d) d.Hantei)
        Assert.Equal(3.7, list(first).L, 6)
        Assert.Equal(1.38028, list(first).H, 5)
        Assert.Equal(11.38028, list(first).elH, 5)
        Assert.InRange(list(first - 1).MarginH, 0.59, 0.6)
        ' 台形堰（法勾配 1）：2/15・C・√(2g)・(3B + 2(B + 2H))・H^1.5 = 12、B = 1 で H = 1.92398
        baki.KozuibakiKeijyo = 1
        ' The same list is passed again for the trapezoidal case. Index 9 is expected to be the
        ' width-1.0 row, and B2 is the top width B + 2H for a side slope of 1.
        ClassBO2Calc.CalKouzuiBaki(baki, list)
        Dim b1 As ClsAnaKozuiBakiData = list(9)
        Assert.Equal(1.0, b1.L, 6)
        Assert.Equal(1.92398, b1.H, 5)
        Assert.Equal(1.0 + 2 * b1.H, b1.B2, 9)
    End Sub

    ' 浸透流域の降雨ハイドロ検索で時間の単位（分と 0.1 分）が合わず、モデル0・1は時刻0の行しか残らず、
    ' モデル2は１分毎の流入を 6 秒分として貯めていた
    Private Shared Function SintoRyuiki(ByVal model As Integer) As ClsAnaPondOne
        ' Only model 2 sets infiltration to 0, so the balance test measures pure void storage.
        Dim pond As New ClsPondOneData With {.PondStatus = 5, .PondZokusei = 0, .PondPlanZokusei = 1, .permeableModel = model,
            .RainHakei = 0, .KouuKyodoSiki = 1, .TiTani = 0, .a1 = 5000, .b1 = 40, .n1 = 1, .m1 = 1,
            .KozuiArrivalTime = 10, .RainContinueTime = 1, .PeakRatio = 0.5, .ShoriKuiki_AllMenseki = 10,
            .ShoriKuiki_AllExtKeisu = 0.8, .ShoriKuiki_AllSinto = 10, .ShoriKuiki_AllKugeki = 100, .ShoriKuiki_AllSuitou = 1}
        If model = 2 Then pond.ShoriKuiki_AllSinto = 0
        SetJob(pond)
        Dim ana As New ClsAnaPondOne
        ClassBO2Calc.CalSuperBocho2a(pond, ana)
        Return ana
    End Function

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    Public Sub 浸透流域は降雨波形の全時刻を分単位で持つ(ByVal model As Integer)
        Dim ana As ClsAnaPondOne = SintoRyuiki(model)
        ' The rain waveform has eight time rows. The area results must use the same times, and
        ' some outflow must be positive.
        Assert.Equal(8, ana.AnaRainHakei.Count)
        Assert.Equal(ana.AnaRainHakei.Select(Function(r) r.Time), ana.AnaSintoRyuiki.Select(Function(r) r.Time))
        Assert.True(ana.AnaSintoRyuiki.Max(Function(r) r.Qo) > 0)
    End Sub

    <Fact>
    Public Sub 浸透流域モデル2は空隙量だけ貯めて残りを流す()
        ' 浸透なし：Σ（流入 − 流出）×60 秒 = 空隙量 100m3
        Dim ana As ClsAnaPondOne = SintoRyuiki(2)
        Assert.Equal(70L, ana.AnaSintoRyuiki.Last().Time)
        Assert.Equal(100.0, ana.AnaSintoRyuiki.Sum(Function(r) (r.Qi - r.Qo) * 60), 6)
    End Sub

    ' 河川データの検索で found を初期化せず、どの池の Guid でも保存データを返していた
    <Fact>
    Public Sub 河川データは同じGuidの池にだけ返る()
        ' Two ponds are made, and the stored results are stamped with pond 1's Guid. A lookup for
        ' pond 2 must not return them, while a lookup for pond 1 returns the same object.
        SetJob(New ClsPondOneData)
        AppGlobals.Bo2data.PondData.Add(New ClsPondOneData)
        Dim kasen As New ClsAnaPondOne With {.GuidValue = AppGlobals.Bo2data.GetGuidValue(1)}
        ClassBO2Calc.PutAnaKasen(kasen)
        Assert.NotSame(kasen, ClassBO2Calc.GetAnaKasen(0, 2))
        Assert.Same(kasen, ClassBO2Calc.GetAnaKasen(0, 1))
        Assert.Equal(AppGlobals.Bo2data.GetGuidValue(1), kasen.GuidValue)
    End Sub

    ' 貯留排水型の集計で最大流出時刻を流量の欄 QoutOfTime に入れていた
    <Fact>
    Public Sub 貯留排水型の最大流出時刻は時刻の欄に入る()
        Dim pond As New ClsPondOneData With {.PondPlanZokusei = 3}
        Dim ana As New ClsAnaPondOne
        For Each q As Double In {0.5, 1.5, 2.5, 1.0}
            ' The rows are at times 0, 10, 20 and 30. The peak of 2.5 is in the third row, so the
            ' peak time is 20 and QoutOfTime stays 0.
            ana.AnaBosaiCyosetu.Add(New ClsAnaBosaiCyosetu With {.Time = ana.AnaBosaiCyosetu.Count * 10, .QoutDw = q})
        Next
        Dim list As New List(Of ClsOutflowControlEvaluation)
        ClassBO2Calc.PutAnaOutFlowControl(pond, ana, list)
        Assert.Equal(2.5, list(0).QoutMax)
        Assert.Equal(20L, list(0).TimeOfQoutMax)
        Assert.Equal(0.0, list(0).QoutOfTime)
    End Sub

    ' 放流施設の流量リストが施設数より１つ多く、施設６つの池は配列の外を読んだ
    <Fact>
    Public Sub 放流施設6つの池も計算でき流量は施設の数だけ記録される()
        Dim ana As ClsAnaPondOne = RunPond(NewPond(6))
        ' Every per-minute record must hold exactly six entries in both outlet-flow lists.
        Assert.All(ana.AnaYokoBosaiCyosetu, Sub(r) Assert.Equal({6, 6}, {r.QoutOrifice.Count, r.QoutOrificeC1.Count}))
    End Sub

    ' 断面毎の最高水位を再計算の前に消さず、二度目の計算で二重になった
    <Fact>
    Public Sub 再計算しても断面毎の最高水位は断面の数だけ()
        Dim pond As ClsPondOneData = NewPond()
        Dim ana As ClsAnaPondOne = RunPond(pond)
        ' The same result object is run a second time. The number of peak-level entries must still
        ' equal the sections from AnaRiverStartPos to the end.
        ClassBO2Calc.CalSuperBocho2(pond, ana)
        Assert.Equal(ana.AnaRiverShape.Count - ana.AnaRiverStartPos, ana.AnaYokoBosaiHmax.Count)
    End Sub

    ' 池の表（水位・面積・貯留量）：池底より下から始まる浸透施設（種類5、径 0.5m）の平面積 0.25m2 は
    ' 施設の底から天端までの行に一度だけ加わる
    <Fact>
    Public Sub 浸透施設の平面積は池の表の施設の高さに一度だけ加わる()
        Dim pond As New ClsPondOneData With {.SintouDataNum = 1}
        pond.PondShapeTaisa.Add(New PondShapePoint With {.WaterLevel = 9, .WaterMenseki = 1000, .WaterVolume = 0})
        pond.PondShapeTaisa.Add(New PondShapePoint With {.WaterLevel = 13, .WaterMenseki = 1200, .WaterVolume = 4400})
        ' The facility's top is at 10 and its depth is 2, so its bottom is at 8, below the pond
        ' floor at 9. A new first row at 8 is expected with an area of 0.25, and only 0.25 is
        ' added at level 9, giving 1000.25.
        pond.SintouData.Add(New ClsSintouInputData With {.SintouNo = 5, .SintouTopLevel = 10, .SintouDepth = 2, .SintouWidth = 0.5, .SintouNum = 4, .SintouVoidRatio = 40})
        SetJob(pond)
        Dim shape As New List(Of PondShapePoint)
        ClassBO2Calc.CalPondShape(pond, shape)
        Assert.Equal({8.0, 9.0}, {shape(0).WaterLevel, shape(1).WaterLevel})
        Assert.Equal({0.25, 1000.25}, {shape(0).WaterMenseki, shape(1).WaterMenseki})
    End Sub
End Class
