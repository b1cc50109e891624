' Turns pond, channel and seepage input records into computed series and rates, all through shared
' functions that read a data object and write into an analysis object or return a number. The two
' series builders clear and refill ana.AnaRainKyodo and ana.AnaRainHakei: other ClassBO2Calc
' routines first fill the per-interval rows, and the builders then derive intensity, discharge,
' depth and time stamps from them. Several functions evaluate the same four intensity formula
' forms (types 0 to 3) from a, b, n and m coefficients. CalcSintouDischarge stores the shared
' HeadTerm and FlowTerm before it dispatches, and the flux and seepage functions measure head from
' those fields, so their results depend on which facility was set last. A grid search finds the
' level of least specific energy for a channel section.
Partial Public Class ClassBO2Calc

    Partial Friend Class Α

        ''' <summary>比エネルギーが最小となる水深を収束計算で求める</summary>
        Friend Shared Function SolveRiverWaterLevel(ByVal riverShape As Object,
                                  ByVal flow As Double, ByVal extraValue As Double) As Double

            ' Runs a ten-interval grid search. Each pass samples 11 levels from amin to amax,
            ' keeps the index of least energy, and narrows the range to that sample's two
            ' neighbours. An interior winner cuts the width to a fifth (5, 1, 0.2 …), so about
            ' nine passes reach the 0.00001 tolerance. The search starts over 0 to 5 and only
            ' narrows, so the result stays in that range, up to rounding in the running sum.
            ' riverShape must be a ClsRiverShapeData, or the DirectCast throws.
            Dim count As Integer
            ' levels and energies hold indices 0 to 10, which is 11 samples, and every pass
            ' overwrites all of them.
            Dim levels(10) As Double
            Dim energies(10) As Double
            Dim ansSaveCount As Integer
            Dim amax As Double

            Dim 全流水断面積 As Double
            Dim 全潤辺 As Double
            Dim 径深 As Double
            Dim 水面幅 As Double

            Dim amin As Double
            Dim daa As Double

            Dim kari1 As Double

            amin = 0#
            amax = 5

            Do

                ' daa is a tenth of the range, so the samples are amin, amin+daa, …, amax. On the
                ' first pass these are 0, 0.5, …, 5.0.
                daa = (amax - amin) / 10
                kari1 = amin
                ansSaveCount = 0
                count = 0

                Do

                    ' kari1 grows by repeated addition, so later samples can drift from amin +
                    ' count × daa by rounding.
                    levels(count) = kari1

                    'カスタム断面の横断面特性計算
                    DirectCast(riverShape, ClassBO2Data.ClsBo2Data.ClsRiverShapeData).calRiverTokuseiNomal(kari1,
                     全流水断面積, 全潤辺, 径深, 水面幅)

                    ' Of the four locals passed to calRiverTokuseiNomal, only 全流水断面積 is read
                    ' afterwards.
                    If 全流水断面積 > 0 Then
                        ' This is the specific energy h + Q^2/(2g*全流水断面積^2), evaluated with
                        ' 全流水断面積 as returned for this level.
                        energies(count) = (flow ^ 2) / (2 * Gravity * (全流水断面積 ^ 2)) + kari1
                    Else
                        ' A huge energy makes a level with no positive 全流水断面積 lose every
                        ' comparison, unless all samples in the pass have none.
                        energies(count) = 10000000000.0

                    End If

                    kari1 = kari1 + daa

                    ' Strict less-than keeps the earliest sample on ties. On count 0 the sample is
                    ' compared with itself, so index 0 wins unless a later sample is strictly
                    ' lower.
                    If energies(count) < energies(ansSaveCount) Then
                        ansSaveCount = count
                    End If

                    count += 1

                Loop Until count > 10

                ' A winner at index k gives the new range levels(k−1) to levels(k+1). For example,
                ' a first-pass winner at 3 (level 1.5) gives 1.0 to 2.0 with a next step of 0.1. A
                ' winner at 0 has no left neighbour and gives levels(0) to levels(1), which is
                ' only a tenth of the old width.
                If (ansSaveCount > 0) Then
                    amin = levels(ansSaveCount - 1)
                Else
                    amin = levels(0)
                End If

                ' A winner at 10 likewise keeps only levels(9) to levels(10).
                If (ansSaveCount < 10) Then
                    amax = levels(ansSaveCount + 1)
                Else
                    amax = levels(10)
                End If

            Loop Until Math.Abs(amax - amin) < 0.00001

            ' The answer is the midpoint of the final bracket, which is narrower than 0.00001.
            SolveRiverWaterLevel = (amax + amin) / 2

        End Function

        ''' <summary>降雨波形の作成</summary>
        Friend Shared Sub BuildPondOneRainAnalysis(ByVal data As Object, ByRef ana As ClsBo2AnaData.ClsAnaPondOne)
            ' Builds the series in two lists. AnaRainKyodo holds per-interval rows; AnaRainHakei
            ' holds the ordered time series, bracketed by zero rows. dt (KozuiArrivalTime,
            ' converted by CLng) is the step used for times and depths, and the continuation loops
            ' need dt > 0 to advance. data must be a ClsPondOneData.
            Dim pond As ClassBO2Data.ClsBo2Data.ClsPondOneData = DirectCast(data, ClassBO2Data.ClsBo2Data.ClsPondOneData)
            Dim seqNo As Integer
            Dim c1 As Integer

            Dim dt As Long = CLng(pond.KozuiArrivalTime) '計算用時間間隔
            Dim ndt As Long = 0 '計算用時間概念
            Dim dtl As Double = pond.ShoriKuiki_AllMenseki        '流域面積
            Dim dtl_K As Double = pond.ShoriKuiki_AllExtKeisu       '全流域有効係数

            ana.GuidValue = pond.GuidValue

            ' Both lists are emptied first. The exit below therefore leaves both empty, and the
            ' count exit leaves only what the fill routine produced.
            ana.AnaRainKyodo.Clear()
            ana.AnaRainHakei.Clear()

            If pond.PondPlanShoriKuiki = 1 Then
                Exit Sub
            End If

            '区間雨量
            Select Case pond.RainHakei
                ' RainHakei 0 to 3 use CalRainKyodoData and 4 uses CalRainKyodoData_Jisseki. Any
                ' other value fills nothing, and the count check below then exits.
                Case = 0, 1, 2, 3
                    Call ClassBO2Calc.CalRainKyodoData(pond, ana.AnaRainKyodo)

                Case = 4 '実績降雨
                    Call ClassBO2Calc.CalRainKyodoData_Jisseki(pond, ana.AnaRainKyodo)

            End Select

            ' With one row or none there is no series to build.
            If ana.AnaRainKyodo.Count <= 1 Then
                Exit Sub
            End If

            Dim kukanCount As Integer = ana.AnaRainKyodo.Count '計算回数

            If kukanCount = 0 Then
                Exit Sub
            End If

            Select Case pond.RainHakei
                Case = 0, 1, 2, 3
                    ' For types 0 to 3, Nrt = No × Rt and Ri is this row's Nrt minus the previous
                    ' row's. For example, Rt 60, 40, 30 give Nrt 60, 80, 90 and Ri 60, 20, 10. Q
                    ' is dtl_K × Ri × dtl × 0.0027777…, which is one 360th.
                    seqNo = 0
                    For c1 = 0 To kukanCount - 1
                        seqNo = seqNo + 1
                        ana.AnaRainKyodo(c1).No = seqNo
                        ana.AnaRainKyodo(c1).Nrt = seqNo * ana.AnaRainKyodo(c1).Rt
                        If c1 = 0 Then
                            ana.AnaRainKyodo(c1).Ri = ana.AnaRainKyodo(c1).Nrt
                        Else
                            ana.AnaRainKyodo(c1).Ri = ana.AnaRainKyodo(c1).Nrt - ana.AnaRainKyodo(c1 - 1).Nrt
                        End If
                        ana.AnaRainKyodo(c1).Q = 0.002777777777777778 * dtl_K * ana.AnaRainKyodo(c1).Ri * dtl
                    Next c1

                Case = 4 '実績降雨
                    ' For recorded rainfall, Ri rescales each row's Rt by 60/dt. For example, Rt 5
                    ' with dt 10 gives Ri 30. Q uses the same factor as above.
                    seqNo = 0
                    For c1 = 0 To kukanCount - 1
                        seqNo = seqNo + 1
                        ana.AnaRainKyodo(c1).No = seqNo
                        ana.AnaRainKyodo(c1).Ri = ana.AnaRainKyodo(c1).Rt * 60 / dt
                        ana.AnaRainKyodo(c1).Q = 0.002777777777777778 * dtl_K * ana.AnaRainKyodo(c1).Ri * dtl
                    Next c1
            End Select

            ' peakCount (computed below) is kukanCount × PeakRatio rounded half up. It uses the
            ' count before any continuation rows are added: for example, 12 × 0.4 = 4.8 becomes 5.
            ' Type 3 uses it to decide how many leading rows go in front.
            Dim peakRatio As Double = pond.PeakRatio 'ピーク降雨位置
            Dim peakCount As Integer
            Dim nextPos As Integer = 0
            Dim firstRi As Double '雨量強度（流域平均)

            '計算回数
            peakCount = CInt(Fix(kukanCount * peakRatio + 0.5))

            '継続時間開始位置
            nextPos = pond.RainHakeiNextPos
            ' firstRi, the first row's Ri, is the threshold that types 0 to 2 use below to decide
            ' whether a row takes its successor's values.
            firstRi = ana.AnaRainKyodo(0).Ri

            '区間雨量形状データをコピー
            Dim kyodoList As List(Of ClsBo2AnaData.ClsAnaRainKyodo)
            ' Continuation rows are appended to kyodoList, not to ana.AnaRainKyodo, so the stored
            ' interval rows keep only the filled data.
            kyodoList = BochoApp.AppGlobals.Bo2data.DeepCopy(Of List(Of ClsBo2AnaData.ClsAnaRainKyodo))(ana.AnaRainKyodo)

            ' Continuation extends the series past the first day in bands. Each band has a
            ' constant per-hour value taken from differences of the cumulative totals r24, r48,
            ' r72 and r120. Band ends in dt1 are in minutes.
            If (pond.RainContinueFlag = 1) Then
                Dim rainPat As Integer '降雨パターン数
                Dim dt1(2) As Long '対象時間領域
                Dim dRi(2) As Double '対象時間領域の任意時間雨量

                Dim r24 As Double
                Dim r48 As Double
                Dim r72 As Double
                Dim r120 As Double
                Dim kyodo As ClsBo2AnaData.ClsAnaRainKyodo

                Dim c2 As Integer '連続降雨パターンの処理回数

                rainPat = 0
                r24 = pond.RainR24
                r48 = pond.RainR48
                r72 = pond.RainR72
                r120 = pond.RainR120

                ' A duration of 48 gives one band ending at 2880, and 72 gives two bands.
                ' Durations 73 to 96, and 120, add a third band that ends at RainContinueTime × 60
                ' and spreads r120 − r72 over the hours past 72; for example, 96 divides by 24.
                ' Any other duration leaves rainPat at 0 and adds nothing.
                Select Case pond.RainContinueTime
                    Case 48
                        rainPat = 1
                        dt1(0) = 48 * 60 'dt1には計算の後の時間単位[min]を使用する。
                        dRi(0) = (r48 - r24) / 24
                    Case 72
                        rainPat = 2
                        dt1(0) = 48 * 60
                        dt1(1) = 72 * 60
                        dRi(0) = (r48 - r24) / 24
                        dRi(1) = (r72 - r48) / 24
                    Case 73 To 96
                        rainPat = 3
                        dt1(0) = 48 * 60
                        dt1(1) = 72 * 60
                        dt1(2) = pond.RainContinueTime * 60
                        dRi(0) = (r48 - r24) / 24
                        dRi(1) = (r72 - r48) / 24
                        dRi(2) = (r120 - r72) / (pond.RainContinueTime - 72)
                    Case 120
                        rainPat = 3
                        dt1(0) = 48 * 60
                        dt1(1) = 72 * 60
                        dt1(2) = pond.RainContinueTime * 60
                        dRi(0) = (r48 - r24) / 24
                        dRi(1) = (r72 - r48) / 24
                        dRi(2) = (r120 - r72) / (pond.RainContinueTime - 72)
                End Select

                '時間dtの初期位置
                ndt = 0
                ' ndt becomes the largest multiple of dt not above 1440, so band rows continue the
                ' dt grid. For example, dt 7 gives ndt 1435.
                Do Until ndt + dt > 1440
                    ndt = ndt + dt
                Loop

                '連続降雨パターンの処理回数分ループ
                For c2 = 0 To rainPat - 1
                    '時間ndtに於ける任意時間雨量を作成する。
                    Do Until ndt + dt > dt1(c2)
                        ' A row is added for each dt step that fits entirely before the band end,
                        ' and ndt carries over from band to band. For example, dt 10 with a band
                        ' ending at 2880 adds 144 rows, for ndt 1450 through 2880.
                        ndt = ndt + dt
                        kyodo = New ClsBo2AnaData.ClsAnaRainKyodo
                        ' seqNo continues from the last interval row, so No stays consecutive
                        ' across the appended rows.
                        seqNo = seqNo + 1
                        kyodo.No = seqNo
                        kyodo.Ri = dRi(c2)
                        ' Q uses the same one-360th factor as the interval rows, so appended rows
                        ' are on the same scale.
                        kyodo.Q = 0.002777777777777778 * dtl_K * kyodo.Ri * dtl
                        kyodoList.Add(kyodo)
                    Loop
                Next c2

            End If

            ' From here on, kukanCount includes the appended continuation rows.
            kukanCount = kyodoList.Count

            For c1 = 0 To kukanCount - 1
                Dim hakei As ClsBo2AnaData.ClsAnaRainHakei = New ClsBo2AnaData.ClsAnaRainHakei

                Select Case pond.RainHakei
                    Case = 0, 1, 2 '石黒算定式 第1 2種モデル
                        ' For types 0 to 2, a row that is not last and whose Ri exceeds firstRi
                        ' takes the next row's Ri and Q. The last row, and rows at or below
                        ' firstRi, keep their own values. Uryo is Ri × dt/60: for example, Ri 30
                        ' with dt 10 gives 5.
                        If (c1 < kukanCount - 1) And (kyodoList(c1).Ri > firstRi) Then
                            hakei.Ri = kyodoList(c1 + 1).Ri
                            hakei.Qo = kyodoList(c1 + 1).Q
                        Else
                            hakei.Ri = kyodoList(c1).Ri
                            hakei.Qo = kyodoList(c1).Q
                        End If
                        hakei.Uryo = hakei.Ri * (dt / 60)

                    Case = 3 '石黒算定式 第3種モデル
                        ' Type 3 reads IshiguroRt instead of Ri and recomputes Qo with the same
                        ' factor used for Q.
                        hakei.Ri = kyodoList(c1).IshiguroRt
                        hakei.Qo = 0.002777777777777778 * dtl_K * hakei.Ri * dtl
                        hakei.Uryo = hakei.Ri * (dt / 60)

                    Case = 4 '実績降雨
                        hakei.Ri = kyodoList(c1).Ri
                        hakei.Qo = kyodoList(c1).Q
                        hakei.Uryo = hakei.Ri * (dt / 60)
                End Select

                Select Case pond.RainHakei
                    ' Placement sets the shape of the series. Types 0 and 4 keep row order, while
                    ' type 2 inserts each row at the front and so reverses the order.
                    Case = 0 '連続
                        ana.AnaRainHakei.Add(hakei)

                    Case = 1 '単一ピーク
                        ' Type 1 grows outward from the first row, alternating between appending
                        ' and inserting at the front, starting from RainHakeiNextPos. For example,
                        ' rows A to E with nextPos 0 give E C A B D. A nextPos other than 0 or 1
                        ' adds only the first row.
                        If c1 = 0 Then
                            ana.AnaRainHakei.Add(hakei)
                        Else
                            Select Case nextPos
                                Case = 0
                                    ana.AnaRainHakei.Add(hakei)
                                    nextPos = 1
                                Case = 1
                                    ana.AnaRainHakei.Insert(0, hakei)
                                    nextPos = 0
                            End Select
                        End If

                    Case = 2 '単一片寄せ
                        ana.AnaRainHakei.Insert(0, hakei)

                    Case = 3 '複数山
                        ' Type 3 puts the first peakCount rows at the front in reverse order and
                        ' appends the rest. For example, peakCount 3 turns A B C D E into C B A D
                        ' E.
                        If c1 < peakCount Then
                            ana.AnaRainHakei.Insert(0, hakei)
                        Else
                            ana.AnaRainHakei.Add(hakei)
                        End If

                    Case = 4 '実績降雨
                        ana.AnaRainHakei.Add(hakei)

                End Select
            Next c1

            ' Types 0 to 3 get a zero row prepended. Type 4 instead zeroes its own first row, so
            ' it ends one row shorter than a design type with the same row count.
            If pond.RainHakei < 4 Then
                Dim h As ClsBo2AnaData.ClsAnaRainHakei = New ClsBo2AnaData.ClsAnaRainHakei
                h.Ri = 0
                h.Qo = 0
                h.Uryo = 0
                ana.AnaRainHakei.Insert(0, h)
            ElseIf kukanCount > 0 Then
                ana.AnaRainHakei(0).Ri = 0
                ana.AnaRainHakei(0).Qo = 0
                ana.AnaRainHakei(0).Uryo = 0
            End If

            Dim lastHakei As ClsBo2AnaData.ClsAnaRainHakei = New ClsBo2AnaData.ClsAnaRainHakei

            lastHakei.Ri = 0
            lastHakei.Qo = 0
            lastHakei.Uryo = 0
            ' A zero row always closes the series.
            ana.AnaRainHakei.Add(lastHakei)

            ' Both branches number rows from 1 and set Time = dt × index, so the series runs 0,
            ' dt, 2dt, and so on. For example, dt 10 gives 0, 10, 20.
            Select Case pond.RainHakei
                Case = 4
                    For c1 = 0 To ana.AnaRainHakei.Count - 1
                        ana.AnaRainHakei(c1).No = c1 + 1
                        ana.AnaRainHakei(c1).Time = dt * c1
                    Next c1
                Case Else
                    For c1 = 0 To ana.AnaRainHakei.Count - 1
                        ana.AnaRainHakei(c1).No = c1 + 1
                        ana.AnaRainHakei(c1).Time = dt * c1
                    Next c1
            End Select

        End Sub


        Friend Shared Function CalcRunoffRateByType(ByVal unitType As Integer, ByVal formulaType As Integer, ByVal duration As Integer, ByVal coefA As Double, ByVal coefB As Double, _
                                  ByVal coefN As Double, ByVal coefM As Double) As Double

            ' Evaluates one of four forms, with k = coefN/coefM: type 0 is a/(t^k+b), 1 is
            ' a/(t+b)^k, 2 is a/(√t+b)^k and 3 is a(b/t)^k. A duration of 0 or less, an unknown
            ' type or a zero denominator returns 0. unitType 1 divides the duration by 60 first.
            ' For example, type 0 with A 5000, B 40, k 1 and duration 60 gives 50.
            Dim w1 As Double

            w1 = 0

            If duration > 0 Then

                ' coefM of 0 is treated as 1, so k never divides by zero.
                If coefM = 0 Then coefM = 1

                Dim n As Double
                Dim k As Double

                n = CDbl(duration)
                k = coefN / coefM

                If unitType = 1 Then
                    n = n / 60
                End If

                Select Case formulaType
                    Case Is = 0
                        ' The empty Then branch leaves w1 at 0 instead of dividing by zero. Type 3
                        ' needs no such check, because n > 0 inside this block.
                        If n ^ k + coefB = 0 Then
                        Else
                            w1 = coefA / (n ^ k + coefB)
                        End If
                    Case Is = 1
                        If (n + coefB) ^ k = 0 Then
                        Else
                            w1 = coefA / (n + coefB) ^ k
                        End If
                    Case Is = 2
                        If (Math.Sqrt(n) + coefB) ^ k = 0 Then
                        Else
                            w1 = coefA / (Math.Sqrt(n) + coefB) ^ k
                        End If
                    Case Is = 3
                        w1 = coefA * (coefB / n) ^ k
                End Select
            End If

            CalcRunoffRateByType = w1

        End Function


        Friend Shared Function CalcPondOneDailyRate(ByVal data As Object) As Double
            Dim pond As ClassBO2Data.ClsBo2Data.ClsPondOneData = DirectCast(data, ClassBO2Data.ClsBo2Data.ClsPondOneData)
            ' Evaluates the pond's formula (KouuKyodoSiki, using the same four forms) at a fixed
            ' 1440, or at 24 when TiTani is 1, then multiplies by 24. For example, type 0 with a
            ' 4800, b 36 and n = m gives 4800/1476 ≈ 3.252, times 24 ≈ 78.05. An m1 of 0, or a
            ' zero denominator, follows Double arithmetic to Infinity or NaN. An unknown type
            ' returns 0.
            Dim gfpCoperateationPosition As Integer = pond.TiTani
            Dim gAt1 As Double
            Dim gBt1 As Double
            Dim gDt1 As Double
            Dim gfm1 As Double
            Dim gTime As Double
            Dim goAns As Double
            Dim gForm As Double = 1

            gAt1 = CDbl(pond.a1)
            gBt1 = CDbl(pond.b1)
            gfm1 = CDbl(pond.n1)
            gDt1 = CDbl(pond.m1)

            gTime = 1440
            If gfpCoperateationPosition = 1 Then
                gTime = gTime / 60
            End If
            gForm = gfm1 / gDt1
            Select Case pond.KouuKyodoSiki
                Case = 0
                    goAns = gAt1 / (gTime ^ gForm + gBt1)
                Case = 1
                    goAns = gAt1 / (gTime + gBt1) ^ gForm
                Case = 2
                    goAns = gAt1 / (Math.Sqrt(gTime) + gBt1) ^ gForm
                Case = 3
                    goAns = gAt1 * (gBt1 / gTime) ^ gForm
            End Select
            goAns = goAns * 24

            CalcPondOneDailyRate = goAns
        End Function

        Friend Shared Function CalcKasenDailyRate(ByVal data As Object) As Double
            Dim kasen As ClassBO2Data.ClsBo2Data.ClsKasenData = DirectCast(data, ClassBO2Data.ClsBo2Data.ClsKasenData)
            ' Performs the same computation as CalcPondOneDailyRate, but reads TiTani, the a, b, n
            ' and m coefficients and KouuKyodoSiki from a ClsKasenData.
            Dim gfpCoperateationPosition As Integer = kasen.TiTani
            Dim gAt1 As Double
            Dim gBt1 As Double
            Dim gDt1 As Double
            Dim gfm1 As Double
            Dim gTime As Double
            Dim goAns As Double
            Dim gForm As Double = 1

            gAt1 = CDbl(kasen.a1)
            gBt1 = CDbl(kasen.b1)
            gfm1 = CDbl(kasen.n1)
            gDt1 = CDbl(kasen.m1)

            gTime = 1440
            If gfpCoperateationPosition = 1 Then
                gTime = gTime / 60
            End If
            gForm = gfm1 / gDt1
            Select Case kasen.KouuKyodoSiki
                Case = 0
                    goAns = gAt1 / (gTime ^ gForm + gBt1)
                Case = 1
                    goAns = gAt1 / (gTime + gBt1) ^ gForm
                Case = 2
                    goAns = gAt1 / (Math.Sqrt(gTime) + gBt1) ^ gForm
                Case = 3
                    goAns = gAt1 * (gBt1 / gTime) ^ gForm
            End Select
            goAns = goAns * 24

            CalcKasenDailyRate = goAns
        End Function

        ''' <summary>三角形降雨波形の作成</summary>
        Friend Shared Sub BuildSankakuPondAnalysis(ByVal data As Object, ByRef ana As ClsBo2AnaData.ClsAnaPondOne)
            ' Builds the series from rows filled by CalRainKyodoData_Sankaku. It uses the same
            ' clearing and early exits as BuildPondOneRainAnalysis. Rows keep their fill order,
            ' with no continuation bands and no reordering.
            Dim pond As ClassBO2Data.ClsBo2Data.ClsPondOneData = DirectCast(data, ClassBO2Data.ClsBo2Data.ClsPondOneData)
            Dim t As Double '雨水流入時刻[分]
            Dim d As Integer
            Dim c1 As Integer

            Dim dtl As Double = pond.ShoriKuiki_AllMenseki 'm2    '排水区域面積 [m2]
            Dim dtl_K As Double = pond.ShoriKuiki_AllExtKeisu '全流域有効係数

            ana.GuidValue = pond.GuidValue

            ' t (KozuiArrivalTime) sets both the Q factor and the time step for series that are
            ' not type 4.
            t = pond.KozuiArrivalTime

            ana.AnaRainKyodo.Clear()
            ana.AnaRainHakei.Clear()

            If pond.PondPlanShoriKuiki = 1 Then
                Exit Sub
            End If

            Call ClassBO2Calc.CalRainKyodoData_Sankaku(pond, ana.AnaRainKyodo)

            '流下型の場合　区間雨量
            If ana.AnaRainKyodo.Count <= 1 Then Exit Sub

            Dim dt_keika As Long = pond.StepTime
            Dim kyodo6 As ClsBo2AnaData.ClsAnaRainHakei

            d = 0
            For c1 = 0 To ana.AnaRainKyodo.Count - 1
                d = d + 1
                ana.AnaRainKyodo(c1).No = d
                ' Ri scales Rt by 60/StepTime, so a StepTime of 0 gives a non-finite Ri. Q is
                ' 0.8/(3.6 × t/60) × dtl_K × Rt × dtl × 0.01: for example, t 30 gives a leading
                ' factor of 0.8/1.8 ≈ 0.444.
                ana.AnaRainKyodo(c1).Ri = ana.AnaRainKyodo(c1).Rt * (60 / dt_keika)
                ana.AnaRainKyodo(c1).Q = (0.8 / (3.6 * (t / 60))) * dtl_K * ana.AnaRainKyodo(c1).Rt * (dtl * 0.01)
            Next c1

            For c1 = 0 To ana.AnaRainKyodo.Count - 1
                kyodo6 = New ClsBo2AnaData.ClsAnaRainHakei
                ' Uryo takes the raw Rt, whereas BuildPondOneRainAnalysis derives it from Ri and
                ' dt.
                kyodo6.Rt = ana.AnaRainKyodo(c1).Rt
                kyodo6.Ri = ana.AnaRainKyodo(c1).Ri
                kyodo6.Qo = ana.AnaRainKyodo(c1).Q
                kyodo6.Uryo = ana.AnaRainKyodo(c1).Rt
                ana.AnaRainHakei.Add(kyodo6)
            Next
            ' The first row is zeroed in place rather than having a zero row prepended, so after
            ' the closing zero row the series has one more row than AnaRainKyodo.
            ana.AnaRainHakei(0).Rt = 0
            ana.AnaRainHakei(0).Ri = 0
            ana.AnaRainHakei(0).Qo = 0
            ana.AnaRainHakei(0).Uryo = 0
            Dim lastHakei As ClsBo2AnaData.ClsAnaRainHakei = New ClsBo2AnaData.ClsAnaRainHakei

            lastHakei.Ri = 0
            lastHakei.Qo = 0
            lastHakei.Uryo = 0
            ana.AnaRainHakei.Add(lastHakei)

            ' Type 4 steps by StepTime. Any other type steps by t, with CLng rounding half to even
            ' at each index: for example, t 7.5 gives 0, 8, 15, 22.
            Select Case pond.RainHakei
                Case = 4
                    For c1 = 0 To ana.AnaRainHakei.Count - 1
                        ana.AnaRainHakei(c1).No = c1 + 1
                        ana.AnaRainHakei(c1).Time = dt_keika * c1
                    Next c1
                Case Else
                    For c1 = 0 To ana.AnaRainHakei.Count - 1
                        ana.AnaRainHakei(c1).No = c1 + 1
                        ana.AnaRainHakei(c1).Time = CLng(t * c1)
                    Next c1
            End Select
        End Sub

        Friend Shared Function CalcRainfallRateByType(ByVal unitType As Integer, _
                                                     ByVal formulaType As Integer, _
                                                     ByVal duration As Double, _
                                                     ByVal coefA As Double, _
                                                     ByVal coefB As Double, _
                                                     ByVal coefN As Double, _
                                                     ByVal coefM As Double) As Double
            ' Uses the same four forms as CalcRunoffRateByType, but takes a Double duration and
            ' has no guards. A coefM of 0, or a zero denominator, gives Infinity or NaN by Double
            ' arithmetic. An unknown formulaType returns 0.
            Dim gf As Double
            Dim gn As Double
            Dim rate As Double

            gf = coefN / coefM
            gn = duration
            ' unitType 1 divides the duration by 60 before evaluation, exactly as
            ' CalcRunoffRateByType does.
            If unitType = 1 Then
                gn = duration / 60
            End If

            Select Case formulaType
                Case = 0
                    rate = coefA / (gn ^ gf + coefB)
                Case = 1
                    rate = coefA / (gn + coefB) ^ gf
                Case = 2
                    rate = coefA / (Math.Sqrt(gn) + coefB) ^ gf
                Case = 3
                    rate = coefA * (coefB / gn) ^ gf
            End Select

            CalcRainfallRateByType = rate

        End Function

        ''' <summary>次式より得た流出量[m3/min]を累加する。(単位 m3/min)</summary>
        Friend Shared Function CalcSintouDischarge(ByVal level As Double, ByRef sintou As ClassBO2Data.ClsBo2Data.ClsSintouInputData) As Double    '施設中心高から下部の漏水量
            ' Dispatches on SintouNo to model routines 1 to 7 and multiplies each result by
            ' SintouNum, except type 2, whose result is used as returned. Numbers outside 1 to 7
            ' match no case and return 0.
            Dim ka As Integer = 0
            Dim vb As Double = 0

            ka = sintou.SintouNo
            ' HeadTerm (the top level) and FlowTerm (the top level minus the depth) are shared
            ' fields, and they are set before any early return. CalcSintouWaterFlux and the
            ' seepage type functions measure head from them, so those functions use whichever
            ' facility was last passed here.
            HeadTerm = sintou.SintouTopLevel
            FlowTerm = sintou.SintouTopLevel - sintou.SintouDepth

            ' An empty top-level text returns 0, whatever the numeric fields hold.
            If sintou.SintouTopLevelText = "" Then
                Return vb
            End If

            ' The depth check applies only when SintouNo is above 7; types 1 to 7 run at any
            ' depth.
            If (sintou.SintouDepth < 0.001) And ka > 7 Then
                Return vb
            End If

            Select Case ka
                Case Is = 1
                    Dim gq As Double = sintou.SintouAbilityQ
                    Dim ge As Double = sintou.SintouLength
                    Dim ga As Double = sintou.SintouInclinationA
                    Dim gha As Double = sintou.SintouInclinationLimitLevel
                    Dim number_ As Integer = sintou.SintouNum
                    vb = CalSintouModelType_1(level, gq, ge, ga, gha) * number_
                Case Is = 2
                    Dim gd As Double = sintou.SintouDepth
                    Dim s1 As Double = sintou.SintouBottomMensekiS1
                    Dim s2 As Double = sintou.SintouTopMensekiS2
                    Dim ko As Double = sintou.SintouPermeabilityKo
                    Dim cw As Double = sintou.SintouEffectiveFactorCw
                    Dim cm As Double = sintou.SintouEffectiveFactorCm
                    Dim gbe As Integer = sintou.SintouLoadWaterPressure '1:水平方向の水圧がある,0:水平方向の水圧がない
                    Dim spos As String = sintou.SintouSurfacePosition
                    vb = CalSintouModelType_2(level, gd, s1, s2, ko, cw, cm, gbe, spos)
                Case Is = 3
                    Dim gd As Double = sintou.SintouDepth
                    Dim gw As Double = sintou.SintouWidth
                    Dim ge As Double = sintou.SintouLength
                    Dim number_ As Integer = sintou.SintouNum
                    Dim ko As Double = sintou.SintouPermeabilityKo
                    Dim cw As Double = sintou.SintouEffectiveFactorCw
                    Dim cm As Double = sintou.SintouEffectiveFactorCm
                    Dim gbe As Integer = sintou.SintouLoadWaterPressure '1:水平方向の水圧がある,0:水平方向の水圧がない
                    Dim spos As String = sintou.SintouSurfacePosition
                    vb = CalSintouModelType_3(level, gd, gw, ge, ko, cw, cm, gbe, spos) * number_
                Case Is = 4
                    Dim gd As Double = sintou.SintouDepth
                    Dim gw As Double = sintou.SintouWidth
                    Dim number_ As Integer = sintou.SintouNum
                    Dim ko As Double = sintou.SintouPermeabilityKo
                    Dim cw As Double = sintou.SintouEffectiveFactorCw
                    Dim cm As Double = sintou.SintouEffectiveFactorCm
                    Dim gbe As Integer = sintou.SintouLoadWaterPressure '1:水平方向の水圧がある,0:水平方向の水圧がない
                    Dim spos As String = sintou.SintouSurfacePosition
                    vb = CalSintouModelType_4(level, gd, gw, ko, cw, cm, gbe, spos) * number_
                Case Is = 5
                    Dim gd As Double = sintou.SintouDepth
                    Dim gw As Double = sintou.SintouWidth
                    Dim number_ As Integer = sintou.SintouNum
                    Dim ko As Double = sintou.SintouPermeabilityKo
                    Dim cw As Double = sintou.SintouEffectiveFactorCw
                    Dim cm As Double = sintou.SintouEffectiveFactorCm
                    Dim gbe As Integer = sintou.SintouLoadWaterPressure '1:水平方向の水圧がある,0:水平方向の水圧がない
                    Dim spos As String = sintou.SintouSurfacePosition
                    vb = CalSintouModelType_5(level, gd, gw, ko, cw, cm, gbe, spos) * number_
                Case Is = 6
                    Dim gd As Double = sintou.SintouDepth
                    Dim gw As Double = sintou.SintouWidth
                    Dim ge As Double = sintou.SintouLength
                    Dim number_ As Integer = sintou.SintouNum
                    Dim ko As Double = sintou.SintouPermeabilityKo
                    Dim cw As Double = sintou.SintouEffectiveFactorCw
                    Dim cm As Double = sintou.SintouEffectiveFactorCm
                    Dim gbe As Integer = sintou.SintouLoadWaterPressure '1:水平方向の水圧がある,0:水平方向の水圧がない
                    Dim spos As String = sintou.SintouSurfacePosition
                    vb = CalSintouModelType_6(level, gd, gw, ge, ko, cw, cm, gbe, spos) * number_
                Case Is = 7
                    Dim gd As Double = sintou.SintouDepth
                    Dim gw As Double = sintou.SintouWidth
                    Dim ge As Double = sintou.SintouLength
                    Dim number_ As Integer = sintou.SintouNum
                    Dim ko As Double = sintou.SintouPermeabilityKo
                    Dim cw As Double = sintou.SintouEffectiveFactorCw
                    Dim cm As Double = sintou.SintouEffectiveFactorCm
                    Dim gbe As Integer = sintou.SintouLoadWaterPressure '1:水平方向の水圧がある,0:水平方向の水圧がない
                    Dim spos As String = sintou.SintouSurfacePosition
                    vb = CalSintouModelType_7(level, gd, gw, ge, ko, cw, cm, gbe, spos) * number_
            End Select
            ' Double.IsInfinity catches both signs of infinity but not NaN, which is returned as
            ' is.
            If Double.IsInfinity(vb) = True Then
                vb = 0
            End If
            Return vb

        End Function

        ''' <summary>透水量[m3/min]を累加する。</summary>
        Friend Shared Function CalcSintouWaterFlux(ByVal level As Double, ByVal abilityQ As Double, ByVal length As Double, ByVal inclinationA As Double, ByVal limitLevel As Double) As Double
            ' The base flux is abilityQ × length, and there is no flux when level is at or below
            ' FlowTerm. With a positive inclinationA, the function adds inclinationA × (level −
            ' HeadTerm), with level capped at limitLevel when FlowTerm ≤ limitLevel. For example,
            ' Q 0.01, length 10, A 0.002, HeadTerm 5 and level 6 give 0.1 + 0.002 = 0.102. A level
            ' below HeadTerm makes the added term negative.
            Dim vb As Double = abilityQ * length
            Dim gd1 As Double = 0

            If (level - FlowTerm) <= 0 Then
                CalcSintouWaterFlux = 0
                Exit Function
            End If
            If inclinationA > 0 Then
                ' level is ByVal, so the cap changes only this call's copy.
                If (FlowTerm <= limitLevel) Then
                    If (level > limitLevel) Then
                        level = limitLevel
                    End If
                End If
                gd1 = level - HeadTerm

                vb = abilityQ * length + inclinationA * gd1
            End If
            Return vb

        End Function

        ''' <summary>地下水平方向の透水量[m3/min]を累加する</summary>
        Friend Shared Function CalcSintouSeepageType2(ByVal level As Double, ByVal depth As Double, ByVal dimension1 As Double, ByVal dimension2 As Double, ByVal permeability As Double, _
                                  ByVal factorCw As Double, ByVal factorCm As Double, ByVal pressureFlag As Integer, ByVal surfacePosition As String) As Double
            ' The head h is level − FlowTerm, and an h of 0 or less returns 0. With pressureFlag
            ' 0, h is capped at depth, so the branch for h above depth runs only when pressureFlag
            ' is nonzero.
            Dim goAns As Double
            Dim gHighCalTemp As Double = 0
            Dim gAcnt As Double = 1
            Dim gfKr As Double = 0
            '============================================================
            gHighCalTemp = level - FlowTerm
            '============================================================
            If gHighCalTemp <= 0 Then goAns = 0 : GoTo WayOut

            gAcnt = 1

            If pressureFlag = 0 Then
                If gHighCalTemp > depth Then
                    gHighCalTemp = depth
                End If
            End If
            ' Above depth, the coefficient comes from InterpolateLinear over CalPf and CalKf_Type2
            ' values taken at depth and at h, keyed by CalPf with h and depth. At or below depth,
            ' it is CalKf_Type2(h) directly.
            If gHighCalTemp > depth Then
                Dim gfr0 As Double = CalPf(2, depth, dimension1, dimension2, depth, 1)
                Dim gfr As Double = CalPf(2, gHighCalTemp, dimension1, dimension2, gHighCalTemp, 1)
                Dim ga_max As Double = CalKf_Type2(depth)
                Dim ga_min As Double = CalKf_Type2(gHighCalTemp)
                gfKr = InterpolateLinear(CalPf(2, gHighCalTemp, dimension1, dimension2, depth, 1), gfr0, ga_max, gfr, ga_min)
            Else
                gfKr = CalKf_Type2(gHighCalTemp)
            End If
            gfKr = gfKr * gAcnt
            Dim vb As Double = factorCw * factorCm
            ' The result is permeability/3600 × coefficient × Cw × Cm × dimension1. For example,
            ' 3.6, 2, 1, 1 and 10 give 0.02. gAcnt stays 1 in this type.
            goAns = permeability / 3600 * gfKr * vb * dimension1
            '==================================================
