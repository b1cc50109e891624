' Builds rainfall-intensity series and the lookup tables that the pond analysis steps through.
' Intensity curves come from one of four formula forms, used alone, switched or combined between
' two parameter sets, or taken from an entered or observed rainfall series, and are written to a
' caller-supplied list of ClsAnaRainKyodo. The observed-series routine spreads each rainfall entry
' over unit slots, sums them over arrival-time windows and applies the rational formula. Shared
' helpers interpolate linearly: rainfall and flow by time with a resumable index, pond level and
' area from storage, storage from level, and a merge of two shape tables. Several public entry
' points forward to other routines of the class.
Option Strict Off
Option Explicit On
Imports ClassBO2Data
Imports BochoApp
Imports System.Math

Partial Public Class ClassBO2Calc

#Region "内部解析用クラス定義"


    ''' <summary>
    ''' 降雨ハイエトから雨量を補間して求める
    ''' </summary>
    ''' <param name="NowCount">処理を開始する降雨ハイエトのインデックス</param>
    ''' <param name="Time">雨量を求めたい時間</param>
    ''' <param name="AnaPondOne">できた各池の解析データを格納するｸﾗｽ</param>
    ''' <param name="Uryo">求められた雨量</param>
    ''' <returns>True:見つかった,False:見つからなかった</returns>
    ''' <remarks></remarks>
    Private Shared Function InterpolateRainUryo(ByRef NowCount As Integer, ByVal Time As Long,
                                       ByVal AnaPondOne As ClsBo2AnaData.ClsAnaPondOne,
                                       ByRef Uryo As Double) As Boolean

        Dim RainUryo1 As Double
        Dim RainUryo2 As Double
        Dim RainTime1 As Long
        Dim RainTime2 As Long

        Dim i As Integer
        InterpolateRainUryo = False
        ' Scans forward from NowCount for the first pair of consecutive hyetograph points whose
        ' times, scaled by 10, bracket Time. Both bounds are inclusive, so a Time equal to a
        ' shared point is taken by the earlier pair. Example: points at Time 0 and 1 with Uryo 0
        ' and 6 give scaled times 0 and 10, and Time 5 yields 6/10*5 = 3.
        For i = NowCount To (AnaPondOne.AnaRainHakei.Count - 2)
            RainTime1 = AnaPondOne.AnaRainHakei(i).Time * 10
            RainTime2 = AnaPondOne.AnaRainHakei(i + 1).Time * 10
            If RainTime1 <= Time And Time <= RainTime2 Then
                RainUryo1 = AnaPondOne.AnaRainHakei(i).Uryo
                RainUryo2 = AnaPondOne.AnaRainHakei(i + 1).Uryo
                Uryo = (RainUryo2 - RainUryo1) / (RainTime2 - RainTime1) * (Time - RainTime1) + RainUryo1
                InterpolateRainUryo = True
                Exit For
            End If
        Next
        ' After a hit, i is the lower index of the bracketing pair. After a miss, the For leaves i
        ' one past its last value, which is Count-1, or NowCount when the range was empty. Writing
        ' i back lets a caller with rising times resume the search there instead of starting again
        ' from 0.
        NowCount = i

    End Function

    ''' <summary>
    ''' ステップデータから流量を補間して求める
    ''' </summary>
    ''' <param name="NowCount">    処理を開始するステップデータのインデックス</param>
    ''' <param name="Time">        流量を求めたい時間</param>
    ''' <param name="AnaPondOne">  ステップ毎の解析データを格納するｸﾗｽ</param>
    ''' <param name="Uryo">        求められた流量</param>
    ''' <returns>True:見つかった,False:見つからなかった</returns>
    ''' <remarks></remarks>
    Private Shared Function InterpolateOneStepQo(ByRef NowCount As Integer, _
                                      ByVal Time As Long, _
                                      ByVal AnaPondOne As ClsBo2AnaData.ClsAnaOneStepData, _
                                      ByRef Uryo As Double) As Boolean

        Dim RainUryo1 As Double
        Dim RainUryo2 As Double
        Dim RainTime1 As Long
        Dim RainTime2 As Long

        Dim i As Integer

        InterpolateOneStepQo = False
        ' Same bracket search as InterpolateRainUryo, but over OneStep and TotalQo, and step times
        ' are compared without scaling. Example: steps at 60 and 120 with TotalQo 1.0 and 3.0 give
        ' 2.0 at Time 90.
        For i = NowCount To (AnaPondOne.OneStep.Count - 2)
            RainTime1 = AnaPondOne.OneStep(i).Time
            RainTime2 = AnaPondOne.OneStep(i + 1).Time
            If RainTime1 <= Time And Time <= RainTime2 Then
                RainUryo1 = AnaPondOne.OneStep(i).TotalQo
                RainUryo2 = AnaPondOne.OneStep(i + 1).TotalQo
                Uryo = (RainUryo2 - RainUryo1) / (RainTime2 - RainTime1) * (Time - RainTime1) + RainUryo1
                InterpolateOneStepQo = True
                Exit For
            End If
        Next
        ' NowCount carries the search position back as in InterpolateRainUryo. A later call asking
        ' for a time before that position finds no pair.
        NowCount = i

    End Function


    ''' <summary>
    ''' 調節池貯留関数から水位を求める
    ''' </summary>
    ''' <param name="PondShape"> 調節池形状</param>
    ''' <param name="Volume">    求めたい貯留量</param>
    ''' <param name="Smenseki">  求めた水面積</param>
    ''' <returns>求めた貯留量に対する調節池水位</returns>
    ''' <remarks></remarks>
    Private Shared Function LevelFromVolume(ByVal PondShape As List(Of ClsBo2Data.PondShapePoint), _
                                  ByVal Volume As Double, _
                                  ByRef Smenseki As Double) As Double
        Dim i As Integer
        Dim WaterVolume1 As Double
        Dim WaterVolume2 As Double
        Dim WaterLevel1 As Double
        Dim WaterLevel2 As Double
        Dim WaterMenseki1 As Double
        Dim WaterMenseki2 As Double

        ' The last point bounds the table, and the first point supplies the level returned when no
        ' branch below assigns one. The search takes the first segment that brackets the volume,
        ' so points are expected in ascending volume order.
        Dim SouVolume As Double = PondShape(PondShape.Count - 1).WaterVolume
        Dim map As Double = PondShape(PondShape.Count - 1).WaterLevel

        Dim PondLevel As Double = PondShape(0).WaterLevel

        '調節池貯留量が大きい場合
        If Volume >= SouVolume Then
            ' Needs at least two points, because i is the second-last index.
            i = PondShape.Count - 2
            WaterVolume1 = PondShape(i).WaterVolume
            WaterVolume2 = PondShape(i + 1).WaterVolume
            ' If the last two volumes coincide, the slope is undefined, so the top point's level
            ' and area are returned as they are.
            If Abs(WaterVolume2 - WaterVolume1) <> 0 Then
                WaterLevel1 = PondShape(i).WaterLevel
                WaterLevel2 = PondShape(i + 1).WaterLevel
                WaterMenseki1 = PondShape(i).WaterMenseki
                WaterMenseki2 = PondShape(i + 1).WaterMenseki
                PondLevel = (WaterLevel2 - WaterLevel1) / (WaterVolume2 - WaterVolume1) * (Volume - WaterVolume1) + WaterLevel1
                Smenseki = ((WaterMenseki2 - WaterMenseki1) / (WaterVolume2 - WaterVolume1)) * (Volume - WaterVolume1) + WaterMenseki1
            Else
                PondLevel = PondShape(i + 1).WaterLevel
                Smenseki = PondShape(i + 1).WaterMenseki
            End If
        ElseIf Volume <= 0 Then
            PondLevel = PondShape(0).WaterLevel
            Smenseki = PondShape(0).WaterMenseki
        Else
            For i = 0 To (PondShape.Count - 2)
                WaterVolume1 = PondShape(i).WaterVolume
                WaterVolume2 = PondShape(i + 1).WaterVolume

                ' The inclusive bounds and the positive-width test skip flat segments that would
                ' divide by zero. Example: points (10, 0, area 100) and (12, 200, area 300) give
                ' level 11 and area 200 for volume 100. If no segment matches, the level stays at
                ' the first point's and Smenseki keeps whatever the caller passed in.
                If WaterVolume1 <= Volume And Volume <= WaterVolume2 And WaterVolume2 - WaterVolume1 > 0 Then
                    WaterLevel1 = PondShape(i).WaterLevel
                    WaterLevel2 = PondShape(i + 1).WaterLevel
                    WaterMenseki1 = PondShape(i).WaterMenseki
                    WaterMenseki2 = PondShape(i + 1).WaterMenseki
                    PondLevel = (WaterLevel2 - WaterLevel1) / (WaterVolume2 - WaterVolume1) * (Volume - WaterVolume1) + WaterLevel1
                    Smenseki = ((WaterMenseki2 - WaterMenseki1) / (WaterVolume2 - WaterVolume1)) * (Volume - WaterVolume1) + WaterMenseki1
                    Exit For
                End If
            Next

        End If


        LevelFromVolume = PondLevel

    End Function

    ''' <summary>
    ''' 調節池貯留関数から水位を求める
    ''' </summary>
    ''' <param name="PondShape"> 調節池形状</param>
    ''' <param name="Volume">    求めたい貯留量</param>
    ''' <param name="Smenseki">  求めた水面積</param>
    ''' <returns>求めた貯留量に対する調節池水位</returns>
    ''' <remarks></remarks>
    Private Shared Function LevelFromVolumeClamped(ByVal PondShape As List(Of ClsBo2Data.PondShapePoint), _
                                  ByVal Volume As Double, _
                                  ByRef Smenseki As Double) As Double
        Dim i As Integer
        Dim WaterVolume1 As Double
        Dim WaterVolume2 As Double
        Dim WaterLevel1 As Double
        Dim WaterLevel2 As Double
        Dim WaterMenseki1 As Double
        Dim WaterMenseki2 As Double

        ' Same lookup as LevelFromVolume, except that storage at or above the last point's volume
        ' returns the last point's level and area. The result therefore never exceeds the table's
        ' top.
        Dim SouVolume As Double = PondShape(PondShape.Count - 1).WaterVolume
        Dim map As Double = PondShape(PondShape.Count - 1).WaterLevel
        Dim smap As Double = PondShape(PondShape.Count - 1).WaterMenseki
        Dim PondLevel As Double = PondShape(0).WaterLevel

        '調節池貯留量が大きい場合
        If Volume >= SouVolume Then
            PondLevel = map
            Smenseki = smap
        ElseIf Volume <= 0 Then
            PondLevel = PondShape(0).WaterLevel
            Smenseki = PondShape(0).WaterMenseki
        Else
            For i = 0 To (PondShape.Count - 2)
                WaterVolume1 = PondShape(i).WaterVolume
                WaterVolume2 = PondShape(i + 1).WaterVolume


                ' The upper bound is exclusive here. A volume equal to an inner point's volume is
                ' taken as the start of the next segment, which gives the same level; the top
                ' point is reached only through the first branch.
                If WaterVolume1 <= Volume And Volume < WaterVolume2 And WaterVolume2 - WaterVolume1 > 0 Then
                    WaterLevel1 = PondShape(i).WaterLevel
                    WaterLevel2 = PondShape(i + 1).WaterLevel
                    WaterMenseki1 = PondShape(i).WaterMenseki
                    WaterMenseki2 = PondShape(i + 1).WaterMenseki
                    PondLevel = (WaterLevel2 - WaterLevel1) / (WaterVolume2 - WaterVolume1) * (Volume - WaterVolume1) + WaterLevel1
                    Smenseki = (WaterMenseki2 - WaterMenseki1) / (WaterVolume2 - WaterVolume1) * (Volume - WaterVolume1) + WaterMenseki1
                    Exit For
                End If


            Next

        End If

        LevelFromVolumeClamped = PondLevel

    End Function
    ''' <summary>
    ''' 調節池貯留関数を作成
    ''' </summary>
    ''' <param name="AddPondShape"> 加算する形状</param>
    ''' <param name="PondShapeOrg"> 調節池形状</param>
    ''' <param name="PondShape"> 変換された調節池貯留関数</param>
    ''' <remarks></remarks>
    Private Shared Sub BuildPondTable(ByVal AddPondShape As List(Of ClsBo2Data.PondShapePoint), _
                                       ByVal PondShapeOrg As List(Of ClsBo2Data.PondShapePoint), _
                                       ByRef PondShape As List(Of ClsBo2Data.PondShapePoint))
        Dim i As Integer
        Dim Map1 As Double = 0
        Dim Volume1 As Double = 0
        Dim AddVolume As Double = 0
        Dim WaterMenseki1 As Double = 0
        Dim AddMenseki As Double = 0
        Dim Map2 As Double = 0
        Dim WaterMenseki2 As Double = 0
        Dim SqrtMenseki2 As Double = 0
        Dim SqrtMenseki1 As Double = 0
        Dim Sintumenseki As Double = 0
        ' The merged table is limited to the lower of the two top levels. Above the added table's
        ' top, GetPondVolume only repeats its top values, and the original table has no points
        ' above its own top.
        Dim ItMap2 As Double = PondShapeOrg(PondShapeOrg.Count - 1).WaterLevel

        If AddPondShape(AddPondShape.Count - 1).WaterLevel < ItMap2 Then
            ItMap2 = AddPondShape(AddPondShape.Count - 1).WaterLevel
        End If

        ' The result list is emptied in place and refilled, so the list the caller passes loses
        ' its previous contents.
        PondShape.Clear()

        ' For each original level, the new point's volume and area are the original point's values
        ' plus the added table's values at that same level.
        For i = 0 To PondShapeOrg.Count - 1
            Map1 = PondShapeOrg(i).WaterLevel
            Volume1 = PondShapeOrg(i).WaterVolume
            WaterMenseki1 = PondShapeOrg(i).WaterMenseki
            SqrtMenseki1 = Sqrt(WaterMenseki1)

            '   mapを再度セット
            If Map1 > ItMap2 Then
                Map2 = PondShapeOrg(i - 1).WaterLevel
                Dim HyoSuibu As Double = PondShapeOrg(i - 1).WaterVolume
                WaterMenseki2 = PondShapeOrg(i - 1).WaterMenseki
                SqrtMenseki2 = Sqrt(WaterMenseki2)
                Dim SqrtMenseki As Double = (SqrtMenseki1 - SqrtMenseki2) / (Map1 - Map2) * (ItMap2 - Map2) + SqrtMenseki2
                Sintumenseki = SqrtMenseki * SqrtMenseki
                Dim HyoTotal As Double = HyoSuibu + (WaterMenseki2 + Sintumenseki) / 2 * (ItMap2 - Map2)
                Map1 = ItMap2
                Volume1 = HyoTotal
                WaterMenseki1 = Sintumenseki
            End If

            '累加貯留量を求める
            AddVolume = GetPondVolume(AddPondShape, Map1, AddMenseki)

            '貯留関数にあてはめ
            Dim NewPondShape As New ClsBo2Data.PondShapePoint
            NewPondShape.WaterLevel = Map1
            NewPondShape.WaterVolume = Volume1 + AddVolume
            NewPondShape.WaterMenseki = WaterMenseki1 + AddMenseki
            PondShape.Add(NewPondShape)
            ' This tests the original level, not the replaced Map1, so the loop ends right after
            ' the capped point is added. A point exactly at the cap is added unchanged, and the
            ' loop continues.
            If PondShapeOrg(i).WaterLevel > ItMap2 Then Exit For

        Next
    End Sub

    ''' <summary>
    ''' Reverse of LevelFromVolume: turns a level into stored volume and water area by linear
    ''' interpolation in level. BuildPondTable uses it for the added table.
    ''' </summary>
    Public Shared Function GetPondVolume(ByVal PondShape As List(Of ClsBo2Data.PondShapePoint), ByVal High As Double, ByRef Smenseki As Double) As Double
        Dim i As Integer

        '累加を行う
        Dim WaterVolume1 As Double = 0.0#
        Dim WaterVolume2 As Double = 0.0#
        Dim Map1 As Double = 0.0#
        Dim Map2 As Double = 0.0#
        Dim WaterMenseki1 As Double = 0.0#
        Dim WaterMenseki2 As Double = 0.0#

        ' Holds the last point's level, which High is compared with.
        Dim maxvolume As Double = PondShape(PondShape.Count - 1).WaterLevel
        Dim WaterVolumeNow As Double = 0.0#

        '関数の上部に水位が到達している場合
        If High >= maxvolume Then
            WaterVolumeNow = PondShape(PondShape.Count - 1).WaterVolume
            Smenseki = PondShape(PondShape.Count - 1).WaterMenseki
        Else
            For i = 0 To (PondShape.Count - 2)
                Map1 = PondShape(i).WaterLevel
                Map2 = PondShape(i + 1).WaterLevel

                ' Example: points (level 10, volume 0, area 100) and (12, 200, 300) give volume
                ' 100 and area 200 at High 11. A level below the first point matches no segment,
                ' so 0 is returned and Smenseki keeps its incoming value.
                If Map1 <= High And High <= Map2 And Map2 - Map1 > 0 Then
                    WaterVolume1 = PondShape(i).WaterVolume
                    WaterVolume2 = PondShape(i + 1).WaterVolume
                    WaterMenseki1 = PondShape(i).WaterMenseki
                    WaterMenseki2 = PondShape(i + 1).WaterMenseki
                    WaterVolumeNow = ((WaterVolume2 - WaterVolume1) / (Map2 - Map1)) * (High - Map1) + WaterVolume1
                    Smenseki = ((WaterMenseki2 - WaterMenseki1) / (Map2 - Map1)) * (High - Map1) + WaterMenseki1
                    Exit For
                End If
            Next
        End If

        GetPondVolume = WaterVolumeNow

    End Function
    ''' <summary>
    ''' 調節池の水位を求める
    ''' </summary>
    ''' <param name="Type">区分（HWL,HHWL）</param>
    ''' <param name="PondData">池毎ヘッド[4]</param>
    ''' <returns>水位(m)</returns>
    ''' <remarks></remarks>
    Private Shared Function GetWaterLevelByName(ByVal PondData As ClsBo2Data.ClsPondOneData, ByVal Type As String, Optional ByVal FlagRain As Integer = 0) As Double
        Dim i As Integer
        Dim MaxWL As Double = 0
        Dim Hhwl As Double = 0
        Dim RainP As Integer

        GetWaterLevelByName = 0.0#

        ' FlagRain 0 reads the pond-shape HWL and FlagRain 1 the dam-shape HWL. Any other flag
        ' leaves both levels at 0.
        RainP = FlagRain
        Select Case RainP
            Case 0
                'ＨＷＬをセット

                Hhwl = PondData.PondShapeHWL
                MaxWL = Hhwl
                '   ２）ポンプが動いていた場合
                For i = 0 To PondData.HoryuDataNum - 1
                    If PondData.HoryuData(i).HoryuNo = 6 Or PondData.HoryuData(i).HoryuNo = 7 Then
                        ' Truncates to millimetres after adding 0.1 mm, so a product that lands
                        ' just under a whole millimetre through binary rounding still counts as
                        ' that millimetre. Example: 12.3456 gives Fix(12345.6 + 0.1)/1000 =
                        ' 12.345.
                        MaxWL = Fix((PondData.HoryuData(i).HoryuLevel * 1000) + 0.1) / 1000
                        Exit For
                    End If
                Next
            Case 1
                'ＨＷＬをセット
                Hhwl = PondData.DamShapeHWL
                MaxWL = Hhwl

        End Select

        '区分を分ける

        Select Case Type
            Case Is = "HWL"
                GetWaterLevelByName = MaxWL
            Case "HHWL"
                GetWaterLevelByName = Hhwl

        End Select

    End Function

    ''' <summary>
    ''' 浸透量を求める
    ''' </summary>
    ''' <param name="Time">	ステップ時間(s)</param>
    ''' <param name="PondData">池毎ヘッド[4]</param>
    ''' <param name="Sintou"></param>
    ''' <returns>浸透量 (m3)</returns>
    ''' <remarks></remarks>
    Private Shared Function SumPenetrationAmount(ByVal Time As Double, ByVal PondData As ClsBo2Data.ClsPondOneData, ByRef Sintou() As Double) As Double
        Dim i As Integer

        SumPenetrationAmount = 0.0#
        ' Sintou must hold at least SintouDataNum elements. Each element gets that entry's amount
        ' from CalPenetrationAmount for the step time, and the return is their sum, or 0 when
        ' there are no entries.
        For i = 0 To PondData.SintouDataNum - 1
            '浸透量計算（1区画にわたる）m3
            Sintou(i) = CalPenetrationAmount(Time, PondData.SintouData(i))
            SumPenetrationAmount = SumPenetrationAmount + Sintou(i)
        Next

    End Function

