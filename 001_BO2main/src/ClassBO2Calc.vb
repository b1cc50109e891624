' Hydraulic helper routines for a pond analysis: weir discharge between two water levels, linear
' lookups in time series, per-step infiltration-area hydrographs, and a pond level–area–volume
' table that folds in the void volume of infiltration facilities. CalculateEturuFlow reads the
' shared wrkInpPond and wrkEturyuParam, so both must be assigned before it runs, while
' CalculateWeirFlow takes all its coefficients as arguments. BuildSintoRyuiki rebuilds
' AnaPond.AnaSintoRyuiki from AnaPond.AnaRainHakei through FindRainHakeiSegment, whose ByRef index
' lets successive lookups resume where the previous one stopped. CalPondShape builds the table
' that InsertWaterLevels can refine with extra levels given in whole millimetres.
' UpdateYokoBosaiFlows appends outlet flows to a result record and carries pump on/off states in
' the shared PumpStateFlags from one call to the next.
Imports BO2main.ClassBO2Calc.ClsBo2AnaData
Imports ClassBO2Data
Imports ClassBO2Data.ClsBo2Data
Imports BochoApp.AppGlobals


Partial Public Class ClassBO2Calc
#Region "変数"
    Private Shared GravityTerm As Double
    Private Shared HeadTerm As Double
    Private Shared FlowTerm As Double
    ''' <summary>
    ''' Upper loop bound for the per-outlet lists written in UpdateYokoBosaiFlows; the Qo_orifice
    ''' and QoCOrifice arrays passed there must hold at least this many entries.
    ''' </summary>
    Private Shared OrificeCount As Integer
    ''' <summary>
    ''' Number of infiltration outlets; UpdateYokoBosaiFlows sums and, if needed, evenly refills the
    ''' first SintouCount entries of Qo_sin, so that array must hold at least this many.
    ''' </summary>
    Private Shared SintouCount As Integer
    ''' <summary>
    ''' Gates the pump hysteresis block in UpdateYokoBosaiFlows; when False, PumpStateFlags keeps
    ''' whatever values it last had.
    ''' </summary>
    Private Shared HoryuEnabled As Boolean
    ''' <summary>
    ''' Six flags, indices 0 to 5, one per pump entry; they persist between calls so each pump
    ''' remembers whether it is running, and HoryuDataNum must not exceed six for the loop that
    ''' indexes them.
    ''' </summary>
    Private Shared PumpStateFlags(6 - 1) As Boolean
    Private Shared ConvergedFlag As Boolean
    Private Shared DownstreamLevel As Double
    Private Shared ElapsedTicks As Long
    Private Shared SegmentIndex As Integer
    Private Shared StepIndex As Integer
    ''' <summary>
    ''' The g used in every sqrt(2 × g × h) velocity term of both weir formulas below.
    ''' </summary>
    Private Shared Gravity As Double = 9.8
    Private Shared SmallTolerance As Double = 0.000001
    Private Shared FlowTolerance As Double = 0.0001

    ''' <summary>
    ''' Read by CalculateEturuFlow for DamHonmaHoseiFlag and PondShapeBWL, so it must point at the
    ''' current pond before that function is called.
    ''' </summary>
    Public Shared wrkInpPond As ClsBo2Data.ClsPondOneData
        Public Shared wrkAnaPond As ClsBo2AnaData.ClsAnaPondOne
        ''' <summary>
        ''' Its No field picks the formula family in CalculateEturuFlow and its remaining fields
        ''' supply the coefficients and regime thresholds.
        ''' </summary>
        Public Shared wrkEturyuParam As ClsEturyuSekiParam
        ''' <summary>
        ''' These result lists are created empty when the class is first used and are shared by
        ''' every caller of this class.
        ''' </summary>
        Public Shared AnaOutflowControl As List(Of ClsOutflowControlEvaluation) = New List(Of ClsOutflowControlEvaluation)
        Public Shared AnaKanbenData As List(Of ClsAnaKanbenData) = New List(Of ClsAnaKanbenData)
        Public Shared AnaKanbenShizuoka As ClsAnaKanbenSizuoka = New ClsAnaKanbenSizuoka
        Public Shared AnaKozuiBakiData As List(Of ClsAnaKozuiBakiData) = New List(Of ClsAnaKozuiBakiData)