WayOut:
            Return goAns
            '==================================================
        End Function

        ''' <summary>地下水平方向の透水量[m3/min]を累加する</summary>
        Friend Shared Function CalcSintouSeepageType3(ByVal level As Double, ByVal depth As Double, ByVal dimension1 As Double, ByVal dimension2 As Double, ByVal permeability As Double, _
                                   ByVal factorCw As Double, ByVal factorCm As Double, ByVal pressureFlag As Integer, ByVal surfacePosition As String) As Double
            Dim goAns As Double
            Dim gHighCalTemp As Double = 0  '
            Dim gAcnt As Double = 1         '
            Dim gfKr As Double = 0          '計算用
            Dim gm3temp As Integer          '
            ' gm3temp is the leading digit of surfacePosition, read through Val, so it is 0 when
            ' that character is not a digit.
            gm3temp = CInt(Val(Left(surfacePosition, 1)))
            '============================================================
            gHighCalTemp = level - FlowTerm
            If gHighCalTemp <= 0 Then goAns = 0 : GoTo WayOut

            If pressureFlag = 0 Then
                If gHighCalTemp > depth Then gHighCalTemp = depth
            End If


            ' gAcnt is CalPf with gm3temp divided by CalPf with 1, so a position starting with 1
            ' gives a factor of 1. Here the ratio applies to every digit, and gm3temp is not
            ' passed to CalKf_Type3.
            gAcnt = CalPf(3, depth, dimension1, dimension2, depth, gm3temp) / CalPf(3, depth, dimension1, dimension2, depth, 1)
            If gHighCalTemp > depth Then
                Dim pf_HiCalBox As Double
                pf_HiCalBox = CalPf(3, depth, dimension1, dimension2, depth, 1)
                Dim pf_HiCalTemp As Double = CalPf(3, gHighCalTemp, dimension1, dimension2, gHighCalTemp, 1) ''
                Dim ka_max As Double = CalKf_Type3(depth, dimension1)
                Dim ka_min As Double = CalKf_Type3(gHighCalTemp, dimension1)
                gfKr = InterpolateLinear(CalPf(3, gHighCalTemp, dimension1, dimension2, depth, 1), pf_HiCalBox, ka_max, pf_HiCalTemp, ka_min)
            Else
                gfKr = CalKf_Type3(gHighCalTemp, dimension1)
            End If
            gfKr = gfKr * gAcnt
            Dim vb As Double = factorCw * factorCm
            ' The combination matches type 2, but the final factor is dimension2.
            goAns = permeability / 3600 * gfKr * vb * dimension2
            '==================================================
WayOut:
            CalcSintouSeepageType3 = goAns
            '==================================================
        End Function

        ''' <summary>地下水平方向の透水量[m3/min]を累加する</summary>
        Friend Shared Function CalcSintouSeepageType4(ByVal level As Double, ByVal depth As Double, ByVal dimension1 As Double, ByVal permeability As Double, ByVal factorCw As Double, _
                                  ByVal factorCm As Double, ByVal pressureFlag As Integer, ByVal surfacePosition As String) As Double
            Dim goAns As Double
            Dim gHighCalTemp As Double = 0
            Dim gMenseki As Double = 0
            Dim gAcnt As Double = 1
            Dim gfKr As Double = 0
            Dim gm3temp As Integer
            ' There is no second dimension. gMenseki (0) fills that CalPf argument, gm3temp goes
            ' straight to CalKf_Type4, gAcnt stays 1, and the result has no dimension factor.
            gm3temp = CInt(Val(Left(surfacePosition, 1)))
            gHighCalTemp = level - FlowTerm
            If gHighCalTemp <= 0 Then goAns = 0 : GoTo WayOut
            '============================================================================
            If pressureFlag = 0 Then
                If gHighCalTemp > depth Then gHighCalTemp = depth
            End If
            gAcnt = 1
            If gHighCalTemp > depth Then
                Dim gf0 As Double = CalPf(4, depth, dimension1, gMenseki, depth, 1)
                Dim gf As Double = CalPf(4, gHighCalTemp, dimension1, gMenseki, gHighCalTemp, 1)
                Dim ga_max As Double = CalKf_Type4(depth, dimension1, gm3temp)
                Dim ga_min As Double = CalKf_Type4(gHighCalTemp, dimension1, gm3temp)
                gfKr = InterpolateLinear(CalPf(4, gHighCalTemp, dimension1, gMenseki, depth, 1), gf0, ga_max, gf, ga_min)
            Else
                gfKr = CalKf_Type4(gHighCalTemp, dimension1, gm3temp)
            End If
            gfKr = gfKr * gAcnt
            Dim vb As Double = factorCw * factorCm
            goAns = permeability / 3600 * gfKr * vb
            '==================================================
