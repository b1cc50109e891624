' Prepares per-pond inputs for the runoff calculation and works out its outflow.
' CalRainKyodoData_Sankaku spreads each rainfall value over a triangle on the time-step grid.
' CalPondShape and CalPondShapeSekibun turn a level/area or level/volume table into a denser shape
' table with cumulative trapezoid volumes, and CalPondShapeTaisa cuts a given bottom volume off
' such a table. The shape routines share PondShapePoint and use WaterInput to tell points from the
' input table (True) from points they inserted (False); later passes key on that flag.
' CalPondShapeTaisa reads the WaterVolume and WaterOneSide that CalPondShape fills in. The two
' SumHoryuOutflow functions add up the flow of every outflow facility at a pond level, reading the
' class-level ConvergedFlag, SegmentIndex, HoryuEnabled and PumpStateFlags.
Imports BochoApp
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Partial Public Class ClassBO2Calc

#Region "Excel No1 Caliculate Sheet1 Methods Part"


    ''' <summary>
    ''' 三角荒木公式による降雨強度データ計算
    ''' </summary>
    ''' <param name="inpPond">参照池データ</param>
    ''' <param name="AnaRainKyodo">降雨強度データ（出力）</param>
    ''' <remarks></remarks>
    Public Shared Sub CalRainKyodoData_Sankaku(inpPond As ClassBO2Data.ClsBo2Data.ClsPondOneData, _
                                               AnaRainKyodo As List(Of ClsBo2AnaData.ClsAnaRainKyodo))
        ' Builds one row per AnaTicks step, then adds a triangle for each rainfall value into Rt,
        ' scaled by the magnification ratio. Value ii rises from zero at ii*AnaTicks to its full
        ' size NumKozui later, then falls back to zero 1.5*NumKozui after the peak. Overlapping
        ' triangles add up, and Ri rescales Rt by 60/AnaTicks. The arrival time is compared
        ' directly with times on the RainContinueTime*60 scale.
        Dim AnaTime As Long
        Dim NoDataTime As Long
        Dim RainTime As Double
        Dim NumKozui As Integer
        Dim AnaTicks As Integer

        ' CInt rounds the arrival time to a whole number, halves going to the even neighbour, and
        ' all of the triangle geometry below uses this rounded value.
        NumKozui = CInt(inpPond.KozuiArrivalTime)
        AnaTicks = inpPond.StepTime
        RainTime = inpPond.RainContinueTime * 60

        ' With a zero or negative arrival time nothing is done. AnaRainKyodo keeps whatever rows
        ' it already held, because the Clear below is skipped too.
        If NumKozui > 0 Then

            '0-降雨継続時間(秒)+5*洪水到達時間まで計算時間刻みの時刻　mNo.36,.58
            AnaRainKyodo.Clear()
            AnaTime = 0
            NoDataTime = 0

            ' The bound is inclusive, so RainTime 600, NumKozui 60 and AnaTicks 60 give rows at 0,
            ' 60, ..., 900, which is sixteen rows.
            Do While AnaTime <= RainTime + NumKozui * 5
                Dim AnaRainKyodoAdd As New ClsBo2AnaData.ClsAnaRainKyodo
                ' No counts from 1, so row No k takes RainFall(k - 1). Rows past the end of
                ' RainFall keep their default Uryo.
                NoDataTime = NoDataTime + 1
                AnaRainKyodoAdd.No = NoDataTime
                AnaRainKyodoAdd.Time = AnaTime

                'データ無しは設定しない
                If NoDataTime <= (inpPond.RainFall.Count) Then
                    AnaRainKyodoAdd.Uryo = inpPond.RainFall(NoDataTime - 1)
                End If

                ' Rt has to start at zero because every rainfall value's triangle is added onto it
                ' below.
                AnaRainKyodoAdd.Rt = 0.0

                AnaRainKyodo.Add(AnaRainKyodoAdd)
                AnaTime = AnaTime + AnaTicks
            Loop

            ' 降雨強度補正係数を設定　mNo.60
            Dim RainKakeritsu As Double = CDbl(inpPond.RainFallMagnificationRatio)

            Dim StartTime As Integer = 0
            Dim PeakTime As Integer
            Dim StartIdx As Integer = 0

            Dim StookTime As Integer
            Dim imoStookTime As Integer
            Dim tmpRT As Double
            Dim RainValue As Double
            Dim imoStparTime As Integer
            Dim ikisakiTime As Integer

            ' 降雨量毎に
            For ii As Integer = 0 To inpPond.RainFall.Count - 1

                ' 集中降雨開始時間
                '2015 10/4 m履歴No49
                PeakTime = StartTime + NumKozui
                ' The falling limb lasts 1.5 times the arrival time. The sum is stored in an
                ' Integer, so with an odd NumKozui the trailing half is rounded to even.
                StookTime = PeakTime + 1.5 * NumKozui

                RainValue = inpPond.RainFall(ii)

                '降雨強度を計算
                imoStparTime = 0

                ' 降雨強度リストにカウンタを合わせる
                For jj As Integer = StartIdx To AnaRainKyodo.Count - 1

                    ikisakiTime = AnaRainKyodo(jj).Time

                    ' Only rows strictly inside the triangle get a share; at its start and end
                    ' times the triangle is zero anyway.
                    If ((StartTime < ikisakiTime) And (ikisakiTime < StookTime)) Then

                        If ikisakiTime <= PeakTime Then
                            ' Rising limb; the Else branch is the falling limb. Take RainValue 10,
                            ' StartTime 0 and NumKozui 60: the row at 60 is the peak and gets 10.
                            ' With StookTime 150, the row at 120 gets (-10/90)*60 + 10 = 3.33.
                            tmpRT = (RainValue / (PeakTime - StartTime)) * (ikisakiTime - StartTime)
                        Else
                            tmpRT = ((-RainValue) / (StookTime - PeakTime)) * (ikisakiTime - PeakTime) + RainValue
                        End If

                        ' The share is multiplied by the magnification ratio and added, so several
                        ' rainfall values can pile up in one row.
                        AnaRainKyodo(jj).Rt = AnaRainKyodo(jj).Rt + CDbl(tmpRT * RainKakeritsu)

                        ' Once a row gets a share, imoStookTime stops following jj and stays at
                        ' the last row scanned before this triangle.
                        imoStparTime = 1

                    Else

                        ' Rows are in ascending Time, so once a row lies past StookTime no later
                        ' row can belong to this triangle.
                        If (AnaRainKyodo(jj).Time > StookTime) Then
                            Exit For
                        End If
                    End If

                    If imoStparTime = 0 Then
                        imoStookTime = jj
                    End If

                Next jj

                ' The next value's triangle starts AnaTicks later, so its scan starts here instead
                ' of at row 0. This skips rows that lie wholly before it. If no row got a share,
                ' this is the last row scanned.
                StartIdx = imoStookTime
                ' Each rainfall value's triangle starts one step after the previous one, so value
                ' ii starts at ii*AnaTicks.
                StartTime = StartTime + AnaTicks

            Next ii

            ' RI（mm/min)の計算　m履歴No36
            For ii As Integer = 0 To AnaRainKyodo.Count - 1
                ' 60 / AnaTicks is floating division. With AnaTicks 60 each Ri equals its Rt, and
                ' with AnaTicks 30 it is twice Rt.
                AnaRainKyodo(ii).Ri = (AnaRainKyodo(ii).Rt) * (60 / AnaTicks)
            Next

        End If

    End Sub

    ''' <summary>
    ''' 指定時刻を含む時間区間の値を返す
    ''' </summary>
    ''' <param name="LineX">値の系列</param>
    ''' <param name="dT">時間刻み</param>
    ''' <param name="timeX">時刻</param>
    ''' <param name="inpind"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function LookupStepValue(LineX As List(Of Double), _
                                           dT As Integer, _
                                           timeX As Long, _
                                           Optional ByVal inpind As Integer = 1) As Double
        ' Walks the intervals [i*dT, (i+1)*dT) from time 0 and returns LineX(i + 1), the element
        ' after the interval's index, for the interval holding timeX. For example, dT 60 and timeX
        ' 90 give LineX(2). Negative times, times at or beyond (Count - 1)*dT, and lists of fewer
        ' than two elements give 0.0.
        Dim AnaTime As Long
        Dim i As Integer
        Dim Ret As Double

        AnaTime = 0
        Ret = 0.0

        For i = 0 To LineX.Count - 2

            If (AnaTime <= timeX) And (timeX < AnaTime + dT) Then
                Ret = LineX(i + 1)
                Exit For
            End If

            AnaTime = AnaTime + dT

        Next

        Return Ret

    End Function


    ''' <summary>
    ''' 条件に応じ水面形および形状情報を生成する
    ''' </summary>
    ''' <param name="Method">0:解析データ水面形による形状変更、0以外:ピッチによる形状変更</param>
    ''' <param name="LevelPitch">レベルピッチ</param>
    ''' <param name="PondShape">元の水面形</param>
    ''' <param name="PondShapeMod">修正を加えた後の解析水面形状</param>
    ''' <remarks></remarks>
    Public Shared Sub CalPondShape(Method As Integer, _
                                   LevelPitch As Double, _
                                   ByRef PondShape As List(Of ClassBO2Data.ClsBo2Data.PondShapePoint), _
                                   ByRef PondShapeMod As List(Of ClassBO2Data.ClsBo2Data.PondShapePoint))

        ' With fewer than two points the method returns at once, and PondShapeMod is left as it
        ' was, not cleared.
        If PondShape.Count <= 1 Then
            Exit Sub   '水面形未設定
        End If

        If Method = 0 Then

            ' 解析データより水面形を生成する場合
            ' 貯留量の計算
            For i As Integer = 0 To PondShape.Count - 1
                ' In this mode every input point is flagged as entered and its volume is
                ' accumulated by the trapezoid rule. For example, areas 100 and 200 one unit of
                ' level apart add 150. The caller's PondShape points are updated in place.
                PondShape(i).WaterInput = True

                If i = 0 Then
                    PondShape(i).WaterVolume = 0.0
                Else
                    Dim MsekiU As Double
                    Dim MsekiS As Double
                    Dim Menseki As Double
                    Dim DeepS As Double
                    Dim DeepU As Double
                    MsekiS = PondShape(i - 1).WaterVolume
                    MsekiU = PondShape(i - 1).WaterMenseki
                    Menseki = PondShape(i).WaterMenseki
                    DeepU = PondShape(i - 1).WaterLevel
                    DeepS = PondShape(i).WaterLevel
                    PondShape(i).WaterVolume = (MsekiU + Menseki) * (DeepS - DeepU) / 2.0 + MsekiS
                End If
            Next

        Else

            ' レベルピッチより形状データを生成する場合
            LevelPitch = 0

        End If


        ' 解析水面形を作成
        PondShapeMod.Clear()

        ' PondShapeMod is rebuilt from scratch, with one new point per input point, each flagged
        ' as entered.
        For i As Integer = 0 To PondShape.Count - 1

            Dim PondShapeEl As New ClassBO2Data.ClsBo2Data.PondShapePoint

            PondShapeEl = New ClassBO2Data.ClsBo2Data.PondShapePoint(PondShape(i))
            PondShapeEl.WaterInput = True
            ' Negative areas are clamped to zero because the side length is taken as Sqrt(area).
            If PondShapeEl.WaterMenseki < 0 Then PondShapeEl.WaterMenseki = 0
            PondShapeEl.WaterOneSide = Math.Sqrt(PondShapeEl.WaterMenseki)
            PondShapeMod.Add(PondShapeEl)
        Next

        ' Levels and pitch are compared as integers in thousandths. The +0.1 before Fix keeps a
        ' product such as 0.25*1000 that lands just under a whole number from being cut to 249. In
        ' the level-volume mode LevelPitch was set to zero, so DeltaH is 0 and nothing is
        ' inserted.
        Dim DeltaH As Integer = CInt(Fix(LevelPitch * 1000 + 0.1))
        Dim hlwmod As Integer

        If DeltaH > 0 Then

            ' ピッチ水深のデータを追加する
            Dim DtH As Integer
            ' DtH walks a grid of multiples of DeltaH from level 0 and only ever increases, so
            ' each grid level is inserted at most once.
            DtH = 0

            For i As Integer = 0 To PondShape.Count - 2
                Dim hup As Integer = CInt(Fix(PondShape(i).WaterLevel * 1000 + 0.1))
                Dim hlw As Integer = CInt(Fix(PondShape(i + 1).WaterLevel * 1000 + 0.1))

                If DtH <= hup Then

                    ' Moves the grid past the pair's lower level so that inserted levels lie
                    ' strictly above it. For example, pitch 250 and hup 600 leave DtH at 750.
                    Do While DtH <= hup
                        DtH = DtH + DeltaH
                    Loop

                End If

                ' Earlier insertions shift indices, so the pair is found again in PondShapeMod by
                ' matching both of its levels.
                Do While (hup < DtH) And (DtH < hlw)
                    Dim imod As Integer

                    For imod = 0 To PondShapeMod.Count - 2
                        Dim hupmod As Integer = CInt(Fix(PondShapeMod(imod).WaterLevel * 1000 + 0.1))
                        hlwmod = CInt(Fix(PondShapeMod(imod + 1).WaterLevel * 1000 + 0.1))

                        If (hupmod = hup) And (hlwmod = hlw) Then
                            Exit For
                        End If
                    Next

                    ' If no pair matches, Exit For leaves the loop over PondShape, which ends all
                    ' further pitch insertion.
                    If imod > PondShapeMod.Count - 2 Then
                        Exit For
                    End If

                    ' Inserted points carry only a level and are flagged as not entered. With hup
                    ' 600, hlw 1200 and pitch 250, this adds levels 0.75 and 1.0 between the pair.
                    Do While DtH < hlwmod
                        Dim inpData As New ClassBO2Data.ClsBo2Data.PondShapePoint
                        inpData.WaterLevel = DtH / 1000.0
                        inpData.WaterInput = False

                        PondShapeMod.Insert(imod + 1, inpData)

                        imod = imod + 1
                        DtH = DtH + DeltaH
                    Loop
                Loop
            Next

        End If

        If Method = 0 Then

            ' 解析データより水面形を生成する場合
            ' 貯留量を計算する
            If DeltaH > 0 Then
                ' Between each pair of consecutive entered points, inserted points get a side
                ' length interpolated linearly in level and an area of side squared. For example,
                ' sides 10 and 20 at levels 0 and 1 give side 15 and area 225 at level 0.5.
                Dim DtH As Integer
                Dim DtH_U As Integer
                Dim DtH_S As Integer

                DtH = 0

                While True

                    ' The start search stops at Count - 2, so a found start point always has a
                    ' successor.
                    DtH_U = -1

                    ' 開始水位以降の水面形を検索
                    For IRIdx As Integer = DtH To PondShapeMod.Count - 2

                        ' 開始水位を検索
                        If PondShapeMod(IRIdx).WaterInput Then
                            DtH_U = IRIdx
                            Exit For
                        End If

                    Next

                    If DtH_U < 0 Then
                        Exit While ' 1:1データが設定されていない場合
                    End If

                    ' 終了水位
                    DtH_S = -1

                    ' 開始以降の水面形を検索
                    For IRIdx As Integer = DtH_U + 1 To PondShapeMod.Count - 1

                        If PondShapeMod(IRIdx).WaterInput Then
                            DtH_S = IRIdx
                            Exit For
                        End If

                    Next

                    If DtH_S < 0 Then
                        Exit While
                    End If

                    ' Adjacent entered points have nothing between them and are skipped.
                    If DtH_S - DtH_U > 1 Then

                        Dim DeepS As Double
                        Dim DeepU As Double

                        Dim TehenS As Double
                        Dim TehenU As Double

                        Dim MsekiS As Double
                        Dim MsekiU As Double

                        Dim RSB As Double
                        Dim RSL As Double

                        Dim RtSB As Double

                        Dim DeepR As Double

                        ' Here DeepS, TehenS, MsekiS and VolS belong to the lower entered point
                        ' (DtH_U), and the U variables belong to the upper one (DtH_S).
                        DeepS = PondShapeMod(DtH_U).WaterLevel
                        DeepU = PondShapeMod(DtH_S).WaterLevel

                        TehenS = PondShapeMod(DtH_U).WaterOneSide
                        TehenU = PondShapeMod(DtH_S).WaterOneSide

                        MsekiS = PondShapeMod(DtH_U).WaterMenseki
                        MsekiU = PondShapeMod(DtH_S).WaterMenseki

                        Dim VolS As Double = PondShapeMod(DtH_U).WaterVolume
                        Dim VolU As Double = PondShapeMod(DtH_S).WaterVolume

                        For IRIdx As Integer = DtH_U + 1 To DtH_S

                            DeepR = PondShapeMod(IRIdx).WaterLevel

                            RSB = (TehenU - TehenS) / (DeepU - DeepS) * (DeepR - DeepS) + TehenS

                            ' The upper entered point keeps its own area and volume rather than
                            ' recomputed ones.
                            If IRIdx < DtH_S Then
                                RSL = RSB * RSB
                                RtSB = (RSL + MsekiS) / 2.0 * (DeepR - DeepS) + VolS
                            Else
                                RSL = MsekiU
                                RtSB = VolU
                            End If

                            PondShapeMod(IRIdx).WaterOneSide = RSB
                            PondShapeMod(IRIdx).WaterMenseki = RSL
                            PondShapeMod(IRIdx).WaterVolume = RtSB

                        Next
                    End If

                    ' The next search starts at the upper entered point, which becomes the lower
                    ' end of the next pair.
                    DtH = DtH_S
                End While

            End If

            ' All volumes are rebuilt here as cumulative trapezoids over every point, overwriting
            ' the interpolated volumes above. What that pass leaves behind is the side and area of
            ' the inserted points.
            PondShapeMod(0).WaterVolume = 0

            For i As Integer = 1 To PondShapeMod.Count - 1
                Dim MsekiS As Double
                Dim MsekiU As Double
                Dim DeepR As Double

                MsekiS = PondShapeMod(i - 1).WaterMenseki
                MsekiU = PondShapeMod(i).WaterMenseki

                DeepR = PondShapeMod(i).WaterLevel - PondShapeMod(i - 1).WaterLevel
                Dim tumikiR As Double = (MsekiS + MsekiU) * DeepR / 2.0

                PondShapeMod(i).WaterVolume = tumikiR + PondShapeMod(i - 1).WaterVolume
            Next

        Else

            ' レベルピッチより水面形を生成する場合
            Dim DtH As Integer
            ' Here the input is read as level and volume. For each entered point after the first,
            ' the band below it gets the constant area dV/dh, which is written to the point and
            ' its predecessor. A copy at the same level is then inserted to carry the next band's
            ' area. Levels 0, 1, 2 with volumes 0, 100, 300 give (0, area 100), (1, 100), (1,
            ' 200), (2, 200).
            Dim DtH_U As Integer
            DtH = 0

            While True

                DtH_U = -1

                ' 開始水位
                ' 開始水位以降の水面形を検索
                For IRIdx As Integer = DtH To PondShapeMod.Count - 1
                    ' 開始水位を検索
                    If PondShapeMod(IRIdx).WaterInput Then
                        DtH_U = IRIdx
                        Exit For
                    End If
                Next

                If DtH_U < 0 Then
                    Exit While
                End If

                ' The first point only anchors the volume at zero; its area is set when the next
                ' entered point is processed.
                If DtH_U = 0 Then
                    '最初のデータの場合

                    PondShapeMod(DtH_U).WaterVolume = 0

                Else
                    Dim deepA As Double
                    Dim DeepS As Double
                    Dim DeepU As Double
                    Dim DeepR As Double
                    Dim cosHT As Double

                    deepA = PondShapeMod(DtH_U).WaterVolume - PondShapeMod(DtH_U - 1).WaterVolume

                    DeepS = PondShapeMod(DtH_U).WaterLevel
                    DeepU = PondShapeMod(DtH_U - 1).WaterLevel
                    DeepR = DeepS - DeepU

                    cosHT = deepA / DeepR
                    PondShapeMod(DtH_U).WaterMenseki = cosHT
                    PondShapeMod(DtH_U).WaterOneSide = Math.Sqrt(cosHT)

                    PondShapeMod(DtH_U - 1).WaterMenseki = cosHT
                    PondShapeMod(DtH_U - 1).WaterOneSide = Math.Sqrt(cosHT)

                    ' No copy follows the last point, because there is no band above it.
                    If DtH_U < PondShapeMod.Count - 1 Then
                        ' 最後でない場合
                        ' 水面形に追加する
                        Dim insData As New ClassBO2Data.ClsBo2Data.PondShapePoint

                        insData.WaterLevel = PondShapeMod(DtH_U).WaterLevel
                        insData.WaterVolume = PondShapeMod(DtH_U).WaterVolume
                        insData.WaterMenseki = PondShapeMod(DtH_U).WaterMenseki
                        insData.WaterInput = False

                        PondShapeMod.Insert(DtH_U + 1, insData)
                    End If
                End If

                ' Starting one past DtH_U skips the copy just inserted, which is flagged as not
                ' entered.
                DtH = DtH_U + 1
            End While

            ' Volumes are accumulated again from the stepped areas. The zero-height band between a
            ' point and its copy adds nothing, so the example gives 0, 100, 100, 300.
            Dim DeltaV As Double = 0
            PondShapeMod(0).WaterVolume = DeltaV

            For i As Integer = 1 To PondShapeMod.Count - 1
                Dim MsekiS As Double
                Dim MsekiU As Double
                Dim DeepS As Double
                Dim DeepU As Double

                MsekiS = PondShapeMod(i - 1).WaterMenseki
                MsekiU = PondShapeMod(i).WaterMenseki

                DeepS = PondShapeMod(i - 1).WaterLevel
                DeepU = PondShapeMod(i).WaterLevel

                PondShapeMod(i).WaterVolume = _
                PondShapeMod(i - 1).WaterVolume + (MsekiS + MsekiU) * (DeepU - DeepS) / 2.0
            Next

        End If

    End Sub


    ''' <summary>
    ''' 体積水深を設定し、必要により水面形を修正する
    ''' </summary>
    ''' <param name="TaisaValue">体積設定値</param>
    ''' <param name="TaisaMasu">底部の面積設定値</param>
    ''' <param name="PondShapeMod">編集後の水面形</param>
    ''' <param name="PondShapeTai">体積水深設定後の水面形</param>
    ''' <param name="TaisaLevel">対象水位</param>
    ''' <remarks></remarks>
    Public Shared Sub CalPondShapeTaisa(TaisaValue As Double, _
                                        TaisaMasu As Double, _
                                        PondShapeMod As List(Of ClassBO2Data.ClsBo2Data.PondShapePoint), _
                                        ByRef PondShapeTai As List(Of ClassBO2Data.ClsBo2Data.PondShapePoint), _
                                        ByRef TaisaLevel As Double)
        ' Copies PondShapeMod with every point flagged as entered. For a positive TaisaValue, it
        ' finds the level where the cumulative volume reaches TaisaValue, empties everything below
        ' it and restarts the volume count there. TaisaLevel returns that level, or the bottom
        ' level when no bracketing pair is found or TaisaValue is not positive.
        Dim i As Integer

        PondShapeTai.Clear()

        ' PondShapeTai is already cleared, so a table of fewer than two points yields an empty
        ' result and leaves TaisaLevel untouched.
        If PondShapeMod.Count <= 1 Then Exit Sub   '水面形未設定

        For i = 0 To PondShapeMod.Count - 1
            Dim PondShapeEl As New ClassBO2Data.ClsBo2Data.PondShapePoint

            PondShapeEl = New ClassBO2Data.ClsBo2Data.PondShapePoint(PondShapeMod(i))
            PondShapeEl.WaterInput = True
            PondShapeTai.Add(PondShapeEl)
        Next

        TaisaLevel = PondShapeTai(0).WaterLevel

        If TaisaValue > 0 Then
            ' 体積設定のある場合
            Dim StookTime As Integer = 0 '理論上は不要だが、下部で使用する場合があり初期化している

            Dim TeikeigenS As Integer
            Dim TeikeigenU As Integer

            Dim DeepS As Double
            Dim DeepU As Double

            Dim DeepR As Double

            Dim Tai1 As Double
            Dim Tai2 As Double

            Dim Men1 As Double
            Dim Men2 As Double

            i = 0
            StookTime = -1

            ' 対象範囲
            While i < PondShapeTai.Count
                ' Picks the first point whose volume exceeds TaisaValue; StookTime stays -1 if
                ' none does.
                If PondShapeTai(i).WaterVolume > TaisaValue Then
                    StookTime = i
                    Exit While
                End If

                i = i + 1
            End While


            ' A hit at index 0, or no hit at all, falls to the Else below, which sets every volume
            ' to zero.
            If StookTime > 0 Then
                ' 対象範囲を探し出した場合
                ' 対象範囲を生成

                TeikeigenU = StookTime - 1
                TeikeigenS = StookTime

                DeepU = PondShapeTai(TeikeigenU).WaterLevel
                DeepS = PondShapeTai(TeikeigenS).WaterLevel

                ' Volumes and sides are read from PondShapeMod. The indices agree because
                ' PondShapeTai is still a point-for-point copy at this stage.
                Tai1 = PondShapeMod(TeikeigenU).WaterVolume
                Tai2 = PondShapeMod(TeikeigenS).WaterVolume
                Men1 = PondShapeMod(TeikeigenU).WaterOneSide
                Men2 = PondShapeMod(TeikeigenS).WaterOneSide

                ' The level is interpolated linearly in volume. Levels 1.0 and 2.0 with volumes
                ' 100 and 300 and TaisaValue 150 give 1.0 + 1.0/200*50 = 1.25.
                DeepR = (DeepS - DeepU) / (Tai2 - Tai1) * (TaisaValue - Tai1) + DeepU    ' 対象水位
                TaisaLevel = DeepR

                If (Math.Abs(DeepU - DeepR) <= 0.001) Then
                    ' 前回水位と対象水位の差が０．００１以下のとき、前回水位を対象水位とする
                    PondShapeTai(TeikeigenU).WaterInput = False

                    ' TeikeigenS now points at the lower point, so the emptying below stops there.
                    TeikeigenS = TeikeigenU

                ElseIf (Math.Abs(DeepS - DeepR) <= 0.001) Then

                    ' 今回の水位を対象水位とする
                    PondShapeTai(TeikeigenS).WaterInput = False
                    ' The upper point becomes the boundary: its area and side come from
                    ' PondShapeMod, and its volume restarts at zero.
                    PondShapeTai(TeikeigenS).WaterMenseki = PondShapeMod(TeikeigenS).WaterMenseki
                    PondShapeTai(TeikeigenS).WaterOneSide = PondShapeMod(TeikeigenS).WaterOneSide
                    PondShapeTai(TeikeigenS).WaterVolume = 0

                Else
                    ' 対象水位に補間でデータを追加
                    Dim RDeep As Double = (Men2 - Men1) / (DeepS - DeepU) * (DeepR - DeepU) + Men1
                    ' RDeep, the side, is interpolated linearly in level between the bracketing
                    ' points. Sides 10 and 20 at levels 1.0 and 2.0 give 12.5 at 1.25, and an area
                    ' of 156.25.
                    Dim InsD As New ClassBO2Data.ClsBo2Data.PondShapePoint

                    InsD.WaterInput = False
                    InsD.WaterLevel = DeepR
                    InsD.WaterMenseki = RDeep * RDeep
                    InsD.WaterOneSide = RDeep
                    InsD.WaterVolume = 0

                    ' Inserted at TeikeigenS, the new point becomes the boundary, and the former
                    ' upper point moves to TeikeigenS + 1.
                    PondShapeTai.Insert(TeikeigenS, InsD)

                End If

                ' The bottom point takes the given bottom area. Points strictly between it and the
                ' boundary are emptied, and the boundary keeps its area with a volume of zero.
                PondShapeTai(0).WaterMenseki = TaisaMasu
                PondShapeTai(0).WaterOneSide = Math.Sqrt(TaisaMasu)
                PondShapeTai(0).WaterVolume = 0

                For i = 1 To TeikeigenS

                    Select Case i
                        Case Is < TeikeigenS
                            PondShapeTai(i).WaterMenseki = 0
                            PondShapeTai(i).WaterOneSide = 0
                            PondShapeTai(i).WaterVolume = 0
                        Case TeikeigenS
                            PondShapeTai(i).WaterVolume = 0
                    End Select

                Next

                ' Volumes above the boundary are measured from it, so 300 becomes 150 when
                ' TaisaValue is 150.
                For i = TeikeigenS + 1 To PondShapeTai.Count - 1
                    PondShapeTai(i).WaterVolume = PondShapeTai(i).WaterVolume - TaisaValue
                Next
            Else
                For i = 0 To PondShapeTai.Count - 1
                    PondShapeTai(i).WaterVolume = 0
                Next
            End If

        End If

    End Sub

    Public Shared Sub CalPondShapeSekibun(ByRef PondShape As List(Of ClassBO2Data.ClsBo2Data.PondShapePoint), _
                                          ByRef PondShapeMod As List(Of ClassBO2Data.ClsBo2Data.PondShapePoint), _
                                          ByRef PondShapeSekibun As List(Of ClassBO2Data.ClsBo2Data.ClsChoRyuIkeKeijyoParam))
        ' Splits PondShape into runs of consecutive points whose level and area both change from
        ' point to point. Each run of three or more points goes through AppGlobals.Sai.
        ' PondShapeMod is then rebuilt from DeepCopy(PondShape), with points inserted at every 0.1
        ' of level inside each fitted run, their area taken from a*h^2 + b*h + c. Trapezoid
        ' volumes follow, and the entered points' volumes are written back into PondShape.
        Dim i As Long
        Dim j As Long

        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim R2 As Double

        Dim A2 As Double
        Dim B2 As Double
        Dim C2 As Double
        Dim R2_2 As Double

        Dim A1 As Double
        Dim B1 As Double
        Dim C1 As Double
        Dim R2_1 As Double

        ' PondShapeSekibun is cleared even when the method returns early below.
        PondShapeSekibun.Clear()

        If PondShape.Count <= 1 Then
            Exit Sub   '水面形未設定
        End If

        Dim Kdeep(100) As Double
        Dim KMenseki(100) As Double
        Dim KIdx(100) As Long

        Dim Ksu As Integer = 0

        i = 0
        Ksu = 0

        While (i < PondShape.Count)

            ' A new run always starts with the current point and advances i.
            If Ksu = 0 Then
                'データが未登録の場合
                Ksu = Ksu + 1
                Kdeep(Ksu - 1) = PondShape(i).WaterLevel
                KMenseki(Ksu - 1) = PondShape(i).WaterMenseki
                KIdx(Ksu - 1) = i

                i = i + 1

            ElseIf Ksu >= 1 And PondShape(i).WaterLevel <> Kdeep(Ksu - 1) Then
                '水深データが登録済の場合

                If PondShape(i).WaterMenseki <> KMenseki(Ksu - 1) Then

                    ' 水深・断面積共にデータが異なる場合
                    ' 登録データに現在のデータを登録して次のデータ
                    Ksu = Ksu + 1
                    Kdeep(Ksu - 1) = PondShape(i).WaterLevel
                    KMenseki(Ksu - 1) = PondShape(i).WaterMenseki
                    KIdx(Ksu - 1) = i

                    i = i + 1

                Else
                    ' 水深データが異なって断面積が同一で有る場合

                    If Ksu >= 3 Then

                        Dim PondShapeparam As New ClassBO2Data.ClsBo2Data.ClsChoRyuIkeKeijyoParam

                        ' The run's levels, areas and length go in; A, B and C come back and are
                        ' kept as the coefficients a, b and c of the area polynomial used further
                        ' down.
                        AppGlobals.Sai(Kdeep, KMenseki, Ksu, A, B, C, R2)

                        ' Index1 and Index2 are positions in PondShape: the first and last points
                        ' of the run.
                        PondShapeparam.Index1 = KIdx(0)
                        PondShapeparam.Index2 = KIdx(Ksu - 1)
                        PondShapeparam.WaterLevel1 = Kdeep(0)
                        PondShapeparam.WaterLevel2 = Kdeep(Ksu - 1)

                        PondShapeparam.a = A
                        PondShapeparam.b = B
                        PondShapeparam.c = C
                        PondShapeparam.R2 = R2

                        PondShapeSekibun.Add(PondShapeparam)

                    End If

                    ' Runs shorter than three points are dropped without a fit. Resetting Ksu
                    ' without advancing i makes this same point, a new level with an unchanged
                    ' area, start the next run.
                    Ksu = 0

                End If

            ElseIf Ksu >= 1 And PondShape(i).WaterLevel = Kdeep(Ksu - 1) Then
                ' 水深データが登録済で一致する場合
                ' 終了
                If Ksu >= 3 Then

                    Dim PondShapeParam As New ClassBO2Data.ClsBo2Data.ClsChoRyuIkeKeijyoParam

                    AppGlobals.Sai(Kdeep, KMenseki, Ksu, A2, B2, C2, R2_2)

                    PondShapeParam.Index1 = KIdx(0)
                    PondShapeParam.Index2 = KIdx(Ksu - 1)
                    PondShapeParam.WaterLevel1 = Kdeep(0)
                    PondShapeParam.WaterLevel2 = Kdeep(Ksu - 1)

                    PondShapeParam.a = A2
                    PondShapeParam.b = B2
                    PondShapeParam.c = C2
                    PondShapeParam.R2 = R2_2

                    PondShapeSekibun.Add(PondShapeParam)

                End If

                ' A repeated level also closes the run, and since i is not advanced, the repeated
                ' point starts the next one.
                Ksu = 0
            End If

        End While

        ' 処理完了後、データが残っている場合
        If Ksu >= 3 Then
            ' The last run is still open when the loop ends, so it is fitted here.
            Dim PondShapeParam As New ClassBO2Data.ClsBo2Data.ClsChoRyuIkeKeijyoParam

            AppGlobals.Sai(Kdeep, KMenseki, Ksu, A1, B1, C1, R2_1)

            PondShapeParam.Index1 = KIdx(0)
            PondShapeParam.Index2 = KIdx(Ksu - 1)
            PondShapeParam.WaterLevel1 = Kdeep(0)
            PondShapeParam.WaterLevel2 = Kdeep(Ksu - 1)

            PondShapeParam.a = A1
            PondShapeParam.b = B1
            PondShapeParam.c = C1
            PondShapeParam.R2 = R2_1

            PondShapeSekibun.Add(PondShapeParam)
        End If

        ' The ByRef PondShapeMod is reassigned, so the caller's variable ends up referring to this
        ' new list.
        PondShapeMod = AppGlobals.Bo2data.DeepCopy(PondShape)

        For i = 0 To PondShapeMod.Count - 1
            PondShapeMod(i).WaterOneSide = Math.Sqrt(PondShapeMod(i).WaterMenseki)
        Next

        ' データを挿入追加
        For i = PondShapeSekibun.Count - 1 To 0 Step -1

            ' Runs go from last to first, and each run's gaps from top to bottom. Insertions
            ' therefore never shift the PondShape indices still to be used; runs do not share
            ' points.
            Dim ip1 As Integer = PondShapeSekibun(i).Index1
            Dim ip2 As Integer = PondShapeSekibun(i).Index2

            Dim A_1 As Double = PondShapeSekibun(i).a
            Dim B_1 As Double = PondShapeSekibun(i).b
            Dim C_1 As Double = PondShapeSekibun(i).c

            Dim InsIdx As Integer = ip2

            For j = ip2 To ip1 + 1 Step -1
                ' Levels are offset by 1000 and turned into integer thousandths so that negative
                ' levels stay positive before Fix truncates; the +0.00001 absorbs floating error.
                Dim DeepsK As Long = CLng(Fix(((PondShapeMod(j).WaterLevel) + 1000.0#) * 1000.0# + 0.00001))
                Dim DeeplK As Long = CLng(Fix(((PondShapeMod(j - 1).WaterLevel) + 1000.0#) * 1000.0# + 0.00001))

                ' DeepkK starts at a whole unit of the offset level above the upper point and
                ' steps down by 100, that is 0.1 of level. Every step strictly between the two
                ' points becomes a new point. With lower 1.25 and upper 1.52, candidates run 2.0,
                ' 1.9, ... and 1.5, 1.4 and 1.3 are inserted.
                Dim DeepkK As Long = CLng(Fix((DeepsK / 1000.0#) + 1.00001) * 1000.0#)
                Do While True
                    If DeeplK < DeepkK And DeepkK < DeepsK Then

                        Dim DeepA As Double = DeepkK / 1000.0# - 1000.0#
                        ' The Format and Val round trip trims the level to at most four decimals.
                        DeepA = Val(Format(DeepA, "##.####"))


                        Dim InsD As New ClassBO2Data.ClsBo2Data.PondShapePoint

                        InsD.WaterInput = False
                        InsD.WaterLevel = DeepA
                        InsD.WaterMenseki = A_1 * (DeepA ^ 2) + B_1 * DeepA + C_1
                        InsD.WaterOneSide = Math.Sqrt(InsD.WaterMenseki)
                        InsD.WaterVolume = 0

                        ' All points of one gap go in at the same index. As levels fall, each new
                        ' point lands below the previous one, so the gap ends up in ascending
                        ' order.
                        PondShapeMod.Insert(InsIdx, InsD)

                    End If

                    DeepkK = DeepkK - 100

                    If DeepkK < DeeplK Then
                        Exit Do
                    End If
                Loop

                ' The next, lower gap sits just below point j - 1, one index lower.
                InsIdx = InsIdx - 1
            Next
        Next

        ' Cumulative trapezoid volumes over the densified table, starting from zero at the first
        ' point.
        PondShapeMod(0).WaterVolume = 0
        ' 貯留量の計算
        For i = 1 To PondShapeMod.Count - 1

            Dim MsekiS1 As Double = PondShapeMod(i - 1).WaterMenseki
            Dim MsekiU1 As Double = PondShapeMod(i).WaterMenseki
            Dim DeltaD1 As Double = PondShapeMod(i).WaterLevel - PondShapeMod(i - 1).WaterLevel
            Dim tmpMuikiR1 As Double = (MsekiS1 + MsekiU1) * DeltaD1 / 2.0

            PondShapeMod(i).WaterVolume = tmpMuikiR1 + PondShapeMod(i - 1).WaterVolume

        Next

        ' Pairs the k-th entered point of PondShape with the k-th entered point of PondShapeMod;
        ' inserted points are flagged as not entered. A volume is copied back only where the two
        ' levels are exactly equal.
        Dim IU4 As Long = 0
        Dim IS4 As Long = 0

        While IU4 <= (PondShape.Count - 1)

            While IU4 <= (PondShape.Count - 1)
                If PondShape(IU4).WaterInput = True Then
                    Exit While
                End If

                IU4 = IU4 + 1
            End While

            While IS4 <= (PondShapeMod.Count - 1)
                If PondShapeMod(IS4).WaterInput = True Then
                    Exit While
                End If

                IS4 = IS4 + 1
            End While

            If PondShape(IU4).WaterLevel = PondShapeMod(IS4).WaterLevel Then
                PondShape(IU4).WaterVolume = PondShapeMod(IS4).WaterVolume
            End If
            IU4 = IU4 + 1
            IS4 = IS4 + 1
        End While

    End Sub

#End Region


#Region "Excel No2 CalculateSheet Methods part"


    ''' <summary>
    ''' 放流施設毎の流出量を計算し、合計を返す
    ''' </summary>
    ''' <param name="PondLevel">本体水位</param>
    ''' <param name="Pond">参照池データ</param>
    ''' <param name="HoryuQo">放流施設毎の流出量（出力）</param>
    ''' <param name="HoryuSubQ">放流施設毎の副流量（出力）</param>
    ''' <param name="ZoneOffset">水位の補正値</param>
    ''' <returns>流出量合計</returns>
    ''' <remarks></remarks>
    Private Shared Function SumHoryuOutflow(PondLevel As Double, _
                                            Pond As ClassBO2Data.ClsBo2Data.ClsPondOneData, _
                                            ByRef HoryuQo As Double(), _
                                            ByRef HoryuSubQ As Double(), _
                                            ZoneOffset As Double) As Double
        ' For each outflow facility, HoryuQo(idx) is reset and then filled, and the sum over all
        ' facilities is returned. Facility kinds outside the cases below add zero.
        Dim StateOn As Boolean = True
        Dim Ret As Double
        Dim idx As Integer
        Dim TotalQ As Double = 0.0
        ' Both the pond level and the crest are shifted by ZoneOffset, so the head WorkLevel -
        ' WeirLevel used by kinds 6 and 7 equals PondLevel - HoryuLevel whatever the offset.
        Dim WorkLevel As Double = PondLevel - ZoneOffset
        Dim Horyu As ClassBO2Data.ClsBo2Data.ClsHoryuInputData
        Dim SubQ As Double

        For idx = 0 To Pond.HoryuDataNum - 1
            HoryuQo(idx) = 0.0
            Horyu = New ClassBO2Data.ClsBo2Data.ClsHoryuInputData(Pond.HoryuData(idx))

            Dim HoryuC2 As Double = Horyu.HoryuC2
            Dim WeirLevel As Double = Horyu.HoryuLevel - ZoneOffset
            Dim IsSokousuiisei As Boolean = ConvergedFlag
            ' IsMiekenC1 holds only when SegmentIndex is at least 1 and the facility's
            ' HoryuMiekenC1 is non-zero.
            Dim IsMiekenC1 As Boolean = SegmentIndex >= 1
            If Horyu.HoryuMiekenC1 = 0 Then
                IsMiekenC1 = False
            End If

            Dim PumpOn As Boolean

            Select Case Horyu.HoryuNo
                Case 1
                    ' Kinds 1 and 2 get the unshifted PondLevel together with ZoneOffset, and also
                    ' yield a secondary flow that goes into HoryuSubQ.
                    HoryuQo(idx) = CalcWeirFlow(PondLevel, Horyu, ZoneOffset, IsMiekenC1, IsSokousuiisei, SubQ)
                    HoryuSubQ(idx) = SubQ

                Case 2
                    HoryuQo(idx) = CalcShapeCheckedFlow(PondLevel, Horyu, ZoneOffset, IsMiekenC1, IsSokousuiisei, SubQ)
                    HoryuSubQ(idx) = SubQ

                Case 3
                    ' ポンプ
                    If HoryuEnabled Then
                        ' With HoryuEnabled and a start level above the stop level, the pump reads
                        ' its state from PumpStateFlags(idx). It switches on at or above the start
                        ' level, off at or below the stop level, and otherwise keeps its state;
                        ' start 3.0 and stop 1.0 at level 2.0 leave it unchanged. The new state
                        ' stays in the local PumpOn. Otherwise the pump runs only between the two
                        ' levels.
                        If Pond.HoryuData(idx).HoryuNo = 3 Then
                            If Pond.HoryuData(idx).HoryuPumpUpSL > Pond.HoryuData(idx).HoryuPumpUpEL Then
                                ' 起動水位が停止水位より高い場合
                                PumpOn = PumpStateFlags(idx)
                                If Not PumpOn Then
                                    If PondLevel >= Pond.HoryuData(idx).HoryuPumpUpSL Then
                                        PumpOn = True
                                    End If
                                ElseIf PumpOn = StateOn Then
                                    If PondLevel <= Pond.HoryuData(idx).HoryuPumpUpEL Then
                                        PumpOn = False
                                    End If
                                End If

                                If PumpOn Then
                                    ' Pumps deliver the fixed HoryuPumpQo, compare the unshifted
                                    ' PondLevel, and leave HoryuSubQ(idx) unwritten.
                                    HoryuQo(idx) = Horyu.HoryuPumpQo
                                End If
                            ElseIf Horyu.HoryuPumpUpSL <= PondLevel And PondLevel <= Horyu.HoryuPumpUpEL Then
                                HoryuQo(idx) = Horyu.HoryuPumpQo
                            End If
                        End If
                    ElseIf Horyu.HoryuPumpUpSL <= PondLevel And PondLevel <= Horyu.HoryuPumpUpEL Then
                        HoryuQo(idx) = Horyu.HoryuPumpQo
                    End If

                Case 6
                    Dim HoryuBL As Double = Horyu.HoryuBL
                    If WorkLevel <= WeirLevel Then
                        HoryuQo(idx) = 0.0
                    Else
                        ' Rectangular weir law Q = C2*B*H^1.5. For example, C2 1.8, width 2 and
                        ' head 0.5 give 1.8*2*0.354, about 1.27.
                        HoryuQo(idx) = HoryuC2 * HoryuBL * (WorkLevel - WeirLevel) ^ 1.5
                    End If
                    HoryuSubQ(idx) = 0.0

                Case 7
                    Dim BottomWidth As Double = Horyu.HoryuBL
                    Dim Slope As Double = Horyu.HoryuKobaiM2
                    Dim Head As Double = WorkLevel - WeirLevel
                    ' The top width grows by Slope on each side per unit of head, so bottom 1,
                    ' slope 1 and head 0.5 give 2. It is computed before the check but only used
                    ' when the head is positive.
                    Dim TopWidth As Double = BottomWidth + Head * Slope * 2.0
                    If WorkLevel <= WeirLevel Then
                        HoryuQo(idx) = 0.0
                    Else
                        ' Trapezoid-section weir form (2/15)*C2*Sqrt(2g)*(3B + 2T)*H^1.5, with
                        ' Gravity as g.
                        HoryuQo(idx) = (2.0 / 15.0) * HoryuC2 * Math.Sqrt(2.0 * Gravity) _
                            * (3.0 * BottomWidth + 2.0 * TopWidth) * Head ^ 1.5
                    End If
                    HoryuSubQ(idx) = 0.0

            End Select

            TotalQ = TotalQ + HoryuQo(idx)
        Next

        ' Totals at or below 1e-6, negative ones included, are returned as exactly zero.
        If TotalQ <= 0.000001 Then
            TotalQ = 0.0
        End If

        Ret = TotalQ
        Return Ret

    End Function

    ''' <summary>
    ''' 放流施設毎の流出量を計算し、合計を返す（放流先判定あり）
    ''' </summary>
    ''' <param name="PondLevel">本体水位</param>
    ''' <param name="SecondLevel"></param>
    ''' <param name="Pond">参照池データ</param>
    ''' <param name="HoryuQo">放流施設毎の流出量（出力）</param>
    ''' <param name="HoryuSubQ">放流施設毎の副流量（出力）</param>
    ''' <param name="ZoneOffset">水位の補正値</param>
    ''' <param name="ExtraValue"></param>
    ''' <returns>流出量合計</returns>
    ''' <remarks></remarks>
    Private Shared Function SumHoryuOutflowByLevel(PondLevel As Double, _
                                                   SecondLevel As Double, _
                                                   Pond As ClassBO2Data.ClsBo2Data.ClsPondOneData, _
                                                   ByRef HoryuQo As Double(), _
                                                   ByRef HoryuSubQ As Double(), _
                                                   ZoneOffset As Double, _
                                                   ExtraValue As Double) As Double
        ' Same facility loop as SumHoryuOutflow, with three differences. The converged flag passed
        ' to kinds 1 and 2 survives only for destination 1, and kinds 6 and 7 do not write
        ' HoryuSubQ. Kind 7 also takes its top width from the fixed depth HoryuDL instead of the
        ' current head.
        Dim StateOn As Boolean = True
        Dim Ret As Double
        Dim idx As Integer
        Dim TotalQ As Double = 0.0
        Dim WorkLevel As Double = PondLevel - ZoneOffset
        Dim Horyu As ClassBO2Data.ClsBo2Data.ClsHoryuInputData
        Dim SubQ As Double

        For idx = 0 To Pond.HoryuDataNum - 1
            HoryuQo(idx) = 0.0
            Horyu = New ClassBO2Data.ClsBo2Data.ClsHoryuInputData(Pond.HoryuData(idx))

            Dim HoryuC2 As Double = Horyu.HoryuC2
            Dim WeirLevel As Double = Horyu.HoryuLevel - ZoneOffset
            Dim IsSokousuiisei As Boolean = ConvergedFlag
            ' A facility with any destination other than 1 always gets False here.
            If Horyu.HoryuDestination <> 1 Then
                IsSokousuiisei = False
            End If
            Dim IsMiekenC1 As Boolean = SegmentIndex >= 1
            If Horyu.HoryuMiekenC1 = 0 Then
                IsMiekenC1 = False
            End If

            Select Case Horyu.HoryuNo
                Case 1
                    HoryuQo(idx) = CalcWeirFlow(PondLevel, Horyu, ZoneOffset, IsMiekenC1, IsSokousuiisei, SubQ)
                    HoryuSubQ(idx) = SubQ

                Case 2
                    HoryuQo(idx) = CalcShapeCheckedFlow(PondLevel, Horyu, ZoneOffset, IsMiekenC1, IsSokousuiisei, SubQ)
                    HoryuSubQ(idx) = SubQ

                Case 3
                    ' ポンプ
                    If HoryuEnabled Then
                        ' Pump handling matches SumHoryuOutflow, with PumpOn declared inside the
                        ' hysteresis branch.
                        If Pond.HoryuData(idx).HoryuNo = 3 Then
                            If Pond.HoryuData(idx).HoryuPumpUpSL > Pond.HoryuData(idx).HoryuPumpUpEL Then
                                ' 起動水位が停止水位より高い場合
                                Dim PumpOn As Boolean = PumpStateFlags(idx)
                                If Not PumpOn Then
                                    If PondLevel >= Pond.HoryuData(idx).HoryuPumpUpSL Then
                                        PumpOn = True
                                    End If
                                ElseIf PumpOn = StateOn Then
                                    If PondLevel <= Pond.HoryuData(idx).HoryuPumpUpEL Then
                                        PumpOn = False
                                    End If
                                End If

                                If PumpOn Then
                                    HoryuQo(idx) = Horyu.HoryuPumpQo
                                End If
                            ElseIf Horyu.HoryuPumpUpSL <= PondLevel And PondLevel <= Horyu.HoryuPumpUpEL Then
                                HoryuQo(idx) = Horyu.HoryuPumpQo
                            End If
                        End If
                    ElseIf Horyu.HoryuPumpUpSL <= PondLevel And PondLevel <= Horyu.HoryuPumpUpEL Then
                        HoryuQo(idx) = Horyu.HoryuPumpQo
                    End If

                Case 4
                    Stop

                Case 5
                    Stop

                Case 6
                    Dim HoryuBL As Double = Horyu.HoryuBL
                    If WorkLevel <= WeirLevel Then
                        HoryuQo(idx) = 0.0
                    Else
                        HoryuQo(idx) = HoryuC2 * HoryuBL * (WorkLevel - WeirLevel) ^ 1.5
                    End If

                Case 7
                    Dim BottomWidth As Double = Horyu.HoryuBL
                    Dim Depth As Double = Horyu.HoryuDL
                    Dim Slope As Double = Horyu.HoryuKobaiM2
                    ' The top width uses HoryuDL, so it does not change with the pond level;
                    ' bottom 1, depth 2 and slope 0.5 give 3.
                    Dim TopWidth As Double = BottomWidth + Depth * Slope * 2.0
                    If WorkLevel <= WeirLevel Then
                        HoryuQo(idx) = 0.0
                    Else
                        HoryuQo(idx) = (2.0 / 15.0) * HoryuC2 * Math.Sqrt(2.0 * Gravity) _
                            * (3.0 * BottomWidth + 2.0 * TopWidth) * (WorkLevel - WeirLevel) ^ 1.5
                    End If

                Case 8
                    Stop

            End Select

            TotalQ = TotalQ + HoryuQo(idx)
        Next

        ' Small or negative totals are flushed to zero, as in SumHoryuOutflow.
        If TotalQ <= 0.000001 Then
            TotalQ = 0.0
        End If

        Ret = TotalQ
        Return Ret

    End Function


#End Region


End Class