#End Region


    Private Shared Function GetRainHakeiAtTime(ByVal Time As Long, ByRef AnaPondOne As ClsBo2AnaData.ClsAnaPondOne, _
                                        Optional ByVal StepI As Integer = 0) As Double

        Dim HeightStep1 As Double
        Dim HeightStep2 As Double

        GetRainHakeiAtTime = 0.0#

        ' StepI 0 returns the height at Time directly. Otherwise the value lies StepI sixths of
        ' the way from the height at Time-1 to the height at Time. Example: heights 2 and 8 with
        ' StepI 3 give 2 + 6/6*3 = 5.
        If StepI = 0 Then
            GetRainHakeiAtTime = InterpolateRainHeight(Time, AnaPondOne)
        Else
            HeightStep1 = InterpolateRainHeight(Time - 1, AnaPondOne)
            HeightStep2 = InterpolateRainHeight(Time, AnaPondOne)
            GetRainHakeiAtTime = HeightStep1 + ((HeightStep2 - HeightStep1) / 6.0#) * StepI
        End If

    End Function

    Private Shared Function InterpolateRainHeight(ByVal Time As Long, ByRef AnaPondOne As ClsBo2AnaData.ClsAnaPondOne) As Double

        Dim Hight As Long = 0
        ' The first point's height is the default result, kept whenever no later rule assigns
        ' another.
        Dim MinHeight As Double = AnaPondOne.AnaRainHakei(0).Height

        InterpolateRainHeight = MinHeight

        ' FindIndex returns the first point whose Time is at or after the requested time, so
        ' AnaRainHakei must be ascending in Time; -1 means the time lies after every point. Times
        ' here are compared unscaled, unlike the ×10 scaling in InterpolateRainUryo.
        Hight = AnaPondOne.AnaRainHakei.FindIndex(Function(n) n.Time >= Time)
        If Hight >= 0 Then
            If Time = AnaPondOne.AnaRainHakei(Hight).Time Then
                InterpolateRainHeight = AnaPondOne.AnaRainHakei(Hight).Height
            Else
                If Hight <= AnaPondOne.AnaRainHakei.Count - 1 Then
                    ' Interpolates between the preceding point and the found one. Example: points
                    ' (Time 10, Height 2) and (20, 6) give 4/10*5 + 2 = 4 at Time 15. Reading
                    ' Hight-1 needs the found point not to be the first one.
                    Dim mokuteki_time_sizen As Long = AnaPondOne.AnaRainHakei(Hight - 1).Time
                    Dim mokuteki_time As Long = AnaPondOne.AnaRainHakei(Hight).Time
                    Dim sizen_height As Double = AnaPondOne.AnaRainHakei(Hight - 1).Height
                    InterpolateRainHeight = ((AnaPondOne.AnaRainHakei(Hight).Height - sizen_height) _
                                          / (mokuteki_time - mokuteki_time_sizen)) * (Time - mokuteki_time_sizen) _
                                          + sizen_height
                Else
                    InterpolateRainHeight = AnaPondOne.AnaRainHakei(Hight).Height
                End If

            End If
        Else

            ' Past the last point the result stays the first point's height, both inside the
            ' ElapsedTicks*10 window after the last time and beyond it.
            Dim mokuteki_time_sizen As Long = AnaPondOne.AnaRainHakei(AnaPondOne.AnaRainHakei.Count - 1).Time
            Dim mokuteki_time_atode As Long = mokuteki_time_sizen + ElapsedTicks * 10


            If mokuteki_time_sizen <= Time And Time <= mokuteki_time_atode Then
                Dim sizen_height As Double = AnaPondOne.AnaRainHakei(AnaPondOne.AnaRainHakei.Count - 1).Height
                InterpolateRainHeight = MinHeight
            End If

        End If


    End Function

    ''' <summary>
    ''' 全調節池の降雨ハイエト・流出解析
    ''' </summary>
    ''' <param name="inpPond"></param>
    ''' <param name="AnaPond"></param>
    ''' <remarks></remarks>
    Public Shared Sub CalAnaRainHakei(ByVal inpPond As ClsBo2Data.ClsPondOneData, _
                                          ByRef AnaPond As ClsBo2AnaData.ClsAnaPondOne)
        ' Delegates the per-pond analysis to BuildPondOneRainAnalysis, which receives AnaPond by
        ' reference.
        Call BuildPondOneRainAnalysis(inpPond, AnaPond)
    End Sub
    ''' <summary>
    ''' 降雨強度データを作成する
    ''' </summary>
    ''' <param name="inpPond">降雨強度入力データ</param>
    ''' <param name="AnaRainKyodo">降雨強度データ</param>
    ''' <remarks></remarks>
    Public Shared Sub CalRainKyodoData(ByVal inpPond As ClsBo2Data.ClsPondOneData, _
                                     ByVal AnaRainKyodo As List(Of ClsBo2AnaData.ClsAnaRainKyodo))
        '流下時間
        Dim Tk As Long = CLng(inpPond.KozuiArrivalTime)
        '降雨継続時間(分)
        Dim Tc As Long = inpPond.RainContinueTime * 60
        '式
        Dim SANo As Integer = inpPond.SikiNum
        '式組成方法
        Dim GoseiHo As Integer = inpPond.SikiGoseiHo
        Dim SikiNo As Integer
        Dim KK As Integer
        '単位（0:mm/hr, 1:分)
        Dim Tani As Integer = inpPond.TiTani
        '前期後期式切替時刻(分)
        Dim TimeAreaChange As Integer = inpPond.SikiChangeTime
        Dim i As Integer

        ' A non-positive step would never advance pT in the loops below, so the routine leaves the
        ' list untouched.
        If Tk <= 0 Then
            Exit Sub
        End If
        '一雨
        If inpPond.RainContinueFlag = 1 Then
            ' The one-rain flag fixes the duration at 1440 minutes, whatever RainContinueTime
            ' holds.
            Tc = 1440
        End If
        ' Number of steps, rounded half up: Tc 1440 and Tk 10 give 144.
        Dim MaxIndexTime As Integer = CInt(Fix((Tc / Tk) + 0.5))

        Dim Tp As Double = inpPond.PeakRatio
        Dim pT As Double = 0
        Dim Ratio As Double
        ' Index of the peak step: 144 steps and PeakRatio 0.5 give Fix(72 + 0.5) = 72. Only the KK
        ' 3 branch uses it.
        Dim Tqp As Integer = CInt(Fix(MaxIndexTime * Tp + 0.5))  '集中率以上のＩＮＤＥＸ(時間指数)
        Dim IcIa As Double = 0
        Dim a() As Double
        ReDim a(1)
        Dim b() As Double
        ReDim b(1)
        Dim n() As Double
        ReDim n(1)
        Dim m() As Double
        ReDim m(1)
        Dim It As Double    '降雨強度
        Dim t As Double     '時間
        Dim Tn As Double
        Dim II As Integer

        SikiNo = inpPond.RainHakei
        ' KK picks the method. 0 uses one formula, 1 switches between two formulas at
        ' TimeAreaChange, 2 combines two formulas, 3 uses one formula plus IshiguroRt, and 4 uses
        ' the entered RainFall series. RainHakei 0–2 with SikiNum 0 gives 0; with SikiNum 1,
        ' GoseiHo 0 gives 1 and any other GoseiHo gives 2. Any other RainHakei or SikiNum leaves
        ' KK at 0.
        Select Case SikiNo
            Case 0, 1, 2
                If SANo = 0 Then
                    KK = 0
                ElseIf SANo = 1 Then
                    '出力式数指定なしの場合
                    If GoseiHo = 0 Then
                        KK = 1
                    Else
                        KK = 2
                    End If
                End If
            Case 3
                KK = 3
            Case 4
                KK = 4
        End Select

        Ratio = 1.0#

        'KK=0～２は式選択
        '3の場合石黒HAT合成
        If KK <= 3 Then
            '前期計算用
            '前期計算用式パラメータ（1本目）
            'パラメータ設定は一度だけ
            Select Case KK
                Case 0, 3
                    a(0) = inpPond.a1
                    b(0) = inpPond.b1
                    n(0) = inpPond.n1
                    m(0) = inpPond.m1
                Case 1
                    a(0) = inpPond.a1
                    b(0) = inpPond.b1
                    n(0) = inpPond.n1
                    m(0) = inpPond.m1
                    a(1) = inpPond.a2
                    b(1) = inpPond.b2
                    n(1) = inpPond.n2
                    m(1) = inpPond.m2
                Case 2
                    a(0) = inpPond.a1
                    b(0) = inpPond.b1
                    n(0) = inpPond.n1
                    m(0) = inpPond.m1
                    a(1) = inpPond.a2
                    b(1) = inpPond.b2
                    n(1) = inpPond.n2
                    m(1) = inpPond.m2
            End Select

            Select Case KK
                Case 0, 1

                    pT = 0
                    II = 0
                    ' pT advances in Tk steps and stops at the last multiple not beyond Tc, so
                    ' entries hold times Tk, 2Tk and so on. Tc 60 and Tk 10 give six entries at 10
                    ' to 60, and a Tk larger than Tc gives none. The list is appended to, not
                    ' cleared.
                    Do While pT + Tk <= Tc

                        pT = pT + Tk

                        ' Once pT passes TimeAreaChange, the second parameter set stays in use for
                        ' the rest of the curve.
                        If KK = 1 And pT > TimeAreaChange Then
                            II = 1
                        End If

                        t = pT
                        ' With TiTani 1, the formula time is converted from minutes to hours; the
                        ' stored Time stays pT in minutes.
                        If Tani = 1 Then
                            t = t / 60.0#
                        End If

                        ' The exponent r is n/m. The four KouuKyodoSiki forms are a/(t^r+b),
                        ' a/(t+b)^r, a/(√t+b)^r and a·(b/t)^r. An unlisted form leaves It at its
                        ' previous value, which is 0 on the first step. Example: form 1 with a
                        ' 1000, b 10 and r 1 at t 10 gives 50.
                        Ratio = n(II) / m(II)
                        Select Case inpPond.KouuKyodoSiki
                            Case 0
                                It = a(II) / (t ^ Ratio + b(II))
                            Case 1
                                It = a(II) / (t + b(II)) ^ Ratio
                            Case 2
                                It = a(II) / (Sqrt(t) + b(II)) ^ Ratio
                            Case 3
                                It = a(II) * (b(II) / t) ^ Ratio
                        End Select

                        Dim wk = New ClsBo2AnaData.ClsAnaRainKyodo
                        wk.Time = CLng(pT)
                        wk.Rt = It
                        AnaRainKyodo.Add(wk)

                    Loop

                Case 2

                    Dim Maxid As Long
                    Maxid = CLng((Tc / Tk) + 10)
                    ' Both curves get Tc/Tk + 10 slots, more than the loop fills.
                    Dim Ittm(CInt(Maxid)) As Double
                    Dim Ittm2(CInt(Maxid)) As Double

                    ' Passes 0 and 1 fill Ittm and Ittm2 from each parameter set at the same
                    ' times. Pass 2 walks those times again and emits one combined entry per step,
                    ' so the three passes must run in this order.
                    For II = 0 To 2

                        Select Case II
                            Case 0, 1
                                'I - t曲線を作る
                                pT = 0
                                i = 0

                                Do While pT + Tk <= Tc

                                    pT = pT + Tk

                                    t = pT
                                    If Tani = 1 Then
                                        t = t / 60.0#
                                    End If

                                    Ratio = n(II) / m(II)
                                    Select Case inpPond.KouuKyodoSiki
                                        Case 0
                                            It = a(II) / (t ^ Ratio + b(II))
                                        Case 1
                                            It = a(II) / (t + b(II)) ^ Ratio
                                        Case 2
                                            It = a(II) / (Sqrt(t) + b(II)) ^ Ratio
                                        Case 3
                                            It = a(II) * (b(II) / t) ^ Ratio
                                    End Select

                                    Select Case II
                                        Case 0
                                            Ittm(i) = It
                                        Case 1
                                            Ittm2(i) = It
                                    End Select
                                    i = i + 1

                                Loop

                            Case 2

                                'グラフのI-t曲線を作成する
                                pT = 0
                                i = 0
                                Do While pT + Tk <= Tc

                                    pT = pT + Tk

                                    ' GoseiHo 1 averages the two curves and 2 adds them. Example:
                                    ' 40 and 60 give 50 or 100.
                                    If GoseiHo = 1 Then

                                        It = (Ittm(i) + Ittm2(i)) / 2.0

                                    ElseIf GoseiHo = 2 Then

                                        It = Ittm(i) + Ittm2(i)

                                    End If
                                    i = i + 1

                                    Dim wk = New ClsBo2AnaData.ClsAnaRainKyodo
                                    wk.Time = CLng(pT)
                                    wk.Rt = It
                                    AnaRainKyodo.Add(wk)

                                Loop
                        End Select

                    Next


                Case 3

                    '2.合成する可能性がある

                    pT = 0
                    i = 0
                    II = 0
                    ' Same single-formula curve as KK 0, with IshiguroRt added to each entry.
                    Do While pT + Tk <= Tc

                        pT = pT + Tk

                        If KK = 1 And pT > TimeAreaChange Then
                            II = 1
                        End If

                        t = pT
                        If Tani = 1 Then
                            t = t / 60
                        End If

                        Ratio = n(II) / m(II)
                        Select Case inpPond.KouuKyodoSiki
                            Case 0
                                It = a(II) / (t ^ Ratio + b(II))
                            Case 1
                                It = a(II) / (t + b(II)) ^ Ratio
                            Case 2
                                It = a(II) / (Sqrt(t) + b(II)) ^ Ratio
                            Case 3
                                It = a(II) * (b(II) / t) ^ Ratio
                        End Select

                        ' The first entry's IshiguroRt equals its It.
                        If i = 0 Then
                            Select Case inpPond.KouuKyodoSiki
                                Case 0
                                    IcIa = a(II) / (t ^ Ratio + b(II))
                                Case 1
                                    IcIa = a(II) / (t + b(II)) ^ Ratio
                                Case 2
                                    IcIa = a(II) / (Sqrt(t) + b(II)) ^ Ratio
                                Case 3
                                    IcIa = a(II) * (b(II) / t) ^ Ratio
                            End Select
                        Else
                            Dim Ta_new As Double
                            ' Before the peak index Tqp, the elapsed time Tk·i is later divided by
                            ' PeakRatio. From the peak on, time is counted again from the peak and
                            ' divided by 1−PeakRatio. Example: Tk 10, Tqp 72, PeakRatio 0.5, form
                            ' 1: i 5 gives 50/0.5 = 100, and i 75 gives 40/0.5 = 80.
                            If i < Tqp Then
                                Ta_new = Tk * i
                                Tn = Tp
                            Else
                                Ta_new = Tk * (i - Tqp + 1)
                                Tn = 1 - Tp
                            End If
                            If Tani = 1 Then
                                Ta_new = Ta_new / 60
                            End If

                            ' Each form turns the stretched time into Tn its own way: raised to r,
                            ' used as is, square-rooted, or used as is. IcIa then follows from a,
                            ' b and r; for form 0 it is a·((1−r)·Tn+b)/(Tn+b)². Tn first holds the
                            ' peak ratio and is then overwritten.
                            Select Case inpPond.KouuKyodoSiki
                                Case 0
                                    Tn = (Ta_new / Tn) ^ Ratio  '短縮時間係数
                                    IcIa = a(II) * ((1 - Ratio) * Tn + b(II)) / (Tn + b(II)) ^ 2
                                Case 1
                                    Tn = Ta_new / Tn  '短縮時間係数
                                    IcIa = a(II) * ((1 - Ratio) * Tn + b(II)) ^ Ratio _
                                        / (Tn + b(II)) ^ (2 * Ratio)
                                Case 2
                                    Tn = Sqrt(Ta_new / Tn)  '短縮時間係数
                                    IcIa = a(II) * ((1 - Ratio) * Tn + b(II)) ^ Ratio _
                                        / (Tn + b(II)) ^ (2 * Ratio)
                                Case 3
                                    Tn = Ta_new / Tn  '短縮時間係数
                                    IcIa = a(II) * (b(II) / ((1 - Ratio) * Tn)) ^ Ratio _
                                        / (b(II) / Tn) ^ (2 * Ratio)
                            End Select

                        End If

                        Dim wk = New ClsBo2AnaData.ClsAnaRainKyodo
                        ' pT is assigned without the CLng used in the other branches; Option
                        ' Strict Off allows the implicit conversion.
                        wk.Time = pT
                        wk.Rt = It
                        wk.IshiguroRt = IcIa

                        AnaRainKyodo.Add(wk)

                        i = i + 1
                    Loop
            End Select



        ElseIf KK = 4 Then

            Dim StepTime As Long

            ' KK 4 ignores the formulas and turns each entered rainfall value into one entry, at
            ' StepTime intervals starting from 0.
            StepTime = inpPond.StepTime

            Dim Kansan As Double

            ' Kansan is fixed at 1, so Rt equals the entered depth and the zero test never changes
            ' it.
            Kansan = 1      '換算係数==1
            If Kansan = 0 Then
                Kansan = 1
            End If

            Dim ttmp As Double = 0.0#

            For i = 0 To inpPond.RainFall.Count - 1
                Dim HYTIME As New ClsBo2AnaData.ClsAnaRainKyodo
                HYTIME.Time = ttmp
                HYTIME.Uryo = inpPond.RainFall(i)
                HYTIME.Rt = inpPond.RainFall(i) * Kansan
                ' Ri scales the depth per step to an hourly rate: 5 over a 10-minute step gives
                ' 30.
                HYTIME.Ri = HYTIME.Rt * (60.0 / StepTime)

                AnaRainKyodo.Add(HYTIME)

                ttmp = ttmp + StepTime
            Next


        End If


    End Sub

    ''' <summary>
    ''' 簡便法モード用の降雨強度データを作成する
    ''' </summary>
    ''' <param name="inpKanben">降雨強度入力データ</param>
    ''' <param name="AnaRainKyodo">降雨強度データ</param>
    ''' <remarks></remarks>
    Public Shared Sub CalRainKyodoKanbenData(ByVal inpKanben As ClsBo2Data.ClsKanbenData, _
                                     ByVal AnaRainKyodo As List(Of ClsBo2AnaData.ClsAnaRainKyodo))
        '流下時間
        Dim Tk As Long = CLng(inpKanben.KozuiArrivalTime)
        '降雨継続時間(分)
        Dim Tc As Long = inpKanben.RainContinueTime * 60
        '式
        Dim SikiNo As Integer = inpKanben.SikiNo
        '式パラメータ
        Dim a1 As Double
        Dim b1 As Double
        Dim n1 As Double
        Dim m1 As Double
        Dim Ratio As Double
        '単位（0:mm/hr, 1:分)
        Dim Tani As Integer = inpKanben.TiTani

        ' Unlike CalRainKyodoData, a non-positive step falls back to 10 instead of leaving.
        If Tk <= 0 Then
            Tk = 10
        End If

        ' SikiNo 1–3 picks one of three parameter sets. Any other value leaves all four parameters
        ' at 0.
        Select Case SikiNo
            Case 1
                a1 = inpKanben.a1
                b1 = inpKanben.b1
                n1 = inpKanben.n1
                m1 = inpKanben.m1
            Case 2
                a1 = inpKanben.a2
                b1 = inpKanben.b2
                n1 = inpKanben.n2
                m1 = inpKanben.m2
            Case 3
                a1 = inpKanben.a3
                b1 = inpKanben.b3
                n1 = inpKanben.n3
                m1 = inpKanben.m3
        End Select

        Dim It As Double    '降雨強度
        Dim t As Double     '時間
        Dim pT As Double

        pT = 0
        ' The list is cleared first, so it holds only this curve.
        AnaRainKyodo.Clear()
        'I - t曲線を作る
        Do While pT < Tc

            pT = pT + Tk

            t = pT
            If Tani = 1 Then
                t = t / 60.0#
            End If

            Ratio = n1 / m1
            Select Case inpKanben.KouuKyodoSiki
                Case 0
                    It = a1 / (t ^ Ratio + b1)
                Case 1
                    It = a1 / (t + b1) ^ Ratio
                Case 2
                    It = a1 / (Sqrt(t) + b1) ^ Ratio
                Case 3
                    It = a1 * (b1 / t) ^ Ratio
            End Select


            Dim wk = New ClsBo2AnaData.ClsAnaRainKyodo
            wk.Time = CLng(pT)
            wk.Rt = It
            AnaRainKyodo.Add(wk)

        Loop

    End Sub

    ''' <summary>
    ''' 降雨強度データより特定時間の降雨強度を求める
    ''' </summary>
    ''' <param name="Tani"></param>
    ''' <param name="SikiNo"></param>
    ''' <param name="Tc"></param>
    ''' <param name="a0"></param>
    ''' <param name="b0"></param>
    ''' <param name="n0"></param>
    ''' <param name="m0"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CalRainKyodo(ByVal Tani As Integer, ByVal SikiNo As Integer, ByVal Tc As Integer _
                             , ByVal a0 As Double, ByVal b0 As Double, ByVal n0 As Double, ByVal m0 As Double) As Double

        ' Forwards to CalcRunoffRateByType with the arguments unchanged.
        Return CalcRunoffRateByType(Tani, SikiNo, Tc, a0, b0, n0, m0)

    End Function
    ''' <summary>
    ''' 降雨強度を計算する
    ''' </summary>
    ''' <param name="inpPond">降雨強度入力データ</param>
    ''' <returns>式による降雨強度計算値</returns>
    ''' <remarks></remarks>
    Public Shared Function CalRainKyodoData(inpPond As ClsBo2Data.ClsPondOneData) As Double
        Dim RainKyodo As Double


        ' The pond overload returns whatever CalcPondOneDailyRate gives for the pond data.
        RainKyodo = CalcPondOneDailyRate(inpPond)

        Return RainKyodo

    End Function

    Public Shared Function CalRainKyodoData(inpPond As ClsBo2Data.ClsKasenData) As Double
        Dim RainKyodo As Double

        ' The river overload does the same through CalcKasenDailyRate for ClsKasenData.
        RainKyodo = CalcKasenDailyRate(inpPond)

        Return RainKyodo

    End Function

    ''' <summary>
    ''' 降雨の実績ハイエトより降雨強度データを作成する
    ''' </summary>
    ''' <param name="inpPond"></param>
    ''' <param name="AnaRainKyodo"></param>
    ''' <remarks></remarks>
    Public Shared Sub CalRainKyodoData_Jisseki(ByVal inpPond As ClsBo2Data.ClsPondOneData, _
                                                     ByRef AnaRainKyodo As List(Of ClsBo2AnaData.ClsAnaRainKyodo))

        Dim Ta As Integer '設定された単位補正時間
        Dim StepTime As Integer
        Dim ChkTime As Double        '重複チェック用”時間”
        Dim i As Integer

        Dim HyoRainFall() As Double     '単位時間毎の降雨
        Dim KyotekiRatio As Double      '雨量補正率
        Dim AnaTotalMenseki As Double   'すべての解析区域の面積
        Dim AnaTotalExtkeisu As Double  'すべての解析区域の流達係数

        ' Ta and StepTime both count slots of HyoRainFall: Ta is the width of each summing window,
        ' and StepTime is the number of slots each RainFall entry covers.
        Ta = inpPond.KozuiArrivalTime

        StepTime = inpPond.StepTime

        ChkTime = inpPond.RainContinueTime * 60 '単位（時）→(分)に

        '雨量補正率を読み込む
        KyotekiRatio = inpPond.RainFallMagnificationRatio
        '   解析区域積を取得
        AnaTotalMenseki = inpPond.ShoriKuiki_AllMenseki
        AnaTotalExtkeisu = inpPond.ShoriKuiki_AllExtKeisu

        ' The list is cleared before the guard, so an early exit returns an empty list.
        AnaRainKyodo.Clear()

        If Ta <= 0 Or inpPond.RainFall.Count <= 1 Then Exit Sub
        '解析時間数ｾｯﾄ
        '流下時間分の余裕を持たせる
        '雨量なしの時間も考慮して全降雨時間より大きい時間まで流下計算終える
        '雨量（実績）のｲﾝﾃﾞｯｸｽ数＝全降雨時間÷時間ｽﾃｯﾌﾟ
        Dim iMaxIndexTime As Long = ChkTime + 2 * Ta

        ' If the series spans more slots than that, the array is sized from the series instead.
        ' Example: StepTime 10 and 200 entries give 2000 + 10·(10/10 + 2) = 2030.
        If StepTime * inpPond.RainFall.Count > iMaxIndexTime Then
            iMaxIndexTime = StepTime * inpPond.RainFall.Count + Ta * (Ta / StepTime + 2)
        End If

        ReDim HyoRainFall(iMaxIndexTime)

        Dim NowRainFall As Double = 0
        Dim MaxRain As Double = 0
        Dim MaxRain_Index As Long = 0
        Dim EndRain_Index As Long = 0
        ' EndRain_Index ends as the last nonzero entry. MaxRain_Index ends as the last entry
        ' holding the maximum, since >= lets later ties win.
        For i = 0 To inpPond.RainFall.Count - 1

            NowRainFall = inpPond.RainFall(i)
            If NowRainFall <> 0 Then
                EndRain_Index = i
            End If

            '降雨の最大値のインデックスを取得
            If NowRainFall >= MaxRain Then
                MaxRain = NowRainFall
                MaxRain_Index = i
            End If

        Next
        Dim sIndex As Long = 0
        '単位時間毎の降雨量
        For i = 1 To inpPond.RainFall.Count - 1
            NowRainFall = inpPond.RainFall(i) / StepTime

            '既定の時間を算出
            For j As Integer = 0 To StepTime - 1
                HyoRainFall(sIndex) = NowRainFall
                sIndex += 1
            Next

            '1雨の計算の場合

            '降雨の終わりまで来た場合
            '追加した時間分ずらす
            If MaxRain_Index = EndRain_Index And i = EndRain_Index Then
                For j As Integer = 0 To Ta - 1
                    HyoRainFall(sIndex) = 0
                    sIndex += 1
                Next
                Exit For
            End If

        Next

        'I-t曲線を作る
        Dim ItIndex As Long = sIndex - 1

        Dim AnaRainKyodo_temp As New List(Of ClsBo2AnaData.ClsAnaRainKyodo)

        '降雨ハイエトを作る
        Dim wk As New ClsBo2AnaData.ClsAnaRainKyodo
        Dim sResultTime As Long = 0

        ' A zero entry at time 0 starts the series.
        wk.Time = 0
        wk.Rt = 0
        wk.Ri = 0.0#
        wk.Q = 0.0#
        AnaRainKyodo_temp.Add(wk)

        Dim Qmax As Double = 0.0#

        ' Each pass sums Ta consecutive slots, and slots past the array end add nothing. The entry
        ' is stamped with the window's end time.
        While sResultTime < ItIndex
            Dim sResultTimeTemp = sResultTime + Ta
            '到達時間内の雨量Rt算出

            Dim Rt_temp As Double = 0.0#
            For j As Integer = sResultTime To sResultTimeTemp - 1
                If j < HyoRainFall.Count Then
                    Rt_temp += HyoRainFall(j)
                End If
            Next
            Dim Rt As Double = Rt_temp
            wk = New ClsBo2AnaData.ClsAnaRainKyodo
            wk.Time = (sResultTime + Ta)
            ' Example: Ta 10 with slots of 0.5 gives a sum of 5; with ratio 1, Ri is 5·60/10 = 30.
            ' With coefficient 0.8 and area 2, Q = 0.8·30·2/360 ≈ 0.133.
            wk.Rt = Rt * KyotekiRatio
            wk.Ri = (wk.Rt * 60) / Ta
            '合理式 Q=1/360・f・r・A
            wk.Q = 1 / 360 * AnaTotalExtkeisu * wk.Ri * AnaTotalMenseki

            AnaRainKyodo_temp.Add(wk)

            If wk.Q > Qmax Then
                Qmax = wk.Q
            End If

            sResultTime = sResultTime + Ta

        End While

        '水量計算する為のタイムデータ送り
        '最後にもう一個追加
        wk = New ClsBo2AnaData.ClsAnaRainKyodo
        ' A trailing zero entry, Ta after the last window, closes the series for the volume
        ' calculation.
        wk.Time = AnaRainKyodo_temp(AnaRainKyodo_temp.Count - 1).Time + Ta
        wk.Rt = 0.0#
        wk.Ri = 0.0#
        wk.Q = 0.0#
        AnaRainKyodo_temp.Add(wk)

        ' The ByRef parameter is replaced by what DeepCopy returns for the temporary list, so the
        ' caller's variable no longer refers to the list it passed.
        AnaRainKyodo = AppGlobals.Bo2data.DeepCopy(AnaRainKyodo_temp)

    End Sub

#Region "三角法"

	''' <summary>
	''' 解析用データ（調節池・ダム）を作成する(三角法)
	''' </summary>
	''' <param name="inpPond">基本設定データ</param>
	''' <param name="AnaPond">作成された解析用データ</param>
	''' <remarks></remarks>
	Public Shared Sub CalAnaRainHakei_Sankaku(ByVal inpPond As ClsBo2Data.ClsPondOneData, _
													  ByRef AnaPond As ClsBo2AnaData.ClsAnaPondOne)

		' Delegates to BuildSankakuPondAnalysis, which receives AnaPond by reference.
		Call BuildSankakuPondAnalysis(inpPond, AnaPond)

	End Sub


	''' <summary>
	''' 降雨の計画ハイエトより降雨強度データを作成する
	''' </summary>
	''' <param name="inpPond"></param>
	''' <param name="AnaRainKyodo"></param>
	''' <remarks></remarks>
	Public Shared Sub CalRainKyodoData_SankakuOld(ByVal inpPond As ClsBo2Data.ClsPondOneData, _
													  ByVal AnaRainKyodo As List(Of ClsBo2AnaData.ClsAnaRainKyodo))

		Dim Ta As Integer '設定された単位補正時間
		Dim StepTime As Integer


		Dim i2Time As Long

		Ta = inpPond.KozuiArrivalTime

		StepTime = inpPond.StepTime

		i2Time = 0

		' Ta is only checked for being positive and plays no other part in this routine.
		If Ta <= 0 Then
			Exit Sub
		End If

		If Ta > 0 Then
			Dim j As Integer
			' Appends one entry per RainFall value at StepTime intervals from 0, without clearing
			' the list.
			For j = 0 To inpPond.RainFall.Count - 1
				Dim wk As New ClsBo2AnaData.ClsAnaRainKyodo
				wk.Time = i2Time
				wk.Rt = inpPond.RainFall(j)
				AnaRainKyodo.Add(wk)

				i2Time = i2Time + StepTime
			Next j

			' This pass covers the whole list, so entries already present before the call also get
			' their Ri recomputed from their Rt.
			For j = 0 To AnaRainKyodo.Count - 1
				AnaRainKyodo(j).Ri = AnaRainKyodo(j).Rt * (60.0 / StepTime)
			Next j

		End If


	End Sub

#End Region

End Class
