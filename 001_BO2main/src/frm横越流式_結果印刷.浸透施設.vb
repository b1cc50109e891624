' Builds the text of a printed calculation sheet for one infiltration facility and returns that
' facility's storage volume. WriteSintouReport branches on SintouNo (cases 1 to 7). Each branch
' reads the record's dimensions, computes the capacity qo through the matching
' ClassBO2Calc.CalSintouModelType_N routine, then writes a block showing how the specific
' infiltration value Kf was reached, either from a closed-form expression or from a straight line
' fitted with ComputeLineCoefficients. A 51-slot string array is filled by index and copied in
' order into the caller's formulaLines, with lineCount marking the live slots. Legend lines go to
' legendLines, and the volume returns through a ByRef Double.
Imports BochoApp

Partial Public Class frm横越流式_結果印刷
    Inherits System.Windows.Forms.Form

#Region "計算結果印刷1"

    ''' <summary>
    ''' Fills formulaLines with the qo formula, its substituted values and the Kf derivation, fills
    ''' legendLines with the symbol explanations, and sets storageVolume for the facility type in
    ''' sintou.SintouNo. The two lists belong to the caller and are emptied before anything is
    ''' added, so earlier content never survives. Only SintouNo values 1 to 7 have a branch. Any
    ''' other value leaves both lists empty and leaves storageVolume at whatever the caller passed
    ''' in, because no branch assigns it.
    ''' </summary>
    Private Sub WriteSintouReport(sintou As ClassBO2Data.ClsBo2Data.ClsSintouInputData, ByRef formulaLines As List(Of String), ByRef legendLines As List(Of String), ByRef storageVolume As Double)
        Dim topLevel As Double = sintou.SintouTopLevel
        Dim idx As Integer
        Dim bottomLevel As Double
        Dim lineCount As Integer
        ' Scratch buffers with indexes 0 to 50. The code writes from index 1 upward, and slot 0 is
        ' never read. Each Case reuses the same slots for several blocks, so the value of
        ' lineCount before a copy loop decides which slots are emitted. Stale text from an earlier
        ' block can remain in higher slots without harm, because nothing past lineCount is copied.
        ' The longest block reaches slot 26, which is well inside the bounds.
        Dim lines(50) As String
        Dim legends(50) As String

        ' Locals declared here are shared by several Case branches: capacity, designHead,
        ' limitHead, the two reference points (pf1, kf1) and (pf2, kf2), the x1 and x2 abscissas,
        ' pfCurrent, ratioX, and the fitted slope and intercept. Each branch assigns them before
        ' reading them. However, a value set in one sub-block can stay visible in the next one
        ' within the same call.
        Dim capacity As Double ' qo
        Dim designHead As Double ' H
        Dim limitHead As Double
        Dim pf1 As Double
        Dim pf2 As Double
        Dim kf1 As Double
        Dim kf2 As Double
        Dim x1 As Double
        Dim x2 As Double
        Dim pfCurrent As Double
        Dim kf As Double
        Dim ratioX As Double
        Dim slope As Double
        Dim intercept As Double

        ' The infiltration routines below are given an absolute water level, not a head. The level
        ' is formed as designHead + bottomLevel. For example, with SintouTopLevel 10.0 and
        ' SintouDepth 2.0, bottomLevel is 8.0, and a 1.5 m head is passed as level 9.5.
        bottomLevel = topLevel - sintou.SintouDepth

        ' The lists are cleared here rather than created anew. The caller's own List instances are
        ' therefore reused, and any reference the caller holds sees the new content.
        formulaLines.Clear()
        legendLines.Clear()

        lineCount = 0

        ' Each Case declares its own locals such as depth, width and count, so names repeat
        ' between branches without sharing values. After the qo lines, the Case 2 to 7 branches
        ' append one blank separator line, and Cases 4 to 7 then reset lineCount to 0 before the
        ' Kf block reuses slots from 1.
        Select Case sintou.SintouNo
            Case 1
                Dim abilityQ As Double
                Dim length As Double
                Dim inclination As Double
                Dim limitLevel As Double
                Dim count As Integer

                abilityQ = sintou.SintouAbilityQ
                length = sintou.SintouLength
                inclination = sintou.SintouInclinationA
                limitLevel = sintou.SintouInclinationLimitLevel
                count = sintou.SintouNum

                ' A zero SintouInclinationLimitLevel is treated as "not given" and replaced by a
                ' level 1.5 m above the bottom. For example, with top 10.0 and depth 2.0 the limit
                ' level becomes 9.5. The same value is then printed after "H=" in lines(3), so the
                ' printout shows a level, not a head.
                If limitLevel = 0 Then
                    limitLevel = bottomLevel + 1.5
                End If
                ' The limit level is passed both as the first argument and as the last argument.
                ' The per-facility result is then multiplied by SintouNum, so a count of 0 gives a
                ' capacity of 0.
                capacity = ClassBO2Calc.CalSintouModelType_1(limitLevel, abilityQ, length, inclination, limitLevel) * count

                lines(1) = "　qo = (L･Q + a･H)･Num 　(H>Hmで、H=Hmとして計算）"
                ' The substituted line omits the "＋a×H" term when the slope a is zero. In that
                ' case the line closes the parenthesis straight after L×Q, and lines(3) below gets
                ' no "(H=...)" suffix.
                lines(2) = "　   = (" & Format(length, "") & "×" & Format(abilityQ, "") & If(inclination = 0, ")×" & Format(count, ""), "＋" & Format(inclination, "") & "×H)×" & Format(count, ""))
                lines(3) = "　   = " & Format(capacity, "#0.00000") & "(m3/s)"
                If inclination <> 0 Then
                    lines(3) = lines(3) & "   (H=" & Format(limitLevel, "") & "m の時)"
                End If

                formulaLines.Add(lines(1))
                formulaLines.Add(lines(2))
                formulaLines.Add(lines(3))
                legends(1) = "qo : 浸透容量(m3/s)"
                legends(2) = " Q : 単位長さ当たりの浸透能力(m3/s/m)"
                legends(3) = " L : 長さ(m)"
                legends(4) = " a : 水位-浸透量の関係式の傾き"
                legends(5) = "Num: 施設の個数"
                legendLines.Add(legends(1))
                legendLines.Add(legends(2))
                legendLines.Add(legends(3))
                legendLines.Add(legends(4))
                legendLines.Add(legends(5))
                ' This facility type reports no storage volume. The ByRef output is set explicitly
                ' to 0, so the caller's earlier value is not kept.
                storageVolume = 0
            Case 2
                Dim depth As Double
                Dim bottomArea As Double
                Dim topArea As Double
                Dim permeability As Double
                Dim voidRatio As Double
                Dim factorCw As Double
                Dim factorCm As Double
                Dim loadPressure As Integer
                Dim position As String
                Dim factorC As Double

                depth = sintou.SintouDepth
                bottomArea = sintou.SintouBottomMensekiS1
                topArea = sintou.SintouTopMensekiS2
                permeability = sintou.SintouPermeabilityKo
                voidRatio = sintou.SintouVoidRatio
                factorCw = sintou.SintouEffectiveFactorCw
                factorCm = sintou.SintouEffectiveFactorCm
                loadPressure = sintou.SintouLoadWaterPressure
                position = sintou.SintouSurfacePosition

                ' The combined effect coefficient C is the product Cw × Cm. It is printed to three
                ' decimals in the substituted formula and in the legend. For example, Cw 0.9 and
                ' Cm 0.9 give C 0.810.
                factorC = factorCw * factorCm

                lines(1) = "　qo = (ko/3600)･Kf･C･S"
                ' Kf is left as a symbol in the substituted line because its value is derived
                ' further down. S is filled with the bottom area S1 only. The top area S2 is used
                ' only in the CalSintouModelType_2 calls, the CalPf calls and the storage volume.
                lines(2) = "　   = (" & Format(permeability, "") & "/3600)×Kf×" & Format(factorC, "#0.000") & "×" & Format(bottomArea, "")

                ' Both arms pick the same design head and make the same first capacity call. The
                ' pressure arm differs in two ways: it can add a second capacity line at the
                ' limiting head, and it replaces the closed-form Kf text with a two-point
                ' interpolation.
                If loadPressure = 0 Then

                    ' The design head is the depth capped at 1.5 m, which is the same cap the
                    ' printed note states for the pressure case. For example, depth 0.8 gives H
                    ' 0.8, and depth 2.4 gives H 1.5.
                    If depth <= 1.5 Then
                        designHead = depth
                    Else
                        designHead = 1.5
                    End If

                    ' The head is converted back to an absolute level by adding bottomLevel. All
                    ' the raw inputs, including loadPressure and the position string, are
                    ' forwarded so the calculation routine can apply them itself.
                    capacity = ClassBO2Calc.CalSintouModelType_2(designHead + bottomLevel, depth, bottomArea, topArea, permeability, factorCw, factorCm, loadPressure, position)
                    lines(3) = "　   = " & Format(capacity, "#0.00000") & "(m3/s) "
                    lines(3) = lines(3) & "   (H=" & Format(designHead, "") & "m の時)"
                    lineCount = 3

                Else

                    If depth <= 1.5 Then
                        designHead = depth
                    Else
                        designHead = 1.5
                    End If

                    capacity = ClassBO2Calc.CalSintouModelType_2(designHead + bottomLevel, depth, bottomArea, topArea, permeability, factorCw, factorCm, loadPressure, position)
                    lines(3) = "　   = " & Format(capacity, "#0.00000") & "(m3/s) "
                    lines(3) = lines(3) & "   (H=" & Format(designHead, "") & "m の時)"
                    lineCount = 3

                    ' The extra line is produced only when the pond is shallower than 1.5 m. It
                    ' gives the capacity with water pressure up to the 1.5 m limit, using level
                    ' 1.5 + bottomLevel. When depth is exactly 1.5, the first line already covers
                    ' that head, so no duplicate line is added.
                    If depth < 1.5 Then
                        capacity = ClassBO2Calc.CalSintouModelType_2(1.5 + bottomLevel, depth, bottomArea, topArea, permeability, factorCw, factorCm, loadPressure, position)
                        lines(4) = "　   = " & Format(capacity, "#0.00000") & "(m3/s) "
                        lines(4) = lines(4) & "   (H=" & Format(1.5, "") & "m の水圧時)"
                        lineCount = 4
                    End If
                End If

                lineCount = lineCount + 1

                lines(lineCount) = ""
                For idx = 1 To lineCount
                    formulaLines.Add(lines(idx))
                Next
                ' Without loaded pressure, Kf is shown by a linear rule in H, evaluated here only
                ' for the printout, while capacity came from the routine above. With H 1.5 the
                ' displayed value is 0.014 × 1.5 + 1.287 = 1.3080.
                If loadPressure = 0 Then
                    lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                    lines(2) = "    Kf=0.014･H+1.287=" & Format(0.014 * designHead + 1.287, "#0.0000") & "   ＜雨水浸透施設技術指針（案）より＞"
                    formulaLines.Add(lines(1))
                    formulaLines.Add(lines(2))
                Else

                    ' In the pressure case Kf is found by interpolation. Two reference states are
                    ' built, one at the design head and one at the 1.5 m limit. A line Kf = slope
                    ' × Pf + intercept is fitted through them, and the line is read at the current
                    ' hydrostatic value pfCurrent.
                    limitHead = 1.5

                    ' pf1 and pf2 pass the same head in both head slots. The leading 2 selects
                    ' this facility type. The trailing 1 is the same position code that the
                    ' correction ratios elsewhere use as their denominator.
                    pf1 = ClassBO2Calc.CalPf(2, designHead, bottomArea, topArea, designHead, 1)
                    pf2 = ClassBO2Calc.CalPf(2, limitHead, bottomArea, topArea, limitHead, 1)

                    ' The two reference Kf values come from the type-2 Kf routine. The first is
                    ' evaluated with depth, while pf1 above is evaluated with designHead. These
                    ' only coincide when depth is 1.5 m or less.
                    kf1 = ClassBO2Calc.CalKf_Type2(depth)
                    kf2 = ClassBO2Calc.CalKf_Type2(limitHead)
                    ' The current pressure value mixes the two heads: limitHead goes in the second
                    ' argument and designHead in the fifth, unlike pf1 and pf2, which repeat one
                    ' head.
                    pfCurrent = ClassBO2Calc.CalPf(2, limitHead, bottomArea, topArea, designHead, 1)

                    ' Arguments are passed as (Kf, Pf) pairs. slope and intercept come back
                    ' through the last two parameters, and they are printed in lines(6) as "Kf =
                    ' slope × Pf + intercept". If pf1 equals pf2, the two points share an abscissa
                    ' and the fit has no unique slope.
                    Call ComputeLineCoefficients(kf1, pf1, kf2, pf2, slope, intercept)
                    kf = slope * pfCurrent + intercept

                    lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m 時の浸透池の比浸透量 Kf"
                    lines(2) = "    Kf=0.014･H+1.287=" & Format(0.014 * designHead + 1.287, "#0.0000") & "   ＜雨水浸透施設技術指針（案）より＞"
                    lines(3) = "  適用範囲の設計水頭 H=1.5m（付加水圧）時の浸透池の比浸透量 Kf"
                    lines(4) = "    標準施設１： Kf1=" & Format(kf1, "#0.0000") & "   Pf1=" & Format(pf1, "#0.0000") & "   (H=" & Format(designHead, "") & "m 時)"
                    lines(5) = "    標準施設２： Kf2=" & Format(kf2, "#0.0000") & "   Pf2=" & Format(pf2, "#0.0000") & "   (H=" & Format(limitHead, "") & "m 時)"
                    lines(6) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "×Pf + " & AppGlobals.StrFormat(intercept)
                    lines(7) = "    当該静水圧： Pf=" & Format(pfCurrent, "#0.0000")
                    lines(8) = "      比浸透量： Kf=" & Format(kf, "#0.0000")
                    lines(9) = "    (注) H>1.5(m)の場合、H=1.5(m)の時の浸透量を最大の浸透量とする"
                    For idx = 1 To 9
                        formulaLines.Add(lines(idx))
                    Next
                End If

                legends(1) = "qo : 浸透容量(m3/s)"
                legends(2) = "ko : 土壌飽和透水係数(m/hr)"
                legends(3) = " C : 影響係数=" & Format(factorCw, "") & "×" & Format(factorCm, "") & "=" & Format(factorC, "#0.000")
                legends(4) = "Kf : 設置施設の比浸透量"
                legends(5) = " S : 底面積=" & Format(bottomArea, "") & "(m2)"
                legendLines.Add(legends(1))
                legendLines.Add(legends(2))
                legendLines.Add(legends(3))
                legendLines.Add(legends(4))
                legendLines.Add(legends(5))
                ' Storage is the mean of the bottom and top areas times the depth times the void
                ' ratio. The void ratio is given in percent. For example, S1 4, S2 6, depth 1 and
                ' void 40 give (4 + 6) / 2 × 1 × 0.40 = 2.0.
                storageVolume = (bottomArea + topArea) / 2 * depth * voidRatio / 100
            Case 3
                Dim depth As Double
                Dim width As Double
                Dim length As Double
                Dim count As Integer
                Dim permeability As Double
                Dim voidRatio As Double
                Dim factorCw As Double
                Dim factorCm As Double
                Dim loadPressure As Integer
                Dim position As String
                Dim positionType As Integer
                Dim alpha As Double
                Dim factorC As Double

                depth = sintou.SintouDepth
                width = sintou.SintouWidth
                length = sintou.SintouLength
                count = sintou.SintouNum
                permeability = sintou.SintouPermeabilityKo
                voidRatio = sintou.SintouVoidRatio
                factorCw = sintou.SintouEffectiveFactorCw
                factorCm = sintou.SintouEffectiveFactorCm
                loadPressure = sintou.SintouLoadWaterPressure
                position = sintou.SintouSurfacePosition

                ' The position code is the leading text returned by AppGlobals.StrLeft(position,
                ' 1), read as a number by Val. Text that does not start with a digit therefore
                ' gives 0, and a digit string gives that digit.
                positionType = CInt(Val(AppGlobals.StrLeft(position, 1)))
                ' α is the ratio of the pressure term for the chosen position code to the one for
                ' code 1. A facility in position 1 therefore always gets α = 1. The value is
                ' printed in the legend but is not multiplied into capacity here.
                alpha = ClassBO2Calc.CalPf(3, depth, width, length, depth, positionType) / ClassBO2Calc.CalPf(3, depth, width, length, depth, 1)
                factorC = factorCw * factorCm    ' C

                lines(1) = "　qo = (ko/3600)･Kf･α･C･L･Num"
                lines(2) = "　   = (" & Format(permeability, "") & "/3600)×Kf×α×" & Format(factorC, "#0.000") & "×" & Format(length, "") & "×" & Format(count, "")

                ' Type 3 follows the same head rule as type 2: H = min(depth, 1.5). Its capacity
                ' is per facility and is multiplied by SintouNum on every call, including the
                ' extra 1.5 m pressure line.
                If loadPressure = 0 Then

                    If depth <= 1.5 Then
                        designHead = depth
                    Else
                        designHead = 1.5
                    End If

                    capacity = ClassBO2Calc.CalSintouModelType_3(designHead + bottomLevel, depth, width, length, permeability, factorCw, factorCm, loadPressure, position) * count
                    lines(3) = "　   = " & Format(capacity, "#0.00000") & "(m3/s) "
                    lines(3) = lines(3) & "   (H=" & Format(designHead, "") & "m の時)"
                    lineCount = 3

                Else

                    If depth <= 1.5 Then
                        designHead = depth
                    Else
                        designHead = 1.5
                    End If

                    capacity = ClassBO2Calc.CalSintouModelType_3(designHead + bottomLevel, depth, width, length, permeability, factorCw, factorCm, loadPressure, position) * count
                    lines(3) = "　   = " & Format(capacity, "#0.00000") & "(m3/s) "
                    lines(3) = lines(3) & "   (H=" & Format(designHead, "") & "m の時)"
                    lineCount = 3

                    ' The pressure line is added only when depth is below 1.5 m. lineCount then
                    ' becomes 4, and the blank separator lands in slot 5.
                    If depth < 1.5 Then
                        capacity = ClassBO2Calc.CalSintouModelType_3(1.5 + bottomLevel, depth, width, length, permeability, factorCw, factorCm, loadPressure, position) * count
                        lines(4) = "　   = " & Format(capacity, "#0.00000") & "(m3/s) "
                        lines(4) = lines(4) & "   (H=" & Format(1.5, "") & "m の水圧時)"
                        lineCount = 4
                    End If
                End If

                lineCount = lineCount + 1

                lines(lineCount) = ""
                For idx = 1 To lineCount
                    formulaLines.Add(lines(idx))
                Next

                ' The displayed Kf depends on H and on the width W. For example, H 1.0 and W 0.5
                ' give 3.093 + (0.67 + 0.677) = 4.4400.
                If loadPressure = 0 Then
                    lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m 時の浸透池の比浸透量 Kf"
                    lines(2) = "    Kf=3.093･H+(1.34･W+0.677)=" & Format(3.093 * designHead + (1.34 * width + 0.677), "#0.0000") & "   ＜雨水浸透施設技術指針（案）より＞"
                    formulaLines.Add(lines(1))
                    formulaLines.Add(lines(2))
                Else
                    limitHead = 1.5

                    ' This is the same two-point construction as type 2, with width and length as
                    ' the geometry arguments. The first point uses depth for both head slots and
                    ' for CalKf_Type3, and the second point uses the 1.5 m limit.
                    pf1 = ClassBO2Calc.CalPf(3, depth, width, length, depth, 1)
                    pf2 = ClassBO2Calc.CalPf(3, limitHead, width, length, limitHead, 1)

                    kf1 = ClassBO2Calc.CalKf_Type3(depth, width)
                    kf2 = ClassBO2Calc.CalKf_Type3(limitHead, width)
                    pfCurrent = ClassBO2Calc.CalPf(3, limitHead, width, length, depth, 1)

                    Call ComputeLineCoefficients(kf1, pf1, kf2, pf2, slope, intercept)
                    kf = slope * pfCurrent + intercept

                    lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                    lines(2) = "    Kf=3.093･H+(1.34･W+0.677)=" & Format(3.093 * designHead + (1.34 * width + 0.677), "#0.0000") & "   ＜雨水浸透施設技術指針（案）より＞"
                    lines(3) = "  適用範囲の設計水頭 H=1.5m（付加水圧）時の浸透池の比浸透量 Kf"
                    lines(4) = "    標準施設１： Kf1=" & Format(kf1, "#0.0000") & "   Pf1=" & Format(pf1, "#0.0000") & "   (H=" & Format(designHead, "") & "m 時)"
                    lines(5) = "    標準施設２： Kf2=" & Format(kf2, "#0.0000") & "   Pf2=" & Format(pf2, "#0.0000") & "   (H=" & Format(limitHead, "") & "m 時)"
                    lines(6) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "×Pf + " & AppGlobals.StrFormat(intercept)
                    lines(7) = "    当該静水圧： Pf=" & Format(pfCurrent, "#0.0000")
                    lines(8) = "      比浸透量： Kf=" & Format(kf, "#0.0000")
                    lines(9) = "    (注) H>1.5(m)の場合、H=1.5(m)の時の浸透量を最大の浸透量とする"
                    For idx = 1 To 9
                        formulaLines.Add(lines(idx))
                    Next
                End If

                legends(1) = "qo : 浸透容量(m3/s)"
                legends(2) = "ko : 土壌飽和透水係数(m/hr)"
                legends(3) = " C : 影響係数=" & Format(factorCw, "") & "×" & Format(factorCm, "") & "=" & Format(factorC, "#0.000")
                legends(4) = "Kf : 設置施設の比浸透量"
                legends(5) = "α : 比浸透量の補正係数=" & Format(alpha, "#0.0000")
                legends(6) = " L : 施設の長さ=" & Format(length, "") & "(m)"
                legends(7) = "Num: 施設個数=" & Format(count, "") & "(個)"
                legendLines.Add(legends(1))
                legendLines.Add(legends(2))
                legendLines.Add(legends(3))
                legendLines.Add(legends(4))
                legendLines.Add(legends(5))
                legendLines.Add(legends(6))
                legendLines.Add(legends(7))
                ' Storage is a box volume, depth × width × length × count × void% / 100. For
                ' example, 1 × 0.5 × 10 × 2 × 40 / 100 = 4.0.
                storageVolume = depth * width * length * count * voidRatio / 100

            Case 4
                Dim length As Double
                Dim depth As Double
                Dim width As Double
                Dim count As Integer
                Dim permeability As Double
                Dim voidRatio As Double
                Dim factorCw As Double
                Dim factorCm As Double
                Dim loadPressure As Integer
                Dim position As String
                Dim sideAndBottomKf As Double
                Dim bottomKf As Double
                Dim positionType As Integer
                Dim alpha As Double
                Dim factorC As Double
                Dim positionParam As Integer

                ' Types 4 and 5 have no length. length is set to 0 so the geometry slot of every
                ' CalPf call in this branch receives zero, and the pressure-case CalPf calls pass
                ' it explicitly.
                length = 0
                depth = sintou.SintouDepth
                width = sintou.SintouWidth
                count = sintou.SintouNum
                permeability = sintou.SintouPermeabilityKo
                voidRatio = sintou.SintouVoidRatio
                factorCw = sintou.SintouEffectiveFactorCw
                factorCm = sintou.SintouEffectiveFactorCm
                loadPressure = sintou.SintouLoadWaterPressure
                position = sintou.SintouSurfacePosition

                positionType = CInt(Val(AppGlobals.StrLeft(position, 1)))
                ' α stays at 1.0 for this type whatever the position code. The legend line still
                ' prints it.
                alpha = 1.0

                factorC = factorCw * factorCm

                lines(1) = "　qo = (ko/3600)･Kf･α･C･Num"
                lines(2) = "　   = (" & Format(permeability, "") & "/3600)×Kf×α×" & Format(factorC, "#0.000") & "×" & Format(count, "")

                If loadPressure = 0 Then

                    ' For this type the head cap is 5 m instead of 1.5 m. For example, depth 3.2
                    ' gives H 3.2, and depth 6.0 gives H 5. The pressure line below is added only
                    ' for depth below 5.
                    If depth <= 5 Then
                        designHead = depth
                    Else
                        designHead = 5
                    End If
                    capacity = ClassBO2Calc.CalSintouModelType_4(designHead + bottomLevel, depth, width, permeability, factorCw, factorCm, loadPressure, position) * count

                    lines(3) = "　   = " & Format(capacity, "#0.00000") & "(m3/s) "
                    lines(3) = lines(3) & "   (H=" & Format(designHead, "") & "m の時)"
                    lineCount = 3
                Else
                    If depth <= 5 Then
                        designHead = depth
                    Else
                        designHead = 5
                    End If
                    capacity = ClassBO2Calc.CalSintouModelType_4(designHead + bottomLevel, depth, width, permeability, factorCw, factorCm, loadPressure, position) * count

                    lines(3) = "　   = " & Format(capacity, "#0.00000") & "(m3/s) "
                    lines(3) = lines(3) & "   (H=" & Format(designHead, "") & "m の時)"
                    lineCount = 3

                    If depth < 5 Then
                        capacity = ClassBO2Calc.CalSintouModelType_4(5 + bottomLevel, depth, width, permeability, factorCw, factorCm, loadPressure, position) * count
                        lines(4) = "　   = " & Format(capacity, "#0.00000") & "(m3/s) "
                        lines(4) = lines(4) & "   (H=" & Format(5, "") & "m の水圧時)"
                        lineCount = 4
                    End If
                End If

                lineCount = lineCount + 1
                lines(lineCount) = ""
                For idx = 1 To lineCount
                    formulaLines.Add(lines(idx))
                Next

                ' lineCount is reset so that the Kf text overwrites the scratch buffer from slot 1
                ' upward. The qo lines were already copied out, so reusing the slots loses
                ' nothing.
                lineCount = 0

                If loadPressure = 0 Then

                    ' Codes 1 and 4 need the "side and bottom" Kf, and codes 3 and 4 need the
                    ' "bottom" Kf. Code 4 therefore passes through both blocks and then a third
                    ' block that subtracts them. Any other code skips all three blocks, leaves
                    ' lineCount at 0 and adds no Kf lines.
                    If positionType = 1 Or positionType = 4 Then
                        ' This case is for a narrow facility (width below 1.0) with depth above
                        ' 1.5. Here Kf is interpolated between fixed reference heads of 1.0 m and
                        ' 1.5 m, with position parameter 1, and then evaluated at the pressure for
                        ' the actual depth.
                        If width < 1.0 And depth > 1.5 Then
                            positionParam = 1
                            pf1 = ClassBO2Calc.CalPf(4, 1.0, width, 0, 1.0, 1)
                            pf2 = ClassBO2Calc.CalPf(4, 1.5, width, 0, 1.5, 1)
                            kf1 = ClassBO2Calc.CalKf_Type4(1.0, width, positionParam)
                            kf2 = ClassBO2Calc.CalKf_Type4(1.5, width, positionParam)
                            pfCurrent = ClassBO2Calc.CalPf(4, depth, width, 0, depth, 1)
                            Call ComputeLineCoefficients(kf1, pf1, kf2, pf2, slope, intercept)
                            kf = slope * pfCurrent + intercept

                            lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m 時の浸透池の比浸透量 Kf"
                            lines(2) = "    D<1m かつ 設計水頭が1.5mを超えるため、P55 4)方法で、比浸透量を計算する    ＜雨水浸透施設技術指針（案）より＞"
                            lines(3) = "    標準施設１： Kf1=" & Format(kf1, "#0.0000") & "   Pf1=" & Format(pf1, "#0.0000") & "   (H=" & Format(1, "") & "m 時)"
                            lines(4) = "    標準施設２： Kf2=" & Format(kf2, "#0.0000") & "   Pf2=" & Format(pf2, "#0.0000") & "   (H=" & Format(1.5, "") & "m 時)"
                            lines(5) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "×Pf + " & AppGlobals.StrFormat(intercept)
                            lines(6) = "    当該静水圧： Pf=" & Format(pfCurrent, "#0.0000")
                            lines(7) = "      比浸透量： Kf=" & Format(kf, "#0.0000")
                            lineCount = 7
                        ElseIf width < 1.0 And depth <= 1.5 Then
                            ' This quadratic in depth is used for a narrow, shallow facility. For
                            ' example, width 0.5 and depth 1.0 give (0.2375 + 0.945) + (3.035 +
                            ' 1.01) + (1.285 − 0.188) = 6.3245.
                            kf = (0.475 * width + 0.945) * (depth ^ 2) + (6.07 * width + 1.01) * depth + (2.57 * width - 0.188)
                            lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                            lines(2) = "    Kf=(0.475･D+0.945)･H^2+(6.07･D+1.01)･H+(2.570･D-0.188)   　   ＜雨水浸透施設技術指針（案）より＞"
                            lines(3) = "      =" & AppGlobals.StrFormat(kf)
                            lineCount = 3
                        Else
                            ' This rule is linear in depth and is used for width 1.0 or more. For
                            ' example, width 1.0 and depth 2.0 give (9.097 × 2) + (0.93 + 1.606 −
                            ' 0.773) = 19.957.
                            kf = (6.244 * width + 2.853) * depth + (0.93 * (width ^ 2) + 1.606 * width - 0.773)
                            lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                            lines(2) = "    Kf=(6.244･D+2.853)･H+(0.93･D^2+1.606･D-0.773)   　   ＜雨水浸透施設技術指針（案）より＞"
                            lines(3) = "      =" & AppGlobals.StrFormat(kf)
                            lineCount = 3
                        End If
                        ' The "side and bottom" value is kept before kf is overwritten by the
                        ' bottom block. The code-4 subtraction further down needs both values.
                        sideAndBottomKf = kf
                        ' For code 4, the label is appended to the first line of the
                        ' side-and-bottom block and a blank slot is added. The bottom block then
                        ' starts after the separator, at lineCount + 1.
                        If positionType = 4 Then
                            lines(1) = lines(1) & "  （側面および底面）"
                            lineCount = lineCount + 1
                            lines(lineCount) = ""
                        End If
                    End If
                    ' The bottom block is written at offsets from the current lineCount. For code
                    ' 3 it starts at slot 1, and for code 4 it starts after the side-and-bottom
                    ' block and its blank line.
                    If positionType = 3 Or positionType = 4 Then
                        If width <= 1.0 Then
                            kf = (1.497 * width - 0.1) * depth + (1.13 * width ^ 2 + 0.638 * width - 0.011)
                            lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                            lines(lineCount + 2) = "    Kf=(1.497･D-0.100)･H+(1.13･D^2+0.638･D-0.011)   　   ＜雨水浸透施設技術指針（案）より＞"
                            lines(lineCount + 3) = "      =" & AppGlobals.StrFormat(kf)
                        Else
                            kf = (2.556 * width - 2.052) * depth + (0.924 * width ^ 2 + 0.993 * width - 0.087)
                            lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                            lines(lineCount + 2) = "    Kf=(2.556･D-2.052)･H+(0.924･D^2+0.993･D-0.087)   　   ＜雨水浸透施設技術指針（案）より＞"
                            lines(lineCount + 3) = "      =" & AppGlobals.StrFormat(kf)
                        End If
                        bottomKf = kf
                        If positionType = 4 Then
                            ' The label has to be appended before lineCount advances. Otherwise
                            ' lines(lineCount + 1) would point past this block and tag the wrong
                            ' slot.
                            lines(lineCount + 1) = lines(lineCount + 1) & "  （底面）"
                        End If
                        lineCount = lineCount + 3
                    End If
                    ' For code 4 the side-only Kf is the side-and-bottom value minus the bottom
                    ' value. For example, 19.957 − 5.2 prints as 14.757. A blank slot separates
                    ' this block from the bottom block above.
                    If positionType = 4 Then
                        lineCount = lineCount + 1
                        lines(lineCount) = ""
                        lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf  （側面のみ）"
                        lines(lineCount + 2) = "    Kf=（側面および底面）Kf － （底面）Kf"
                        lines(lineCount + 3) = "      = " & AppGlobals.StrFormat(sideAndBottomKf) & "-" & AppGlobals.StrFormat(bottomKf) & "=" & AppGlobals.StrFormat(sideAndBottomKf - bottomKf)
                        lineCount = lineCount + 3
                    End If
                    For idx = 1 To lineCount
                        formulaLines.Add(lines(idx))
                    Next
                Else
                    limitHead = 5

                    ' With loaded pressure the fit uses the 5 m limit for both position codes 1
                    ' and 3, with the code passed to CalKf_Type4. Code 4 runs the fit twice. Any
                    ' other code matches no Case, leaves lineCount at 0 and emits no Kf lines.
                    Select Case positionType
                        Case 1, 3
                            pf1 = ClassBO2Calc.CalPf(4, depth, width, length, depth, 1)
                            pf2 = ClassBO2Calc.CalPf(4, limitHead, width, length, limitHead, 1)

                            kf1 = ClassBO2Calc.CalKf_Type4(depth, width, positionType)
                            kf2 = ClassBO2Calc.CalKf_Type4(limitHead, width, positionType)
                            pfCurrent = ClassBO2Calc.CalPf(4, limitHead, width, length, depth, 1)

                            Call ComputeLineCoefficients(kf1, pf1, kf2, pf2, slope, intercept)
                            kf = slope * pfCurrent + intercept

                            lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                            lines(2) = "    Kf=" & Format(kf1, "#0.0000") & "    <雨水浸透施設技術指針（案）より＞"
                            lines(3) = "  適用範囲の設計水頭 H=5.0 m（付加水圧）時の浸透池の比浸透量 Kf"
                            lines(4) = "    標準施設１： Kf1=" & Format(kf1, "#0.0000") & "   Pf1=" & Format(pf1, "#0.0000") & "   (H=" & Format(designHead, "") & "m 時)"
                            lines(5) = "    標準施設２： Kf2=" & Format(kf2, "#0.0000") & "   Pf2=" & Format(pf2, "#0.0000") & "   (H=" & Format(limitHead, "") & "m 時)"
                            lines(6) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "×Pf + " & AppGlobals.StrFormat(intercept)
                            lines(7) = "    当該静水圧： Pf=" & Format(pfCurrent, "#0.0000")
                            lines(8) = "      比浸透量： Kf=" & Format(kf, "#0.0000")
                            lines(9) = "    (注) H>5(m)の場合、H=5(m)の時の浸透量を最大の浸透量とする"
                            lineCount = 9
                        Case 4
                            ' positionType is overwritten on purpose, first with 1 for the
                            ' side-and-bottom fit and then with 3 for the bottom fit. The same
                            ' CalKf_Type4 call shape can then be reused. The original code 4 is
                            ' not needed after this point.
                            positionType = 1
                            pf1 = ClassBO2Calc.CalPf(4, depth, width, length, depth, 1)
                            pf2 = ClassBO2Calc.CalPf(4, limitHead, width, length, limitHead, 1)

                            kf1 = ClassBO2Calc.CalKf_Type4(depth, width, positionType)
                            kf2 = ClassBO2Calc.CalKf_Type4(limitHead, width, positionType)
                            pfCurrent = ClassBO2Calc.CalPf(4, limitHead, width, length, depth, 1)
                            Call ComputeLineCoefficients(kf1, pf1, kf2, pf2, slope, intercept)
                            kf = slope * pfCurrent + intercept
                            sideAndBottomKf = kf

                            lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf  （側面および底面）"
                            lines(2) = "    Kf=" & Format(kf1, "#0.0000") & "    <雨水浸透施設技術指針（案）より＞"
                            lines(3) = "  適用範囲の設計水頭 H=5.0 m（付加水圧）時の浸透池の比浸透量 Kf"
                            lines(4) = "    標準施設１： Kf1=" & Format(kf1, "#0.0000") & "   Pf1=" & Format(pf1, "#0.0000") & "   (H=" & Format(designHead, "") & "m 時)"
                            lines(5) = "    標準施設２： Kf2=" & Format(kf2, "#0.0000") & "   Pf2=" & Format(pf2, "#0.0000") & "   (H=" & Format(limitHead, "") & "m 時)"
                            lines(6) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "×Pf + " & AppGlobals.StrFormat(intercept)
                            lines(7) = "    当該静水圧： Pf=" & Format(pfCurrent, "#0.0000")
                            lines(8) = "      比浸透量： Kf=" & Format(kf, "#0.0000")
                            lines(9) = "    (注) H>5(m)の場合、H=5(m)の時の浸透量を最大の浸透量とする"
                            lines(10) = ""

                            ' The bottom fit reuses pf1, pf2 and pfCurrent from the same CalPf
                            ' calls, because those calls take no position argument other than the
                            ' constant 1. Only kf1 and kf2 change between the two fits.
                            positionType = 3
                            pf1 = ClassBO2Calc.CalPf(4, depth, width, length, depth, 1)
                            pf2 = ClassBO2Calc.CalPf(4, limitHead, width, length, limitHead, 1)

                            kf1 = ClassBO2Calc.CalKf_Type4(depth, width, positionType)
                            kf2 = ClassBO2Calc.CalKf_Type4(limitHead, width, positionType)
                            pfCurrent = ClassBO2Calc.CalPf(4, limitHead, width, length, depth, 1)
                            Call ComputeLineCoefficients(kf1, pf1, kf2, pf2, slope, intercept)
                            kf = slope * pfCurrent + intercept
                            bottomKf = kf

                            lines(11) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf  （底面）"
                            lines(12) = "    Kf=" & Format(kf1, "#0.0000") & "    <雨水浸透施設技術指針（案）より＞"
                            lines(13) = "  適用範囲の設計水頭 H=5.0 m（付加水圧）時の浸透池の比浸透量 Kf"
                            lines(14) = "    標準施設１： Kf1=" & Format(kf1, "#0.0000") & "   Pf1=" & Format(pf1, "#0.0000") & "   (H=" & Format(designHead, "") & "m 時)"
                            lines(15) = "    標準施設２： Kf2=" & Format(kf2, "#0.0000") & "   Pf2=" & Format(pf2, "#0.0000") & "   (H=" & Format(limitHead, "") & "m 時)"
                            lines(16) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "×Pf + " & AppGlobals.StrFormat(intercept)
                            lines(17) = "    当該静水圧： Pf=" & Format(pfCurrent, "#0.0000")
                            lines(18) = "      比浸透量： Kf=" & Format(kf, "#0.0000")
                            lines(19) = "    (注) H>5(m)の場合、H=5(m)の時の浸透量を最大の浸透量とする"
                            lines(20) = ""

                            kf1 = ClassBO2Calc.CalKf_Type4(designHead, width, 1)
                            kf2 = ClassBO2Calc.CalKf_Type4(designHead, width, 3)
                            lines(21) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf  （側面のみ）"
                            lines(22) = "    Kf=（側面および底面）Kf － （底面）Kf   (H=" & Format(designHead, "") & "m 時)"
                            lines(23) = "      = " & AppGlobals.StrFormat(kf1) & "-" & AppGlobals.StrFormat(kf2) & "=" & AppGlobals.StrFormat(kf1 - kf2)
                            lines(24) = "  適用範囲の設計水頭 H=5.0 m（付加水圧）時の浸透池の比浸透量 Kf"
                            lines(25) = "    Kf=（側面および底面）Kf － （底面）Kf   (H=" & Format(limitHead, "") & "m 時)"
                            lines(26) = "      = " & AppGlobals.StrFormat(sideAndBottomKf) & "-" & AppGlobals.StrFormat(bottomKf) & "=" & AppGlobals.StrFormat(sideAndBottomKf - bottomKf)

                            lineCount = 26
                    End Select

                    For idx = 1 To lineCount
                        formulaLines.Add(lines(idx))
                    Next
                End If

                legends(1) = "qo : 浸透容量(m3/s)"
                legends(2) = "ko : 土壌飽和透水係数(m/hr)"
                legends(3) = " C : 影響係数=" & Format(factorCw, "") & "×" & Format(factorCm, "") & "=" & Format(factorC, "#0.000")
                legends(4) = "Kf : 設置施設の比浸透量"
                legends(5) = "α : 比浸透量の補正係数=" & Format(alpha, "#0.0000")
                legends(6) = "Num: 施設個数=" & Format(count, "") & "(個)"
                For idx = 1 To 6
                    legendLines.Add(legends(idx))
                Next

                ' Storage is a cylinder of diameter width: depth × (W/2)² × π × count × void% /
                ' 100. For example, W 1, depth 2, count 3 and void 100 give 2 × 0.25 × π × 3 ≈
                ' 4.712.
                storageVolume = depth * (width / 2) ^ 2 * 3.141592653589793 * count * voidRatio / 100

            Case 5
                Dim length As Double
                Dim depth As Double
                Dim width As Double
                Dim count As Integer
                Dim permeability As Double
                Dim voidRatio As Double
                Dim factorCw As Double
                Dim factorCm As Double
                Dim loadPressure As Integer
                Dim position As String
                Dim sideAndBottomKf As Double
                Dim bottomKf As Double
                Dim positionType As Integer
                Dim alpha As Double
                Dim factorC As Double
                Dim positionParam As Integer

                length = 0
                depth = sintou.SintouDepth
                width = sintou.SintouWidth
                count = sintou.SintouNum
                permeability = sintou.SintouPermeabilityKo
                voidRatio = sintou.SintouVoidRatio
                factorCw = sintou.SintouEffectiveFactorCw
                factorCm = sintou.SintouEffectiveFactorCm
                loadPressure = sintou.SintouLoadWaterPressure
                position = sintou.SintouSurfacePosition

                positionType = CInt(Val(AppGlobals.StrLeft(position, 1)))

                alpha = 1

                ' Only codes 6 and 7 produce a correction factor, computed as the ratio of their
                ' pressure term to that of code 1. The code is then rewritten to 1, so the Kf
                ' block treats these facilities as side-and-bottom. Codes 1, 3 and every other
                ' value keep α = 1.
                Select Case positionType

                    Case 1, 3
                        alpha = 1

                    Case 6, 7
                        alpha = ClassBO2Calc.CalPf(5, depth, width, length, depth, positionType) / ClassBO2Calc.CalPf(5, depth, width, length, depth, 1)
                        positionType = 1

                    Case Else
                        alpha = 1

                End Select

                factorC = factorCw * factorCm

                lines(1) = "　qo = (ko/3600)･Kf･α･C･Num"
                lines(2) = "　   = (" & Format(permeability, "") & "/3600)×Kf×α×" & Format(factorC, "#0.000") & "×" & Format(count, "")

                If loadPressure = 0 Then
                    If depth <= 5 Then
                        designHead = depth
                    Else
                        designHead = 5
                    End If
                    capacity = ClassBO2Calc.CalSintouModelType_5(designHead + bottomLevel, depth, width, permeability, factorCw, factorCm, loadPressure, position) * count
                    lines(3) = "　   = " & Format(capacity, "#0.00000") & "(m3/s) "
                    lines(3) = lines(3) & "   (H=" & Format(designHead, "") & "m の時)"
                    lineCount = 3
                Else
                    If depth <= 5 Then
                        designHead = depth
                    Else
                        designHead = 5
                    End If
                    capacity = ClassBO2Calc.CalSintouModelType_5(designHead + bottomLevel, depth, width, permeability, factorCw, factorCm, loadPressure, position) * count

                    lines(3) = "　   = " & Format(capacity, "#0.00000") & "(m3/s) "
                    lines(3) = lines(3) & "   (H=" & Format(designHead, "") & "m の時)"
                    lineCount = 3

                    If depth < 5 Then
                        capacity = ClassBO2Calc.CalSintouModelType_5(5 + bottomLevel, depth, width, permeability, factorCw, factorCm, loadPressure, position) * count
                        lines(4) = "　   = " & Format(capacity, "#0.00000") & "(m3/s) "
                        lines(4) = lines(4) & "   (H=" & Format(5, "") & "m の水圧時)"
                        lineCount = 4
                    End If
                End If

                lineCount = lineCount + 1
                lines(lineCount) = ""
                For idx = 1 To lineCount
                    formulaLines.Add(lines(idx))
                Next

                lineCount = 0

                If loadPressure = 0 Then
                    If positionType = 1 Or positionType = 4 Then
                        ' This narrow-and-deep case mirrors type 4. The differences are that the
                        ' test is width ≤ 1 rather than width < 1, and the reference points come
                        ' from CalPf(5, ...) and CalKf_Type5.
                        If width <= 1 And depth > 1.5 Then
                            positionParam = 1
                            pf1 = ClassBO2Calc.CalPf(5, 1, width, 0, 1, 1)
                            pf2 = ClassBO2Calc.CalPf(5, 1.5, width, 0, 1.5, 1)

                            kf1 = ClassBO2Calc.CalKf_Type5(1, width, positionParam)
                            kf2 = ClassBO2Calc.CalKf_Type5(1.5, width, positionParam)
                            pfCurrent = ClassBO2Calc.CalPf(5, depth, width, 0, depth, 1)
                            Call ComputeLineCoefficients(kf1, pf1, kf2, pf2, slope, intercept)
                            kf = slope * pfCurrent + intercept

                            lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m 時の浸透池の比浸透量 Kf"
                            lines(2) = "    W≦1m かつ 設計水頭が1.5mを超えるため、P55 4)方法で、比浸透量を計算する    ＜雨水浸透施設技術指針（案）より＞"
                            lines(3) = "    標準施設１： Kf1=" & Format(kf1, "#0.0000") & "   Pf1=" & Format(pf1, "#0.0000") & "   (H=" & Format(1, "") & "m 時)"
                            lines(4) = "    標準施設２： Kf2=" & Format(kf2, "#0.0000") & "   Pf2=" & Format(pf2, "#0.0000") & "   (H=" & Format(1.5, "") & "m 時)"
                            lines(5) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "×Pf + " & AppGlobals.StrFormat(intercept)
                            lines(6) = "    当該静水圧： Pf=" & Format(pfCurrent, "#0.0000")
                            lines(7) = "      比浸透量： Kf=" & Format(kf, "#0.0000")
                            lineCount = 7
                        ElseIf width <= 1 And depth <= 1.5 Then
                            ' For example, width 1 and depth 1 give (0.12 + 0.985) + (7.837 +
                            ' 0.82) + (2.858 − 0.283) = 12.337.
                            kf = (0.12 * width + 0.985) * (depth ^ 2) + (7.837 * width + 0.82) * depth + (2.858 * width - 0.283)
                            lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                            lines(2) = "    Kf=(0.120･W+0.985)･H^2+(7.837･W+0.82)･H+(2.858･W-0.283)   　   ＜雨水浸透施設技術指針（案）より＞"
                            lines(3) = "      =" & AppGlobals.StrFormat(kf)
                            lineCount = 3
                        ElseIf width > 1 And width <= 10 Then
                            kf = (-0.453 * width ^ 2 + 8.289 * width + 0.753) * depth + (1.458 * width ^ 2 + 1.27 * width + 0.362)
                            lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                            lines(2) = "    Kf=(-0.453･W^2+8.289･W+0.753)･H+(1.458･W^2+1.27･W+0.362)   　   ＜雨水浸透施設技術指針（案）より＞"
                            lines(3) = "      =" & AppGlobals.StrFormat(kf)
                            lineCount = 3

                        ElseIf width > 10 Then

                            kf = (0.747 * width + 21.355) * depth + (1.263 * width ^ 2 + 4.295 * width - 7.649)
                            lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                            lines(2) = "    Kf=(0.747･W+21.355)･H+(1.263･W^2+4.295･W-7.649)   　   ＜雨水浸透施設技術指針（案）より＞"
                            lines(3) = "      =" & AppGlobals.StrFormat(kf)
                            lineCount = 3

                        End If
                        sideAndBottomKf = kf
                        If positionType = 4 Then
                            lines(1) = lines(1) & "  （側面および底面）"
                            lineCount = lineCount + 1
                            lines(lineCount) = ""
                        End If

                    End If
                    ' This is the bottom-only rule, split by width at 1 and 10 in the same way as
                    ' the block above. Code 4 arrives here with the side-and-bottom value already
                    ' saved.
                    If positionType = 3 Or positionType = 4 Then

                        If width <= 1 Then
                            kf = (1.676 * width - 0.137) * depth + (1.496 * width ^ 2 + 0.671 * width - 0.015)
                            lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                            lines(lineCount + 2) = "    Kf=(1.676･W-0.137)･H+(1.496･W^2+0.671･W-0.015)   　   ＜雨水浸透施設技術指針（案）より＞"
                            lines(lineCount + 3) = "      =" & AppGlobals.StrFormat(kf)
                        ElseIf width > 1 And width <= 10 Then
                            kf = (-0.204 * width ^ 2 + 3.166 * width - 1.936) * depth + (1.345 * width ^ 2 + 0.736 * width + 0.251)
                            lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                            lines(lineCount + 2) = "    Kf=(-0.204･W^2+3.166･W-1.936)･H+(1.345･W^2+0.736･W+0.251)   　   ＜雨水浸透施設技術指針（案）より＞"
                            lines(lineCount + 3) = "      =" & AppGlobals.StrFormat(kf)
                        ElseIf width > 10 Then
                            kf = (1.265 * width - 15.67) * depth + (1.259 * width ^ 2 + 2.336 * width - 8.13)
                            lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                            lines(lineCount + 2) = "    Kf=(1.265･W-15.670)･H+(1.259･W^2+2.336･W-8.13)   　   ＜雨水浸透施設技術指針（案）より＞"
                            lines(lineCount + 3) = "      =" & AppGlobals.StrFormat(kf)
                        End If
                        bottomKf = kf

                        If positionType = 4 Then
                            lines(lineCount + 1) = lines(lineCount + 1) & "  （底面）"
                        End If

                        lineCount = lineCount + 3
                    End If
                    If positionType = 4 Then
                        lineCount = lineCount + 1
                        lines(lineCount) = ""
                        lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf  （側面のみ）"
                        lines(lineCount + 2) = "    Kf=（側面および底面）Kf － （底面）Kf"
                        lines(lineCount + 3) = "      = " & AppGlobals.StrFormat(sideAndBottomKf) & "-" & AppGlobals.StrFormat(bottomKf) & "=" & AppGlobals.StrFormat(sideAndBottomKf - bottomKf)
                        lineCount = lineCount + 3
                    End If

                    For idx = 1 To lineCount
                        formulaLines.Add(lines(idx))
                    Next
                Else
                    limitHead = 5

                    Select Case positionType
                        Case 1, 3
                            pf1 = ClassBO2Calc.CalPf(5, depth, width, length, depth, 1)
                            pf2 = ClassBO2Calc.CalPf(5, limitHead, width, length, limitHead, 1)

                            kf1 = ClassBO2Calc.CalKf_Type5(depth, width, positionType)
                            kf2 = ClassBO2Calc.CalKf_Type5(limitHead, width, positionType)
                            pfCurrent = ClassBO2Calc.CalPf(5, limitHead, width, length, depth, 1)

                            Call ComputeLineCoefficients(kf1, pf1, kf2, pf2, slope, intercept)
                            kf = slope * pfCurrent + intercept

                            lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                            lines(2) = "    Kf=" & Format(kf1, "#0.0000") & "    <雨水浸透施設技術指針（案）より＞"
                            lines(3) = "  適用範囲の設計水頭 H=5.0 m（付加水圧）時の浸透池の比浸透量 Kf"
                            lines(4) = "    標準施設１： Kf1=" & Format(kf1, "#0.0000") & "   Pf1=" & Format(pf1, "#0.0000") & "   (H=" & Format(designHead, "") & "m 時)"
                            lines(5) = "    標準施設２： Kf2=" & Format(kf2, "#0.0000") & "   Pf2=" & Format(pf2, "#0.0000") & "   (H=" & Format(limitHead, "") & "m 時)"
                            lines(6) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "×Pf + " & AppGlobals.StrFormat(intercept)
                            lines(7) = "    当該静水圧： Pf=" & Format(pfCurrent, "#0.0000")
                            lines(8) = "      比浸透量： Kf=" & Format(kf, "#0.0000")
                            lines(9) = "    (注) H>5(m)の場合、H=5(m)の時の浸透量を最大の浸透量とする"
                            lineCount = 9
                        Case 4
                            positionType = 1
                            pf1 = ClassBO2Calc.CalPf(5, depth, width, length, depth, 1)
                            pf2 = ClassBO2Calc.CalPf(5, limitHead, width, length, limitHead, 1)

                            kf1 = ClassBO2Calc.CalKf_Type5(depth, width, positionType)
                            kf2 = ClassBO2Calc.CalKf_Type5(limitHead, width, positionType)
                            pfCurrent = ClassBO2Calc.CalPf(5, limitHead, width, length, depth, 1)
                            Call ComputeLineCoefficients(kf1, pf1, kf2, pf2, slope, intercept)
                            kf = slope * pfCurrent + intercept
                            sideAndBottomKf = kf

                            lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf  （側面および底面）"
                            lines(2) = "    Kf=" & Format(kf1, "#0.0000") & "    <雨水浸透施設技術指針（案）より＞"
                            lines(3) = "  適用範囲の設計水頭 H=5.0 m（付加水圧）時の浸透池の比浸透量 Kf"
                            lines(4) = "    標準施設１： Kf1=" & Format(kf1, "#0.0000") & "   Pf1=" & Format(pf1, "#0.0000") & "   (H=" & Format(designHead, "") & "m 時)"
                            lines(5) = "    標準施設２： Kf2=" & Format(kf2, "#0.0000") & "   Pf2=" & Format(pf2, "#0.0000") & "   (H=" & Format(limitHead, "") & "m 時)"
                            lines(6) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "×Pf + " & AppGlobals.StrFormat(intercept)
                            lines(7) = "    当該静水圧： Pf=" & Format(pfCurrent, "#0.0000")
                            lines(8) = "      比浸透量： Kf=" & Format(kf, "#0.0000")
                            lines(9) = "    (注) H>5(m)の場合、H=5(m)の時の浸透量を最大の浸透量とする"
                            lines(10) = ""

                            positionType = 3
                            pf1 = ClassBO2Calc.CalPf(5, depth, width, length, depth, 1)
                            pf2 = ClassBO2Calc.CalPf(5, limitHead, width, length, limitHead, 1)

                            kf1 = ClassBO2Calc.CalKf_Type5(depth, width, positionType)
                            kf2 = ClassBO2Calc.CalKf_Type5(limitHead, width, positionType)
                            pfCurrent = ClassBO2Calc.CalPf(5, limitHead, width, length, depth, 1)
                            Call ComputeLineCoefficients(kf1, pf1, kf2, pf2, slope, intercept)
                            kf = slope * pfCurrent + intercept

                            bottomKf = kf

                            lines(11) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf  （底面）"
                            lines(12) = "    Kf=" & Format(kf1, "#0.0000") & "    <雨水浸透施設技術指針（案）より＞"
                            lines(13) = "  適用範囲の設計水頭 H=5.0 m（付加水圧）時の浸透池の比浸透量 Kf"
                            lines(14) = "    標準施設１： Kf1=" & Format(kf1, "#0.0000") & "   Pf1=" & Format(pf1, "#0.0000") & "   (H=" & Format(designHead, "") & "m 時)"
                            lines(15) = "    標準施設２： Kf2=" & Format(kf2, "#0.0000") & "   Pf2=" & Format(pf2, "#0.0000") & "   (H=" & Format(limitHead, "") & "m 時)"
                            lines(16) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "×Pf + " & AppGlobals.StrFormat(intercept)
                            lines(17) = "    当該静水圧： Pf=" & Format(pfCurrent, "#0.0000")
                            lines(18) = "      比浸透量： Kf=" & Format(kf, "#0.0000")
                            lines(19) = "    (注) H>5(m)の場合、H=5(m)の時の浸透量を最大の浸透量とする"
                            lines(20) = ""

                            kf1 = ClassBO2Calc.CalKf_Type5(designHead, width, 1)
                            kf2 = ClassBO2Calc.CalKf_Type5(designHead, width, 3)
                            lines(21) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf  （側面のみ）"
                            lines(22) = "    Kf=（側面および底面）Kf － （底面）Kf   (H=" & Format(designHead, "") & "m 時)"
                            lines(23) = "      = " & AppGlobals.StrFormat(kf1) & "-" & AppGlobals.StrFormat(kf2) & "=" & AppGlobals.StrFormat(kf1 - kf2)
                            lines(24) = "  適用範囲の設計水頭 H=5.0 m（付加水圧）時の浸透池の比浸透量 Kf"
                            lines(25) = "    Kf=（側面および底面）Kf － （底面）Kf   (H=" & Format(limitHead, "") & "m 時)"
                            lines(26) = "      = " & AppGlobals.StrFormat(sideAndBottomKf) & "-" & AppGlobals.StrFormat(bottomKf) & "=" & AppGlobals.StrFormat(sideAndBottomKf - bottomKf)
                            lineCount = 26
                    End Select
                    For idx = 1 To lineCount
                        formulaLines.Add(lines(idx))
                    Next
                End If

                legends(1) = "qo : 浸透容量(m3/s)"
                legends(2) = "ko : 土壌飽和透水係数(m/hr)"
                legends(3) = " C : 影響係数=" & Format(factorCw, "") & "×" & Format(factorCm, "") & "=" & Format(factorC, "#0.000")
                legends(4) = "Kf : 設置施設の比浸透量"
                legends(5) = "α : 比浸透量の補正係数=" & Format(alpha, "#0.0000")
                legends(6) = "Num: 施設個数=" & Format(count, "") & "(個)"

                For idx = 1 To 6
                    legendLines.Add(legends(idx))
                Next
                ' Storage is a square prism: depth × W² × count × void% / 100. For example, depth
                ' 2, W 1.5, count 2 and void 40 give 2 × 2.25 × 2 × 0.4 = 3.6.
                storageVolume = depth * (width ^ 2) * count * voidRatio / 100

            Case 6
                Dim depth As Double
                Dim width As Double
                Dim length As Double
                Dim count As Integer
                Dim permeability As Double
                Dim voidRatio As Double
                Dim factorCw As Double
                Dim factorCm As Double
                Dim loadPressure As Integer
                Dim position As String
                Dim positionType As Integer
                Dim alpha As Double
                Dim factorC As Double

                depth = sintou.SintouDepth
                width = sintou.SintouWidth
                length = sintou.SintouLength
                count = sintou.SintouNum
                permeability = sintou.SintouPermeabilityKo
                voidRatio = sintou.SintouVoidRatio
                factorCw = sintou.SintouEffectiveFactorCw
                factorCm = sintou.SintouEffectiveFactorCm
                loadPressure = sintou.SintouLoadWaterPressure
                position = sintou.SintouSurfacePosition

                positionType = CInt(Val(AppGlobals.StrLeft(position, 1)))
                alpha = 1

                ' Codes 3 and 4 get α from the CalPf ratio against code 1 and are then treated as
                ' code 1. Every other code keeps α = 1 and its own value, which is later passed to
                ' CalKf_Type6.
                Select Case positionType

                    Case 3, 4
                        alpha = ClassBO2Calc.CalPf(6, depth, width, length, depth, positionType) / ClassBO2Calc.CalPf(6, depth, width, length, depth, 1)
                        positionType = 1

                End Select

                factorC = factorCw * factorCm

                lines(1) = "　qo = (ko/3600)･Kf･α･C･Num"
                lines(2) = "　   = (" & Format(permeability, "") & "/3600)×Kf×α×" & Format(factorC, "#0.000") & "×" & Format(count, "")

                If loadPressure = 0 Then
                    If depth <= 5 Then
                        designHead = depth
                    Else
                        designHead = 5
                    End If
                    capacity = ClassBO2Calc.CalSintouModelType_6(designHead + bottomLevel, depth, width, length, permeability, factorCw, factorCm, loadPressure, position) * count
                    lines(3) = "　   = " & Format(capacity, "#0.00000") & "(m3/s) "
                    lines(3) = lines(3) & "   (H=" & Format(designHead, "") & "m の時)"
                    lineCount = 3
                Else
                    If depth <= 5 Then
                        designHead = depth
                    Else
                        designHead = 5
                    End If
                    capacity = ClassBO2Calc.CalSintouModelType_6(designHead + bottomLevel, depth, width, length, permeability, factorCw, factorCm, loadPressure, position) * count

                    lines(3) = "　   = " & Format(capacity, "#0.00000") & "(m3/s) "
                    lines(3) = lines(3) & "   (H=" & Format(designHead, "") & "m の時)"
                    lineCount = 3

                    If depth < 5 Then
                        capacity = ClassBO2Calc.CalSintouModelType_6(5 + bottomLevel, depth, width, length, permeability, factorCw, factorCm, loadPressure, position) * count
                        lines(4) = "　   = " & Format(capacity, "#0.00000") & "(m3/s) "
                        lines(4) = lines(4) & "   (H=" & Format(5, "") & "m の水圧時)"
                        lineCount = 4
                    End If
                End If

                lineCount = lineCount + 1
                lines(lineCount) = ""
                For idx = 1 To lineCount
                    formulaLines.Add(lines(idx))
                Next

                lineCount = 0

                If loadPressure = 0 Then

                    ' Without pressure, one rule in length, width and depth gives Kf for every
                    ' position code. For example, L 2, W 1 and depth 1 give (6.594 + 6.634) + 4.17
                    ' + 0.38 = 17.778.
                    kf = (3.297 * length + (1.971 * width + 4.663)) * depth + (1.401 * width + 0.684) * length + (1.214 * width - 0.834)

                    lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                    lines(2) = "    Kf=(3.297･L+(1.971･W+4.663))･H+(1.401･W+0.684)･L+(1.214･W-0.834)   　   ＜雨水浸透施設技術指針（案）より＞"
                    lines(3) = "      =" & AppGlobals.StrFormat(kf)
                    lineCount = 3
                    For idx = 1 To lineCount
                        formulaLines.Add(lines(idx))
                    Next
                Else
                    limitHead = 5

                    pf1 = ClassBO2Calc.CalPf(6, depth, width, length, depth, 1)
                    pf2 = ClassBO2Calc.CalPf(6, limitHead, width, length, limitHead, 1)

                    ' The position code reaching CalKf_Type6 is 1 for the original codes 3 and 4,
                    ' because of the rewrite above. For any other code it is the value parsed from
                    ' SintouSurfacePosition.
                    kf1 = ClassBO2Calc.CalKf_Type6(depth, width, length, positionType)
                    kf2 = ClassBO2Calc.CalKf_Type6(limitHead, width, length, positionType)
                    pfCurrent = ClassBO2Calc.CalPf(6, limitHead, width, length, depth, 1)

                    Call ComputeLineCoefficients(kf1, pf1, kf2, pf2, slope, intercept)
                    kf = slope * pfCurrent + intercept

                    lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                    lines(2) = "    Kf=" & Format(kf1, "#0.0000") & "    <雨水浸透施設技術指針（案）より＞"
                    lines(3) = "  適用範囲の設計水頭 H=5.0 m（付加水圧）時の浸透池の比浸透量 Kf"
                    lines(4) = "    標準施設１： Kf1=" & Format(kf1, "#0.0000") & "   Pf1=" & Format(pf1, "#0.0000") & "   (H=" & Format(designHead, "") & "m 時)"
                    lines(5) = "    標準施設２： Kf2=" & Format(kf2, "#0.0000") & "   Pf2=" & Format(pf2, "#0.0000") & "   (H=" & Format(limitHead, "") & "m 時)"
                    lines(6) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "×Pf + " & AppGlobals.StrFormat(intercept)
                    lines(7) = "    当該静水圧： Pf=" & Format(pfCurrent, "#0.0000")
                    lines(8) = "      比浸透量： Kf=" & Format(kf, "#0.0000")
                    lines(9) = "    (注) H>5(m)の場合、H=5(m)の時の浸透量を最大の浸透量とする"
                    lineCount = 9

                    For idx = 1 To lineCount
                        formulaLines.Add(lines(idx))
                    Next

                End If

                legends(1) = "qo : 浸透容量(m3/s)"
                legends(2) = "ko : 土壌飽和透水係数(m/hr)"
                legends(3) = " C : 影響係数=" & Format(factorCw, "") & "×" & Format(factorCm, "") & "=" & Format(factorC, "#0.000")
                legends(4) = "Kf : 設置施設の比浸透量"
                legends(5) = "α : 比浸透量の補正係数=" & Format(alpha, "#0.0000")
                legends(6) = "Num: 施設個数=" & Format(count, "") & "(個)"

                For idx = 1 To 6
                    legendLines.Add(legends(idx))
                Next

                ' Type 6 uses the same box volume as type 3: depth × width × length × count ×
                ' void% / 100.
                storageVolume = depth * width * length * count * voidRatio / 100

            Case 7
                Dim depth As Double
                Dim width As Double
                Dim length As Double
                Dim count As Integer
                Dim permeability As Double
                Dim voidRatio As Double
                Dim factorCw As Double
                Dim factorCm As Double
                Dim loadPressure As Integer
                Dim position As String
                Dim sideAndBottomKf As Double
                Dim bottomKf As Double

                depth = sintou.SintouDepth
                width = sintou.SintouWidth
                length = sintou.SintouLength
                count = sintou.SintouNum
                permeability = sintou.SintouPermeabilityKo
                voidRatio = sintou.SintouVoidRatio
                factorCw = sintou.SintouEffectiveFactorCw
                factorCm = sintou.SintouEffectiveFactorCm
                loadPressure = sintou.SintouLoadWaterPressure
                position = sintou.SintouSurfacePosition
                ' For this type α is fixed at 1 and the parsed code is never rewritten. Codes 1, 3
                ' and 4 select the Kf blocks below, and any other code produces no Kf lines in
                ' either pressure case.
                Dim positionType As Integer = CInt(Val(AppGlobals.StrLeft(position, 1)))
                Dim alpha As Double = 1
                Dim factorC As Double = factorCw * factorCm

                lines(1) = "　qo = (ko/3600)･Kf･α･C･Num"
                lines(2) = "　   = (" & Format(permeability, "") & "/3600)×Kf×α×" & Format(factorC, "#0.000") & "×" & Format(count, "")

                If loadPressure = 0 Then
                    If depth <= 5 Then
                        designHead = depth
                    Else
                        designHead = 5
                    End If
                    capacity = ClassBO2Calc.CalSintouModelType_7(designHead + bottomLevel, depth, width, length, permeability, factorCw, factorCm, loadPressure, position) * count
                    lines(3) = "　   = " & Format(capacity, "#0.00000") & "(m3/s) "
                    lines(3) = lines(3) & "   (H=" & Format(designHead, "") & "m の時)"
                    lineCount = 3
                Else
                    If depth <= 5 Then
                        designHead = depth
                    Else
                        designHead = 5
                    End If
                    capacity = ClassBO2Calc.CalSintouModelType_7(designHead + bottomLevel, depth, width, length, permeability, factorCw, factorCm, loadPressure, position) * count

                    lines(3) = "　   = " & Format(capacity, "#0.00000") & "(m3/s) "
                    lines(3) = lines(3) & "   (H=" & Format(designHead, "") & "m の時)"
                    lineCount = 3

                    If depth < 5 Then
                        capacity = ClassBO2Calc.CalSintouModelType_7(5 + bottomLevel, depth, width, length, permeability, factorCw, factorCm, loadPressure, position) * count
                        lines(4) = "　   = " & Format(capacity, "#0.00000") & "(m3/s) "
                        lines(4) = lines(4) & "   (H=" & Format(5, "") & "m の水圧時)"
                        lineCount = 4
                    End If
                End If

                lineCount = lineCount + 1
                lines(lineCount) = ""
                For idx = 1 To lineCount
                    formulaLines.Add(lines(idx))
                Next

                lineCount = 0

                ' bottomLineCount is needed because the bottom block can be 2, 3 or 5 lines long
                ' depending on the width band. It is written at an offset, so its length cannot be
                ' taken from lineCount.
                Dim bottomLineCount As Integer

                If loadPressure = 0 Then

                    If positionType = 1 Or positionType = 4 Then
                        ' Width selects a band with reference widths 5, 10, 20, 30, 40 and 50. An
                        ' exact match on one of those Double values uses that width's formula
                        ' directly. Between two of them, Kf is interpolated linearly in X = L/W
                        ' between the two neighbouring widths. A width of 5.0001 therefore falls
                        ' into the "below 10" band, not the "equals 5" band.
                        Select Case width
                            Case Is < 5
                                ' Below width 5 the lower point is fixed at X = 0 with Kf = 0. The
                                ' other point is the W = 5 formula at X = L/5. The line is then
                                ' read at X = L/W, which is larger than L/5 here. A width of 0
                                ' makes L/W infinite.
                                x1 = 0
                                x2 = length / 5
                                kf1 = 0
                                kf2 = (8.83 * x2 ^ (-0.461) * designHead + 7.03) * length
                                ratioX = length / width
                                Call ComputeLineCoefficients(kf1, x1, kf2, x2, slope, intercept)
                                kf = slope * ratioX + intercept
                                lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(2) = "    X = L/0 時： Kf1 = 0"
                                lines(3) = "    X = L/5 時： Kf2 = ((8.83･X^(-0.461))･H+7.03)･L = " & AppGlobals.StrFormat(kf2) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(4) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "･X+" & AppGlobals.StrFormat(intercept)
                                lines(5) = "                   =" & AppGlobals.StrFormat(kf) & "    (X=L/W=" & AppGlobals.StrFormat(ratioX) & "時)"
                                lineCount = 5
                            Case 5
                                ratioX = length / 5
                                kf = (8.83 * ratioX ^ (-0.461) * designHead + 7.03) * length
                                lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(2) = "    X = L/5 時： Kf = ((8.83･X^(-0.461))･H+7.03)･L = " & AppGlobals.StrFormat(kf) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lineCount = 2
                            ' For example, with L 30 and W 7.5, x1 = 30/5 = 6, x2 = 30/10 = 3, and
                            ' the line is read at X = 4. That lies between x2 and x1, so the
                            ' result is an interpolation between the two widths' values.
                            Case Is < 10
                                x1 = length / 5
                                x2 = length / 10
                                kf1 = (8.83 * x1 ^ (-0.461) * designHead + 7.03) * length
                                kf2 = (7.88 * x2 ^ (-0.446) * designHead + 14) * length
                                ratioX = length / width
                                Call ComputeLineCoefficients(kf1, x1, kf2, x2, slope, intercept)
                                kf = slope * ratioX + intercept
                                lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(2) = "    X = L/5  時： Kf1 = ((8.83･X^(-0.461))･H+7.03)･L = " & AppGlobals.StrFormat(kf1) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(3) = "    X = L/10 時： Kf2 = ((7.88･X^(-0.446))･H+14.0)･L = " & AppGlobals.StrFormat(kf2) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(4) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "･ X + " & AppGlobals.StrFormat(intercept)
                                lines(5) = "                   =" & AppGlobals.StrFormat(kf) & "   (X=L/W=" & AppGlobals.StrFormat(ratioX) & "時)"
                                lineCount = 5
                            Case 10
                                ratioX = length / 10
                                kf = (7.88 * ratioX ^ (-0.446) * designHead + 14) * length
                                lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(2) = "    X = L/10 時： Kf = ((7.88･X^(-0.446))･H+14.0)･L = " & AppGlobals.StrFormat(kf) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lineCount = 2
                            Case Is < 20
                                x1 = length / 10
                                x2 = length / 20
                                kf1 = (7.88 * x1 ^ (-0.446) * designHead + 14) * length
                                kf2 = (7.06 * x2 ^ (-0.452) * designHead + 27.06) * length
                                ratioX = length / width
                                Call ComputeLineCoefficients(kf1, x1, kf2, x2, slope, intercept)
                                kf = slope * ratioX + intercept
                                lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(2) = "    X = L/10 時： Kf1 = ((7.88･X^(-0.446))･H+14.0)･L = " & AppGlobals.StrFormat(kf1) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(3) = "    X = L/20 時： Kf2 = ((7.06･X^(-0.452))･H+27.06)･L = " & AppGlobals.StrFormat(kf2) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(4) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "･ X + " & AppGlobals.StrFormat(intercept)
                                lines(5) = "                   =" & AppGlobals.StrFormat(kf) & "   (X=L/W=" & AppGlobals.StrFormat(ratioX) & "時)"
                                lineCount = 5
                            Case 20
                                ratioX = length / 20
                                kf = (7.06 * ratioX ^ (-0.452) * designHead + 27.06) * length
                                lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(2) = "    X = L/20 時： Kf = ((7.06･X^(-0.452))･H+27.06)･L = " & AppGlobals.StrFormat(kf) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lineCount = 2
                            Case Is < 30
                                x1 = length / 20
                                x2 = length / 30
                                kf1 = (7.06 * x1 ^ (-0.452) * designHead + 27.06) * length
                                kf2 = (6.43 * x2 ^ (-0.444) * designHead + 39.75) * length
                                ratioX = length / width
                                Call ComputeLineCoefficients(kf1, x1, kf2, x2, slope, intercept)
                                kf = slope * ratioX + intercept
                                lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(2) = "    X = L/20 時： Kf1 = ((7.06･X^(-0.452))･H+27.06)･L = " & AppGlobals.StrFormat(kf1) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(3) = "    X = L/30 時： Kf2 = ((6.43･X^(-0.444))･H+39.75)･L = " & AppGlobals.StrFormat(kf2) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(4) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "･ X + " & AppGlobals.StrFormat(intercept)
                                lines(5) = "                   =" & AppGlobals.StrFormat(kf) & "   (X=L/W=" & AppGlobals.StrFormat(ratioX) & "時)"
                                lineCount = 5
                            Case 30
                                ratioX = length / 30
                                kf = (6.43 * ratioX ^ (-0.444) * designHead + 39.75) * length
                                lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(2) = "    X = L/30 時： Kf = ((6.43･X^(-0.444))･H+39.75)･L = " & AppGlobals.StrFormat(kf) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lineCount = 2
                            Case Is < 40
                                x1 = length / 30
                                x2 = length / 40
                                kf1 = (6.43 * x1 ^ (-0.444) * designHead + 39.75) * length
                                kf2 = (5.97 * x2 ^ (-0.44) * designHead + 52.25) * length
                                ratioX = length / width
                                Call ComputeLineCoefficients(kf1, x1, kf2, x2, slope, intercept)
                                kf = slope * ratioX + intercept
                                lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(2) = "    X = L/30 時： Kf1 = ((6.43･X^(-0.444))･H+39.75)･L = " & AppGlobals.StrFormat(kf1) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(3) = "    X = L/40 時： Kf2 = ((5.97･X^(-0.440))･H+52.25)･L = " & AppGlobals.StrFormat(kf2) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(4) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "･ X + " & AppGlobals.StrFormat(intercept)
                                lines(5) = "                   =" & AppGlobals.StrFormat(kf) & "   (X=L/W=" & AppGlobals.StrFormat(ratioX) & "時)"
                                lineCount = 5
                            Case 40
                                ratioX = length / 40
                                kf = (5.97 * ratioX ^ (-0.44) * designHead + 52.25) * length
                                lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(2) = "    X = L/40 時： Kf = ((5.97･X^(-0.440))･H+52.25)･L = " & AppGlobals.StrFormat(kf) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lineCount = 2
                            Case Is < 50
                                x1 = length / 40
                                x2 = length / 50
                                kf1 = (5.97 * x1 ^ (-0.44) * designHead + 52.25) * length
                                kf2 = (5.62 * x2 ^ (-0.442) * designHead + 64.68) * length
                                ratioX = length / width
                                Call ComputeLineCoefficients(kf1, x1, kf2, x2, slope, intercept)
                                kf = slope * ratioX + intercept
                                lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(2) = "    X = L/40 時： Kf1 = ((5.97･X^(-0.440))･H+52.25)･L = " & AppGlobals.StrFormat(kf1) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(3) = "    X = L/50 時： Kf2 = ((5.62･X^(-0.442))･H+64.68)･L = " & AppGlobals.StrFormat(kf2) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(4) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "･ X + " & AppGlobals.StrFormat(intercept)
                                lines(5) = "                   =" & AppGlobals.StrFormat(kf) & "   (X=L/W=" & AppGlobals.StrFormat(ratioX) & "時)"
                                lineCount = 5
                            Case 50
                                ratioX = length / 50
                                kf = (5.62 * ratioX ^ (-0.442) * designHead + 64.68) * length
                                lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(2) = "    X = L/50 時： Kf = ((5.62･X^(-0.442))･H+64.68)･L = " & AppGlobals.StrFormat(kf) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lineCount = 2
                            ' Widths above 50 are clamped to the W = 50 formula with X = L/50. A
                            ' note is printed that the 50 m value is taken as the maximum, which
                            ' makes this band 3 lines long instead of 2.
                            Case Else
                                ratioX = length / 50
                                kf = (5.62 * ratioX ^ (-0.442) * designHead + 64.68) * length
                                lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(2) = "    X = L/50 時： Kf = ((5.62･X^(-0.442))･H+64.68)･L = " & AppGlobals.StrFormat(kf) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(3) = "    (注) W>50(m)の場合、W=50(m)の時の浸透量を最大の浸透量とする"
                                lineCount = 3
                        End Select
                        ' The side-and-bottom value is saved before the bottom block overwrites
                        ' kf. For code 4, a blank slot is added so that the bottom block starts on
                        ' the next slot.
                        sideAndBottomKf = kf
                        If positionType = 4 Then
                            lines(1) = lines(1) & "  （側面および底面）"
                            lineCount = lineCount + 1
                            lines(lineCount) = ""
                        End If
                    End If
                    If positionType = 3 Or positionType = 4 Then
                        ' These are the bottom-only coefficients with the same width bands and
                        ' clamping. Lines are written at lineCount + n, so the block follows any
                        ' side-and-bottom text.
                        Select Case width
                            Case Is < 5
                                x1 = 0
                                x2 = length / 5
                                kf1 = 0
                                kf2 = (1.94 * x2 ^ (-0.328) * designHead + 7.57) * length
                                ratioX = length / width
                                Call ComputeLineCoefficients(kf1, x1, kf2, x2, slope, intercept)
                                kf = slope * ratioX + intercept
                                lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(lineCount + 2) = "    X = L/0 時： Kf1 = 0"
                                lines(lineCount + 3) = "    X = L/5 時： Kf2 = ((1.94･X^(-0.328))･H+7.57)･L = " & AppGlobals.StrFormat(kf2) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(lineCount + 4) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "･X+" & AppGlobals.StrFormat(intercept)
                                lines(lineCount + 5) = "                   =" & AppGlobals.StrFormat(kf) & "    (X=L/W=" & AppGlobals.StrFormat(ratioX) & "時)"
                                bottomLineCount = 5
                            Case 5
                                ratioX = length / 5
                                kf = (1.94 * ratioX ^ (-0.328) * designHead + 7.57) * length
                                lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(lineCount + 2) = "    X = L/5 時： Kf = ((1.94･X^(-0.328))･H+7.57)･L = " & AppGlobals.StrFormat(kf) & "     ＜雨水浸透施設技術指針（案）より＞"
                                bottomLineCount = 2
                            Case Is < 10
                                x1 = length / 5
                                x2 = length / 10
                                kf1 = (1.94 * x1 ^ (-0.328) * designHead + 7.57) * length
                                kf2 = (2.29 * x2 ^ (-0.397) * designHead + 13.84) * length
                                ratioX = length / width
                                Call ComputeLineCoefficients(kf1, x1, kf2, x2, slope, intercept)
                                kf = slope * ratioX + intercept
                                lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(lineCount + 2) = "    X = L/5  時： Kf1 = ((1.94･X^(-0.328))･H+7.57)･L = " & AppGlobals.StrFormat(kf1) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(lineCount + 3) = "    X = L/10 時： Kf2 = ((2.29･X^(-0.397))･H+13.84)･L = " & AppGlobals.StrFormat(kf2) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(lineCount + 4) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "･ X + " & AppGlobals.StrFormat(intercept)
                                lines(lineCount + 5) = "                   =" & AppGlobals.StrFormat(kf) & "   (X=L/W=" & AppGlobals.StrFormat(ratioX) & "時)"
                                bottomLineCount = 5
                            Case 10
                                ratioX = length / 10
                                kf = (2.29 * ratioX ^ (-0.397) * designHead + 13.84) * length
                                lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(lineCount + 2) = "    X = L/10 時： Kf = ((2.29･X^(-0.397))･H+13.84)･L = " & AppGlobals.StrFormat(kf) & "     ＜雨水浸透施設技術指針（案）より＞"
                                bottomLineCount = 2
                            Case Is < 20
                                x1 = length / 10
                                x2 = length / 20
                                kf1 = (2.29 * x1 ^ (-0.397) * designHead + 13.84) * length
                                kf2 = (2.37 * x2 ^ (-0.488) * designHead + 26.36) * length
                                ratioX = length / width
                                Call ComputeLineCoefficients(kf1, x1, kf2, x2, slope, intercept)
                                kf = slope * ratioX + intercept
                                lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(lineCount + 2) = "    X = L/10 時： Kf1 = ((2.29･X^(-0.397))･H+13.84)･L = " & AppGlobals.StrFormat(kf1) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(lineCount + 3) = "    X = L/20 時： Kf2 = ((2.37･X^(-0.488))･H+26.36)･L = " & AppGlobals.StrFormat(kf2) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(lineCount + 4) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "･ X + " & AppGlobals.StrFormat(intercept)
                                lines(lineCount + 5) = "                   =" & AppGlobals.StrFormat(kf) & "   (X=L/W=" & AppGlobals.StrFormat(ratioX) & "時)"
                                bottomLineCount = 5
                            Case 20
                                ratioX = length / 20
                                kf = (2.37 * ratioX ^ (-0.488) * designHead + 26.36) * length
                                lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(lineCount + 2) = "    X = L/20 時： Kf = ((2.37･X^(-0.488))･H+26.36)･L = " & AppGlobals.StrFormat(kf) & "     ＜雨水浸透施設技術指針（案）より＞"
                                bottomLineCount = 2
                            Case Is < 30
                                x1 = length / 20
                                x2 = length / 30
                                kf1 = (2.37 * x1 ^ (-0.488) * designHead + 26.36) * length
                                kf2 = (2.17 * x2 ^ (-0.518) * designHead + 38.79) * length
                                ratioX = length / width
                                Call ComputeLineCoefficients(kf1, x1, kf2, x2, slope, intercept)
                                kf = slope * ratioX + intercept
                                lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(lineCount + 2) = "    X = L/20 時： Kf1 = ((2.37･X^(-0.488))･H+26.36)･L = " & AppGlobals.StrFormat(kf1) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(lineCount + 3) = "    X = L/30 時： Kf2 = ((2.17･X^(-0.518))･H+38.79)･L = " & AppGlobals.StrFormat(kf2) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(lineCount + 4) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "･ X + " & AppGlobals.StrFormat(intercept)
                                lines(lineCount + 5) = "                   =" & AppGlobals.StrFormat(kf) & "   (X=L/W=" & AppGlobals.StrFormat(ratioX) & "時)"
                                bottomLineCount = 5
                            Case 30
                                ratioX = length / 30
                                kf = (2.17 * ratioX ^ (-0.518) * designHead + 38.79) * length
                                lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(lineCount + 2) = "    X = L/30 時： Kf = ((2.17･X^(-0.518))･H+38.79)･L = " & AppGlobals.StrFormat(kf) & "     ＜雨水浸透施設技術指針（案）より＞"
                                bottomLineCount = 2
                            Case Is < 40
                                x1 = length / 30
                                x2 = length / 40
                                kf1 = (2.17 * x1 ^ (-0.518) * designHead + 38.79) * length
                                kf2 = (1.96 * x2 ^ (-0.554) * designHead + 51.16) * length
                                ratioX = length / width
                                Call ComputeLineCoefficients(kf1, x1, kf2, x2, slope, intercept)
                                kf = slope * ratioX + intercept
                                lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(lineCount + 2) = "    X = L/30 時： Kf1 = ((2.17･X^(-0.518))･H+38.79)･L = " & AppGlobals.StrFormat(kf1) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(lineCount + 3) = "    X = L/40 時： Kf2 = ((1.96･X^(-0.554))･H+51.16)･L = " & AppGlobals.StrFormat(kf2) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(lineCount + 4) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "･ X + " & AppGlobals.StrFormat(intercept)
                                lines(lineCount + 5) = "                   =" & AppGlobals.StrFormat(kf) & "   (X=L/W=" & AppGlobals.StrFormat(ratioX) & "時)"
                                bottomLineCount = 5
                            Case 40
                                ratioX = length / 40
                                kf = (1.96 * ratioX ^ (-0.554) * designHead + 51.16) * length
                                lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(lineCount + 2) = "    X = L/40 時： Kf = ((1.96･X^(-0.554))･H+51.16)･L = " & AppGlobals.StrFormat(kf) & "     ＜雨水浸透施設技術指針（案）より＞"
                                bottomLineCount = 2
                            Case Is < 50
                                x1 = length / 40
                                x2 = length / 50
                                kf1 = (1.96 * x1 ^ (-0.554) * designHead + 51.16) * length
                                kf2 = (1.76 * x2 ^ (-0.609) * designHead + 63.5) * length
                                ratioX = length / width
                                Call ComputeLineCoefficients(kf1, x1, kf2, x2, slope, intercept)
                                kf = slope * ratioX + intercept
                                lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(lineCount + 2) = "    X = L/40 時： Kf1 = ((1.96･X^(-0.554))･H+51.16)･L = " & AppGlobals.StrFormat(kf1) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(lineCount + 3) = "    X = L/50 時： Kf2 = ((1.76･X^(-0.609))･H+63.50)･L = " & AppGlobals.StrFormat(kf2) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(lineCount + 4) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "･ X + " & AppGlobals.StrFormat(intercept)
                                lines(lineCount + 5) = "                   =" & AppGlobals.StrFormat(kf) & "   (X=L/W=" & AppGlobals.StrFormat(ratioX) & "時)"
                                bottomLineCount = 5
                            Case 50
                                ratioX = length / 50
                                kf = (1.76 * ratioX ^ (-0.609) * designHead + 63.5) * length
                                lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(lineCount + 2) = "    X = L/50 時： Kf = ((1.76･X^(-0.609))･H+63.5)･L = " & AppGlobals.StrFormat(kf) & "     ＜雨水浸透施設技術指針（案）より＞"
                                bottomLineCount = 2
                            Case Else
                                ratioX = length / 50
                                kf = (1.76 * ratioX ^ (-0.609) * designHead + 63.5) * length
                                lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                                lines(lineCount + 2) = "    X = L/50 時： Kf = ((1.76･X^(-0.609))･H+63.5)･L = " & AppGlobals.StrFormat(kf) & "     ＜雨水浸透施設技術指針（案）より＞"
                                lines(lineCount + 3) = "    (注) W>50(m)の場合、W=50(m)の時の浸透量を最大の浸透量とする"
                                bottomLineCount = 3
                        End Select
                        bottomKf = kf
                        If positionType = 4 Then
                            ' The suffix goes on the first line of the bottom block, and it must
                            ' be added before lineCount is advanced by bottomLineCount.
                            lines(lineCount + 1) = lines(lineCount + 1) & "  （底面）"
                        End If
                        lineCount = lineCount + bottomLineCount
                    End If
                    If positionType = 4 Then
                        lineCount = lineCount + 1
                        lines(lineCount) = ""
                        lines(lineCount + 1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf  （側面のみ）"
                        lines(lineCount + 2) = "    Kf=（側面および底面）Kf － （底面）Kf"
                        lines(lineCount + 3) = "      = " & AppGlobals.StrFormat(sideAndBottomKf) & "-" & AppGlobals.StrFormat(bottomKf) & "=" & AppGlobals.StrFormat(sideAndBottomKf - bottomKf)
                        lineCount = lineCount + 3
                    End If
                    For idx = 1 To lineCount
                        formulaLines.Add(lines(idx))
                    Next
                Else
                    limitHead = 5

                    ' With loaded pressure this branch uses the same 5 m two-point fit as types 4
                    ' and 5, with length passed to CalKf_Type7. Code 4 runs the fit for code 1 and
                    ' for code 3 and reports their difference.
                    Select Case positionType
                        Case 1, 3
                            pf1 = ClassBO2Calc.CalPf(7, depth, width, length, depth, 1)
                            pf2 = ClassBO2Calc.CalPf(7, limitHead, width, length, limitHead, 1)

                            kf1 = ClassBO2Calc.CalKf_Type7(depth, width, length, positionType)
                            kf2 = ClassBO2Calc.CalKf_Type7(limitHead, width, length, positionType)
                            pfCurrent = ClassBO2Calc.CalPf(7, limitHead, width, length, depth, 1)

                            Call ComputeLineCoefficients(kf1, pf1, kf2, pf2, slope, intercept)
                            kf = slope * pfCurrent + intercept

                            lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf"
                            lines(2) = "    Kf=" & Format(kf1, "#0.0000") & "    <雨水浸透施設技術指針（案）より＞"
                            lines(3) = "  適用範囲の設計水頭 H=5.0 m（付加水圧）時の浸透池の比浸透量 Kf"
                            lines(4) = "    標準施設１： Kf1=" & Format(kf1, "#0.0000") & "   Pf1=" & Format(pf1, "#0.0000") & "   (H=" & Format(designHead, "") & "m 時)"
                            lines(5) = "    標準施設２： Kf2=" & Format(kf2, "#0.0000") & "   Pf2=" & Format(pf2, "#0.0000") & "   (H=" & Format(limitHead, "") & "m 時)"
                            lines(6) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "×Pf + " & AppGlobals.StrFormat(intercept)
                            lines(7) = "    当該静水圧： Pf=" & Format(pfCurrent, "#0.0000")
                            lines(8) = "      比浸透量： Kf=" & Format(kf, "#0.0000")
                            lines(9) = "    (注) H>5(m)の場合、H=5(m)の時の浸透量を最大の浸透量とする"
                            lineCount = 9
                        Case 4
                            positionType = 1
                            pf1 = ClassBO2Calc.CalPf(7, depth, width, length, depth, 1)
                            pf2 = ClassBO2Calc.CalPf(7, limitHead, width, length, limitHead, 1)

                            kf1 = ClassBO2Calc.CalKf_Type7(depth, width, length, positionType)
                            kf2 = ClassBO2Calc.CalKf_Type7(limitHead, width, length, positionType)
                            pfCurrent = ClassBO2Calc.CalPf(7, limitHead, width, length, depth, 1)
                            Call ComputeLineCoefficients(kf1, pf1, kf2, pf2, slope, intercept)
                            kf = slope * pfCurrent + intercept
                            sideAndBottomKf = kf

                            lines(1) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf  （側面および底面）"
                            lines(2) = "    Kf=" & Format(kf1, "#0.0000") & "    <雨水浸透施設技術指針（案）より＞"
                            lines(3) = "  適用範囲の設計水頭 H=5.0 m（付加水圧）時の浸透池の比浸透量 Kf"
                            lines(4) = "    標準施設１： Kf1=" & Format(kf1, "#0.0000") & "   Pf1=" & Format(pf1, "#0.0000") & "   (H=" & Format(designHead, "") & "m 時)"
                            lines(5) = "    標準施設２： Kf2=" & Format(kf2, "#0.0000") & "   Pf2=" & Format(pf2, "#0.0000") & "   (H=" & Format(limitHead, "") & "m 時)"
                            lines(6) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "×Pf + " & AppGlobals.StrFormat(intercept)
                            lines(7) = "    当該静水圧： Pf=" & Format(pfCurrent, "#0.0000")
                            lines(8) = "      比浸透量： Kf=" & Format(kf, "#0.0000")
                            lines(9) = "    (注) H>5(m)の場合、H=5(m)の時の浸透量を最大の浸透量とする"
                            lines(10) = ""

                            positionType = 3
                            pf1 = ClassBO2Calc.CalPf(7, depth, width, length, depth, 1)
                            pf2 = ClassBO2Calc.CalPf(7, limitHead, width, length, limitHead, 1)

                            kf1 = ClassBO2Calc.CalKf_Type7(depth, width, length, positionType)
                            kf2 = ClassBO2Calc.CalKf_Type7(limitHead, width, length, positionType)
                            pfCurrent = ClassBO2Calc.CalPf(7, limitHead, width, length, depth, 1)
                            Call ComputeLineCoefficients(kf1, pf1, kf2, pf2, slope, intercept)
                            kf = slope * pfCurrent + intercept
                            bottomKf = kf

                            lines(11) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf  （底面）"
                            lines(12) = "    Kf=" & Format(kf1, "#0.0000") & "    <雨水浸透施設技術指針（案）より＞"
                            lines(13) = "  適用範囲の設計水頭 H=5.0 m（付加水圧）時の浸透池の比浸透量 Kf"
                            lines(14) = "    標準施設１： Kf1=" & Format(kf1, "#0.0000") & "   Pf1=" & Format(pf1, "#0.0000") & "   (H=" & Format(designHead, "") & "m 時)"
                            lines(15) = "    標準施設２： Kf2=" & Format(kf2, "#0.0000") & "   Pf2=" & Format(pf2, "#0.0000") & "   (H=" & Format(limitHead, "") & "m 時)"
                            lines(16) = "    上記相関式： Kf=" & AppGlobals.StrFormat(slope) & "×Pf + " & AppGlobals.StrFormat(intercept)
                            lines(17) = "    当該静水圧： Pf=" & Format(pfCurrent, "#0.0000")
                            lines(18) = "      比浸透量： Kf=" & Format(kf, "#0.0000")
                            lines(19) = "    (注) H>5(m)の場合、H=5(m)の時の浸透量を最大の浸透量とする"
                            lines(20) = ""

                            ' The direct design-head values for codes 1 and 3 are recomputed so
                            ' that the side-only Kf can be shown at H as well as at the 5 m limit.
                            kf1 = ClassBO2Calc.CalKf_Type7(designHead, width, length, 1)
                            kf2 = ClassBO2Calc.CalKf_Type7(designHead, width, length, 3)
                            lines(21) = "  設計水頭 H=" & Format(designHead, "") & "m時の浸透池の比浸透量 Kf  （側面のみ）"
                            lines(22) = "    Kf=（側面および底面）Kf － （底面）Kf   (H=" & Format(designHead, "") & "m 時)"
                            lines(23) = "      = " & AppGlobals.StrFormat(kf1) & "-" & AppGlobals.StrFormat(kf2) & "=" & AppGlobals.StrFormat(kf1 - kf2)
                            lines(24) = "  適用範囲の設計水頭 H=5.0 m（付加水圧）時の浸透池の比浸透量 Kf"
                            lines(25) = "    Kf=（側面および底面）Kf － （底面）Kf   (H=" & Format(limitHead, "") & "m 時)"
                            lines(26) = "      = " & AppGlobals.StrFormat(sideAndBottomKf) & "-" & AppGlobals.StrFormat(bottomKf) & "=" & AppGlobals.StrFormat(sideAndBottomKf - bottomKf)
                            lineCount = 26
                    End Select

                    For idx = 1 To lineCount
                        formulaLines.Add(lines(idx))
                    Next

                End If

                legends(1) = "qo : 浸透容量(m3/s)"
                legends(2) = "ko : 土壌飽和透水係数(m/hr)"
                legends(3) = " C : 影響係数=" & Format(factorCw, "") & "×" & Format(factorCm, "") & "=" & Format(factorC, "#0.000")
                legends(4) = "Kf : 設置施設の比浸透量"
                legends(5) = "α : 比浸透量の補正係数=" & Format(alpha, "#0.0000")
                legends(6) = "Num: 施設個数=" & Format(count, "") & "(個)"

                For idx = 1 To 6
                    legendLines.Add(legends(idx))
                Next

                ' Type 7 uses the same box volume as types 3 and 6, scaled by count and by the
                ' void ratio in percent.
                storageVolume = depth * width * length * count * voidRatio / 100

        End Select

    End Sub

#End Region

End Class
