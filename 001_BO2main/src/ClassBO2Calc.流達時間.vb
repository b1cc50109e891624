' Evaluates fitted formulas for runoff times, hydrograph ordinates, pond outflow coefficients and
' pond storage terms, and moves analysis results between shared state and evaluation records. Most
' formulas first cap a time or depth input at 1.5 or 5. They then choose a fit by pattern, slope
' band, duration band or shape and theta code, and unlisted codes fall back to defaults: 0 for the
' runoff-time fits and 1 for the storage term. In some input ranges, InterpolateLinear between
' anchor values from CalPf and the CalKf helpers replaces the fit. Pond and river data sit on
' BochoApp.AppGlobals.Bo2solve, so SetAnaPond must run before GetCurrentAnaPond returns anything
' but a new pond, and FindKasenData reads what SetKasenData stored.
Partial Public Class ClassBO2Calc
#Region "算定共通クラス"
    Partial Friend Class AsitonoCalc_JIKAN
        ''' <summary>
        ''' 【算定・検証用】 流域の分布型流出計算の時刻決定
        ''' </summary>
        ''' <param name="tp">流達時間 (min)</param>
        ''' <returns>ピーク流量になる時刻 (min)</returns>
        ''' <remarks></remarks>
        Friend Shared Function EvaluateLowFlow(tp As Double) As Double
            '山地部の流達時間(min)
            Dim kaisu As Double

            ' Inputs above this cap are held at 1.5, so the result stops growing there: tp = 3
            ' gives 0.014 * 1.5 + 1.287 = 1.308, the same as tp = 1.5, while tp = 1 gives 1.301.
            ' Inputs below the cap, negative ones included, pass through unchanged.
            Dim flimit As Double = 1.5

            ' The result is linear in the capped time, so for tp from 0 upward it runs from 1.287
            ' at tp = 0 to 1.308 at and beyond tp = 1.5.
            Dim p1 As Double = 0.014
            Dim p2 As Double = 1.287

            Dim TYMP As Double
            TYMP = tp
            If tp > flimit Then
                TYMP = flimit
            End If
            kaisu = p1 * TYMP + p2
            Return kaisu
        End Function

        ''' <summary>
        ''' Returns 3.093 times the capped time plus an intercept that is linear in slope length;
        ''' the time term is capped as in EvaluateLowFlow, but the slope-length term keeps the
        ''' result unbounded.
        ''' </summary>
        Friend Shared Function EvaluateMidFlow(tl As Double, slopeLength As Double) As Double
            'TL  山地部の流達時間(min)
            'L   山腹部斜面長
            Dim kaisu As Double

            Dim flimit As Double = 1.5
            Dim p1 As Double = 3.093

            Dim p2 As Double
            ' Example: tl = 1 and slopeLength = 2 give p2 = 2.68 + 0.677 = 3.357 and a result of
            ' 3.093 * 1 + 3.357 = 6.45; any tl above 1.5 gives the same as 1.5, so only
            ' slopeLength moves the result there.
            p2 = 1.34 * slopeLength + 0.677
            Dim TYMP As Double
            TYMP = tl
            If tl > flimit Then
                TYMP = flimit
            End If
            kaisu = p1 * TYMP + p2
            Return kaisu
        End Function

#Region "算定・検証 地区流達時間"
        ''' <summary>
        ''' Pattern 1 uses a RaisePower68 term in time plus a linear term for slope up to 1, and a
        ''' form linear in time above 1; pattern 3 is linear in time on both sides of slope 1. Any
        ''' other pattern returns 0 unless the interpolation branch runs, since kaisu starts at 0
        ''' and the Select has an empty Case Else.
        ''' </summary>
        Friend Shared Function ComputeOutflowType4(tmax As Double, slope As Double, pattern As Integer) As Double
            '②山地流域の地区流達時間
            'pattern=パターン

            Dim JikanLimit01 As Double = 5
            ' Jyokei01 and Jyokei02 start at 1, but every branch that reads them assigns them
            ' first, so these starting values never reach the result.
            Dim Jyokei01 As Double = 1
            Dim Jyokei02 As Double = 1
            Dim kaisu As Double = 0

            ' TYMP is tmax capped at 5 and feeds every formula below, while the branch test that
            ' follows reads the uncapped tmax: tmax = 7 with slope 0.8 still interpolates, at TYMP
            ' = 5.
            Dim TYMP As Double
            TYMP = tmax
            If tmax > JikanLimit01 Then
                TYMP = JikanLimit01
            End If

            ' Example: slope 0.8 and tmax 2.0 take this branch, while slope 0.8 with tmax 1.2, or
            ' slope 1.0 with any tmax, fall to the pattern formulas. And does not short-circuit,
            ' so both comparisons are evaluated every time.
            If (slope < 1 And tmax > 1.5) Then
                'TLが1より小さくてL>1.5の場合

                Dim p8 As Double
                Dim p12 As Double
                Dim p10 As Double
                Dim p14 As Double

                ' The anchors sit at times 1.0 and 1.5: p8 and p12 are CalPf values with type 4,
                ' and p10 and p14 the CalKf_Type4 values at those times. InterpolateLinear
                ' receives the CalPf value at the capped time as its query, then the lower pair
                ' (p8, p10) and the upper pair (p12, p14).
                p8 = CalPf(4, 1.0, slope, 0, 1.0, 1)
                p12 = CalPf(4, 1.5, slope, 0, 1.5, 1)
                p10 = CalKf_Type4(1.0, slope, pattern)
                p14 = CalKf_Type4(1.5, slope, pattern)
                kaisu = InterpolateLinear(CalPf(4, TYMP, slope, 0, TYMP, 1), p8, p10, p12, p14)

            Else
                Select Case (pattern)
                Case 1

                    '<ケース1>-----------------------------------------------------------
                    If (slope <= 1.0) Then
                        Dim p2 As Double
                        'ｔ・ｒ・ｋ

                        p2 = 0.475 * slope + 0.945
                        Jyokei01 = 6.07 * slope + 1.01
                        Jyokei02 = 2.57 * slope - 0.188

                        ' All three coefficients here are linear in slope, and a slope of exactly
                        ' 1.0 still belongs to this branch; the slope > 1 branch drops the
                        ' RaisePower68 term and stays linear in TYMP.
                        kaisu = p2 * RaisePower68(TYMP, 2.0) + Jyokei01 * TYMP + Jyokei02

                    Else
                        Dim p22 As Double
                        ' Above slope 1 the time coefficient is linear in slope, while the
                        ' constant adds a RaisePower69 term in slope.
                        p22 = 6.244 * slope + 2.853
                        Jyokei01 = 0.93 * RaisePower69(slope, 2.0) + 1.606 * slope - 0.773

                        kaisu = p22 * TYMP + Jyokei01
                    End If

                    '<ケース3>-----------------------------------------------------------
                Case 3
                    ' Pattern 3 splits at the same slope of 1.0 as pattern 1 but is linear in TYMP
                    ' on both sides; only the fitted coefficients differ.
                    If (slope <= 1.0) Then
                        Dim p12 As Double
                        p12 = 1.497 * slope - 0.1
                        Jyokei01 = 1.13 * RaisePower70(slope, 2.0) + 0.638 * slope - 0.011

                        kaisu = p12 * TYMP + Jyokei01
                    Else
                        Dim p12 As Double
                        p12 = 2.556 * slope - 2.052
                        Jyokei01 = 0.924 * RaisePower71(slope, 2.0) + 0.993 * slope - 0.087

                        kaisu = p12 * TYMP + Jyokei01

                    End If

                Case Else

                End Select

            End If

            ' Assigning to the function name sets the return value; kaisu keeps its starting 0
            ' when no branch assigned it.
            ComputeOutflowType4 = kaisu

        End Function


#End Region

#Region "算定・検証　ブロックロスのある場合"
        ''' <summary>
        ''' Follows ComputeOutflowType4 but with type-5 fits and three slope bands (up to 1, up to
        ''' 10, above 10), and it interpolates only for pattern 1; pattern 3 always uses its band
        ''' formula, even for slope below 1 and tmax above 1.5.
        ''' </summary>
        Friend Shared Function ComputeOutflowType5(tmax As Double, slope As Double, pattern As Integer) As Double
            '②山地流域の地区流達時間
            'pattern=パターン

            Dim JikanLimit01 As Double = 5
            Dim Jyokei01 As Double = 1
            Dim Jyokei02 As Double = 1
            Dim kaisu As Double = 0

            Dim TYMP As Double
            TYMP = tmax

            If tmax > JikanLimit01 Then
                TYMP = JikanLimit01
            End If


            ' Example: slope 0.5, tmax 3 and pattern 1 interpolate at TYMP = 3; the same inputs
            ' with pattern 3 go to the lowest pattern-3 band instead.
            If (slope < 1.0 And tmax > 1.5 And pattern = 1) Then
                'TLが1より小さくてL>1.5の場合

                Dim p8 As Double
                Dim p12 As Double
                Dim p10 As Double
                Dim p14 As Double

                ' Same anchor scheme as ComputeOutflowType4, with CalPf type argument 5 and
                ' CalKf_Type5 giving the anchor values at times 1.0 and 1.5.
                p8 = CalPf(5, 1.0, slope, 0, 1.0, 1)
                p12 = CalPf(5, 1.5, slope, 0, 1.5, 1)
                p10 = CalKf_Type5(1.0, slope, pattern)
                p14 = CalKf_Type5(1.5, slope, pattern)

                kaisu = InterpolateLinear(CalPf(5, TYMP, slope, 0, TYMP, 1), p8, p10, p12, p14)

            Else
                Select Case (pattern)
                Case 1
                    '<ケース1>-----------------------------------------------------------
                    Select Case (slope)
                    ' Select Case takes the first Case Is that holds, so the bands are slope <= 1,
                    ' then 1 < slope <= 10, then slope > 10; slope = 10 uses the middle fit and
                    ' 10.5 the last.
                    Case Is <= 1.0
                        Dim p2 As Double
                        'ｔ・ｒ・ｋ
                        p2 = 0.12 * slope + 0.985
                        Jyokei01 = 7.837 * slope + 0.82
                        Jyokei02 = 2.858 * slope - 0.283

                        ' Only this lowest band carries a RaisePower72 term in TYMP; the two
                        ' higher bands are linear in TYMP with slope-dependent coefficients.
                        kaisu = p2 * RaisePower72(TYMP, 2.0) + Jyokei01 * TYMP + Jyokei02

                    Case Is <= 10.0
                        Dim p21 As Double
                        p21 = -0.453 * RaisePower73(slope, 2.0) + 8.289 * slope + 0.753
                        Jyokei01 = 1.458 * RaisePower74(slope, 2.0) + 1.27 * slope + 0.362

                        kaisu = p21 * TYMP + Jyokei01

                    Case Else
                        Dim p21 As Double
                        ' Above slope 10 the time coefficient becomes linear in slope; at slope 20
                        ' it is 0.747 * 20 + 21.355 = 36.295.
                        p21 = 0.747 * slope + 21.355
                        Jyokei01 = 1.263 * RaisePower75(slope, 2.0) + 4.295 * slope - 7.649

                        kaisu = p21 * TYMP + Jyokei01
                    End Select

                    '<ケース3>-----------------------------------------------------------
                Case 3
                    ' Pattern 3 uses the same three slope bands as pattern 1, each linear in TYMP.
                    Select Case (slope)
                    Case Is <= 1.0
                        Dim p2 As Double

                        p2 = 1.676 * slope - 0.137
                        Jyokei01 = 1.496 * RaisePower76(slope, 2.0) + 0.671 * slope - 0.015

                        kaisu = p2 * TYMP + Jyokei01

                    Case Is <= 10.0
                        Dim p2 As Double

                        p2 = -0.204 * RaisePower77(slope, 2.0) + 3.166 * slope - 1.936
                        Jyokei01 = 1.345 * RaisePower78(slope, 2.0) + 0.736 * slope + 0.251

                        kaisu = p2 * TYMP + Jyokei01

                    Case Else

                        Dim p2 As Double

                        ' Example: slope 20 gives a time coefficient of 1.265 * 20 - 15.67 = 9.63.
                        p2 = 1.265 * slope - 15.67
                        Jyokei01 = 1.259 * RaisePower79(slope, 2.0) + 2.336 * slope - 8.13

                        kaisu = p2 * TYMP + Jyokei01

                    End Select
                ' Other patterns always return 0 here, because the interpolation branch above
                ' requires pattern 1.
                Case Else

                End Select

            End If

            ComputeOutflowType5 = kaisu

        End Function



