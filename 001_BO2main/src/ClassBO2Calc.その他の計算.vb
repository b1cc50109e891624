' Computes detention-storage volumes, overflow-weir sizing tables, orifice sizes and flood arrival
' time from ClsBo2Data input objects. CalKanbenMethod fills a per-minute list of rainfall
' intensity and storage volume for the chosen formula. It first scans in 10-minute steps for the
' duration where storage peaks, so the list covers at least that many whole hours; its other
' formula writes single results into AnaKanbenShizuoka instead. CalKouzuiBaki derives a design
' discharge, then sweeps a weir width in 0.1 steps, solving the overflow depth directly or by
' bisection and flagging each row against the required freeboard. Every rainfall intensity goes
' through CalKouKyodo, and CalOrificeDanmen and CalKozuiTotatu write their results back onto the
' object they receive.
Imports System.Math

Partial Public Class ClassBO2Calc

    ''' <summary>
    ''' Clears KanbenAnaData and refills it for RiSiki 0. On return MaybeContinueTime holds the
    ''' table length in minutes: for RiSiki 0 it is the larger of the scanned peak duration and the
    ''' input duration, and a negative value on exit is replaced by the input duration.
    ''' </summary>
    Public Shared Sub CalKanbenMethod(inpKanben As ClassBO2Data.ClsBo2Data.ClsKanbenData, ByRef KanbenAnaData As List(Of ClsBo2AnaData.ClsAnaKanbenData), ByRef MaybeContinueTime As Long)

        Dim RiSiki As Integer = inpKanben.KanbenMethod              '概略法の式区分
        Dim Bunpei As Integer = inpKanben.KouuKyodoSiki             '1/3公式か1/2公式かの選択  1:1/3公式 2:1/2公式
        Dim CSiki As Integer = inpKanben.KanbenCalNo                '流出係数算定式の区分番号 0:[合理]基本型 1:[合理]都内型 2:[合・土]最大流出高さ検討型
        Dim OnSite As Integer = inpKanben.OnOffSite
        Dim Kouzui_ArrivalTime As Double = inpKanben.KozuiArrivalTime
        ' Input hours become minutes, e.g. 3 becomes 180; this is the default row count of the
        ' per-minute table.
        Dim RainContinueTime As Long = inpKanben.RainContinueTime * 60 '豪雨継続時間(分に変換する)
        Dim TiTani As Integer = inpKanben.TiTani
        ' The scan gives up after 28800 minutes (20 days) without finding a peak.
        Dim TargetMinuteMax As Long = 28800
        Dim minSum As Long = 0

        Dim t As Double
        Dim ri As Double
        Dim Qp1 As Double, Qp2 As Double
        Dim i As Long, w As Long


        ' Rows are only appended below, so clearing first keeps results from an earlier call out
        ' of this table.
        KanbenAnaData.Clear()
        minSum = 0

        Select Case RiSiki
            Case 0
                Dim A As Double = inpKanben.a1
                Dim B As Double = inpKanben.b1
                Dim n As Double = inpKanben.n1
                Dim m As Double = inpKanben.m1
                Dim nm As Double = n / m
                Select Case CSiki
                    Case 0  '基本型
                        Dim Qc As Double = inpKanben.Qc
                        Dim Z As Double = inpKanben.Z
                        Dim S0 As Double = inpKanben.ShoriKuiki_AllMenseki
                        Dim S1 As Double = inpKanben.ShoriKuiki_AllExtKeisu
                        ' Inverts the rational formula Q = S1·r·S0/360 to get the intensity whose
                        ' runoff equals the allowed outflow Qc, e.g. Qc 0.5, S1 0.9, S0 2 gives rc
                        ' = 180/1.8 = 100.
                        Dim rc As Double = (360 * Qc) / (S1 * S0)
                        ' Starts far below any real volume so the first scan step always becomes
                        ' the running value.
                        Qp2 = -1 * 10 ^ 10  '10 000 000 000

                        ' Tries t = 1, 11, 21 … and stops at the first step whose volume is
                        ' smaller than the step before, so i ends one step past the peak; volume
                        ' is net flow (ri − rc/Z)·S1·S0/360 times 60·t seconds.
                        For i = 1 To TargetMinuteMax Step 10
                            t = i
                            ri = CalKouKyodo(TiTani, Bunpei, t, A, B, n, m)
                            Qp1 = ((ri - rc / Z) * 60 * t * S1 * S0) / 360

                            If Qp1 < Qp2 Then Exit For
                            Qp2 = Qp1
                        Next
                        ' When the loop runs out without Exit For, i is left at 28801, so −1 marks
                        ' that no peak was found and the input duration is kept.
                        If i >= TargetMinuteMax Then
                            MaybeContinueTime = -1
                        Else
                            ' Rounds the minutes up to hours once the fraction reaches 0.1, then
                            ' adds one hour: i = 121 gives Int(2.02+0.9)+1 = 3 → 180; i = 131
                            ' gives Int(2.18+0.9)+1 = 4 → 240.
                            MaybeContinueTime = CLng((Int((i / 60.0) + 0.9) + 1) * 60)

                            ' These two lines leave both values at the larger of the two, e.g.
                            ' peak 240 and input 180 both become 240, which sets the row count
                            ' below.
                            If MaybeContinueTime > RainContinueTime Then RainContinueTime = MaybeContinueTime
                            If MaybeContinueTime < RainContinueTime Then MaybeContinueTime = RainContinueTime
                        End If

                        minSum = 0
                        ' One row per minute from 1 to the final duration, so No and Time carry
                        ' the same number.
                        For i = 1 To RainContinueTime
                            Dim DataayX As New ClsBo2AnaData.ClsAnaKanbenData
                            minSum += 1
                            t = i
                            ri = CalKouKyodo(TiTani, Bunpei, t, A, B, n, m)
                            Qp1 = ((ri - rc / Z) * 60 * t * S1 * S0) / 360
                            ' Only the stored table is clamped at zero; the peak scan above
                            ' compared unclamped values.
                            If Qp1 < 0 Then Qp1 = 0

                            DataayX.No = minSum
                            DataayX.Time = CLng(t)
                            DataayX.ri = ri
                            DataayX.rc = rc
                            DataayX.V = Qp1
                            KanbenAnaData.Add(DataayX)
                        Next

                    ' Storage here is inflow volume Q1 minus infiltration volume Qs, with
                    ' infiltration at the constant rate rcSinto over 60·t seconds.
                    Case 1  '東京都局地豪雨対策型
                        Dim S0ALL As Double = inpKanben.ShoriKuiki_AllMenseki
                        Dim S1ALL As Double = inpKanben.ShoriKuiki_AllExtKeisu
                        Dim SintoHCFlag As Integer = inpKanben.SintoHCFlag
                        Dim SS As Double = inpKanben.SintoBottomMenseki
                        Dim K As Double = inpKanben.SintoFactorK
                        Dim Sh As Double = inpKanben.SintoH
                        Dim Sc As Double = inpKanben.SintoC
                        ' alpha is used only by the Darcy-law option (flag 1).
                        Dim alpha As Double = 0.014 * Sh + 1.287
                        Dim rcSinto As Double = 0
                        ' Any other flag leaves rcSinto at 0, so Qs is 0 and storage equals
                        ' inflow.
                        Select Case SintoHCFlag
                            Case 0 '浸透層厚と率定係数指定（拡張）
                                rcSinto = K * SS / 100
                            Case 1 'ダルシー則を用いる法の地表面流出量
                                rcSinto = K * SS * alpha * Sc / 100
                        End Select
                        Qp2 = -1 * 10 ^ 10 '10 000 000 000

                        Dim Q1 As Double, Qs As Double
                        For i = 1 To TargetMinuteMax Step 10
                            t = i
                            Dim rrr As Double = CalKouKyodo(TiTani, Bunpei, t, A, B, n, m)
                            ' The 0.00277… factor equals 1/360, and the 60·t term already makes Q1
                            ' a volume rather than a flow.
                            Q1 = 0.002777777777777778 * S1ALL * rrr * S0ALL * 60 * t
                            Qs = rcSinto * 60 * t

                            Qp1 = Q1 - Qs
                            If Qp1 < Qp2 Then Exit For
                            Qp2 = Qp1
                        Next
                        If i >= TargetMinuteMax Then
                            MaybeContinueTime = -1
                        Else
                            MaybeContinueTime = CLng((Int((i / 60.0) + 0.9) + 1) * 60)
                            If MaybeContinueTime > RainContinueTime Then RainContinueTime = MaybeContinueTime
                            If MaybeContinueTime < RainContinueTime Then MaybeContinueTime = RainContinueTime
                        End If

                        minSum = 0
                        For i = 1 To RainContinueTime
                            Dim DataayX As New ClsBo2AnaData.ClsAnaKanbenData
                            minSum += 1
                            t = i
                            ri = CalKouKyodo(TiTani, Bunpei, t, A, B, n, m)
                            Q1 = 0.002777777777777778 * S1ALL * ri * S0ALL * 60 * t
                            Qs = rcSinto * 60 * t
                            Qp1 = Q1 - Qs
                            If Qp1 < 0 Then Qp1 = 0


                            DataayX.No = minSum
                            DataayX.Time = CLng(t)
                            DataayX.ri = ri
                            DataayX.qo = rcSinto
                            DataayX.Qi = Q1
                            DataayX.Qs = Qs
                            DataayX.V = Qp1
                            KanbenAnaData.Add(DataayX)
                        Next

                    ' Only OnSite 0 and 1 are handled; any other value adds no rows and leaves
                    ' MaybeContinueTime as the caller passed it.
                    Case 2

                        Select Case OnSite
                            Case 0
                                Dim Qc As Double = inpKanben.Qc
                                Dim Z As Double = inpKanben.Z

                                Dim Qs_AllTotal As Double
                                Dim rs As Double   'rsを流出量中の湧水等の寄与による流出Fc、Qsを湧水寄与分
                                Dim Q1 As Double, Qs As Double
                                Dim V1 As Double, V2 As Double
                                Dim A1 As Double, A2 As Double
                                Dim S0 As Double, S1 As Double
                                Dim tmaxQs As Double
                                Dim Qs1 As Double, Qs2 As Double
                                Dim tmaxQp As Long, tmaxQsTime As Long

                                ' With input method 0 each infiltration volume is rebuilt as rate
                                ' × count and stored back on the input's items; otherwise the
                                ' volumes are used as entered.
                                If inpKanben.PermeableInputMethod = 0 Then '浸透面積と係数を使って流量を求める
                                    For w = 0 To inpKanben.SintoShoriKuiki.Count - 1
                                        inpKanben.SintoShoriKuiki(w).TrenchSintoVol = inpKanben.SintoShoriKuiki(w).TrenchSinto * inpKanben.SintoShoriKuiki(w).TrenchKibo
                                        inpKanben.SintoShoriKuiki(w).BoxSintoVol = inpKanben.SintoShoriKuiki(w).BoxSinto * inpKanben.SintoShoriKuiki(w).BoxKibo
                                        inpKanben.SintoShoriKuiki(w).HosoSintoVol = inpKanben.SintoShoriKuiki(w).HosoSinto * inpKanben.SintoShoriKuiki(w).HosoKibo
                                    Next
                                End If

                                ' Sums trench, box and pavement volumes over every infiltration
                                ' area; an empty list gives 0, which makes rs 0.
                                Qs_AllTotal = 0
                                For w = 0 To inpKanben.SintoShoriKuiki.Count - 1
                                    Qs_AllTotal += inpKanben.SintoShoriKuiki(w).TrenchSintoVol
                                    Qs_AllTotal += inpKanben.SintoShoriKuiki(w).BoxSintoVol
                                    Qs_AllTotal += inpKanben.SintoShoriKuiki(w).HosoSintoVol
                                Next

                                '流域平均の湧水等の寄与による流出高
                                rs = (Qs_AllTotal * (10 ^ 3)) / (inpKanben.SintoShoriKuiki_AllExtKeisu * inpKanben.SintoShoriKuiki_AllMenseki * (10 ^ 4))


                                t = Kouzui_ArrivalTime
                                ri = CalKouKyodo(TiTani, Bunpei, t, A, B, n, m)
                                Q1 = inpKanben.SintoShoriKuiki_AllExtKeisu * ri * inpKanben.SintoShoriKuiki_AllMenseki / 360


                                Qs = (rs * inpKanben.SintoShoriKuiki_AllMenseki) / 360
                                V1 = Q1 - Qs

                                If V1 < 0 Then V1 = 0

                                V2 = (inpKanben.ShoriKuiki_AllExtKeisu * ri * inpKanben.ShoriKuiki_AllMenseki) / 360


                                A1 = inpKanben.SintoShoriKuiki_AllMenseki
                                A2 = inpKanben.SintoShoriKuiki_AllExtKeisu

                                S0 = inpKanben.ShoriKuiki_AllMenseki
                                S1 = inpKanben.ShoriKuiki_AllExtKeisu

                                ' Area-weighted runoff coefficient of both areas, e.g. A1 2, A2
                                ' 0.5, S0 3, S1 0.9 gives (1 + 2.7)/5 = 0.74.
                                Dim ATotal As Double = A1 + S0
                                Dim [cAll] As Double = (A1 * A2 + S0 * S1) / ATotal
                                ' Same inversion as rc in the basic type, but over the combined
                                ' area with the weighted coefficient.
                                Dim rcAll As Double = (360 * Qc) / ([cAll] * ATotal)

                                Qp2 = -1 * 10 ^ 10 '10 000 000 000
                                tmaxQs = -1 * 10 ^ 10 '10 000 000 000

                                ' Scans the infiltration-area volume Qs1 and the remaining-area
                                ' volume Qs2 together, each keeping its own running maximum and
                                ' the step where it was reached.
                                For i = 1 To TargetMinuteMax Step 10
                                    t = i
                                    ri = CalKouKyodo(TiTani, Bunpei, t, A, B, n, m)
                                    Qs1 = (ri - rcAll / Z - rs) * 60 * t * A2 * A1 / 360
                                    Qs2 = (ri - rcAll / Z) * 60 * t * S1 * S0 / 360


                                    ' ">=" counts a tie as a new maximum, so a flat stretch keeps
                                    ' the scan going.
                                    If Qs1 >= Qp2 Then
                                        Qp2 = Qs1
                                        tmaxQp = i
                                    End If

                                    If Qs2 >= tmaxQs Then
                                        tmaxQs = Qs2
                                        tmaxQsTime = i
                                    End If

                                    ' The scan stops only when neither curve improved at this
                                    ' step; both improve on the first step because both start at
                                    ' −1e10.
                                    If tmaxQp <> i And tmaxQsTime <> i Then Exit For

                                Next

                                If i >= TargetMinuteMax Then
                                    MaybeContinueTime = -1
                                Else
                                    MaybeContinueTime = CLng((Int((i / 60.0) + 0.9) + 1) * 60)
                                    If MaybeContinueTime > RainContinueTime Then RainContinueTime = MaybeContinueTime
                                    If MaybeContinueTime < RainContinueTime Then MaybeContinueTime = RainContinueTime
                                End If


                                minSum = 0
                                For i = 1 To RainContinueTime
                                    Dim DataayX As New ClsBo2AnaData.ClsAnaKanbenData
                                    minSum += 1
                                    t = i
                                    ri = CalKouKyodo(TiTani, Bunpei, t, A, B, n, m)
                                    Qs1 = (ri - rcAll / Z - rs) * 60 * t * A2 * A1 / 360  '係数別に流出量計算
                                    Qs2 = (ri - rcAll / Z) * 60 * t * S1 * S0 / 360  '係数別に流出量計算

                                    ' Each part is clamped separately before summing, so a
                                    ' negative part never cuts into the other part's volume.
                                    If Qs1 < 0 Then Qs1 = 0
                                    If Qs2 < 0 Then Qs2 = 0

                                    DataayX.No = minSum
                                    DataayX.Time = CLng(t)
                                    DataayX.ri = ri
                                    DataayX.rc = rcAll
                                    DataayX.Fc = rs

                                    DataayX.V1 = Qs1
                                    DataayX.V2 = Qs2
                                    DataayX.V = Qs1 + Qs2
                                    KanbenAnaData.Add(DataayX)
                                Next
                            Case 1
                                Dim Qc As Double = inpKanben.Qc
                                Dim Z As Double = inpKanben.Z
                                ' Despite its name S0ALL holds the whole area's runoff
                                ' coefficient, used only as the divisor in rs.
                                Dim S0ALL As Double = inpKanben.ShoriKuiki_AllExtKeisu
                                Dim Qs_ALL As Double
                                Dim rs As Double, Fc As Double '流水断面のうち流量寄与を求める面積
                                Dim rc1 As Double

                                If inpKanben.PermeableInputMethod = 0 Then '浸透面積と係数を使って流量を求める
                                    For w = 0 To inpKanben.SintoShoriKuiki.Count - 1
                                        inpKanben.SintoShoriKuiki(w).TrenchSintoVol = inpKanben.SintoShoriKuiki(w).TrenchSinto * inpKanben.SintoShoriKuiki(w).TrenchKibo
                                        inpKanben.SintoShoriKuiki(w).BoxSintoVol = inpKanben.SintoShoriKuiki(w).BoxSinto * inpKanben.SintoShoriKuiki(w).BoxKibo

                                        inpKanben.SintoShoriKuiki(w).HosoSintoVol = inpKanben.SintoShoriKuiki(w).HosoSinto * inpKanben.SintoShoriKuiki(w).HosoKibo
                                    Next
                                End If

                                Qs_ALL = 0
                                For w = 0 To inpKanben.SintoShoriKuiki.Count - 1
                                    Qs_ALL += inpKanben.SintoShoriKuiki(w).TrenchSintoVol
                                    Qs_ALL += inpKanben.SintoShoriKuiki(w).BoxSintoVol
                                    Qs_ALL += inpKanben.SintoShoriKuiki(w).HosoSintoVol
                                Next


                                ' Unlike OnSite 0, this divides by the whole area's coefficient
                                ' with the infiltration area.
                                rs = Qs_ALL * 1000 / (S0ALL * inpKanben.SintoShoriKuiki_AllMenseki * (10 ^ 4))  '流域平均の湧水等の寄与による流出高
                                ' Rescales rs from the infiltration area to the whole area, e.g.
                                ' rs 10, infiltration area 1, whole area 4 gives Fc 2.5.
                                Fc = rs * inpKanben.SintoShoriKuiki_AllMenseki / inpKanben.ShoriKuiki_AllMenseki
                                rc1 = (360 * Qc) / (inpKanben.ShoriKuiki_AllExtKeisu * inpKanben.ShoriKuiki_AllMenseki)  '流出係数

                                Qp2 = -1 * 10 ^ 10 '10 000 000 000

                                For i = 1 To TargetMinuteMax Step 10
                                    t = i
                                    ri = CalKouKyodo(TiTani, Bunpei, t, A, B, n, m)
                                    ' Subtracts both the allowed-outflow intensity and the
                                    ' infiltration contribution before converting to volume.
                                    Qp1 = ((ri - rc1 / Z - Fc) * 60 * t * inpKanben.ShoriKuiki_AllExtKeisu * inpKanben.ShoriKuiki_AllMenseki / 360)
                                    If Qp1 < Qp2 Then Exit For
                                    Qp2 = Qp1
                                Next
                                If i >= TargetMinuteMax Then
                                    MaybeContinueTime = -1
                                Else
                                    MaybeContinueTime = CLng((Int((i / 60.0) + 0.9) + 1) * 60)
                                    If MaybeContinueTime > RainContinueTime Then RainContinueTime = MaybeContinueTime
                                    If MaybeContinueTime < RainContinueTime Then MaybeContinueTime = RainContinueTime
                                End If

                                minSum = 0
                                For i = 1 To RainContinueTime
                                    Dim DataayX As New ClsBo2AnaData.ClsAnaKanbenData
                                    minSum += 1
                                    t = i
                                    ri = CalKouKyodo(TiTani, Bunpei, t, A, B, n, m)
                                    Qp1 = ((ri - rc1 / Z - Fc) * 60 * t * inpKanben.ShoriKuiki_AllExtKeisu * inpKanben.ShoriKuiki_AllMenseki / 360)

                                    If Qp1 < 0 Then Qp1 = 0

                                    DataayX.No = minSum
                                    DataayX.Time = CLng(t)
                                    DataayX.ri = ri
                                    DataayX.rc = rc1
                                    DataayX.rcc = rs
                                    DataayX.Fc = Fc
                                    DataayX.V = Qp1
                                    KanbenAnaData.Add(DataayX)
                                Next
                        End Select
                End Select
            ' This formula adds no table rows; it writes one set of results into AnaKanbenShizuoka
            ' and does not set MaybeContinueTime.
            Case 1
                ' Indices 1 to 3 are used; index 0 stays 0.
                Dim KouuKyodo(3) As Double
                Dim a1 As Double, b1 As Double, n1 As Double, m1 As Double
                ' Mode 0 computes three intensities at the flood arrival time from three parameter
                ' sets; otherwise the three entered intensities are used with Sizuoka_KeizokuTime
                ' as the duration.
                If inpKanben.KouuKyodoInpMode = 0 Then
                    t = inpKanben.KozuiArrivalTime
                    For i = 1 To 3
                        Select Case i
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
                        KouuKyodo(i) = CalKouKyodo(TiTani, Bunpei, t, a1, b1, n1, m1)
                    Next
                Else
                    t = inpKanben.Sizuoka_KeizokuTime
                    KouuKyodo(1) = inpKanben.ri1
                    KouuKyodo(2) = inpKanben.ri2
                    KouuKyodo(3) = inpKanben.ri3
                End If


                Dim f1 As Double = inpKanben.Sizuoka_A1
                Dim f2 As Double = inpKanben.Sizuoka_A2
                Dim f3 As Double = inpKanben.Sizuoka_A3
                ' f11 is areas 1+2, f1T is all three areas, SampF is areas 1+3; each feeds a
                ' different formula below.
                Dim f11 As Double = f1 + f2
                Dim f1T As Double = f1 + f2 + f3
                Dim SampF As Double = f1 + f3
                ' Q2 applies coefficient f2 and intensity 2 to the total area, while Q1 applies
                ' coefficient f1 and intensity 1 to area 3; their difference is the allowed
                ' outflow Qc.
                Dim Q2 As Double = (1 / 360) * inpKanben.Sizuoka_f2 * KouuKyodo(2) * f1T
                Dim Q1 As Double = (1 / 360) * inpKanben.Sizuoka_f1 * KouuKyodo(1) * f3
                Dim Qc As Double = Q2 - Q1
                ' The allowed outflow becomes an equivalent intensity over areas 1+2 only.
                Dim rc As Double = (360 * Qc) / (inpKanben.Sizuoka_f2 * f11)

                Dim rkyou As Double
                ' The multiplier is 1 below 2 and 2 from 2 up, e.g. areas 0.5 and 1.2 give 1.7, so
                ' 1.
                If SampF < 2 Then
                    rkyou = 1
                Else
                    rkyou = 2
                End If


                Dim V1 As Double = ((KouuKyodo(1) * inpKanben.Sizuoka_f1) - (rc / 2) * inpKanben.Sizuoka_f2) * rkyou * t * 60 * f1 / 360
                ' Int(V+0.9) rounds up once the fraction reaches 0.1: 12.2 gives 13 but 12.05
                ' gives 12; for negatives Int floors, so −3.5 gives −3.
                V1 = Int(V1 + 0.9)
                ' Intensity 1 is paired here with coefficient Sizuoka_f2 and area f2.
                Dim V2 As Double = ((KouuKyodo(1) * inpKanben.Sizuoka_f2) - (rc / 2) * inpKanben.Sizuoka_f2) * rkyou * t * 60 * f2 / 360
                V2 = Int(V2 + 0.9)
                Dim V As Double = V1 + V2
                Dim Shin_C As Double = 0.6
                ' Orifice area from Q = C·A·√(2gh) with C = 0.6 and head h1; Shin_B is the side of
                ' a square and Shin_D the diameter of a circle of that area. A zero h1 yields an
                ' infinite area under Double division.
                Dim Shin_A As Double = Qc / (Shin_C * Sqrt(2 * Gravity * inpKanben.Sizuoka_h1))
                Dim Shin_B As Double = Sqrt(Shin_A)
                Dim Shin_D As Double = Sqrt(Shin_A / PI) * 2

                ' Weir design flow is 1.5 times the runoff of areas 1 and 2 at intensity 3.
                Dim Dam_Q As Double = ((1 / 360) * inpKanben.Sizuoka_f1 * KouuKyodo(3) * f1) * 1.5 + ((1 / 360) * inpKanben.Sizuoka_f2 * f2 * KouuKyodo(3)) * 1.5

                ' 0.08 equals 2/15 × 0.6, so this solves the trapezoid-weir form used for KTN 1 in
                ' CalKouzuiBaki, with C 0.6, for depth h: (Q/…)^(2/3).
                Dim Dam_h As Double = (Dam_Q / (0.08 * (3 * inpKanben.Sizuoka_B0 + 2 * inpKanben.Sizuoka_B1) * Sqrt(2 * Gravity))) ^ (2 / 3)

                Dim Dam_HoryuD As Double = 0

                ' The discharge-pipe diameter is computed only when the flag is 1; otherwise it
                ' stays 0.
                If inpKanben.Sizuoka_HoryuKanKento = 1 Then
                    Dim RRR As Double = inpKanben.Sizuoka_SodoKeisu * Dam_Q * 10.079368399158986 / (PI * (inpKanben.Sizuoka_Kobai ^ (1 / 2)))
                    ' The 3/8 power inverts a relation where RRR grows with D^(8/3).
                    Dam_HoryuD = (RRR) ^ (3 / 8)
                End If

                Dim Pond_h As Double = V / inpKanben.Sizuoka_h1
                ' Falling-head drain time 2·X·√h1/(C·A·√(2g)), with X = V/h1, in seconds, divided
                ' by 3600 to give hours.
                Dim Pond_Time As Double = ((2 * Pond_h) / (Shin_C * Shin_A * (2 * Gravity) ^ (1 / 2))) * (inpKanben.Sizuoka_h1 ^ (1 / 2)) / 3600

                ' Index mapping: r50 takes intensity 1, r1 intensity 2, r100 intensity 3.
                AnaKanbenShizuoka.r1 = KouuKyodo(2)
                AnaKanbenShizuoka.r50 = KouuKyodo(1)
                AnaKanbenShizuoka.r100 = KouuKyodo(3)

                ' Names cross over: field Q1 receives local Q2 and field Q2 receives local Q1.
                AnaKanbenShizuoka.Q1 = Q2
                AnaKanbenShizuoka.Q2 = Q1
                AnaKanbenShizuoka.Qc = Qc
                AnaKanbenShizuoka.rc = rc
                AnaKanbenShizuoka.af = rkyou
                AnaKanbenShizuoka.V1 = V1
                AnaKanbenShizuoka.V2 = V2
                AnaKanbenShizuoka.V = V

                AnaKanbenShizuoka.Ori_A = Shin_A
                AnaKanbenShizuoka.Ori_B = Shin_B
                AnaKanbenShizuoka.Ori_D = Shin_D

                AnaKanbenShizuoka.Dam_Q = Dam_Q
                AnaKanbenShizuoka.Dam_h = Dam_h
                AnaKanbenShizuoka.Dam_HoryuD = Dam_HoryuD

                AnaKanbenShizuoka.Pond_Time = Pond_Time
        End Select

        ' Covers both the "no peak" −1 and a negative value the caller passed in for RiSiki 1.
        If MaybeContinueTime < 0 Then MaybeContinueTime = RainContinueTime
    End Sub

    ''' <summary>
    ''' The design discharge is the rational-formula flow, raised to the specific-discharge value
    ''' when that check is on, then scaled by Qbai. KTN picks both the flow coefficient and the weir
    ''' shape; the list is cleared only inside the branches for 0–3, so another KTN leaves it as it
    ''' was.
    ''' </summary>
    Public Shared Sub CalKouzuiBaki(inpKozuiBaki As ClassBO2Data.ClsBo2Data.ClsKozuibakiData, ByRef KozuiBakiAnaData As List(Of ClsBo2AnaData.ClsAnaKozuiBakiData))
        Dim KTN As Integer = inpKozuiBaki.KozuibakiKeijyo
        Dim KouuKyodoSiki As Integer = inpKozuiBaki.KouuKyodoInpMode '0:計算する 1:入力する
        Dim HiryuKento As Integer = inpKozuiBaki.checkHiryuRyo '0:検討しない 1:検討する

        Dim TopAltitude As Double = inpKozuiBaki.TopAltitude '天端高
        Dim HWL As Double = inpKozuiBaki.HWL
        Dim Ama As Double = inpKozuiBaki.MarginHeight
        Dim A0 As Double = inpKozuiBaki.ShoriKuiki_AllMenseki '流域面積
        Dim S0 As Double = inpKozuiBaki.ShoriKuiki_AllExtKeisu
        Dim r As Double = inpKozuiBaki.KozuiArrivalTime
        Dim Bunpei As Integer = inpKozuiBaki.KouuKyodoSiki
        Dim TiTani As Integer = inpKozuiBaki.TiTani
        Dim kbai As Double = inpKozuiBaki.KouuKyodoBai
        Dim Qi As Double
        Dim Qb As Double = inpKozuiBaki.Qbai
        Dim Qx As Double = 0
        ' Both modes scale the intensity by KouuKyodoBai; any other mode leaves Qi at 0, making Qx
        ' 0.
        Select Case KouuKyodoSiki
            Case 0
                Dim rx As Double = inpKozuiBaki.KouuKyodoCal * kbai
                Qi = rx
            Case 1
                Dim rx As Double = inpKozuiBaki.KouuKyodoInp * kbai
                Qi = rx
        End Select

        ' Rational-formula flow, e.g. coefficient 0.8, intensity 90, area 3.6 gives 259.2/360 =
        ' 0.72.
        Qx = (1 / 360) * S0 * Qi * A0
        Dim hNkC As Double = inpKozuiBaki.HiryuRyoC
        Dim hNkA As Double = inpKozuiBaki.HiryuRyoA
        If HiryuKento = 1 Then
            ' Specific discharge with exponent hNkA^−0.05 − 1, scaled by A0/100; the larger of the
            ' two flows is kept.
            Dim h10d As Double = hNkC * (hNkA ^ ((hNkA ^ (-0.05)) - 1))
            Dim Qd As Double = h10d * (A0 / 100)
            If Qd > Qx Then Qx = Qd
        End If

        ' The multiplier is applied after the comparison, so it scales whichever flow won.
        Qx = Qx * Qb
        Dim C As Double
        ' A KTN outside 0–3 leaves C at 0.
        Select Case KTN
            Case 0
                C = inpKozuiBaki.FlowCoefficientC0
            Case 1
                C = inpKozuiBaki.FlowCoefficientC1
            Case 2
                C = inpKozuiBaki.FlowCoefficientC2
            Case 3
                C = inpKozuiBaki.FlowCoefficientC3
        End Select

        ' Rectangular weir: head from inverting Q = C·L·H^(3/2), e.g. Qx 2, C 1.8, L 2 gives
        ' (0.556)^(2/3) ≈ 0.676.
        If KTN = 0 Then
            Dim StartKensahantei As Double = 0
            KozuiBakiAnaData.Clear()
            Dim Baki_L As Double = 0.6666666666666666
            Dim Baki_A As Double = 0.1
            Dim Baki_B As Double, Baki_h As Double, Baki_Ama As Double
            ' Widths are accumulated in 0.1 Double steps, so later widths carry small rounding
            ' rather than exact tenths.
            Do Until Baki_A > 50.0#
                Dim GenericAnaData As New ClsBo2AnaData.ClsAnaKozuiBakiData
                Baki_B = (Qx / (C * Baki_A)) ^ Baki_L
                Baki_h = HWL + Baki_B
                Baki_Ama = TopAltitude - Baki_h

                GenericAnaData.L = Baki_A
                GenericAnaData.B = Baki_A / 4
                GenericAnaData.B1 = Baki_A
                GenericAnaData.B2 = Baki_A
                GenericAnaData.H = Baki_B
                GenericAnaData.elH = Baki_h
                GenericAnaData.MarginH = Baki_Ama
                '追加
                GenericAnaData.Hantei = True
                ' A row passes when its margin to the top altitude is at least the required margin
                ' Ama.
                If Baki_Ama < Ama Then GenericAnaData.Hantei = False

                ' Widths start at 0.1, so 0 here means no passing width has been seen yet.
                If (StartKensahantei = 0.0# And GenericAnaData.Hantei = True) Then StartKensahantei = Baki_A
                ' Once a first passing width is found, e.g. 3.0, rows continue until the width
                ' exceeds about 18.0; the row that triggers the exit is not added.
                If (StartKensahantei > 0.0# And Baki_A > StartKensahantei + 15.0#) Then Exit Do

                KozuiBakiAnaData.Add(GenericAnaData)

                Baki_A = Baki_A + 0.1#
            Loop
        ElseIf KTN = 1 Then
            Dim StartKensahantei As Double = 0
            KozuiBakiAnaData.Clear()

            ' Trapezoid weir: bottom width B1 = L and top width B2 = L + 2·m·H depend on the head,
            ' so H is found by bisection.
            Dim KobaiM2 As Double = inpKozuiBaki.KobaiM2

            Dim Baki_A As Double = 0.1
            Dim Baki_B1 As Double, Baki_B2 As Double, Baki_h As Double, Baki_Ama As Double
            ' Each width evaluates the flow error at both ends of the head range [0.1, 50] before
            ' deciding whether to search.
            Do While Baki_A <= 50.0#
                Dim GenericAnaData As New ClsBo2AnaData.ClsAnaKozuiBakiData

                Dim hk As Double = 15 * Qx / (2 * C * Sqrt(2 * Gravity))
                Dim ha, hb, fc1, fc2 As Double
                Dim Shusoku As Boolean
                ha = 0.1
                hb = 50


                fc1 = ha
                ' Flow error at the lower end h = 0.1; the next lines give the same at the upper
                ' end h = 50.
                fc2 = 2 / 15 * C * Sqrt(2 * Gravity) * (3 * Baki_A + 2 * (Baki_A + 2 * KobaiM2 * fc1)) * fc1 ^ (3 / 2) - Qx
                fc1 = hb
                Dim fc2C As Double
                fc2C = 2 / 15 * C * Sqrt(2 * Gravity) * (3 * Baki_A + 2 * (Baki_A + 2 * KobaiM2 * fc1)) * fc1 ^ (3 / 2) - Qx

                ' With no sign change between the two ends, or no flow, the search is skipped and
                ' fc1 stays at 50, so H is recorded as 50.
                If (fc2 < 0 And fc2C < 0) Or (fc2 > 0 And fc2C > 0) Or (Qx <= 0) Then
                    Shusoku = False
                Else
                    Shusoku = True
                End If

                If Shusoku Then
                    ' Halves [ha, hb] using only the sign of the flow error: too little flow
                    ' raises the lower bound, too much lowers the upper bound.
                    Do   'ここから収束計算
                        fc1 = (ha + hb) / 2
                        Baki_B1 = Baki_A
                        Baki_B2 = Baki_A + 2 * KobaiM2 * fc1
                        fc2 = Sign(2 / 15 * C * Sqrt(2 * Gravity) * (3 * Baki_B1 + 2 * Baki_B2) * fc1 ^ (3 / 2) - Qx)

                        ' An exact hit ends the search at once.
                        If fc2 = 0 Then Exit Do
                        If fc2 < 0 Then
                            ha = fc1
                        ElseIf fc2 > 0 Then
                            hb = fc1
                        End If
                    Loop While Abs(hb - ha) > SmallTolerance
                End If

                ' fc1 is the last midpoint tested, within SmallTolerance of the root when the
                ' search ran.
                Baki_h = HWL + fc1
                Baki_Ama = TopAltitude - Baki_h

                GenericAnaData.L = Baki_A
                GenericAnaData.B = Baki_A / 4
                GenericAnaData.B1 = Baki_B1
                GenericAnaData.B2 = Baki_B2
                ' B1 and B2 are set only inside the search, so a skipped search records the values
                ' left from an earlier width (0 on the first).
                GenericAnaData.H = fc1
                GenericAnaData.elH = Baki_h
                GenericAnaData.MarginH = Baki_Ama
                GenericAnaData.Hantei = True
                If Baki_Ama < Ama Then GenericAnaData.Hantei = False


                If (StartKensahantei = 0.0# And GenericAnaData.Hantei = True) Then StartKensahantei = Baki_A
                If (StartKensahantei > 0.0# And Baki_A > StartKensahantei + 15.0#) Then Exit Do

                KozuiBakiAnaData.Add(GenericAnaData)
                Baki_A = Baki_A + 0.1#
            Loop
        ElseIf KTN = 2 Then
            Dim StartKensahantei As Double = 0
            KozuiBakiAnaData.Clear()

            ' The loop runs on B, and the weir length is L = 4B.
            Dim Baki_L As Double = 2 / 3

            Dim Baki_B As Double = 0.1
            Dim Baki_A As Double, Baki_Hw As Double, Baki_h As Double, Baki_Ama As Double

            ' B steps by 0.1 up to 50, and each row uses the same head formula as KTN 0 with L =
            ' 4B.
            Do Until Baki_B > 50.0#
                Dim GenericAnaData As New ClsBo2AnaData.ClsAnaKozuiBakiData

                Baki_A = Baki_B * 4
                Baki_Hw = (Qx / (C * Baki_A)) ^ Baki_L

                Baki_h = HWL + Baki_Hw
                Baki_Ama = TopAltitude - Baki_h

                GenericAnaData.B = Baki_B
                GenericAnaData.L = Baki_A
                GenericAnaData.B1 = Baki_A
                GenericAnaData.B2 = Baki_A
                GenericAnaData.H = Baki_Hw
                GenericAnaData.elH = Baki_h
                GenericAnaData.MarginH = Baki_Ama
                '追加
                GenericAnaData.Hantei = True
                If Baki_Ama < Ama Then GenericAnaData.Hantei = False


                ' The 15 window is measured on L = 4B, i.e. only 3.75 in B, about 37 steps.
                If (StartKensahantei = 0.0# And GenericAnaData.Hantei = True) Then StartKensahantei = Baki_A
                If (StartKensahantei > 0.0# And Baki_A > StartKensahantei + 15.0#) Then Exit Do

                KozuiBakiAnaData.Add(GenericAnaData)
                Baki_B = Baki_B + 0.1#
            Loop
        ElseIf KTN = 3 Then
            Dim StartKensahantei As Double = 0
            KozuiBakiAnaData.Clear()

            ' Head found by bisection on Q = C·B·h·√(2gh) over [0.1, 50], with the same skip rule
            ' as KTN 1.
            Dim KouBai As Double = inpKozuiBaki.KobaiM2

            Dim qk As Double, qd As Double
            Dim Baki_B As Double = 0.1
            Dim Baki_h As Double, Baki_Ama As Double
            Do While Baki_B <= 50.0#
                Dim GenericAnaData As New ClsBo2AnaData.ClsAnaKozuiBakiData

                Dim ha, hb, fc1, fc2 As Double
                Dim Shusoku As Boolean
                ha = 0.1
                hb = 50


                fc1 = ha
                ' Flow error at the lower end h = 0.1; the next lines give the same at the upper
                ' end h = 50.
                fc2 = C * Baki_B * fc1 * Sqrt(2 * Gravity * fc1) - Qx
                fc1 = hb
                Dim fc2C As Double
                fc2C = C * Baki_B * fc1 * Sqrt(2 * Gravity * fc1) - Qx

                If (fc2 < 0 And fc2C < 0) Or (fc2 > 0 And fc2C > 0) Or (Qx <= 0) Then
                    Shusoku = False
                Else
                    Shusoku = True
                End If

                If Shusoku Then
                    Do   'ここから収束計算
                        fc1 = (ha + hb) / 2

                        qk = Baki_B
                        qd = Baki_B
                        ' qk and qd get the width only here, so a skipped search keeps earlier
                        ' values.
                        fc2 = Sign(C * Baki_B * fc1 * Sqrt(2 * Gravity * fc1) - Qx)

                        If fc2 = 0 Then Exit Do
                        If fc2 < 0 Then
                            ha = fc1
                        ElseIf fc2 > 0 Then
                            hb = fc1
                        End If
                    Loop While Abs(hb - ha) > SmallTolerance
                End If

                Baki_h = HWL + fc1
                Baki_Ama = TopAltitude - Baki_h

                ' B is written as the length and B/4 as the width, the same layout as KTN 0.
                GenericAnaData.L = Baki_B
                GenericAnaData.B = Baki_B / 4
                GenericAnaData.B1 = qk
                GenericAnaData.B2 = qd
                GenericAnaData.H = fc1
                GenericAnaData.elH = Baki_h
                GenericAnaData.MarginH = Baki_Ama
                GenericAnaData.Hantei = True
                If Baki_Ama < Ama Then GenericAnaData.Hantei = False


                If (StartKensahantei = 0.0# And GenericAnaData.Hantei = True) Then StartKensahantei = Baki_B
                If (StartKensahantei > 0.0# And Baki_B > StartKensahantei + 15.0#) Then Exit Do

                KozuiBakiAnaData.Add(GenericAnaData)
                Baki_B = Baki_B + 0.1#
            Loop
        End If

    End Sub


    ''' <summary>
    ''' Every rainfall intensity in this class passes through here; Siki is the 1/3 or 1/2 formula
    ''' selector and tim the duration in minutes.
    ''' </summary>
    Public Shared Function CalKouKyodo(TiTani As Integer, Siki As Integer, tim As Double, a As Double, b As Double, n As Double, m As Double) As Double
        CalKouKyodo = CalcRainfallRateByType(TiTani, Siki, tim, a, b, n, m)
    End Function

    ''' <summary>
    ''' Chooses a discharge from CalcDischargeByType by where x lies relative to B: range type 1 up
    ''' to B, range type 2 above 1.8·B, and a linear blend in between.
    ''' </summary>
    Private Shared Function InterpolateValue(x As Double, B As Double, SC As Double, SR As Double) As Double
        Dim TC As Double
        Dim TCM As Integer
        Dim TTrang As Integer
        Dim TTi As Double
        Dim TM As Double
        Dim TN1 As Double
        Dim TN2 As Double
        Dim TN3 As Double

        ' The first argument is fixed at 2 for every call here.
        TCM = 2
        TC = B
        TM = 1.8 * B
        If x > TM Then
            TTrang = 2
            TTi = x
            InterpolateValue = CalcDischargeByType(TCM, TTrang, TTi, B, SC, SR)
        ElseIf x > TC Then
            TTrang = 1
            TTi = TC
            TN1 = CalcDischargeByType(TCM, TTrang, x, B, SC, SR)
            TTrang = 2
            TTi = TM
            TN2 = CalcDischargeByType(TCM, TTrang, x, B, SC, SR)
            TTrang = 1
            TTi = TC
            TN3 = CalcDischargeByType(TCM, TTrang, x, B, SC, SR)
            ' The middle branch is reached only when B > 0, so 0.8·B is positive there.
            If TM - TC <> 0 Then
                InterpolateValue = TN1 + (x - TC) * (TN2 - TN3) / (TM - TC)
            End If

        Else
            ' At or below B, range type 1 is used at x directly.
            TTrang = 1
            TTi = x
            InterpolateValue = CalcDischargeByType(TCM, TTrang, x, B, SC, SR)
        End If
    End Function

    ''' <summary>
    ''' 呑口断面の計算：オリフィス公式 Q = C・A・√(2gH) から必要断面積 A と、それを与える正方形の１辺・円の直径を求め、
    ''' 放流管（管径 HoryuD、0 なら円の直径）が同じ水深 H で流せる流量 C・(πD²/4)・√(2gH) を求める
    ''' </summary>
    Public Shared Sub CalOrificeDanmen(ByVal inp As ClsBo2Data.ClsOrificeDanmenData)
        ' A zero C or H gives Infinity or NaN under Double division rather than an exception.
        With inp
            .Ori_A = .Q / (.C * Sqrt(2 * Gravity * .H))
            .Ori_B = Sqrt(.Ori_A)
            .Ori_D = Sqrt(.Ori_A / PI) * 2
            ' With no pipe diameter given, the circle's own diameter is used, so HoryuQ comes back
            ' equal to Q.
            Dim D As Double = If(.HoryuD > 0, .HoryuD, .Ori_D)
            .HoryuQ = .C * (PI * D ^ 2 / 4) * Sqrt(2 * Gravity * .H)
        End With
    End Sub

    ''' <summary>
    ''' 洪水到達時間：T = 流入時間 t1 + 流下時間 t2（分）。区間ごとの流下時間は t = L / V（秒）。
    ''' 流速 V は入力値（Kukan）か、マニング式 V = 1/n・R^(2/3)・I^(1/2)（ManningKukan）。自然河道区間（KravenKukan）は
    ''' 勾配 I = H / L からクラーヘン式の W（I ≧ 1/100：W1、1/100 > I ≧ 1/200：W2、I < 1/200：W3）。
    ''' t2 は RyusokuMode で選んだ区間（0:Kukan 1:ManningKukan）と、KravenFlag のとき自然河道区間の和。
    ''' </summary>
    Public Shared Sub CalKozuiTotatu(ByVal inp As ClsBo2Data.ClsKozuiTotatuData)
        With inp
            ' Manning speeds are filled in first so the time loop below reads them; Kukan speeds
            ' are used as entered.
            For Each k As ClsBo2Data.ClsKozuiTotatuData.ClsKukan In .ManningKukan
                k.V = 1 / k.n * k.R ^ (2 / 3) * Sqrt(k.I)
            Next
            For Each k As ClsBo2Data.ClsKozuiTotatuData.ClsKukan In .KravenKukan
                ' Slope is head over length, e.g. 2/150 = 0.0133 gives W1, 1/150 = 0.0067 gives
                ' W2.
                k.I = k.H / k.L
                k.V = If(k.I >= 1 / 100, .KravenW1, If(k.I >= 1 / 200, .KravenW2, .KravenW3))
            Next
            ' Times are computed for all three lists whatever the mode or flag; a zero speed gives
            ' Infinity.
            For Each k As ClsBo2Data.ClsKozuiTotatuData.ClsKukan In .Kukan.Concat(.ManningKukan).Concat(.KravenKukan)
                k.T = k.L / k.V
            Next
            ' Any mode other than 1 sums the entered-speed sections.
            Dim t2 As Double = If(.RyusokuMode = 1, .ManningKukan, .Kukan).Sum(Function(k) k.T)
            If .KravenFlag Then t2 += .KravenKukan.Sum(Function(k) k.T)
            ' Section times are in seconds, so dividing by 60 gives minutes before the inflow time
            ' is added.
            .RyukaTime = t2 / 60
            .TotatuTime = .InflowTime + .RyukaTime
        End With
    End Sub

End Class