#End Region
#Region "2020改変、いわゆる超怒涛局面の計算"
    Public Shared Sub CalSuperBocho2a(ByVal inpPond As ClsBo2Data.ClsPondOneData, ByRef AnaPond As ClsBo2AnaData.ClsAnaPondOne)
        ' Forwards both arguments unchanged; inpPond is passed ByVal here, while CalSuperBocho2
        ' passes it ByRef.
        Call ApplyPondAnalysis(inpPond, AnaPond)
    End Sub

    ''' <summary>計算条件『Bo2AnalyNdat』用</summary>
    ''' <param name="inpPond">計算モデル</param>
    ''' <param name="AnaPond">解析結果　</param>
    Public Shared Sub CalSuperBocho2(ByRef inpPond As ClsBo2Data.ClsPondOneData, ByRef AnaPond As ClsBo2AnaData.ClsAnaPondOne)
        ' Forwards to RunPondAnalysis, which can reassign both the caller's inpPond and AnaPond
        ' variables since they are ByRef.
        Call RunPondAnalysis(inpPond, AnaPond)
    End Sub
#End Region
#Region ""
    ''' <summary>越流量の計算</summary>
    ''' <param name="AnaRiverShape">川床データ</param>
    ''' <param name="Xno">解析断面</param>
    ''' <param name="High">基点からの標高</param>
    ''' <param name="Ho2">上流側水位</param>
    ''' <param name="Hp1">下流側水位</param>
    ''' <returns>流量</returns>
    Public Shared Function CalculateEturuFlow(ByRef AnaRiverShape As List(Of ClsBo2Data.ClsRiverShapeData), ByVal Xno As Integer, ByVal High() As Double, ByVal Ho2 As Double, ByVal Hp1 As Double)
        ' Discharge over the crest of section Xno from the levels on its two sides: each level is
        ' turned into a depth above the crest, the higher depth drives one of the formula regimes
        ' chosen by wrkEturyuParam.No, and the result carries a sign, positive when Ho2 is the
        ' higher side and negative when Hp1 is. The result is zero when the depths differ by at
        ' most 0.0001, when the crest is not above the bed, or when No is outside 1 to 5.
        Dim EtuHoseiFlg As Integer
        Dim Etuheight As Double
        Dim KawakHeight As Double
        Dim B2 As Double
        Dim B1 As Double
        Dim B0 As Double
        Dim Hp2 As Double
        Dim dir As Integer
        Dim ho As Double
        Dim hp As Double
        Dim q As Double

        ' Only the value 1 turns on the slope correction applied to forward flow at the end.
        EtuHoseiFlg = wrkInpPond.DamHonmaHoseiFlag
        Etuheight = AnaRiverShape(Xno).EturuHeight
        KawakHeight = AnaRiverShape(Xno).KasenHeight
        B2 = wrkInpPond.PondShapeBWL
        B1 = 0

        'イニシャルcal-------Start
        B0 = Etuheight - KawakHeight
        ' Depths above the crest, floored at zero so a level below the crest counts as no head;
        ' e.g. crest 10.0 with levels 9.5 and 11.0 gives ho = 1.0 and hp = 0.
        ho = Ho2 - Etuheight
        hp = Hp1 - Etuheight
        If ho < 0 Then ho = 0
        If hp < 0 Then hp = 0

        q = 0

        ' Because both depths are floored at zero, the ho >= 0 test always holds, so this branch
        ' is taken whenever the two depths are within 0.0001; dir then stays 0 and Hp2 stays 0,
        ' which skips the formula block below.
        If ho >= 0 And Math.Abs(ho - hp) <= 1 / 10 ^ 4 Then
            q = 0
        ElseIf (ho - hp > 0) Then
            ' Forward flow: Hp2 always receives the higher depth and Hp1 the lower, so the
            ' formulas work on magnitudes and dir restores the sign afterwards; Hp1 is a ByVal
            ' parameter, so the caller's value is untouched.
            dir = 1
            Hp2 = ho
            Hp1 = hp
            B1 = B0
        ElseIf ho - hp < 0 Then
            dir = -1
            Hp1 = ho
            Hp2 = hp
            B1 = B0
        End If

        ' Both tests keep the divisions Hp2 / B1 and Hp1 / Hp2 below from dividing by zero.
        If Hp2 > 0 And B1 > 0 Then
            Select Case wrkEturyuParam.No
                Case 1, 2, 3
                    ' Ratio at or below H2H1a is free overflow, with a coefficient rising with Hp2
                    ' / B1; e.g. A = 0.5, B = 0.1, Hp2 = 1, B1 = 2 gives 0.55 × 1 × sqrt(19.6) ≈
                    ' 2.435.
                    If Hp1 / Hp2 <= wrkEturyuParam.H2H1a Then
                        q = (wrkEturyuParam.KanzenPramA + wrkEturyuParam.KanzenPramB * (Hp2 / B1)) * Hp2 * Math.Sqrt(2 * Gravity * Hp2)
                    ElseIf Hp1 / Hp2 >= wrkEturyuParam.H2H1b Then
                        Dim w As Double = wrkEturyuParam.KanzenPramA + wrkEturyuParam.KanzenPramB * (Hp2 / B1)
                        Dim u As Double = wrkEturyuParam.ParamUu
                        q = (wrkEturyuParam.ParamUu) * (wrkEturyuParam.KanzenPramA) * Hp1 * Math.Sqrt(2 * Gravity * (Hp2 - Hp1))
                    Else
                        Dim w As Double = wrkEturyuParam.KanzenPramA + wrkEturyuParam.KanzenPramB * (Hp2 / B1)
                        Dim Au As Double = -w * wrkEturyuParam.NotKanzenPramAu
                        Dim Bu As Double = +w * wrkEturyuParam.NotKanzenPramBu
                        q = (Au * Hp1 / Hp2 + Bu) * Hp2 * Math.Sqrt(2 * Gravity * Hp2)
                    End If
                    ' Applies the direction, so reverse flow comes out negative.
                    q = q * dir
                ' Type 4 uses a constant coefficient and has only two regimes, split at H2H1a.
                Case 4
                    If Hp1 / Hp2 <= wrkEturyuParam.H2H1a Then
                        q = (wrkEturyuParam.KanzenPramA) * Hp2 * Math.Sqrt(2 * Gravity * Hp2)
                    Else
                        q = (wrkEturyuParam.KanzenPramA) * wrkEturyuParam.ParamUu * Hp1 * Math.Sqrt(2 * Gravity * (Hp2 - Hp1))
                    End If
                    q = q * dir
                ' Type 5 submerged flow uses a coefficient that falls linearly as Hp1 / Hp2 rises.
                Case 5
                    If Hp1 / Hp2 <= wrkEturyuParam.H2H1a Then
                        q = (wrkEturyuParam.KanzenPramA) * Hp2 * Math.Sqrt(2 * Gravity * Hp2)
                    Else
                        q = (wrkEturyuParam.MoguriPramA - wrkEturyuParam.MoguriPramB * (Hp1 / Hp2)) * Hp1 * Math.Sqrt(2 * Gravity * (Hp2 - Hp1))
                    End If
                    q = q * dir
            End Select

        End If


        ' Correction applies only to forward flow with the flag set; HoseiI equals 1 / KasenKobai,
        ' so log10(1 / HoseiI) is log10 of KasenKobai itself.
        If dir = 1 And EtuHoseiFlg = 1 Then
            Dim HoseiI As Double
            HoseiI = 1 / AnaRiverShape(Xno).KasenKobai

            Dim QuxFL As Double
            QuxFL = 1 / modCommon._HoseiI

            ' When the section passes the threshold from modCommon, q is multiplied by the cosine
            ' of an angle given in degrees and converted to radians; e.g. an angle of 60 degrees
            ' halves q.
            If (HoseiI >= QuxFL) Then
                q = Math.Cos((modCommon._HoseiDeg - modCommon._HoseiAlf * Math.Log10(1 / HoseiI)) / 180 * Math.PI) * q
            End If

        End If

        Return q
    End Function
    ''' <summary>
    ''' Same level-to-depth, direction and regime scheme as CalculateEturuFlow, but with
    ''' coefficients c1 to c3, au, bu and thresholds passed in, no slope correction, and B1 taken as
    ''' the crest elevation EturuHeight itself rather than crest minus bed. The c4 argument is
    ''' overwritten before use.
    ''' </summary>
    Public Shared Function CalculateWeirFlow(ByRef AnaRiverShape As List(Of ClsBo2Data.ClsRiverShapeData), ByVal Xno As Integer, ByVal Ho1 As Double, ByVal Hp1 As Double, ByVal c1 As Double, ByVal c2 As Double, ByVal c3 As Double, ByVal c4 As Double, ByVal au As Double, ByVal bu As Double, ByVal H2H1A As Double, ByVal H2H1B As Double)

        Dim Etuheight As Double
        Dim Ho As Double
        Dim Hp As Double
        Dim Hp2 As Double
        Dim q As Double
        Dim dir As Double

        Etuheight = AnaRiverShape(Xno).EturuHeight
        Ho = Ho1 - Etuheight
        Hp = Hp1 - Etuheight
        If Ho < 0 Then Ho = 0
        If Hp < 0 Then Hp = 0

        q = 0

        ' Equal depths within 0.0001 leave dir and Hp2 at zero, so the formula block is skipped
        ' and 0 is returned.
        If Ho >= 0 And Math.Abs(Ho - Hp) <= 1 / 10 ^ 4 Then
            q = 0
        ElseIf (Ho - Hp > 0) Then
            dir = 1
            Hp2 = Ho
            Hp1 = Hp
        ElseIf ((Ho - Hp) < 0) Then
            dir = -1
            Hp1 = Ho
            Hp2 = Hp
        End If

        ' Hp2 is positive only when a direction was set, which also keeps Hp1 / Hp2 from dividing
        ' by zero.
        If Hp2 > 0 Then
            Dim B1 As Double
            B1 = Etuheight
            If Hp1 / Hp2 <= H2H1A Then
                ' In the free regime a non-positive crest elevation leaves q at zero instead of
                ' dividing by it.
                If B1 > 0 Then
                    c4 = c2 + c3 * Hp2 / B1
                    q = (c4) * Hp2 * Math.Sqrt(2 * Gravity * Hp2)
                End If
            ElseIf Hp1 / Hp2 <= H2H1B Then
                ' In the transitional regime a non-positive crest elevation sets c4 to zero, which
                ' makes both AuC and BuC zero and so q zero.
                If B1 > 0 Then c4 = c2 + c3 * Hp2 / B1 Else c4 = 0
                Dim AuC As Double
                Dim BuC As Double
                AuC = -c4 * au
                BuC = +c4 * bu
                q = (AuC * Hp1 / Hp2 + BuC) * Hp2 * Math.Sqrt(2 * Gravity * Hp2)
            Else
                ' Submerged regime uses c1 × c2 directly, with no Hp2 / B1 term; e.g. c1 = 0.8, c2
                ' = 0.5, Hp1 = 0.9, Hp2 = 1 gives 0.4 × 0.9 × sqrt(1.96) ≈ 0.504.
                q = c1 * (c2) * Hp1 * Math.Sqrt(2 * Gravity * (Hp2 - Hp1))
            End If

            q = q * dir
        End If
        Return q
    End Function
    ''' <summary>
    ''' Thin wrapper that returns the river water level SolveRiverWaterLevel finds for flow Qo and
    ''' level Ho at the given section.
    ''' </summary>
    Public Shared Function CalculateCapacityHead(ByVal RiverShape As ClsRiverShapeData, ByVal Qo As Double, ByVal Ho As Double) As Double
        Dim Hc As Double
        Hc = SolveRiverWaterLevel(RiverShape, Qo, Ho)
        Return Hc
    End Function
    ''' <summary>
    ''' Appends this step's per-outlet infiltration and orifice flows to OrificeInOutCyosetu, sets
    ''' its totals, and then updates the pump on/off flags from the water level Hi. The wrkInpPond
    ''' parameter hides the shared field of the same name inside this method.
    ''' </summary>
    Private Shared Sub UpdateYokoBosaiFlows(ByVal OrificeInOutCyosetu As ClsAnaYokoBosaiCyosetu, ByRef Qo_sin() As Double, ByRef Qo_orifice() As Double, ByRef QoCOrifice() As Double, ByRef Sin_sum As Double, ByRef Qoutsum As Double, ByRef Qo_sin_sum As Double, ByRef Qo_orifice_sum As Double, ByVal Qi As Double, ByVal Hi As Double, ByRef wrkInpPond As ClsBo2Data.ClsPondOneData)
        'ポンプ位置と現時刻の水位との関係でポンプが起動するか否かを判定し、排水の有無を判定する
        Dim com As Boolean = True
        '流入量とその地点の計算　Qi_sq_sinto()　流入し浸透する量
        Dim Qi_sq_sinto_sum As Double
        ' If the per-outlet infiltration flows do not add up to Sin_sum within 1e-6, Sin_sum is
        ' spread evenly over them; e.g. Sin_sum = 0.3 and SintouCount = 3 give 0.1 each.
        Qi_sq_sinto_sum = 0.0
        For ii = 0 To SintouCount - 1
            Qi_sq_sinto_sum = Qi_sq_sinto_sum + Qo_sin(ii)
        Next
        If Math.Abs(Sin_sum - Qi_sq_sinto_sum) > 1 / 10 ^ 6 Then
            For ii = 0 To SintouCount - 1
                Qo_sin(ii) = Sin_sum / SintouCount
            Next ii
        End If
        '   orifice法おいて、部分的中間調整
        For ii = 0 To SintouCount - 1
            Dim QoSin As Double = Qo_sin(ii)
            ' Add appends, so every call adds SintouCount entries and the lists grow with each
            ' time step recorded.
            OrificeInOutCyosetu.QoutSintou.Add(QoSin)
        Next ii
        ' One value per outlet, like QoCOrifice.
        For jj = 0 To OrificeCount - 1
            Dim QoOrifice As Double = Qo_orifice(jj)
            OrificeInOutCyosetu.QoutOrifice.Add(QoOrifice)
        Next jj
        For jj = 0 To OrificeCount - 1
            Dim QoOrificeC1 As Double = QoCOrifice(jj)
            OrificeInOutCyosetu.QoutOrificeC1.Add(QoOrificeC1)
        Next jj
        OrificeInOutCyosetu.QoutSin = Sin_sum
        ' Total outflow is the orifice total plus the infiltration total plus Qi.
        OrificeInOutCyosetu.Qout = Qoutsum + Qo_sin_sum + Qi
        If HoryuEnabled Then
            With wrkInpPond
                '各ポンプに対し、次の判定をする
                '      1) ポンプ始動水位に達しているかの判定が終了している　PumpStateFlags(ip)=TRUE
                'かつ２）ポンプ運転停止高状態である
                'ここで判定    ポンプ始動水位に達しているかの判定　　pumph_udするか否かの判定
                'ここで判定    ポンプ運転停止状態にあるかの判定　　pumph_udするか否かの判定

                For ip = 0 To .HoryuDataNum - 1
                    ' Only entries of type 3 whose start level lies above their stop level get
                    ' hysteresis switching; other entries leave their flags unchanged.
                    If .HoryuData(ip).HoryuNo = 3 Then
                        If .HoryuData(ip).HoryuPumpUpSL > .HoryuData(ip).HoryuPumpUpEL Then
                            ' Hysteresis: a stopped pump starts once Hi reaches the start level
                            ' and a running pump stops only once Hi falls to the stop level; e.g.
                            ' start 5.0 and stop 4.0 keep it off until 5.0 and on until 4.0.
                            Select Case PumpStateFlags(ip)
                                Case False
                                    '運転停止中の場合,　ここで判定    ポンプ始動水位に達しているかの判定　　pumph_udするか否かの判定
                                    If Hi >= .HoryuData(ip).HoryuPumpUpSL Then
                                        PumpStateFlags(ip) = True
                                    End If
                                ' com is True, so this case matches a running pump.
                                Case com
                                    '  PumpStateFlags(ip)=TRUEの場合 ＊＊＊ここで判定    ポンプ運転停止状態にあるかの判定　　pumph_udするか否かの判定
                                    If Hi <= .HoryuData(ip).HoryuPumpUpEL Then
                                        PumpStateFlags(ip) = False
                                    End If

                            End Select
                        End If
                    End If
                Next
            End With
        End If
    End Sub
    ''' <summary>
    ''' Linear interpolation of QoutDw over AnaBosaiCyosetu at time ts, using the first record pair
    ''' whose times enclose ts; e.g. times 0 and 10 with values 1 and 3 give 1.8 at ts = 4. It
    ''' returns 0 for negative ts, for a ts outside the covered times, or when there are fewer than
    ''' two records. Record times must increase from one record to the next.
    ''' </summary>
    Private Shared Function InterpolateBosaiOutflow(ByVal ts As Long, ByRef AnaPond As ClsAnaPondOne) As Double

        Dim tsb(0 To 1) As Long
        Dim Qsb(0 To 1) As Double

        '時刻tsにおけるQsを求める
        Dim tp As Double
        tp = 0.0 '雨水処理容量Qs
        If ts >= 0 Then
            Dim n As Integer
            For n = 0 To AnaPond.AnaBosaiCyosetu.Count - 2
                tsb(0) = AnaPond.AnaBosaiCyosetu(n).Time
                tsb(1) = AnaPond.AnaBosaiCyosetu(n + 1).Time
                ' At a shared boundary time the earlier pair matches first, and both pairs give
                ' the same value there.
                If tsb(0) <= ts And ts <= tsb(1) Then
                    Qsb(0) = AnaPond.AnaBosaiCyosetu(n).QoutDw
                    Qsb(1) = AnaPond.AnaBosaiCyosetu(n + 1).QoutDw
                    tp = (Qsb(1) - Qsb(0)) / (tsb(1) - tsb(0)) * (ts - tsb(0)) + Qsb(0)
                    Exit For
                End If
            Next
        End If

        Return tp
    End Function

    ''' <summary>
    ''' Linear interpolation in a series sampled every Dtime starting at time 0, so entry n sits at
    ''' n × Dtime; e.g. Dtime = 10 and values {2, 4, 8} give 6 at ts = 15. Times below 0 or beyond
    ''' (Count − 1) × Dtime return 0.
    ''' </summary>
    Private Shared Function InterpolateSeries(ByVal canList As List(Of Double), ByVal Dtime As Integer, ByVal ts As Long) As Double

        Dim IndexTime As Long = 0
        Dim DataArr(0 To 1) As Double

        '時刻tsにおけるQsを求める
        Dim RainData As Double
        Dim n As Integer
        Dim nextTime As Long = 0
        RainData = 0
        For n = 0 To canList.Count - 2
            nextTime = IndexTime + Dtime
            If IndexTime <= ts And ts <= nextTime Then
                DataArr(0) = canList(n)
                DataArr(1) = canList(n + 1)
                RainData = (DataArr(1) - DataArr(0)) / (nextTime - IndexTime) * (ts - IndexTime) + DataArr(0)
                Exit For
            End If
            IndexTime = IndexTime + Dtime
        Next

        Return RainData
    End Function

    ''' <summary>
    ''' Turns distribution weights into flows: entries 0 to num, inclusive, and the spillway weight
    ''' are each scaled so that together they sum to Qi; e.g. weights {1, 3} plus spillway 1 with Qi
    ''' = 10 become {2, 6} and 2. The array needs num + 1 entries.
    ''' </summary>
    Private Shared Sub NormalizeFlows(ByVal Qi As Double, ByVal num As Integer, ByRef BunpaiRatio() As Double, ByRef SpillwayBunpairatio As Double)
        Dim RatioSum As Double = 0
        For ij = 0 To num
            RatioSum = RatioSum + BunpaiRatio(ij)
        Next
        RatioSum = RatioSum + SpillwayBunpairatio

        ' A zero weight sum leaves the weights unchanged rather than dividing by zero.
        If RatioSum <> 0 Then
            For ij = 0 To num
                BunpaiRatio(ij) = Qi * BunpaiRatio(ij) / RatioSum
            Next
            SpillwayBunpairatio = Qi * SpillwayBunpairatio / RatioSum
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds AnaPond.AnaSintoRyuiki as a time series for one of three infiltration models chosen
    ''' by permeableModel, reading inflow from AnaRainHakei. The step length comes from
    ''' KozuiArrivalTime, and any other model number leaves the list empty.
    ''' </summary>
    Private Shared Sub BuildSintoRyuiki(ByVal inpPond As ClsBo2Data.ClsPondOneData, ByRef AnaPond As ClsBo2AnaData.ClsAnaPondOne)
        'Sub morito用　Ver.2で使用
        Dim t2ts As Long = CLng(inpPond.KozuiArrivalTime)
        AnaPond.AnaSintoRyuiki.Clear()

        Dim tsk As Long
        Dim heightStrage As Double
        Dim ik As Long = 0
        Dim Qisk As Double = 0.0
        Dim Qirk As Double = 0.0
        Dim Qisk_Up As Double = 0.0
        Dim iRain As Integer = 0
        Dim Qskk As Long = 0
        Dim Qakumen As Double = 0.0
        Dim QinVolume As Double = 0.0
        Dim HsintoFull As Double = 0.0
        Dim qoutStrage As Double = 0.0
        Dim HBunpai As Double = 0.0
        Dim QoutSinto As Double = 0.0
        Dim RuSurface As Double = 0.0

        Select Case inpPond.permeableModel
            Case 0 'SintoModel.SintoUse_Moritou
                Dim SinS As Double
                Dim KaSokudo As Double
                SinS = inpPond.ShoriKuiki_AllMenseki
                KaSokudo = inpPond.ShoriKuiki_AllExtKeisu

                ' Qskk is in 0.1-minute units: models 0 and 1 step by t2ts × 10, and model 2 by 10
                ' (one minute). Each model first writes a zero record at time 0. The loop ends when
                ' the rain hydrograph no longer covers the time.
                tsk = t2ts * 10
                ik = 1
                Do While True
                    Dim houiSurface As Double
                    Dim QinStorage As Double
                    Dim RuStorage As Double
                    Dim pSintol As New ClsAnaSintoRyuiki
                    If Qskk = 0 Then
                        pSintol.No = ik
                        pSintol.Time = 0
                        pSintol.Ri = 0
                        pSintol.Ru0 = 0
                        pSintol.Ru1 = 0
                        pSintol.Ru2 = 0
                        pSintol.Qo = 0
                        AnaPond.AnaSintoRyuiki.Add(pSintol)
                        Qskk = Qskk + tsk
                    Else
                        ' iRain is ByRef and left at the last matched segment, so the search
                        ' resumes there. AnaRainHakei must be in ascending time order.
                        ' Qskk is in 0.1-minute units and AnaRainHakei.Time in minutes, so the
                        ' lookup takes Qskk \ 10.
                        FindRainHakeiSegment(iRain, Qskk \ 10, AnaPond, Qirk)
                        ' In this model the loop ends only when InterpolateRainUryo returns False;
                        ' the return value of FindRainHakeiSegment above is not checked here.
                        If Not InterpolateRainUryo(iRain, Qskk, AnaPond, RuSurface) Then Exit Do

                        Qisk_Up = 0.0
                        ' Qisk_Up is set to zero just above, so houiSurface is always zero in this
                        ' model.
                        houiSurface = Qisk_Up * 60.0 * t2ts / (inpPond.ShoriKuiki_AllSinto * 10 ^ 9)
                        Qisk = Qirk + Qisk_Up
                        QinStorage = RuSurface * KaSokudo
                        ' Per-step infiltration capacity; it depends only on the inputs and t2ts,
                        ' so it is the same at every step.
                        heightStrage = inpPond.ShoriKuiki_AllSinto * 10 ^ 9 / (SinS * 10 ^ 10 * 60) * t2ts

                        HsintoFull = heightStrage
                        RuStorage = houiSurface + QinStorage - heightStrage
                        ' When inflow is below capacity, nothing is left over and the infiltrated
                        ' amount equals the inflow.
                        If RuStorage < 0 Then
                            RuStorage = 0
                            HsintoFull = houiSurface + QinStorage
                        End If

                        ' Converts the infiltrated amount in three steps: divide by 1000, multiply
                        ' by SinS × 10000, then divide by the step length in seconds; e.g. 2 with
                        ' SinS = 1 and t2ts = 10 gives 2 / 1000 × 10000 / 600 ≈ 0.0333.
                        HsintoFull = HsintoFull / 1000
                        HsintoFull = HsintoFull * SinS * 10000
                        HsintoFull = HsintoFull / t2ts / 60
                        ' Scales the per-step excess by 60 / t2ts, e.g. by 6 for t2ts = 10; the
                        ' factor on the next line equals 1 / 360.
                        Dim Qikirano As Double = RuStorage * (60 / t2ts)
                        qoutStrage = 0.002777777777777778 * Qikirano * SinS

                        pSintol.No = ik
                        ' Stored in minutes, as RunPondAnalysis reads it for HdgStepTime and
                        ' HdgContinueTime.
                        pSintol.Time = Qskk \ 10
                        pSintol.QiIn = Qirk
                        pSintol.QiUp = Qisk_Up
                        pSintol.Qi = Qisk
                        pSintol.Ri = RuSurface
                        pSintol.Ru0 = houiSurface
                        pSintol.Ru1 = QinStorage
                        pSintol.Ru2 = RuStorage
                        pSintol.Qo = qoutStrage
                        pSintol.Qs = HsintoFull
                        AnaPond.AnaSintoRyuiki.Add(pSintol)

                        Qskk = Qskk + tsk
                    End If
                    ik = ik + 1
                Loop
            Case 1 'sintomodel.SintoUse_Ikeshit
                tsk = t2ts * 10
                ik = 1
                Do While True
                    Dim pSintol As New ClsAnaSintoRyuiki
                    If Qskk = 0 Then
                        pSintol.No = ik
                        pSintol.Time = 0
                        pSintol.Ri = 0
                        pSintol.Ru0 = 0
                        pSintol.Ru1 = 0
                        pSintol.Ru2 = 0
                        pSintol.Qo = 0
                        AnaPond.AnaSintoRyuiki.Add(pSintol)
                        Qskk = Qskk + tsk
                    Else
                        ' Looked up and stored in minutes, as in model 0.
                        If Not FindRainHakeiSegment(iRain, Qskk \ 10, AnaPond, Qirk) Then Exit Do
                        Qisk_Up = 0.0
                        Qisk = Qirk + Qisk_Up
                        HsintoFull = inpPond.ShoriKuiki_AllSinto
                        HsintoFull = HsintoFull / 3600
                        ' Example: ShoriKuiki_AllSinto = 360 gives a rate of 0.1, so inflow 0.25
                        ' leaves 0.15 as outflow, while inflow 0.05 gives outflow 0 and
                        ' infiltration 0.05.
                        qoutStrage = Qisk - HsintoFull
                        If qoutStrage < 0 Then
                            qoutStrage = 0
                            HsintoFull = Qisk
                        End If
                        pSintol.No = ik
                        pSintol.Time = Qskk \ 10
                        pSintol.QiIn = Qirk
                        pSintol.QiUp = Qisk_Up
                        pSintol.Qi = Qisk
                        pSintol.Qs = HsintoFull
                        pSintol.Qo = qoutStrage
                        AnaPond.AnaSintoRyuiki.Add(pSintol)

                        Qskk = Qskk + tsk
                    End If
                    ik = ik + 1
                Loop
            Case 2 'sintomodel.SintoUse_Megisinto
                Dim KugekiSinto As Double
                Dim KugekiLong As Double
                Dim KekiAllLong As Double
                Dim HsintoAll As Double
                ' Model 2 treats the area as a void store: KekiAllLong is void volume per unit
                ' depth, SintoHeight is infiltration per unit depth, and HsintoAll caps the
                ' infiltration rate.
                HsintoAll = inpPond.ShoriKuiki_AllSinto / 3600
                KugekiSinto = inpPond.ShoriKuiki_AllKugeki
                KugekiLong = inpPond.ShoriKuiki_AllSuitou
                KekiAllLong = KugekiSinto / KugekiLong
                Dim SintoHeight As Double = inpPond.ShoriKuiki_AllSinto / 3600 / KugekiLong
                ' One minute, as the rain lookup and RunPondAnalysis read the times.
                tsk = 10
                ik = 1
                Do While True
                    Dim pSintol As New ClsAnaSintoRyuiki
                    If Qskk = 0 Then
                        pSintol.No = ik
                        pSintol.Time = 0
                        ' The time-0 record of this model sets only No and Time; its other fields
                        ' keep their defaults.
                        AnaPond.AnaSintoRyuiki.Add(pSintol)
                        Qskk = Qskk + tsk
                    Else
                        If Not FindRainHakeiSegment(iRain, Qskk \ 10, AnaPond, Qirk) Then Exit Do
                        Qisk_Up = 0.0
                        Qisk = Qirk + Qisk_Up
                        ' Stored volume Qakumen carries over between steps. One step holds (tsk /
                        ' 10) × 60 = 60 times the flow.
                        QinVolume = Qisk * (tsk / 10) * 60 + Qakumen
                        ' Worked step with KugekiSinto = 100, ShoriKuiki_AllSuitou = 2 and
                        ' ShoriKuiki_AllSinto = 36 (so KekiAllLong = 50, HsintoAll = 0.01,
                        ' SintoHeight = 0.005): inflow 1 gives volume 60, depth 1.2, infiltration
                        ' 0.006 per second and 0.36 per step, no outflow, 59.64 carried and depth
                        ' 1.1928.
                        HBunpai = QinVolume / KekiAllLong
                        HsintoFull = SintoHeight * HBunpai
                        If HsintoFull > HsintoAll Then HsintoFull = HsintoAll
                        QoutSinto = HsintoFull * (tsk / 10) * 60
                        ' Outflow appears only once the volume exceeds the step's infiltration
                        ' plus the whole void capacity KugekiSinto.
                        If QinVolume >= QoutSinto + KugekiSinto Then
                            qoutStrage = QinVolume - (QoutSinto + KugekiSinto)
                        Else
                            qoutStrage = 0
                        End If
                        Qakumen = QinVolume - QoutSinto - qoutStrage
                        ' Floors the carried volume at zero so a negative remainder does not
                        ' reduce the next step's inflow.
                        If Qakumen < 0 Then Qakumen = 0
                        HBunpai = Qakumen / KekiAllLong
                        pSintol.No = ik
                        pSintol.Time = Qskk \ 10
                        pSintol.QiIn = Qirk
                        pSintol.QiUp = Qisk_Up
                        pSintol.Qi = Qisk
                        pSintol.Qs = HsintoFull
                        pSintol.Vo = Qakumen
                        pSintol.H = HBunpai
                        ' Outflow is turned back into a rate with the same factor of 60.
                        pSintol.Qo = qoutStrage / (tsk / 10 * 60)
                        AnaPond.AnaSintoRyuiki.Add(pSintol)
                        Qskk = Qskk + tsk
                    End If
                    ik = ik + 1
                Loop
        End Select

    End Sub
    ''' <summary>
    ''' Builds the pond's level table from PondShapeTaisa, then, for each infiltration facility with
    ''' SintouNo above 1, computes its bottom level, cross-section and void volume and merges them
    ''' into the table, adding volume at and above the facility. PondShapeTaisa must hold at least
    ''' one point, since the first point supplies p0_up.
    ''' </summary>
    Public Shared Sub CalPondShape(ByVal inpPond As ClsPondOneData, ByRef PondShape As List(Of PondShapePoint))
        PondShape.Clear()
        'Sub ----ある調整地の持つ断面積、貯留量を計算する----
        '入力データ inpPond.PondShapeTaisa()　Taisa
        '           inpPond.SintouData()     Sintou
        '出力データ'PondShape　choseijyochokeimenseki  ---ある調整地の持つ断面積、貯留量を計算して格納するためのデータ配列
        Dim i1, n, i4, i As Integer
        Dim p0_up, p0_dw As Double
        Dim Zi As Double
        Dim Ai As Double
        Dim Aj As Double
        Dim Vi As Double
        Dim Vavo As Double
        Dim VAV As Double
        For i1 = 0 To inpPond.PondShapeTaisa.Count - 1
            Dim wrkChoRyuIkeKeijyo As New PondShapePoint
            wrkChoRyuIkeKeijyo = New PondShapePoint(inpPond.PondShapeTaisa(i1))
            wrkChoRyuIkeKeijyo.WaterInput = True
            PondShape.Add(wrkChoRyuIkeKeijyo)
        Next
        ' p0_up is taken once from the first input point, before any facility points are inserted,
        ' and is not updated as facilities are added.
        p0_up = PondShape(0).WaterLevel
        p0_dw = 0.0
        VAV = 0.0
        ' Vavo is never reassigned after this, so every facility's bottom point carries zero void
        ' volume.
        Vavo = 0.0
        Zi = 0.0
        Ai = 0.0
        Aj = 0.0
        Vi = 0.0
        For n = 0 To inpPond.SintouDataNum - 1
            Vi = inpPond.SintouData(n).SintouTopLevel
            Zi = inpPond.SintouData(n).SintouDepth
            i4 = inpPond.SintouData(n).SintouNo
            Select Case i4
                ' Type 2 uses the mean of bottom and top areas times depth times the void ratio in
                ' percent, with no count multiplier; types 3 to 7 use one constant area times
                ' depth times count times void ratio.
                Case 2
                    Ai = inpPond.SintouData(n).SintouBottomMensekiS1
                    Aj = inpPond.SintouData(n).SintouTopMensekiS2

                    Dim Vsinto As Double = inpPond.SintouData(n).SintouVoidRatio
                    p0_dw = Vi - Zi
                    VAV = (Ai + Aj) * Zi / 2 * Vsinto / 100

                Case 3
                    'i4 = 3矩形
                    Dim Bsi As Double = inpPond.SintouData(n).SintouWidth()
                    Dim Lsi As Double = inpPond.SintouData(n).SintouLength()
                    Dim Nsi As Integer = inpPond.SintouData(n).SintouNum()
                    Dim Psi As Double = inpPond.SintouData(n).SintouPermeabilityKo()
                    Dim Vsinto As Double = inpPond.SintouData(n).SintouVoidRatio
                    p0_dw = Vi - Zi
                    Ai = Bsi * Lsi
                    Aj = Ai
                    VAV = Ai * Zi * Nsi * Vsinto / 100

                Case 4
                    '入力データ　直径、本数、空隙率
                    Dim B0 As Double = inpPond.SintouData(n).SintouWidth()
                    Dim N0 As Integer = inpPond.SintouData(n).SintouNum()
                    Dim Vsi0 As Double = inpPond.SintouData(n).SintouVoidRatio
                    p0_dw = Vi - Zi
                    ' Type 4 takes SintouWidth as a diameter and uses the circle area; e.g. width
                    ' 1 gives about 0.785.
                    Ai = (B0 / 2) ^ 2 * Math.PI
                    Aj = Ai
                    VAV = Ai * Zi * N0 * Vsi0 / 100
                Case 5
                    '入力データ　径、本数、空隙率
                    Dim d0 As Double = inpPond.SintouData(n).SintouWidth()
                    Dim N0 As Integer = inpPond.SintouData(n).SintouNum()
                    Dim Vsi0 As Double = inpPond.SintouData(n).SintouVoidRatio
                    p0_dw = Vi - Zi
                    Ai = d0 * d0
                    Aj = Ai
                    VAV = d0 * d0 * Zi * N0 * Vsi0 / 100
                Case 6
                    Dim ai0 As Double = inpPond.SintouData(n).SintouWidth()
                    Dim bi0 As Double = inpPond.SintouData(n).SintouLength()
                    Dim N0 As Integer = inpPond.SintouData(n).SintouNum()
                    Dim Vsi0 As Double = inpPond.SintouData(n).SintouVoidRatio
                    p0_dw = Vi - Zi
                    Ai = ai0 * bi0
                    Aj = Ai
                    VAV = Ai * Zi * N0 * Vsi0 / 100
                Case 7
                    Dim D0 As Double = inpPond.SintouData(n).SintouWidth()
                    Dim L0 As Double = inpPond.SintouData(n).SintouLength()
                    Dim N0 As Integer = inpPond.SintouData(n).SintouNum()
                    Dim Vsi0 As Double = inpPond.SintouData(n).SintouVoidRatio
                    p0_dw = Vi - Zi
                    Ai = D0 * L0
                    Aj = Ai
                    VAV = Ai * Zi * N0 * Vsi0 / 100
                Case 1
            End Select
            ' Type 1 computes nothing above and is skipped here, so it adds nothing to the table.
            If inpPond.SintouData(n).SintouNo > 1 Then
                '計算表の計算
                Dim ShintoTyoSetu As New List(Of PondShapePoint)
                Dim wrkShint1 As New PondShapePoint
                '底面
                wrkShint1.WaterInput = False
                wrkShint1.WaterLevel = p0_dw
                wrkShint1.WaterMenseki = Ai
                wrkShint1.WaterVolume = Vavo
                Dim wrkShint2 As New PondShapePoint
                '上面
                wrkShint2.WaterInput = False
                wrkShint2.WaterLevel = Vi
                wrkShint2.WaterMenseki = Aj
                wrkShint2.WaterVolume = VAV
                Dim i22 As Integer = -1
                Dim ni As Integer = -1
                Dim i2 As Integer

                ' A facility whose top lies at or below the pond's lowest level, within 0.1 mm, is
                ' placed below the whole table: its bottom and top points go first and every
                ' original point gains its full void volume VAV.
                If Vi <= p0_up + 0.0001 Then
                    PondShape.Insert(0, wrkShint1)
                    PondShape.Insert(1, wrkShint2)
                    For i = 2 To PondShape.Count - 1
                        PondShape(i).WaterVolume = PondShape(i).WaterVolume + VAV
                    Next
                Else
                    '新規が溜まってから出会う
                    Dim WL_i As Long
                    Dim S As Long
                    ' Levels are compared in whole millimetres; the added 0.1 keeps a value such
                    ' as 1.25 × 1000 that evaluates just under 1250 from truncating to 1249.
                    S = CLng(Fix(p0_dw * 1000 + 0.1))
                    ' Searches downward for the highest point at or below the facility bottom; if
                    ' none exists the loop leaves i at −1.
                    For i = PondShape.Count - 1 To 0 Step -1
                        Zi = PondShape(i).WaterLevel
                        WL_i = CLng(Fix(Zi * 1000 + 0.1))
                        If WL_i <= S Then
                            Exit For
                        End If
                    Next
                    ' If the topmost point is already at or below the facility bottom, i22 stays
                    ' −1 and the volume step below is skipped for this facility.
                    If i <> PondShape.Count - 1 Then
                        If i < 0 Then
                            ' With no point below it, the facility bottom becomes the new first
                            ' point with zero area.
                            wrkShint1.WaterMenseki = 0
                            PondShape.Insert(0, wrkShint1)
                            i22 = 0
                        ElseIf WL_i = S Then
                            i22 = i
                        Else
                            Dim wrkShint21 As New PondShapePoint
                            Dim wrkShint22 As New PondShapePoint
                            Dim Wi1 As Double = PondShape(i).WaterLevel
                            Dim Wi2 As Double = PondShape(i + 1).WaterLevel
                            Dim Vi11 As Double = PondShape(i).WaterMenseki
                            Dim Vi21 As Double = PondShape(i + 1).WaterMenseki
                            Dim Via1 As Double = PondShape(i).WaterVolume
                            Dim Via2 As Double = PondShape(i + 1).WaterVolume
                            Dim Vsi1 As Double = PondShape(i).WaterOneSide
                            Dim Vsi2 As Double = PondShape(i + 1).WaterOneSide
                            ' Side length is interpolated linearly between the neighbouring points
                            ' and the area is its square, with the volume added as a trapezoid
                            ' from point i.
                            Dim VSij As Double = (Vsi2 - Vsi1) / (Wi2 - Wi1) * (p0_dw - Wi1) + Vsi1

                            wrkShint21.WaterInput = False
                            wrkShint21.WaterLevel = p0_dw
                            wrkShint21.WaterOneSide = VSij
                            wrkShint21.WaterMenseki = VSij * VSij
                            wrkShint21.WaterVolume = (Vi11 + wrkShint21.WaterMenseki) / 2 * (p0_dw - Wi1) + Via1
                            wrkShint22 = Bo2data.DeepCopy(Of PondShapePoint)(wrkShint21)
                            ' Two identical points are inserted at the same level; the copy ending
                            ' at i + 1 keeps the pond-only values and the one at i + 2 receives
                            ' the facility's additions, which makes a step in the table at the
                            ' facility bottom.
                            PondShape.Insert(i + 1, wrkShint21)
                            PondShape.Insert(i + 1, wrkShint22)
                            i22 = i + 2
                        End If
                    End If
                    Dim S2 As Long
                    S2 = CLng(Fix(Vi * 1000 + 0.1))
                    ' Searches upward for the first point at or above the facility top; if none
                    ' exists the loop leaves i equal to Count.
                    For i = 0 To PondShape.Count - 1
                        Zi = PondShape(i).WaterLevel
                        WL_i = CLng(Fix(Zi * 1000 + 0.1))
                        If WL_i >= S2 Then
                            Exit For
                        End If
                    Next
                    If i > PondShape.Count - 1 Then
                        ni = PondShape.Count - 1
                    ElseIf WL_i = S2 Then
                        ni = i
                    Else
                        Dim wrkShintni As New PondShapePoint
                        Dim Wi1 As Double = PondShape(i - 1).WaterLevel
                        Dim Wi2 As Double = PondShape(i).WaterLevel
                        Dim Vi11 As Double = PondShape(i - 1).WaterMenseki
                        Dim Vi21 As Double = PondShape(i).WaterMenseki
                        Dim Via1 As Double = PondShape(i - 1).WaterVolume
                        Dim Via2 As Double = PondShape(i).WaterVolume
                        Dim Vsi1 As Double = PondShape(i - 1).WaterOneSide
                        Dim Vsi2 As Double = PondShape(i).WaterOneSide
                        Dim VSij As Double = (Vsi2 - Vsi1) / (Wi2 - Wi1) * (Vi - Wi1) + Vsi1

                        wrkShintni.WaterInput = False
                        wrkShintni.WaterLevel = Vi
                        wrkShintni.WaterOneSide = VSij
                        wrkShintni.WaterMenseki = VSij * VSij
                        wrkShintni.WaterVolume = (Vi11 + wrkShintni.WaterMenseki) / 2 * (Vi - Wi1) + Via1
                        ' Again two identical points: the one at index i gets the linear volume
                        ' and the bottom area Ai added, while the one at i + 1 gets only VAV, so
                        ' the added area stops at the facility top.
                        PondShape.Insert(i, wrkShintni)
                        PondShape.Insert(i, Bo2data.DeepCopy(Of PondShapePoint)(wrkShintni))
                        ni = i
                    End If
                    '計算 i22〜ni
                    If i22 >= 0 Then
                        For i2 = i22 To ni
                            Dim WL2 As Double = PondShape(i2).WaterLevel
                            Dim Vs2 As Double = PondShape(i2).WaterVolume
                            ' Void volume grows linearly from the bottom to the top of the
                            ' facility; e.g. bottom 8, top 10 and VAV 20 add 10 at level 9.
                            Dim Wsij3 As Double = (VAV - Vavo) / (Vi - p0_dw) * (WL2 - p0_dw) + Vavo
                            PondShape(i2).WaterVolume = PondShape(i2).WaterVolume + Wsij3
                            PondShape(i2).WaterMenseki = PondShape(i2).WaterMenseki + Ai
                            ' The side length is kept as the square root of the area, so later
                            ' interpolations of side length stay consistent with the area.
                            PondShape(i2).WaterOneSide = Math.Sqrt(PondShape(i2).WaterMenseki)
                        Next
                        ' Every point above the facility top gets the facility's whole void
                        ' volume.
                        For i2 = ni + 1 To PondShape.Count - 1
                            PondShape(i2).WaterVolume = PondShape(i2).WaterVolume + VAV
                        Next
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Inserts the levels in NumList, given in whole millimetres, into the table. With type 1,
    ''' levels below the first point are first prepended with zero volume and area. Each level lying
    ''' strictly between two neighbouring points is then inserted with volume and area interpolated
    ''' linearly; a level equal to an existing point is not duplicated by that pass.
    ''' </summary>
    Private Shared Sub InsertWaterLevels(ByRef PondShape22 As List(Of PondShapePoint), ByVal NumList As IEnumerable(Of Long), Optional ByVal type As Integer = 0)
        Dim CountNum As Integer
        Dim i1 As Integer
        Dim i2 As Integer
        Dim im1 As Integer
        Dim i1_10to3 As Integer
        Dim i2_10to3 As Integer
        Dim Flg23 As Boolean = False
        Dim im3 As Integer = 0
        Dim im2 As Integer
        Dim Via1_ As Double
        Dim Via2_ As Double
        Dim Vsi1_ As Double
        Dim Vsi2_ As Double
        Dim wrkShintni As PondShapePoint
        Dim wrkShintni23 As PondShapePoint
        Dim wrkShintni2 As PondShapePoint
        If type = 1 Then
            im3 = 0
            ' Millimetre value of the current first point, truncated after adding 0.1 as in
            ' CalPondShape.
            i2_10to3 = CInt(Fix(PondShape22(0).WaterLevel * 1000 + 0.1))
            For im2 = 0 To NumList.Count - 1
                i2 = NumList(im2)
                If i2 < i2_10to3 Then
                    Flg23 = True
                    wrkShintni = New PondShapePoint
                    wrkShintni.WaterInput = False
                    wrkShintni.WaterLevel = i2 / 1000
                    wrkShintni.WaterVolume = 0
                    PondShape22.Insert(im3, wrkShintni)
                    im3 = im3 + 1
                ElseIf Flg23 = True And i2_10to3 = i2 Then
                    wrkShintni23 = New PondShapePoint
                    wrkShintni23.WaterInput = False
                    wrkShintni23.WaterLevel = i2 / 1000
                    wrkShintni23.WaterVolume = 0
                    PondShape22.Insert(im3, wrkShintni23)
                End If
            Next
        End If
        CountNum = NumList.Count - 1
        For im1 = 0 To CountNum
            i1 = NumList(im1)
            ' The loop bound is fixed when the inner loop starts, so points inserted during it are
            ' not all revisited; a new point can never lie strictly inside its own following pair
            ' again.
            For im2 = 0 To PondShape22.Count - 2
                i1_10to3 = CInt(Fix(PondShape22(im2).WaterLevel * 1000 + 0.1))
                i2_10to3 = CInt(Fix(PondShape22(im2 + 1).WaterLevel * 1000 + 0.1))
                Via1_ = PondShape22(im2).WaterMenseki
                Via2_ = PondShape22(im2 + 1).WaterMenseki
                If i1_10to3 < i1 And i1 < i2_10to3 Then
                    Vsi1_ = PondShape22(im2).WaterVolume
                    Vsi2_ = PondShape22(im2 + 1).WaterVolume
                    wrkShintni2 = New PondShapePoint
                    wrkShintni2.WaterInput = False
                    wrkShintni2.WaterLevel = i1 / 1000
                    ' Example: points at 1000 mm with volume 0 and area 10 and at 2000 mm with
                    ' volume 20 and area 30 give, at 1500, volume 10 and area 20.
                    wrkShintni2.WaterVolume = (Vsi2_ - Vsi1_) / (i2_10to3 - i1_10to3) * (i1 - i1_10to3) + Vsi1_
                    wrkShintni2.WaterMenseki = (Via2_ - Via1_) / (i2_10to3 - i1_10to3) * (i1 - i1_10to3) + Via1_
                    PondShape22.Insert(im2 + 1, wrkShintni2)
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Reads AnaRainHakei at time WaterVolume despite its name. With upche_dw zero it returns the
    ''' plain value; otherwise it moves from the value at WaterVolume − 1 towards the value at
    ''' WaterVolume by upche_dw sixths; e.g. 2 and 5 with upche_dw = 2 give 3. A lookup that finds
    ''' no segment counts as 0.
    ''' </summary>
    Private Shared Function InterpolateRainOutflow(ByVal WaterVolume As Long, ByVal PondShape As ClsBo2AnaData.ClsAnaPondOne, Optional ByVal upche_dw As Integer = 0) As Double
        Dim index As Integer = 0
        Dim wrkUpVolume As Double = 0.0
        Dim wrkUpVolume_up As Double
        Dim wrkUpVolume_dw As Double
        If upche_dw = 0 Then
            If Not FindRainHakeiSegment(index, WaterVolume, PondShape, wrkUpVolume) Then
                wrkUpVolume = 0.0
            End If
        Else
            Dim fff As Boolean = FindRainHakeiSegment(index, WaterVolume - 1, PondShape, wrkUpVolume_up)
            ' A failed lookup leaves index past every segment, so it is reset to 0 for the second
            ' search; after a success the second search resumes at the matched segment.
            If Not fff Then index = 0
            Dim bbb As Boolean = FindRainHakeiSegment(index, WaterVolume, PondShape, wrkUpVolume_dw)
            If fff = False Then wrkUpVolume_up = 0
            If bbb = False Then wrkUpVolume_dw = 0
            wrkUpVolume = wrkUpVolume_up + (wrkUpVolume_dw - wrkUpVolume_up) / 6 * upche_dw
        End If

        InterpolateRainOutflow = wrkUpVolume
        Return InterpolateRainOutflow
    End Function
    ''' <summary>
    ''' Same sixth-step interpolation as InterpolateRainOutflow, but over OneStepAna through
    ''' InterpolateOneStepQo.
    ''' </summary>
    Private Shared Function InterpolateOneStep(ByVal WaterVolume As Long, ByRef OneStepAna As ClsBo2AnaData.ClsAnaOneStepData, Optional ByVal upche_dw As Integer = 0) As Double
        Dim index As Integer = 0
        Dim wrkUpVolume As Double = 0.0
        Dim wrkUpVolume_up As Double
        Dim wrkUpVolume_dw As Double
        If upche_dw = 0 Then
            If Not InterpolateOneStepQo(index, WaterVolume, OneStepAna, wrkUpVolume) Then
                wrkUpVolume = 0.0
            End If
        Else
            Dim fff As Boolean = InterpolateOneStepQo(index, WaterVolume - 1, OneStepAna, wrkUpVolume_up)
            If Not fff Then index = 0
            Dim bbb As Boolean = InterpolateOneStepQo(index, WaterVolume, OneStepAna, wrkUpVolume_dw)
            If fff = False Then wrkUpVolume_up = 0
            If bbb = False Then wrkUpVolume_dw = 0
            wrkUpVolume = wrkUpVolume_up + (wrkUpVolume_dw - wrkUpVolume_up) / 6 * upche_dw
        End If

        InterpolateOneStep = wrkUpVolume
        Return InterpolateOneStep
    End Function
    ''' <summary>
    ''' Linear interpolation of Qo in AnaRainHakei at Time, searching forward from index; e.g. times
    ''' 0, 10, 20 with values 0, 4, 2 give 3 at time 15 and leave index at 1. Times must be in
    ''' ascending order, because earlier segments are never revisited.
    ''' </summary>
    Private Shared Function FindRainHakeiSegment(ByRef index As Integer, ByVal Time As Long, ByVal PondShape As ClsBo2AnaData.ClsAnaPondOne, ByRef UpVolume As Double) As Boolean
        Dim TimeArr(0 To 1) As Long
        Dim DataArr(0 To 1) As Double
        Dim IsGetData As Boolean = False
        UpVolume = 0
        '時刻の前後を見る

        Dim n As Integer
        For n = index To PondShape.AnaRainHakei.Count - 2
            TimeArr(0) = PondShape.AnaRainHakei(n).Time
            TimeArr(1) = PondShape.AnaRainHakei(n + 1).Time
            If TimeArr(0) <= Time And Time <= TimeArr(1) Then
                DataArr(0) = PondShape.AnaRainHakei(n).Qo
                DataArr(1) = PondShape.AnaRainHakei(n + 1).Qo
                UpVolume = (DataArr(1) - DataArr(0)) / (TimeArr(1) - TimeArr(0)) * (Time - TimeArr(0)) + DataArr(0)
                IsGetData = True
                Exit For
            End If
        Next
        ' On a match index holds the matched segment, so the next call resumes there; on no match
        ' it ends at Count − 1, or stays unchanged if it already started past the last segment,
        ' and UpVolume is left at 0.
        index = n
        FindRainHakeiSegment = IsGetData
        Return FindRainHakeiSegment
    End Function

#End Region
End Class