#End Region

        ''' <summary>
        ''' ③ 平地部の地区流達時間
        ''' </summary>
        Friend Shared Function ComputeAuxiliaryFlow(tmax As Double, slope As Double, coef As Double, pattern As Integer) As Double
            'tmax=最終ブロックのTmax

            Dim JikanLimit02 As Double = 5
            Dim Jyokei01 As Double = 1
            Dim kaisu As Double = 0

            Dim TYMP As Double
            TYMP = tmax
            ' Times above 5 are held at 5 before the formula, as in the other runoff-time fits.
            If tmax > JikanLimit02 Then
                TYMP = JikanLimit02
            End If

            ' Only pattern 1 has a formula; every other pattern returns the starting 0.
            Select Case (pattern)
            Case 1
                '<ケース1>-----------------------------------------------------------
                Dim p5 As Double

                ' Both the time coefficient p5 and the constant are linear in coef, with
                ' slope-dependent terms. Example: slope 1, coef 1 and tmax 2 give p5 = 3.297 +
                ' 6.634 = 9.931, Jyokei01 = 2.085 + 0.38 = 2.465 and a result of 9.931 * 2 + 2.465
                ' = 22.327; tmax 8 is capped to 5 and gives 52.12.
                p5 = 3.297 * coef + (1.971 * slope + 4.663)
                Jyokei01 = (1.401 * slope + 0.684) * coef + (1.214 * slope - 0.834)

                kaisu = p5 * TYMP + Jyokei01

            End Select


            ComputeAuxiliaryFlow = kaisu

        End Function
#Region "算定・検証　各ブロック洪水ハイドログラフ"
        ''' <summary>
        ''' 各ブロックの洪水ハイドログラフ
        ''' </summary>
        Friend Shared Function ComputeBandedOutflow(tmax As Double, tl As Double, total As Double, pattern As Integer) As Double
            '各ブロックの洪水ハイドログラフ

            Dim avePY As Double
            avePY = 0
            Dim jikanLimit01 As Double = 5.0

            Dim p2 As Double
            Dim p1 As Double
            Dim p4 As Double
            Dim p3 As Double

            Dim TYMP As Double
            Dim TP01 As Double

            TYMP = tmax

            ' The capped TYMP is what every CalKf_7 call below receives; tl alone picks the band.
            If (tmax > jikanLimit01) Then
                TYMP = jikanLimit01
            End If

            ' tl picks a band between the fixed durations 5, 10, 20, 30, 40 and 50. Each band
            ' interpolates on total / tl between the pair at its lower duration d, that is (total
            ' / d, CalKf_7 at d), and the matching pair at its upper duration, passed as query,
            ' lower pair, upper pair.
            TP01 = tl
            If TP01 < 5 Then

                ' Below 5 the lower pair is (0, 0) rather than a duration-based point. A tl of
                ' zero makes total / tl infinite, or NaN when total is also 0, under Double
                ' division, and that value goes to InterpolateLinear as is.
                p1 = 0
                p2 = total / 5
                p3 = 0
                p4 = CalKf_7(TYMP, 5, total, pattern)


                avePY = InterpolateLinear(total / tl, p1, p3, p2, p4)

            ElseIf TP01 < 10 Then

                p1 = total / 5
                p2 = total / 10
                p3 = CalKf_7(TYMP, 5, total, pattern)
                p4 = CalKf_7(TYMP, 10, total, pattern)

                avePY = InterpolateLinear(total / tl, p1, p3, p2, p4)

            ElseIf TP01 < 20 Then

                ' Example: total = 100 and tl = 15 use the pairs (10, CalKf_7 at 10) and (5,
                ' CalKf_7 at 20), with query 100 / 15 ≈ 6.67 lying between their first values,
                ' which fall as the duration rises.
                p1 = total / 10
                p2 = total / 20
                p3 = CalKf_7(TYMP, 10, total, pattern)
                p4 = CalKf_7(TYMP, 20, total, pattern)

                avePY = InterpolateLinear(total / tl, p1, p3, p2, p4)

            ElseIf TP01 < 30 Then

                p1 = total / 20
                p2 = total / 30
                p3 = CalKf_7(TYMP, 20, total, pattern)
                p4 = CalKf_7(TYMP, 30, total, pattern)

                avePY = InterpolateLinear(total / tl, p1, p3, p2, p4)

            ElseIf TP01 < 40 Then

                p1 = total / 30
                p2 = total / 40
                p3 = CalKf_7(TYMP, 30, total, pattern)
                p4 = CalKf_7(TYMP, 40, total, pattern)

                avePY = InterpolateLinear(total / tl, p1, p3, p2, p4)

            ElseIf TP01 < 50 Then

                p1 = total / 40
                p2 = total / 50
                p3 = CalKf_7(TYMP, 40, total, pattern)
                p4 = CalKf_7(TYMP, 50, total, pattern)

                avePY = InterpolateLinear(total / tl, p1, p3, p2, p4)


            Else
                ' From tl = 50 upward there is no interpolation: the CalKf_7 value at duration 50
                ' is returned as is.
                avePY = CalKf_7(TYMP, 50, total, pattern)
            End If
            ComputeBandedOutflow = avePY

        End Function


        ''' <summary>
        ''' Returns (p1 * coef + p2) * total, where p1 is a RaisePower term in total / interval and
        ''' p2 a constant, both chosen by pattern (1 or 3) and interval (5, 10, 20, 30, 40 or 50).
        ''' Any other pattern or interval keeps p1 = p2 = 1, giving (coef + 1) * total: pattern 2
        ''' with coef 0.5 and total 40 returns 60.
        ''' </summary>
        Friend Shared Function ComputePondOutflowCoefficient(coef As Double, interval As Integer, total As Double, pattern As Integer) As Double
            Dim p1 As Double
            Dim p2 As Double

            Dim TYMP As Double

            p1 = 1
            p2 = 1

            ' Double divided by Integer gives a Double, so total 25 with interval 10 gives 2.5.
            ' With interval 0 no case reads TYMP, so the fallback result is returned.
            TYMP = total / interval
            ComputePondOutflowCoefficient = 1.0

            Select Case pattern
            Case 1
                ' Within each pattern p2 rises with interval, from about 7 at 5 to about 64 at 50.
                Select Case interval
                Case 5

                    p1 = 8.83 * RaisePower80(TYMP, -0.461)
                    p2 = 7.03
                Case 10

                    p1 = 7.88 * RaisePower81(TYMP, -0.446)
                    p2 = 14.0
                Case 20

                    p1 = 7.06 * RaisePower82(TYMP, -0.452)
                    p2 = 27.06
                Case 30

                    p1 = 6.43 * RaisePower83(TYMP, -0.444)
                    p2 = 39.75
                Case 40

                    p1 = 5.97 * RaisePower84(TYMP, -0.44)
                    p2 = 52.25
                Case 50

                    p1 = 5.62 * RaisePower85(TYMP, -0.442)
                    p2 = 64.68

                End Select

            Case 3
                Select Case interval
                Case 5

                    p1 = 1.94 * RaisePower86(TYMP, -0.328)
                    p2 = 7.57
                Case 10

                    p1 = 2.29 * RaisePower87(TYMP, -0.397)
                    p2 = 13.84
                Case 20

                    p1 = 2.37 * RaisePower88(TYMP, -0.488)
                    p2 = 26.36
                Case 30

                    p1 = 2.17 * RaisePower89(TYMP, -0.518)
                    p2 = 38.79
                Case 40

                    p1 = 1.96 * RaisePower90(TYMP, -0.554)
                    p2 = 51.16
                Case 50

                    p1 = 1.76 * RaisePower91(TYMP, -0.609)
                    p2 = 63.5
                End Select
            End Select

            ComputePondOutflowCoefficient = (p1 * coef + p2) * total
        End Function

