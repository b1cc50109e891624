' Computes the discharge through one outlet from the water levels around it, choosing between free
' overflow above the crest level HoryuLevel, a fully running opening, and a linear blend across
' the band between them. CalcShapeCheckedFlow handles circular openings. It either integrates them
' strip by strip with IntegrateFlow or rewrites the data as a square of equal area and hands it to
' CalcWeirFlow. CalcWeirFlow either applies its own upstream-only regimes or delegates to
' CalcFlowByMode, which also weighs the shared DownstreamLevel. CalcSubmergedFlow takes both
' levels as arguments. CalcWeirFlow, CalcShapeCheckedFlow and CalcFlowByMode report the discharge
' coefficient they used through the ByRef IaUD, and et supplies the coefficient for a fully
' covered opening.
Option Strict Off
Option Explicit On

Imports BO2main.ClassBO2Data.ClsBo2Data

Partial Public Class ClassBO2Calc

    ''' <summary>
    ''' Returns the flow for level y measured against base zBL, with HoryuLevel as the bottom of an
    ''' opening HoryuBL wide and HoryuDL high. With bisCal set, the work goes to CalcFlowByMode
    ''' (mode 1 when eg is set), with zBL as its base and BB22 as its ByRef coefficient, so the
    ''' coefficient chosen there ends up in IaUD.
    ''' </summary>
    Private Shared Function CalcWeirFlow(ByVal y As Double, ByVal HoryuInputData As ClsHoryuInputData, ByVal zBL As Double, ByVal eg As Boolean, ByVal bisCal As Boolean, ByRef IaUD As Double) As Double
        Dim zQH1 As Double = 0.0#
        Dim d As Double = y - zBL
        ' k is the height of the opening bottom above zBL and d the water depth above zBL; every
        ' regime test compares these two.
        Dim k As Double = HoryuInputData.HoryuLevel - zBL
        Dim BB22 As Double = HoryuInputData.HoryuC1
        Dim CC22 As Double = HoryuInputData.HoryuC2

        Dim zA As Double
        Dim zB As Double
        Dim zBL2 As Double
        Dim zDL As Double
        Dim zB2 As Double

        If bisCal Then
            Select Case eg
                Case False
                    zQH1 = CalcFlowByMode(y, HoryuInputData, zBL, BB22, 0)
                Case True
                    zQH1 = CalcFlowByMode(y, HoryuInputData, zBL, BB22, 1)
                Case Else
            End Select

        Else
            zBL2 = HoryuInputData.HoryuBL
            zDL = HoryuInputData.HoryuDL

            Select Case eg
                Case False
                    ' Up to 1.2·HoryuDL over the crest the weir law with C2 applies. From
                    ' 1.8·HoryuDL the orifice law with C1 applies, using the head to the opening
                    ' centre. In between, the flow is interpolated linearly so the curve meets
                    ' both formulas at the band ends.
                    If d <= k Then
                        zQH1 = 0.0#
                    ElseIf d <= k + 1.2 * zDL Then
                        zQH1 = CC22 * zBL2 * (d - k) ^ 1.5
                    ElseIf k + 1.8 * zDL <= d Then
                        zQH1 = BB22 * zDL * zBL2 * Math.Sqrt(2.0# * Gravity * (d - k - 0.5 * zDL))
                    Else
                        ' Example: k = 1 and HoryuDL = 1 give zA = 2.2 and zB = 2.8; d = 2.5 lies
                        ' halfway, so the result is the mean of the weir flow at 2.2 and the
                        ' orifice flow at 2.8.
                        zA = k + 1.2 * zDL
                        zB = k + 1.8 * zDL
                        zB2 = CC22 * zBL2 * (zA - k) ^ 1.5
                        zQH1 = (BB22 * zDL * zBL2 * Math.Sqrt(2.0# * Gravity * (zB - k - 0.5 * zDL)) - zB2) / (zB - zA) * (d - zA) + zB2
                    End If

                Case True
                    ' et gives the covered-opening coefficient, and the first two branches
                    ' override it with 0.6, so IaUD reports 0.6 until the water is above the
                    ' opening top.
                    BB22 = et(d, k, zDL)
                    If d <= k Then
                        BB22 = 0.6
                        zQH1 = 0.0#
                    ElseIf d <= k + zDL Then
                        BB22 = 0.6
                        ' Free overflow while the depth over the crest stays within the opening
                        ' height, written as 0.6·√g·B·h^1.5.
                        zQH1 = BB22 * Math.Sqrt(Gravity) * zBL2 * (d - k) ^ 1.5
                    ElseIf d >= k + zDL Then
                        zQH1 = BB22 * zDL * zBL2 * Math.Sqrt(2.0# * Gravity * (d - k - 0.5 * zDL))
                    End If
            End Select
        End If
        ' BB22 is C1 in the plain overflow case, the et or 0.6 value in the eg case, or whatever
        ' CalcFlowByMode wrote through ByRef.
        IaUD = BB22
        Return zQH1
    End Function


    ''' <summary>
    ''' Returns the flow through a circular opening of diameter HoryuBL whose bottom is at
    ''' HoryuLevel. It either treats the circle as a square of equal area and reuses CalcWeirFlow,
    ''' or works on the circle itself. The circle path uses C1 for the fully running orifice and C3
    ''' for the strip integration while the circle is partly filled.
    ''' </summary>
    Private Shared Function CalcShapeCheckedFlow(ByVal y As Double, ByVal HoryuInputData As ClsHoryuInputData, ByVal zBL As Double, ByVal eg As Boolean, ByVal bisCal As Boolean, ByRef IaUD As Double) As Double
        Dim d As Double = 0.0#
        Dim zBB As Double = HoryuInputData.HoryuC1
        Dim CC22 As Double = HoryuInputData.HoryuC2
        Dim BB33 As Double = HoryuInputData.HoryuC3
        Dim zB2 As Double = HoryuInputData.HoryuBL
        ' Area of the circle; a diameter of 1 gives about 0.785.
        Dim zH11 As Double = Math.PI * (zB2 / 2.0#) ^ 2.0#
        Dim zA As Double
        Dim zB As Double
        Dim zE As Double

        Dim h5 As Boolean = False
        ' h5 selects the square-equivalent path. Either HoryuNo = 2 condition or eg sets it, and
        ' nothing clears it once set.
        If ConvergedFlag And HoryuInputData.HoryuNo = 2 And HoryuInputData.HoryuDestination = 1 Then h5 = True
        'オリフィスケース以外
        If HoryuInputData.HoryuNo = 2 And BochoApp.AppGlobals.modCommon.GetcircleOrificeFlag() = 0 Then h5 = True

        If eg Then h5 = True
        If h5 Then
            ' Side of the square with the circle's area; for diameter 1 it is about 0.886.
            Dim ht1 As Double = Math.Sqrt(zH11)
            Dim zhsato As Double = ht1
            HoryuInputData.HoryuBL = ht1
            HoryuInputData.HoryuDL = zhsato
            ' Raising the bottom by half the difference between diameter and side keeps the square
            ' centred on the circle; for diameter 1 it rises about 0.057. These writes must
            ' precede CalcWeirFlow, which reads HoryuBL, HoryuDL and HoryuLevel from
            ' HoryuInputData.
            HoryuInputData.HoryuLevel = HoryuInputData.HoryuLevel + (zB2 - ht1) / 2.0#
            d = CalcWeirFlow(y, HoryuInputData, zBL, eg, bisCal, IaUD)
        Else
            Dim k As Double = HoryuInputData.HoryuLevel - zBL
            Dim dy As Double = y - zBL
            ' Here d holds a flow, not a depth; dy and k are depths over zBL as in CalcWeirFlow.
            If dy <= k Then
                d = 0.0#
            ElseIf k + 1.8 * zB2 <= dy Then
                d = zBB * zH11 * Math.Sqrt(2.0# * Gravity * (dy - k - 0.5 * zB2))
            ElseIf dy <= k + zB2 Then
                ' Partly filled circle: the wetted chord widths are integrated downward from the
                ' surface, with dy - k as the water depth inside the circle.
                d = IntegrateFlow(dy - k, zB2, BB33)
            Else
                ' Between a full circle and a depth of 1.8 diameters, the flow is blended linearly
                ' from the integrated flow at the full circle to the orifice flow at 1.8
                ' diameters.
                zA = k + zB2
                zB = k + 1.8 * zB2
                zE = IntegrateFlow(zA - k, zB2, BB33)
                d = (zBB * zH11 * Math.Sqrt(2.0# * Gravity * (zB - k - 0.5 * zB2)) - zE) / (zB - zA) * (dy - zA) + zE
            End If
            ' IaUD reports C1 on this path even when the result came from the C3 integration.
            IaUD = zBB
        End If
        Return d
    End Function

    ''' <summary>
    ''' Flow from upstream level b to downstream level y over an opening whose bottom is HoryuLevel.
    ''' The Object result holds the Integer 0 on every early exit and a Double otherwise.
    ''' </summary>
    Private Shared Function CalcSubmergedFlow(ByVal y As Double, ByVal b As Double, ByVal HoryuInputData As ClsHoryuInputData) As Object

        Dim zB2 As Double = HoryuInputData.HoryuBL
        Dim zDL As Double = HoryuInputData.HoryuDL
        Dim zBB As Double = HoryuInputData.HoryuC1
        Dim CC22 As Double = HoryuInputData.HoryuC2

        CalcSubmergedFlow = 0
        ' No flow once the downstream level reaches b; every Exit Function returns the 0 set just
        ' above.
        If y >= b Then Exit Function

        ' zQH1 and zdL0 are the band limits of 1.2 and 1.8 opening heights, compared against eA,
        ' the head of b over the crest.
        Dim zQH1 As Double = 1.2 * zDL
        Dim zdL0 As Double = 1.8 * zDL
        Dim zdd0 As Double = b - y
        Dim d As Double = 0.0#
        Dim eA As Double = b - HoryuInputData.HoryuLevel

        ' Downstream at or below the crest gives free flow: the weir–orifice curve of
        ' CalcWeirFlow, but with a fixed weir factor of 1.75 and 0.6 at the upper blend point.
        If y <= HoryuInputData.HoryuLevel Then
            Select Case eA
                Case Is <= 0.0#
                    Exit Function
                Case Is <= zQH1
                    d = 1.75 * zB2 * eA ^ 1.5
                Case Is >= zdL0
                    d = zBB * zDL * zB2 * Math.Sqrt(2.0# * Gravity * (eA - zDL / 2.0#))
                Case Else
                    Dim c As Double = 1.75 * zB2 * zQH1 ^ 1.5
                    d = (0.6 * zDL * zB2 * Math.Sqrt(2.0# * Gravity * (zdL0 - zDL / 2.0#)) - c) / (zdL0 - zQH1) * (eA - zQH1) + c
            End Select
        ElseIf HoryuInputData.HoryuLevel < y And y <= HoryuInputData.HoryuLevel + zDL Then
            ' Downstream between the crest and the opening top means a partly drowned opening. At
            ' small heads the flow is driven by the level difference b - y. At large heads it is
            ' driven by the head from b to the midpoint between y and the opening top.
            Select Case eA
                Case Is <= 0.0#
                    Exit Function
                Case Is <= zQH1
                    zdd0 = b - y
                    d = 0.6 * zDL * zB2 * Math.Sqrt(2.0# * Gravity * zdd0)
                Case Is >= zdL0
                    zdd0 = b - (y + HoryuInputData.HoryuLevel + zDL) / 2.0#
                    d = zBB * zDL * zB2 * Math.Sqrt(2.0# * Gravity * zdd0)
                Case Else
                    ' Heads are clamped at 0 before Math.Sqrt so it never receives a negative
                    ' argument.
                    zdd0 = HoryuInputData.HoryuLevel + zQH1 - y
                    If zdd0 < 0.0# Then zdd0 = 0.0#
                    Dim hq As Double = zBB * zDL * zB2 * Math.Sqrt(2.0# * Gravity * zdd0)
                    zdd0 = HoryuInputData.HoryuLevel + zdL0 - (y + HoryuInputData.HoryuLevel + zDL) / 2.0#
                    If zdd0 < 0.0# Then zdd0 = 0.0#
                    d = (zBB * zDL * zB2 * Math.Sqrt(2.0# * Gravity * zdd0) - hq) / (zdL0 - zQH1) * (eA - zQH1) + hq
            End Select
        ElseIf HoryuInputData.HoryuLevel + zDL < y Then
            ' Downstream above the opening top means a fully drowned opening, so both fixed-band
            ' cases use zdd0, which still holds b - y from its declaration.
            Select Case eA
                Case Is <= 0.0#
                    Exit Function
                Case Is <= zQH1
                    d = zBB * zDL * zB2 * Math.Sqrt(2.0# * Gravity * zdd0)
                Case Is >= zdL0
                    d = zBB * zDL * zB2 * Math.Sqrt(2.0# * Gravity * zdd0)
                Case Else
                    ' Clamping matters here: crest 0, opening height 1 and downstream 1.5 give 1.2
                    ' - 1.5 = -0.3, which is taken as 0.
                    zdd0 = HoryuInputData.HoryuLevel + zQH1 - y
                    If zdd0 < 0.0# Then zdd0 = 0.0#
                    Dim hq As Double = 0.6 * zDL * zB2 * Math.Sqrt(2.0# * Gravity * zdd0)
                    zdd0 = HoryuInputData.HoryuLevel + zdL0 - y
                    If zdd0 < 0.0# Then zdd0 = 0.0#
                    d = (0.6 * zDL * zB2 * Math.Sqrt(2.0# * Gravity * zdd0) - hq) / (zdL0 - zQH1) * (eA - zQH1) + hq
            End Select
        End If

        CalcSubmergedFlow = d
    End Function


    ''' <summary>
    ''' Same regimes as CalcSubmergedFlow, with DownstreamLevel as the level downstream. Mode 1
    ''' applies only while DownstreamLevel is below the crest.
    ''' </summary>
    Private Shared Function CalcFlowByMode(ByVal Y0 As Double, ByVal HoryuInputData As ClsHoryuInputData, ByVal b As Double, ByRef IaUD As Double, Optional ByVal flg1 As Integer = 0) As Double

        ' Y0 is the upstream level, DownstreamLevel the shared downstream level, and b the base
        ' used only by mode 1.
        Dim zB2 As Double = HoryuInputData.HoryuBL
        Dim zDL As Double = HoryuInputData.HoryuDL
        Dim d As Double = 0.0#
        Dim CC22 As Double
        Dim c As Double
        Dim eA As Double = Y0 - HoryuInputData.HoryuLevel
        Dim zQH1 As Double = 1.2 * zDL
        Dim zdL0 As Double = 1.8 * zDL
        Dim zdd0 As Double = Y0 - DownstreamLevel

        ' IaUD starts as C1, so each early exit returns flow 0 with C1 as the coefficient.
        IaUD = HoryuInputData.HoryuC1
        ' No flow when the downstream level is at or above Y0 or when Y0 is not above the crest.
        If Y0 <= DownstreamLevel Or eA <= 0.0# Then Exit Function
        If DownstreamLevel >= HoryuInputData.HoryuLevel Then flg1 = 0
        Select Case flg1
            Case 0
                ' After the forcing above, this test fails only in mode 0 with the downstream
                ' above the crest. Otherwise it applies the free-flow curve of CalcSubmergedFlow
                ' with Y0 as the upstream level.
                If DownstreamLevel <= HoryuInputData.HoryuLevel Then
                    Select Case eA
                        Case Is <= 0.0#
                            Exit Function
                        Case Is <= zQH1
                            d = 1.75 * zB2 * eA ^ 1.5
                        Case Is >= zdL0
                            d = IaUD * zDL * zB2 * Math.Sqrt(2.0# * Gravity * (eA - zDL / 2.0#))
                        Case Else
                            c = 1.75 * zB2 * zQH1 ^ 1.5
                            d = (0.6 * zDL * zB2 * Math.Sqrt(2.0# * Gravity * (zdL0 - zDL / 2.0#)) - c) / (zdL0 - zQH1) * (eA - zQH1) + c
                    End Select
                Else
                    ' KasenHoryuKeisanFlag picks the drowned-flow method; a value other than 0 or
                    ' 1 leaves the flow 0.
                    Select Case HoryuInputData.KasenHoryuKeisanFlag
                        Case 0
                            IaUD = HoryuInputData.HoryuC1
                            CC22 = HoryuInputData.HoryuC2

                            ' ee0 and ee1 are the upstream and downstream heads above the crest;
                            ' on this branch ee1 > 0 and ee0 > ee1.
                            Dim ee0 As Double = Y0 - HoryuInputData.HoryuLevel
                            Dim ee1 As Double = DownstreamLevel - HoryuInputData.HoryuLevel
                            Dim zDL2 As Double = zDL

                            Dim zBL0 As Double = HoryuInputData.HoryuLen
                            Dim zlam As Double = HoryuInputData.HoryuLambda
                            Dim zsodo As Double = HoryuInputData.HoryuSodo

                            Dim dx As Double = 0.0#
                            Dim dd As Double
                            Dim d0 As Double
                            Dim V00 As Double
                            Dim Q00 As Double

                            ' The channel section matches the opening. When HoryuNo is 7 it is a
                            ' trapezoid with side slopes HoryuKobaiM2 and coefficients 0.5 and
                            ' 0.6. Otherwise it is a rectangle HoryuBL wide with walls HoryuDL
                            ' high.
                            Dim zKasegawa As New ClsRiverShapeData
                            If HoryuInputData.HoryuNo = 7 Then
                                zKasegawa.DanmenType = 0
                                zKasegawa.BW1 = zB2
                                zKasegawa.HL1 = zDL
                                zKasegawa.HR1 = zDL
                                zKasegawa.KL1 = HoryuInputData.HoryuKobaiM2
                                zKasegawa.KR1 = HoryuInputData.HoryuKobaiM2
                                IaUD = 0.5
                                CC22 = 0.6
                            Else
                                zKasegawa.DanmenType = 0
                                zKasegawa.BW1 = zB2
                                zKasegawa.HL1 = zDL
                                zKasegawa.HR1 = zDL
                                zKasegawa.KL1 = 0.0#
                                zKasegawa.KR1 = 0.0#
                            End If

                            ' Evaluated at the upstream head ee0; of its outputs only V00 is used
                            ' below.
                            Call zKasegawa.calRiverTokuseiNomal(ee0, dd, d0, V00, Q00)

                            dx = 0.0#
                            If V00 > 0.0# Then
                                ' Friction term that grows with HoryuLen and the square of
                                ' HoryuSodo and falls with V00^(4/3). It stays 0 when V00 is not
                                ' positive, leaving s = 1 + HoryuLambda.
                                dx = 19.6 * zBL0 * zsodo * zsodo / V00 ^ (4.0# / 3.0#)
                            End If

                            ' s divides the level drop in every velocity term, so a larger s
                            ' lowers the flow; s = 0 skips the calculation and leaves 0.
                            Dim s As Double = 1.0# + zlam + dx
                            If s <> 0.0# Then
                                ' Three cases by where the heads sit against the opening height.
                                ' Both within it: weir flow over the drop plus a drowned layer ee1
                                ' deep. Both above it: a fully drowned opening. Upstream above and
                                ' downstream below: a weir band cut off at the opening top plus
                                ' the drowned layer. These use 19.6 where other branches use
                                ' 2·Gravity. A downstream head exactly equal to the opening height
                                ' matches no case and leaves 0.
                                If zDL2 >= ee0 And ee0 > ee1 Then
                                    d = IaUD * 2.0# / 3.0# * zB2 * Math.Sqrt(19.6) * (ee0 - ee1) ^ 1.5 +
                                      zB2 * ee1 * Math.Sqrt(19.6 * (ee0 - ee1) / s)
                                ElseIf ee0 > ee1 And ee1 > zDL2 Then
                                    d = zB2 * zDL2 * Math.Sqrt(19.6 * (ee0 - ee1) / s)
                                ElseIf ee0 > zDL2 And zDL2 > ee1 Then
                                    ' Example: opening height 1, ee0 = 1.5 and ee1 = 0.5 give
                                    ' 1.0^1.5 - 0.5^1.5 ≈ 0.646, the weir integral over the band
                                    ' from the downstream level to the opening top.
                                    d = CC22 * 2.0# / 3.0# * zB2 * Math.Sqrt(19.6) * ((ee0 - ee1) ^ 1.5 - (ee0 - zDL2) ^ 1.5) +
                                      zB2 * ee1 * Math.Sqrt(19.6 * (ee0 - ee1) / s)
                                End If
                            End If

                        Case 1

                            ' Here zdd0 still holds its initial value Y0 - DownstreamLevel, which
                            ' the fully drowned cases use.
                            If HoryuInputData.HoryuLevel < DownstreamLevel And DownstreamLevel <= HoryuInputData.HoryuLevel + zDL Then
                                ' Partly drowned downstream: the same cases as the middle branch
                                ' of CalcSubmergedFlow, with Y0 and DownstreamLevel in place of b
                                ' and y and IaUD in place of C1.
                                Select Case eA
                                    Case Is <= 0.0#
                                        Exit Function
                                    Case Is <= zQH1
                                        zdd0 = Y0 - DownstreamLevel
                                        d = 0.6 * zDL * zB2 * Math.Sqrt(2.0# * Gravity * zdd0)
                                    Case Is >= zdL0
                                        zdd0 = Y0 - (DownstreamLevel + HoryuInputData.HoryuLevel + zDL) / 2.0#
                                        d = IaUD * zDL * zB2 * Math.Sqrt(2.0# * Gravity * zdd0)
                                    Case Else
                                        zdd0 = HoryuInputData.HoryuLevel + zQH1 - DownstreamLevel
                                        If zdd0 < 0.0# Then zdd0 = 0.0#
                                        Dim hq As Double = IaUD * zDL * zB2 * Math.Sqrt(2.0# * Gravity * zdd0)
                                        zdd0 = HoryuInputData.HoryuLevel + zdL0 - (DownstreamLevel + HoryuInputData.HoryuLevel + zDL) / 2.0#
                                        If zdd0 < 0.0# Then zdd0 = 0.0#
                                        d = (IaUD * zDL * zB2 * Math.Sqrt(2.0# * Gravity * zdd0) - hq) / (zdL0 - zQH1) * (eA - zQH1) + hq
                                End Select

                            ElseIf HoryuInputData.HoryuLevel + zDL < DownstreamLevel Then
                                ' Fully drowned downstream: both fixed-band cases use the initial
                                ' zdd0, Y0 - DownstreamLevel.
                                Select Case eA
                                    Case Is <= 0.0#
                                        Exit Function
                                    Case Is <= zQH1
                                        d = IaUD * zDL * zB2 * Math.Sqrt(2.0# * Gravity * zdd0)
                                    Case Is >= zdL0
                                        d = IaUD * zDL * zB2 * Math.Sqrt(2.0# * Gravity * zdd0)
                                    Case Else
                                        ' Clamping matters here: crest 0, opening height 2 and
                                        ' downstream 2.5 give 2.4 - 2.5 = -0.1, which is taken as
                                        ' 0.
                                        zdd0 = HoryuInputData.HoryuLevel + zQH1 - DownstreamLevel
                                        If zdd0 < 0.0# Then zdd0 = 0.0#
                                        Dim hq As Double = 0.6 * zDL * zB2 * Math.Sqrt(2.0# * Gravity * zdd0)
                                        zdd0 = HoryuInputData.HoryuLevel + zdL0 - DownstreamLevel
                                        If zdd0 < 0.0# Then zdd0 = 0.0#
                                        d = (0.6 * zDL * zB2 * Math.Sqrt(2.0# * Gravity * zdd0) - hq) / (zdL0 - zQH1) * (eA - zQH1) + hq
                                End Select
                            End If
                    End Select
                End If
            Case 1

                ' dt and dm are Y0 and the crest measured from b, like d and k in the eg branch of
                ' CalcWeirFlow, whose formulas this repeats.
                Dim dt As Double = Y0 - b
                Dim dm As Double = HoryuInputData.HoryuLevel - b
                ' When dt <= dm the head does not exceed the opening height, so et returns 0.6 and
                ' IaUD keeps it alongside a flow of 0.
                IaUD = et(dt, dm, zDL)
                ' The regime is chosen from the depth over the crest, and the formulas below use
                ' the head over the crest or over the opening centre.
                If dt <= dm Then
                    d = 0.0#
                ElseIf dt <= dm + zDL Then
                    d = 0.6 * Math.Sqrt(Gravity) * zB2 * (dt - dm) ^ 1.5
                    IaUD = 0.6
                ElseIf dt >= dm + zDL Then
                    d = IaUD * zDL * zB2 * Math.Sqrt(2.0# * Gravity * (dt - dm - 0.5 * zDL))
                End If
        End Select

        CalcFlowByMode = d
    End Function

    ''' <summary>
    ''' Flow through a circular opening of diameter b filled to depth H from its bottom, built by
    ''' summing horizontal strips. Each strip's area is its mean chord width times dh, and its
    ''' velocity is √(2g·t) at its mid-depth t below the surface, scaled by e5. Callers pass H &gt;
    ''' 0.
    ''' </summary>
    Private Shared Function IntegrateFlow(ByVal H As Double, ByVal b As Double, ByVal e5 As Double) As Double
        Dim u As Double = b / 2.0#
        Dim dh As Double = 0.001
        Dim t As Double
        Dim wC As Double
        Dim wN As Integer
        Dim dw As Integer
        ' Strip height is at most 0.001. Shallow depths use three strips of H/3, deeper ones
        ' Int(H/0.001)+1 equal strips; for example H = 0.0105 gives 11 strips of about 0.00095.
        If H <= dh Then
            dh = H / 3.0#
            dw = CInt(H / dh)
        Else
            dw = CInt(Int(H / dh) + 1.0#)
            dh = H / dw
        End If

        Dim w0 As Double
        Dim w1 As Double
        Dim dq As Double
        Dim y As Double
        Dim dy0 As Double
        Dim by0 As Double
        Dim eG0 As Double

        wC = 0.0#
        For wN = 0 To dw - 1
            w0 = 0.0#
            w1 = 0.0#
            ' t is the depth of the strip's middle below the surface. y and dy0 are the strip's
            ' top and bottom heights above the circle's bottom, with y = H - dh·wN.
            t = dh * wN + dh / 2.0#
            y = H - t + dh / 2.0#
            dy0 = y - dh
            ' The chord width at height y is 2√(u² - (y - u)²). Both branches give the same value
            ' because the difference is squared, and heights outside 0..b add no width.
            If 0.0# <= y And y <= b Then
                eG0 = y
                If eG0 >= u AndAlso eG0 <= b Then
                    w0 = 2.0# * Math.Sqrt(u ^ 2.0# - (y - u) ^ 2.0#)
                ElseIf eG0 >= 0.0# AndAlso eG0 <= u Then
                    w0 = 2.0# * Math.Sqrt(u ^ 2.0# - (u - y) ^ 2.0#)
                End If
            End If
            If 0.0# <= dy0 And dy0 <= b Then
                by0 = dy0
                If by0 >= u AndAlso by0 <= b Then
                    w1 = 2.0# * Math.Sqrt(u ^ 2.0# - (dy0 - u) ^ 2.0#)
                ElseIf by0 >= 0.0# AndAlso by0 <= u Then
                    w1 = 2.0# * Math.Sqrt(u ^ 2.0# - (u - dy0) ^ 2.0#)
                End If
            End If
            ' Averaging top and bottom widths treats each strip as a trapezoid; at H = b the top
            ' strip starts at the circle's top, where the width is 0.
            dq = e5 * (w0 + w1) * dh * Math.Sqrt(2.0# * Gravity * t) / 2.0#
            wC = wC + dq
        Next

        IntegrateFlow = wC
    End Function

    ''' <summary>
    ''' 開口部全体が水没したときのオリフィスの流量係数（水深から求める）
    ''' 収縮係数 0.61 の潜り流出 Q = Cc・a・B・√(2g・H/(1+Cc・a/H)) を、開口中心までの水頭で表した係数
    ''' </summary>
    ''' <param name="d">水位（基準高から）</param>
    ''' <param name="k">開口下端（基準高から）</param>
    ''' <param name="zDL">開口高</param>
    Private Shared Function et(ByVal d As Double, ByVal k As Double, ByVal zDL As Double) As Double
        Const Cc As Double = 0.61
        Dim h As Double = d - k
        ' Until the water is above the opening top the fixed 0.6 applies, matching the factor in
        ' the callers' overflow formulas.
        If h <= zDL Then Return 0.6
        ' Example: opening height 1 and depth 2 above the bottom give 0.61·√(2 / (1.305·1.5)) ≈
        ' 0.617. Callers multiply this by the velocity from the head to the opening centre, h -
        ' 0.5·zDL.
        Return Cc * Math.Sqrt(h / ((1.0# + Cc * zDL / h) * (h - 0.5 * zDL)))
    End Function

End Class