WayOut:
            Return goAns
            '==================================================
        End Function

        ''' <summary>地下水平方向の透水量[m3/min]を累加する</summary>
        Friend Shared Function CalcSintouSeepageType5(ByVal level As Double, ByVal depth As Double, ByVal dimension1 As Double, ByVal permeability As Double, ByVal factorCw As Double, _
                                   ByVal factorCm As Double, ByVal pressureFlag As Integer, ByVal surfacePosition As String) As Double
            Dim gm3temp As Integer
            Dim goAns As Double
            Dim gHighCalTemp As Double = 0
            Dim gMenseki As Double = 0
            Dim gAcnt As Double = 1
            Dim gfKr As Double = 0
            gm3temp = CInt(Val(Left(surfacePosition, 1)))
            ' Head handling matches type 2: h = level − FlowTerm, zero below that, and capped at
            ' depth when pressureFlag is 0.
            gHighCalTemp = level - FlowTerm
            If gHighCalTemp <= 0 Then goAns = 0 : GoTo WayOut
            '=========================================================================
            If pressureFlag = 0 Then
                If gHighCalTemp > depth Then gHighCalTemp = depth
            End If
            ' Only surface digits 6 and 7 get the CalPf ratio as gAcnt. gm3temp is then reset to 1
            ' before CalKf_Type5, so those positions use the digit-1 coefficient times the ratio.
            If gm3temp = 6 Or gm3temp = 7 Then

                gAcnt = CalPf(5, depth, dimension1, gMenseki, depth, gm3temp) / CalPf(5, depth, dimension1, gMenseki, depth, 1)
                gm3temp = 1
            Else
                gAcnt = 1
            End If
            If gHighCalTemp > depth Then
                Dim gf0 As Double = CalPf(5, depth, dimension1, gMenseki, depth, 1)
                Dim gf As Double = CalPf(5, gHighCalTemp, dimension1, gMenseki, gHighCalTemp, 1)
                Dim ga_max As Double = CalKf_Type5(depth, dimension1, gm3temp)
                Dim ga_min As Double = CalKf_Type5(gHighCalTemp, dimension1, gm3temp)
                gfKr = InterpolateLinear(CalPf(5, gHighCalTemp, dimension1, gMenseki, depth, 1), gf0, ga_max, gf, ga_min)
            Else
                gfKr = CalKf_Type5(gHighCalTemp, dimension1, gm3temp)
            End If
            gfKr = gfKr * gAcnt
            Dim vb As Double = factorCw * factorCm
            ' As in type 4, there is no dimension factor.
            goAns = permeability / 3600 * gfKr * vb
            '==================================================
WayOut:
            CalcSintouSeepageType5 = goAns
            '==================================================
        End Function

        ''' <summary>地下透水量を求める</summary>
        ''' <param name="level">対象水面レベル</param>
        Friend Shared Function CalcSintouSeepageType6(ByVal level As Double,
                                   ByVal depth As Double,
                                   ByVal dimension1 As Double,
                                   ByVal dimension2 As Double,
                                   ByVal permeability As Double,
                                   ByVal factorCw As Double,
                                   ByVal factorCm As Double,
                                   ByVal pressureFlag As Integer,
                                   ByVal surfacePosition As String) As Double

            Dim goAns As Double
            Dim gHighCalTemp As Double = 0
            Dim gAcnt As Double = 1   '計算用
            Dim gfKr As Double = 0    '計算用
            Dim gm3temp As Integer

            gm3temp = CInt(Val(Left(surfacePosition, 1)))
            gHighCalTemp = level - FlowTerm
            If gHighCalTemp <= 0 Then goAns = 0 : GoTo WayOut

            If pressureFlag = 0 Then
                If gHighCalTemp > depth Then gHighCalTemp = depth
            End If
            ' The scaling by digits 6 and 7 matches type 5, but dimension2 is passed to CalPf and
            ' to CalKf_Type6.
            If gm3temp = 6 Or gm3temp = 7 Then
                gAcnt = CalPf(6, depth, dimension1, dimension2, depth, gm3temp) / CalPf(6, depth, dimension1, dimension2, depth, 1)
                gm3temp = 1
            Else
                gAcnt = 1
            End If
            If gHighCalTemp > depth Then
                Dim gf0 As Double = CalPf(6, depth, dimension1, dimension2, depth, 1)
                Dim gf As Double = CalPf(6, gHighCalTemp, dimension1, dimension2, gHighCalTemp, 1)
                Dim ga_max As Double = CalKf_Type6(depth, dimension1, dimension2, gm3temp)
                Dim ga_min As Double = CalKf_Type6(gHighCalTemp, dimension1, dimension2, gm3temp)
                gfKr = InterpolateLinear(CalPf(6, gHighCalTemp, dimension1, dimension2, depth, 1), gf0, ga_max, gf, ga_min)
            Else
                gfKr = CalKf_Type6(gHighCalTemp, dimension1, dimension2, gm3temp)
            End If
            gfKr *= gAcnt
            Dim vb As Double = factorCw * factorCm
            goAns = permeability / 3600 * gfKr * vb
            '==================================================
WayOut:
            Return goAns
            '==================================================
        End Function

        Friend Shared Function CalcSintouSeepageType7(ByVal level As Double, ByVal depth As Double, ByVal dimension1 As Double, ByVal dimension2 As Double, ByVal permeability As Double, _
                                   ByVal factorCw As Double, ByVal factorCm As Double, ByVal pressureFlag As Integer, ByVal surfacePosition As String) As Double
            Dim goAns As Double
            Dim gHighCalTemp As Double = 0
            Dim gAcnt As Double = 1     '計算用
            Dim gfKr As Double = 0     '計算用
            Dim gm3temp As Integer
            ' Like type 4, but dimension2 is passed through, gm3temp goes straight to CalKf_Type7,
            ' gAcnt stays 1, and there is no dimension factor.
            gm3temp = CInt(Val(Left(surfacePosition, 1)))
            gHighCalTemp = level - FlowTerm
            If gHighCalTemp <= 0 Then goAns = 0 : GoTo WayOut
            '================================================================
            If pressureFlag = 0 Then
                If gHighCalTemp > depth Then gHighCalTemp = depth
            End If
            gAcnt = 1
            If gHighCalTemp > depth Then
                Dim gf0 As Double = CalPf(7, depth, dimension1, dimension2, depth, 1)
                Dim gf As Double = CalPf(7, gHighCalTemp, dimension1, dimension2, gHighCalTemp, 1)
                Dim ga_max As Double = CalKf_Type7(depth, dimension1, dimension2, gm3temp)
                Dim ga_min As Double = CalKf_Type7(gHighCalTemp, dimension1, dimension2, gm3temp)
                gfKr = InterpolateLinear(CalPf(7, gHighCalTemp, dimension1, dimension2, depth, 1), gf0, ga_max, gf, ga_min)
            Else
                gfKr = CalKf_Type7(gHighCalTemp, dimension1, dimension2, gm3temp)
            End If
            gfKr = gfKr * gAcnt
            Dim vb As Double = factorCw * factorCm
            goAns = permeability / 3600 * gfKr * vb
            '==================================================
WayOut:
            CalcSintouSeepageType7 = goAns
            '==================================================
        End Function

    End Class

End Class