#End Region

#Region "算定・検証　洪水調節"
        ''' <summary>
        ''' Computes a storage term YMP from a pond shape code and a theta formula code, whose
        ''' formulas are listed in the comment block below. Depths are capped first, then each shape
        ''' branch chooses one formula set when waterDepth is at or below limitDepth and another
        ''' when it is above. Shape 1, any shape code outside 2 to 7, and any shape and theta pair
        ''' without a Case return 1.
        ''' </summary>
        Friend Shared Function ComputeSectionDischarge(shapeType As Integer, waterDepth As Double, baseWidth As Double, baseLength As Double, limitDepth As Double, thetaType As Integer) As Double
            '調整池内のA/A',⊿W

            Select Case shapeType
            ' Shapes 2 and 3 cap both depths at 1.5 and shapes 4 to 7 cap them at 5; shape 1 and
            ' other codes keep them as passed. The parameters are ByVal, so the caps change only
            ' local copies.
            Case 2

                If waterDepth > 1.5 Then
                    waterDepth = 1.5
                End If

                If limitDepth > 1.5 Then
                    limitDepth = 1.5
                End If

            Case 3

                If waterDepth > 1.5 Then
                    waterDepth = 1.5
                End If

                If limitDepth > 1.5 Then
                    limitDepth = 1.5
                End If


            Case 4

                If waterDepth > 5 Then
                    waterDepth = 5
                End If

                If limitDepth > 5 Then
                    limitDepth = 5
                End If


            Case 5

                If waterDepth > 5 Then
                    waterDepth = 5
                End If

                If limitDepth > 5 Then
                    limitDepth = 5
                End If

            Case 6

                If waterDepth > 5 Then
                    waterDepth = 5
                End If

                If limitDepth > 5 Then
                    limitDepth = 5
                End If

            Case 7

                If waterDepth > 5 Then
                    waterDepth = 5
                End If

                If limitDepth > 5 Then
                    limitDepth = 5
                End If


            Case 1

            End Select


            Dim Tb As Double
            Dim Tc As Double

            ' Tb, half the base width, is the first argument of every shape 4 helper call. Tc is
            ' the depth above limitDepth, taken after capping; it is read only in branches where
            ' waterDepth > limitDepth, where it is positive.
            Tb = baseWidth / 2.0
            Tc = waterDepth - limitDepth

            Dim YMP As Double
            YMP = 1

            '--------------------------------------------
            '"１ θ=bc","２ θ=bc+h(Ho+Tc)/2",
            '"３ θ=0","４ θ=ｈTo"
            '"５ θ=(bc+hTo)(Ho+To)/2",
            '"６ θ=bc+e・ΣA1・Tb/3",
            '"７ θ=bc+Σ(e・A1・Tb/3)/2"

            Select Case shapeType
            Case 1
                YMP = 1

            Case 2

                ' Shape 2 handles only theta 1; any other theta leaves YMP = 1.
                Select Case thetaType
                Case 1
                    YMP = waterDepth * baseWidth
                End Select

            Case 3
                ' Example for shape 3, theta 1: baseWidth 2, waterDepth 1.0 and limitDepth 1.2 use
                ' this branch and give 1.0 * 2 plus RaisePower92(1.0, 2.0). With waterDepth 1.5
                ' and limitDepth 0.5 the other branch runs: Tc = 1.0 and YMP = 1.5 * 2 + 0.5 *
                ' (1.5 + 1.0) = 4.25.
                If (waterDepth <= limitDepth) Then
                    'Ganmonkasyo ga dentou kasyo naiha
                    Select Case thetaType
                    Case 1
                        YMP = waterDepth * baseWidth + RaisePower92(waterDepth, 2.0)

                    Case 2
                        YMP = waterDepth * baseWidth + RaisePower93(waterDepth, 2.0) / 2.0

                    Case 3
                        YMP = waterDepth * baseWidth

                    Case 4
                        YMP = RaisePower94(waterDepth, 2.0)

                    Case 5
                        YMP = RaisePower95(waterDepth, 2.0) / 2.0

                    End Select

                Else
                    'Ganmonkasyo ga dentou kasyo aruha
                    Select Case thetaType
                    Case 1
                        YMP = waterDepth * baseWidth + limitDepth * (waterDepth + Tc)
                    ' Theta 2 halves the added term of theta 1, and theta 5 halves theta 4, in
                    ' both depth branches.
                    Case 2
                        YMP = waterDepth * baseWidth + limitDepth * (waterDepth + Tc) / 2.0

                    Case 3
                        YMP = waterDepth * baseWidth

                    Case 4
                        YMP = limitDepth * (waterDepth + Tc)

                    Case 5
                        YMP = limitDepth * (waterDepth + Tc) / 2.0

                    End Select
                End If


            ' Shape 4 handles only theta 1, 3 and 4, built from CalcConeVolume and
            ' CalcCylinderVolume. In both branches theta 4 equals theta 1 minus theta 3, since
            ' waterDepth - limitDepth is Tc.
            Case 4

                If (waterDepth <= limitDepth) Then
                    'Ganmonkasyo ga dentou kasyo naiha
                    Select Case thetaType
                    Case 1
                        YMP = CalcConeVolume(Tb + waterDepth, Tb, waterDepth)

                    Case 3
                        YMP = CalcCylinderVolume(Tb, waterDepth)

                    Case 4
                        YMP = CalcConeVolume(Tb + waterDepth, Tb, waterDepth) - CalcCylinderVolume(Tb, waterDepth)

                    End Select

                Else
                    'Ganmonkasyo ga dentou kasyo aruha
                    Select Case thetaType
                    Case 1
                        YMP = CalcCylinderVolume(Tb, waterDepth) + CalcConeVolume(Tb + waterDepth, Tb + Tc, limitDepth) - CalcCylinderVolume(Tb, limitDepth)

                    Case 3
                        YMP = CalcCylinderVolume(Tb, waterDepth)

                    Case 4
                        YMP = CalcConeVolume(Tb + waterDepth, Tb + (waterDepth - limitDepth), limitDepth) - CalcCylinderVolume(Tb, limitDepth)

                    End Select
                End If

            ' Shape 5 adds theta 6 and 7, which scale the side term of theta 1 by 3/4 and 2/4.
            ' Theta 3 is the baseWidth term alone and theta 4 the side term alone. Example above
            ' limitDepth, theta 4: baseWidth 2, waterDepth 3 and limitDepth 1 give Tc = 2 and YMP
            ' = 4 * 5 * 1 / 2 * 2 = 20.
            Case 5

                If (waterDepth <= limitDepth) Then
                    'Ganmonkasyo ga dentou kasyo naiha
                    Select Case thetaType

                    Case 1
                        YMP = RaisePower96(baseWidth, 2.0) * waterDepth + 2.0 * RaisePower97(waterDepth, 2.0) * baseWidth

                    Case 3
                        YMP = RaisePower98(baseWidth, 2.0) * waterDepth

                    Case 4
                        YMP = 2.0 * RaisePower99(waterDepth, 2.0) * baseWidth

                    Case 6
                        YMP = RaisePower100(baseWidth, 2.0) * waterDepth + 2.0 * RaisePower101(waterDepth, 2.0) * baseWidth * 3.0 / 4.0

                    Case 7
                        YMP = RaisePower1022(baseWidth, 2.0) * waterDepth + 2.0 * RaisePower103(waterDepth, 2.0) * baseWidth * 2.0 / 4.0

                    Case Else
                    End Select

                Else
                    'Ganmonkasyo ga dentou kasyo aruha
                    Select Case thetaType
                    Case 1
                        YMP = RaisePower104(baseWidth, 2.0) * waterDepth + 4.0 * (Tc + waterDepth) * limitDepth / 2.0 * baseWidth

                    Case 3
                        YMP = RaisePower105(baseWidth, 2.0) * waterDepth

                    Case 4
                        YMP = 4.0 * (Tc + waterDepth) * limitDepth / 2.0 * baseWidth

                    Case 6
                        YMP = RaisePower106(baseWidth, 2.0) * waterDepth + 4.0 * (Tc + waterDepth) * limitDepth / 2.0 * baseWidth * 3.0 / 4.0

                    Case 7
                        YMP = RaisePower107(baseWidth, 2.0) * waterDepth + 4.0 * (Tc + waterDepth) * limitDepth / 2.0 * baseWidth * 2.0 / 4.0

                    End Select
                End If


            ' Shape 6 adds a side term for baseWidth and one for baseLength to the base term
            ' baseWidth * baseLength * waterDepth; theta 6 halves only the baseLength term and
            ' theta 7 halves both.
            Case 6
                If (waterDepth <= limitDepth) Then
                    'Ganmonkasyo ga dentou kasyo naiha
                    Select Case thetaType
                    Case 1
                        YMP = baseWidth * baseLength * waterDepth + RaisePower108(waterDepth, 2.0) * baseWidth + RaisePower109(waterDepth, 2.0) * baseLength

                    Case 3
                        YMP = baseWidth * baseLength * waterDepth

                    Case 4
                        YMP = RaisePower110(waterDepth, 2.0) * baseWidth + RaisePower111(waterDepth, 2.0) * baseLength

                    Case 6
                        YMP = baseWidth * baseLength * waterDepth + RaisePower1122(waterDepth, 2.0) * baseWidth + RaisePower113(waterDepth, 2.0) * baseLength / 2.0

                    Case 7
                        YMP = baseWidth * baseLength * waterDepth + RaisePower114(waterDepth, 2.0) * baseWidth / 2.0 + RaisePower115(waterDepth, 2.0) * baseLength / 2.0

                    Case Else

                    End Select


                Else
                    'Ganmonkasyo ga dentou kasyo aruha
                    Select Case thetaType
                    Case 1
                        ' Example: baseWidth 2, baseLength 3, waterDepth 2 and limitDepth 1 give
                        ' Tc = 1 and a theta 1 result of 12 + 3 * 2 + 3 * 3 = 27.
                        YMP = baseWidth * baseLength * waterDepth + (waterDepth + Tc) * limitDepth * baseWidth + (waterDepth + Tc) * limitDepth * baseLength

                    Case 3
                        YMP = baseWidth * baseLength * waterDepth

                    Case 4
                        YMP = (waterDepth + Tc) * limitDepth * baseWidth + (waterDepth + Tc) * limitDepth * baseLength

                    Case 6
                        YMP = baseWidth * baseLength * waterDepth + (waterDepth + Tc) * limitDepth * baseWidth + (waterDepth + Tc) * limitDepth * baseLength / 2.0

                    Case 7
                        YMP = baseWidth * baseLength * waterDepth + (waterDepth + Tc) * limitDepth * baseWidth / 2.0 + (waterDepth + Tc) * limitDepth * baseLength / 2.0

                    End Select
                End If


            ' Shape 7 repeats the shape 6 formulas for theta 1, 3 and 4 but has no theta 6 or 7,
            ' so those return 1.
            Case 7
                If (waterDepth <= limitDepth) Then
                    'Ganmonkasyo ga dentou kasyo naiha
                    Select Case thetaType
                    Case 1
                        YMP = baseWidth * baseLength * waterDepth + RaisePower116(waterDepth, 2.0) * baseWidth + RaisePower117(waterDepth, 2.0) * baseLength

                    Case 3
                        YMP = baseWidth * baseLength * waterDepth

                    Case 4
                        YMP = RaisePower118(waterDepth, 2.0) * baseWidth + RaisePower119(waterDepth, 2.0) * baseLength

                    Case Else

                    End Select
                Else
                    'Ganmonkasyo ga dentou kasyo aruha
                    Select Case thetaType
                    Case 1
                        YMP = baseWidth * baseLength * waterDepth + (waterDepth + Tc) * limitDepth * baseWidth + (waterDepth + Tc) * limitDepth * baseLength

                    Case 3
                        YMP = baseWidth * baseLength * waterDepth

                    Case 4
                        YMP = (waterDepth + Tc) * limitDepth * baseWidth + (waterDepth + Tc) * limitDepth * baseLength

                    End Select
                End If


            End Select

            Return YMP

        End Function


#End Region

        ''' <summary>
        ''' Replaces the whole shared AnaPondAll list with this one pond, so GetCurrentAnaPond
        ''' returns it afterwards. DirectCast throws InvalidCastException when pond is not a
        ''' ClsAnaPondOne, and by then the list has already been cleared.
        ''' </summary>
        Friend Shared Sub SetAnaPond(pond As Object)
            BochoApp.AppGlobals.Bo2solve.AnaPondAll.Clear()
            BochoApp.AppGlobals.Bo2solve.AnaPondAll.Add(DirectCast(pond, ClsBo2AnaData.ClsAnaPondOne))
        End Sub

        ''' <summary>
        ''' Fills the evaluation's final-pond fields from the analysis row whose Time equals
        ''' targetTime. PondPlanZokusei picks the table and the fields copied: 0 reads
        ''' AnaBosaiCyosetu, 1 reads AnaSintoRyuiki, 2 reads AnaAllRyusyutuiki, and 3 reads
        ''' AnaBosaiCyosetu again but takes only QoutDw.
        ''' </summary>
        Friend Shared Sub ApplyFinalPondOutflow(pondData As Object, anaPond As Object, evaluation As Object, targetTime As Long)
            Dim filter As New TargetTimeFilter()
            filter.TargetTime = targetTime
            Dim index As Long = 0
            ' The fields are reset before the search, so when no row matches, or PondPlanZokusei
            ' has another value, the evaluation keeps TimeOfFinalPond = targetTime and four zero
            ' flows.
            DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).TimeOfFinalPond = filter.TargetTime
            DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).RyuikiQinOfTime = 0
            DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).FromQinOfTime = 0
            DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).QoutOfTime = 0
            DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).QsinOfTime = 0

            Select Case DirectCast(pondData, ClassBO2Data.ClsBo2Data.ClsPondOneData).PondPlanZokusei
            Case 0
                ' Both sub-branches search AnaBosaiCyosetu with predicates that apply the same
                ' row.Time = TargetTime test and copy the same fields, so PondPlan2sousiki does
                ' not change the outcome.
                If DirectCast(pondData, ClassBO2Data.ClsBo2Data.ClsPondOneData).PondPlan2sousiki = 1 Then
                    ' FindIndex returns the index of the first matching row, or -1 when none
                    ' matches; the Long index is narrowed with CInt for the list indexer.
                    index = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaBosaiCyosetu.FindIndex(New Predicate(Of ClsBo2AnaData.ClsAnaBosaiCyosetu)(AddressOf filter.IsBosaiAtTargetTime))
                    If index >= 0 Then
                        DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).TimeOfFinalPond = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaBosaiCyosetu(CInt(index)).Time
                        DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).RyuikiQinOfTime = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaBosaiCyosetu(CInt(index)).QinIn
                        DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).FromQinOfTime = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaBosaiCyosetu(CInt(index)).QinUp
                        DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).QoutOfTime = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaBosaiCyosetu(CInt(index)).Qout
                        DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).QsinOfTime = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaBosaiCyosetu(CInt(index)).QoutSin
                        Return
                    End If
                Else
                    index = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaBosaiCyosetu.FindIndex(New Predicate(Of ClsBo2AnaData.ClsAnaBosaiCyosetu)(AddressOf filter.IsBosaiAtTargetTimeAlt))
                    If index >= 0 Then
                        DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).TimeOfFinalPond = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaBosaiCyosetu(CInt(index)).Time
                        DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).RyuikiQinOfTime = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaBosaiCyosetu(CInt(index)).QinIn
                        DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).FromQinOfTime = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaBosaiCyosetu(CInt(index)).QinUp
                        DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).QoutOfTime = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaBosaiCyosetu(CInt(index)).Qout
                        DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).QsinOfTime = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaBosaiCyosetu(CInt(index)).QoutSin
                        Return
                    End If
                End If

            Case 1
                index = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaSintoRyuiki.FindIndex(New Predicate(Of ClsBo2AnaData.ClsAnaSintoRyuiki)(AddressOf filter.IsSintoAtTargetTime))
                If index >= 0 Then
                    DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).TimeOfFinalPond = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaSintoRyuiki(CInt(index)).Time
                    DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).RyuikiQinOfTime = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaSintoRyuiki(CInt(index)).Qi
                    DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).FromQinOfTime = 0
                    DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).QoutOfTime = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaSintoRyuiki(CInt(index)).Qo
                    DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).QsinOfTime = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaSintoRyuiki(CInt(index)).Qs
                    Return
                End If

            Case 2
                index = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaAllRyusyutuiki.FindIndex(New Predicate(Of ClsBo2AnaData.ClsAnaAllRyusyutuiki)(AddressOf filter.IsAllRunoffAtTargetTime))
                If index >= 0 Then
                    DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).TimeOfFinalPond = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaAllRyusyutuiki(CInt(index)).Time
                    ' The total-runoff table supplies only Qo, which fills both the basin inflow
                    ' and the outflow fields.
                    DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).RyuikiQinOfTime = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaAllRyusyutuiki(CInt(index)).Qo
                    DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).FromQinOfTime = 0
                    DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).QoutOfTime = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaAllRyusyutuiki(CInt(index)).Qo
                    DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).QsinOfTime = 0
                    Return
                End If

            Case 3
                index = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaBosaiCyosetu.FindIndex(New Predicate(Of ClsBo2AnaData.ClsAnaBosaiCyosetu)(AddressOf filter.IsBosaiAtTargetTimeCheck))
                If index >= 0 Then
                    DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).TimeOfFinalPond = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaBosaiCyosetu(CInt(index)).Time
                    DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).RyuikiQinOfTime = 0
                    DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).FromQinOfTime = 0
                    ' Only the downstream outflow QoutDw is copied; the other flow fields keep the
                    ' zeros set above.
                    DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).QoutOfTime = DirectCast(anaPond, ClsBo2AnaData.ClsAnaPondOne).AnaBosaiCyosetu(CInt(index)).QoutDw
                    DirectCast(evaluation, ClsBo2AnaData.ClsOutflowControlEvaluation).QsinOfTime = 0
                End If

            End Select
        End Sub

        ''' <summary>
        ''' Returns the first pond in the shared AnaPondAll list, or a freshly constructed
        ''' ClsAnaPondOne when the list is empty, so an empty list gives a default pond rather than
        ''' Nothing.
        ''' </summary>
        Friend Shared Function GetCurrentAnaPond() As Object
            Dim pond As New ClsBo2AnaData.ClsAnaPondOne()
            If BochoApp.AppGlobals.Bo2solve.AnaPondAll.Count > 0 Then
                pond = BochoApp.AppGlobals.Bo2solve.AnaPondAll(0)
            End If
            GetCurrentAnaPond = pond
        End Function

        ''' <summary>
        ''' Looks up the GUID that Bo2data.GetGuidValue gives for index, then scans
        ''' AnaOutflowControl from the start and stops at the first entry with that GUID. With no
        ''' match it returns a new evaluation whose GuidValue is EmptyGuid01().
        ''' </summary>
        Friend Shared Function FindOutflowControl(kind As Integer, index As Integer) As Object
            Dim i As Integer
            Dim found As Integer
            Dim guidValue As Guid = BochoApp.AppGlobals.Bo2data.GetGuidValue(index)
            Dim control As New ClsBo2AnaData.ClsOutflowControlEvaluation()
            control.GuidValue = EmptyGuid01()
            found = -1
            For i = 0 To AnaOutflowControl.Count - 1
                If GuidsAreEqual01(AnaOutflowControl(i).GuidValue, guidValue) Then
                    found = i
                    Exit For
                End If
            Next
            If found >= 0 Then
                control = AnaOutflowControl(found)
            End If
            FindOutflowControl = control
        End Function

        ''' <summary>
        ''' Stores the pond in the single AnaKasenData slot, replacing any earlier one;
        ''' FindKasenData reads it back.
        ''' </summary>
        Friend Shared Sub SetKasenData(ByRef pond As ClsBo2AnaData.ClsAnaPondOne)
            BochoApp.AppGlobals.Bo2solve.AnaKasenData = pond
        End Sub

        ''' <summary>
        ''' Returns the stored AnaKasenData when its GUID equals the GUID for index, or when kind =
        ''' 5 and index = 1 whatever the GUID; otherwise it returns a new pond whose GuidValue is
        ''' EmptyGuid02().
        ''' </summary>
        Friend Shared Function FindKasenData(kind As Integer, index As Integer) As Object
            Dim i As Integer
            ' -1 until a match, as in FindOutflowControl.
            Dim found As Integer = -1
            Dim guidValue As Guid = BochoApp.AppGlobals.Bo2data.GetGuidValue(index)
            Dim pond As New ClsBo2AnaData.ClsAnaPondOne()
            pond.GuidValue = EmptyGuid02()
            ' And binds tighter than Or, so the test reads GUID match Or (kind = 5 And index = 1),
            ' and Or does not short-circuit, so the GUID comparison always runs. i holds its
            ' default 0, so a match sets found to 0.
            If GuidsAreEqual02(BochoApp.AppGlobals.Bo2solve.AnaKasenData.GuidValue, guidValue) Or kind = 5 And index = 1 Then
                found = i
            End If
            If found >= 0 Then
                ' On a match the stored pond takes the looked-up GUID, so after a kind 5, index 1
                ' match it also matches that GUID on later calls.
                BochoApp.AppGlobals.Bo2solve.AnaKasenData.GuidValue = guidValue
                pond = BochoApp.AppGlobals.Bo2solve.AnaKasenData
            End If
            FindKasenData = pond
        End Function

    End Class
#End Region

    ''' <summary>
    ''' 解析結果の行を時刻 TargetTime で探す条件
    ''' </summary>
    Friend Class TargetTimeFilter
        ''' <summary>
        ''' Set before a predicate is handed to FindIndex; every method below compares a row's Time
        ''' with it by exact equality.
        ''' </summary>
        Public TargetTime As Long
        ''' <summary>
        ''' Used for PondPlanZokusei 0 when PondPlan2sousiki is 1.
        ''' </summary>
        Public Function IsBosaiAtTargetTime(ByVal row As ClsBo2AnaData.ClsAnaBosaiCyosetu) As Boolean
            Return row.Time = TargetTime
        End Function
        ''' <summary>
        ''' Same test as IsBosaiAtTargetTime, used for PondPlanZokusei 0 when PondPlan2sousiki is
        ''' not 1.
        ''' </summary>
        Public Function IsBosaiAtTargetTimeAlt(ByVal row As ClsBo2AnaData.ClsAnaBosaiCyosetu) As Boolean
            Return row.Time = TargetTime
        End Function
        ''' <summary>
        ''' Same test again, used for PondPlanZokusei 3.
        ''' </summary>
        Public Function IsBosaiAtTargetTimeCheck(ByVal row As ClsBo2AnaData.ClsAnaBosaiCyosetu) As Boolean
            Return row.Time = TargetTime
        End Function
        ''' <summary>
        ''' Predicate over AnaSintoRyuiki rows, used for PondPlanZokusei 1.
        ''' </summary>
        Public Function IsSintoAtTargetTime(ByVal row As ClsBo2AnaData.ClsAnaSintoRyuiki) As Boolean
            Return row.Time = TargetTime
        End Function
        ''' <summary>
        ''' Predicate over AnaAllRyusyutuiki rows, used for PondPlanZokusei 2.
        ''' </summary>
        Public Function IsAllRunoffAtTargetTime(ByVal row As ClsBo2AnaData.ClsAnaAllRyusyutuiki) As Boolean
            Return row.Time = TargetTime
        End Function
    End Class

End Class
