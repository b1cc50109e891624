' Computes outflow through circular openings and summarizes pond simulation results for
' ClassBO2Calc. Three private functions turn a water level into a discharge, either by summing
' thin horizontal strips of the opening or by a full-orifice formula, with straight-line blending
' between regimes. The public Cal* wrappers pass their arguments unchanged to seepage and
' coefficient routines of the same class. Serializable record classes nested in ClsBo2AnaData each
' hold one time step, and the Summarize* routines scan a pond's record lists for peaks and write
' them into a ClsOutflowControlEvaluation. PutAnaOutFlowControl picks the summary by
' PondPlanZokusei and appends the result to the caller's list.
Option Strict Off
Option Explicit On

Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports BO2main.ClassBO2Calc.ClsBo2AnaData

Partial Public Class ClassBO2Calc

    '本体主要項目を計算するクラス

#Region "クライアントからのコマンド"

    ''' <summary>
    ''' Returns the discharge of a circular opening of the given diameter under water depth head.
    ''' shapeType 1 sums horizontal strips 0.01 high, each adding coefStrip × chord width × 0.01 ×
    ''' Sqrt(19.6 × depth below the surface), where 19.6 is 2 × 9.8. shapeType 2 uses the single
    ''' full-orifice formula with coefFull. Any other shapeType leaves dqin at 0, which is returned.
    ''' Strip heights dys0 are measured up from the opening's bottom, so only strips between 0 and
    ''' diameter add flow.
    ''' </summary>
    Private Shared Function CalcDischargeByType(calcType As Integer, shapeType As Integer, head As Double, diameter As Double, coefFull As Double, coefStrip As Double) As Double
        Dim i, j As Integer
        Dim dl, dt1, dt3, dt4, dys0 As Single
        Dim dqin As Double
        Dim ddtr, dta, drr As Single
        Dim dc1trb As Double

        Select Case shapeType
            Case 1 '放物線
                dl = 0.01                                         '流量計算微小距離
                ' dc1trb holds its default 0, so the strip count is head / 0.01 rounded by CInt. A
                ' head of 0.5 gives 50 strips, and a head of 0 or less gives no strips and a
                ' result of 0.
                i = CInt((head - dc1trb) / dl)
                dqin = 0.0#
                dta = 0.0#
                ' ddtr is the radius and drr the diameter, both held as Single, so the case bounds
                ' and dys0 are compared in single precision.
                ddtr = CType(diameter / 2.0#, Single)
                drr = CType(diameter, Single)
                '
                For j = 1 To i
                    dta = 0.0#
                    '
                    dys0 = CType(head - dc1trb - dl * j, Single)
                    ' The two ranges split the circle at its centre height, and a strip exactly at
                    ' the radius matches the first case. Strips above the diameter lie above the
                    ' top of the opening and fall in neither case, so they add nothing. The deeper
                    ' strips below them still use the full depth dl × j in their velocity term.
                    Select Case dys0
                        Case CType(ddtr, Single) To CType(drr, Single)
                            ' Upper half: dt1 = 2y/D − 1 runs from 0 to 1. -Atan(x/Sqrt(1−x²)) +
                            ' 1.5708 is approximately ArcCos(x), so D × Sin(dt3) is D × Sqrt(1 −
                            ' dt1²), the chord width at that height. Example: D = 0.6 and y = 0.45
                            ' give dt1 = 0.5, dt3 ≈ 1.047 and a width of about 0.52.
                            dt1 = 2 * dys0 / diameter - 1
                            ' The test skips the arc step when dt1 is 1, where Sqrt(1 − dt1²)
                            ' would be zero in the divisor.
                            If dt1 < 1.0# Then
                                dt3 = -Math.Atan(dt1 / Math.Sqrt(-dt1 * dt1 + 1)) + 1.5708                    '逆三角関数(1-dt1^2<1の時）
                            End If
                            dt4 = CType(diameter * Math.Sin(dt3), Single)
                            ' Strip flow example: coefStrip 0.6, width 0.52 and j = 10 (depth 0.1)
                            ' give 0.6 × 0.52 × 0.01 × Sqrt(1.96), about 0.0044.
                            dta = coefStrip * dt4 * dl * Math.Sqrt(19.6 * (dl * j))
                        Case 0.0# To ddtr
                            ' The lower half mirrors the upper with dt1 = 1 − 2y/D, so a height y
                            ' below the centre gives the same width as the height D − y above it.
                            dt1 = 1 - 2 * dys0 / diameter
                            If dt1 < 1.0# Then
                                dt3 = -Math.Atan(dt1 / Math.Sqrt(-dt1 * dt1 + 1)) + 1.5708                    '逆三角関数(1-dt1^2<1の時）
                            End If
                            dt4 = CType(diameter * Math.Sin(dt3), Single)
                            dta = coefStrip * dt4 * dl * Math.Sqrt(19.6 * (dl * j))
                    End Select
                    dqin = dqin + dta
                Next j
            Case 2
                ' The full-orifice form needs the water above the opening's centre, and its head
                ' is measured to that centre (head − D/2). Example: D = 0.3, head 1.0 and coefFull
                ' 0.6 give area ≈ 0.0707, Sqrt(19.6 × 0.85) ≈ 4.08 and Q ≈ 0.173. At or below the
                ' centre the result is 0.
                If head - dc1trb - 0.5 * diameter > 0.0# Then
                    dqin = coefFull * 3.14159 * diameter ^ 2.0# / 4.0# * Math.Sqrt(19.6 * (head - dc1trb - 0.5 * diameter))
                Else
                    dqin = 0.0#
                End If
        End Select
        CalcDischargeByType = dqin

    End Function

    ''' <summary>
    ''' Double-precision strip integration over a circular opening of the given radius, using the
    ''' same scheme as shape type 1 of CalcDischargeByType. head is the depth above the opening's
    ''' bottom (dc1srr is 0), and strips are 0.01 high. Each strip adds coef × chord width × 0.01 ×
    ''' Sqrt(19.6 × depth below the surface). Example: radius 0.1 and head 0.2 give 20 strips, all
    ''' within the opening's diameter of 0.2.
    ''' </summary>
    Private Shared Function CalcIntegratedOutflow(head As Double, radius As Double, coef As Double) As Double
        Dim i, j As Integer
        Dim dl, dt1, dt3, dt4, dys0, dqin As Double
        Dim ddtr, dta, drr As Double
        Dim dc1trb, dc1srr As Double

        dc1trb = head

        dc1srr = 0.0#
        dl = 0.01#                                         '流量計算微小距離

        i = CInt((dc1trb - dc1srr) / dl)
        dqin = 0.0#
        dta = 0.0#
        ddtr = radius
        drr = 2 * radius

        For j = 1 To i
            dta = 0.0#
            '
            dys0 = dc1trb - dc1srr - dl * j
            ' Strips higher than 2 × radius lie above the opening and match neither case. A head
            ' above the top therefore adds only the strips inside the circle, each with its deeper
            ' velocity. A slightly negative dys0 on the last strip also matches neither case; this
            ' happens when CInt rounds up, as with head 0.206, which gives 21 strips.
            Select Case dys0
                Case ddtr To drr
                    dt1 = 2 * dys0 / drr - 1
                    If dt1 < 1.0# Then
                        dt3 = -Math.Atan(dt1 / Math.Sqrt(-dt1 * dt1 + 1)) + 1.5708                    '逆三角関数(1-dt1^2<1の時 
                    End If
                    ' This is the same arc-to-width step as above: drr × Sin(ArcCos(dt1)) is the
                    ' chord width at height dys0.
                    dt4 = drr * Math.Sin(dt3)
                    dta = coef * dt4 * dl * Math.Sqrt(19.6 * (dl * j))
                Case 0.0# To ddtr
                    dt1 = 1 - 2 * dys0 / drr
                    If dt1 < 1.0# Then
                        dt3 = -Math.Atan(dt1 / Math.Sqrt(-dt1 * dt1 + 1)) + 1.5708                    '逆三角関数(1-dt1^2<1の時）
                    End If
                    dt4 = drr * Math.Sin(dt3)
                    dta = coef * dt4 * dl * Math.Sqrt(19.6 * (dl * j))
            End Select
            dqin = dqin + dta
        Next

        CalcIntegratedOutflow = dqin
    End Function

    ''' <summary>
    ''' Flow out of the pond through a circular opening of diameter HoryuBL whose invert is at
    ''' HoryuLevel, given the outer and pond water levels. The regime is chosen first by where
    ''' outerLevel sits against the opening: below its invert, within its height, or at or above its
    ''' top. It is then chosen by dc1l, the pond depth over the invert, against 1.0, 1.2 and 1.8
    ''' times HoryuBL. Between the fixed-formula bands the result is a straight-line blend in dc1l,
    ''' which keeps the flow continuous as levels change.
    ''' </summary>
    Private Shared Function CalcHoryuOutflow(outerLevel As Double, pondLevel As Double, horyuData As ClassBO2Data.ClsBo2Data.ClsHoryuInputData) As Double
        '流入関数
        Dim dl, dt1, dt2, drr As Double
        Dim dhoryuBL, dhoryuC1, dhoryuC2, dhoryuC3 As Double

        dhoryuBL = horyuData.HoryuBL
        dhoryuC1 = horyuData.HoryuC1
        dhoryuC2 = horyuData.HoryuC2
        dhoryuC3 = horyuData.HoryuC3

        CalcHoryuOutflow = 0.0#

        ' Only outward flow is computed. When the outside level is at or above the pond level the
        ' result stays 0, so it is never negative.
        If outerLevel >= pondLevel Then
            Exit Function
        End If

        ' The band limits scale with the opening diameter: HoryuBL 0.5 gives 0.5, 0.6 and 0.9.
        Dim dhLow As Double = dhoryuBL
        Dim dhMid As Double = 1.2 * dhoryuBL
        Dim dhHigh As Double = 1.8 * dhoryuBL

        dl = pondLevel - outerLevel
        ' drr is the opening's full area, π × (HoryuBL/2)². HoryuBL 0.5 gives about 0.196.
        drr = Math.PI * (dhoryuBL / 2) ^ 2
        dt1 = 0.0#

        Dim dc1l As Double = pondLevel - horyuData.HoryuLevel

        ' Free outfall. Up to one diameter of depth the opening runs part full, and IntegrateFlow
        ' with HoryuC3 sums it. From 1.8 diameters it runs as a full orifice with HoryuC1 and a
        ' head measured to the centre.
        If outerLevel < horyuData.HoryuLevel Then
            Select Case dc1l
                Case Is <= 0
                Case Is <= dhLow
                    'まだ伊留場の開始水位に達していない
                    dt1 = IntegrateFlow(dc1l, dhoryuBL, dhoryuC3)
                Case Is >= dhHigh    '流入条件１（ハイドログラフの開始条件）
                    ' Example: HoryuBL 0.5, dc1l 1.0 and HoryuC1 0.6 give a head to the centre of
                    ' 0.75 and a flow of 0.6 × 0.196 × Sqrt(2 × Gravity × 0.75).
                    dt1 = dhoryuC1 * Math.PI * (dhoryuBL / 2) ^ 2 * Math.Sqrt(2 * Gravity * (dc1l - 0.5 * dhoryuBL))
                Case Else       '流入条件１－２  一部没
                    dt2 = IntegrateFlow(dhLow, dhoryuBL, dhoryuC3)
                    ' Blends from the part-full value at dc1l = BL to the full-orifice value at
                    ' 1.8 BL. With BL 0.5 and dc1l 0.7 the weight is (0.7 − 0.5)/(0.9 − 0.5) =
                    ' 0.5, the midpoint of the two end flows.
                    dt1 = (dhoryuC1 * drr * Math.Sqrt(2 * Gravity * (dhHigh - 0.5 * dhoryuBL)) - dt2) / (dhHigh - dhLow) * (dc1l - dhLow) + dt2
            End Select
        ElseIf (horyuData.HoryuLevel < outerLevel) And (outerLevel <= horyuData.HoryuLevel + dhoryuBL) Then
            Select Case dc1l
                Case Is <= 0
                    'A点からB点の水没距離で計算
                Case Is <= dhMid    '流入条件２（伊留場の開始条件）
                    dl = pondLevel - outerLevel
                    dt1 = dhoryuC1 * drr * Math.Sqrt(2 * Gravity * dl)
                Case Is >= dhHigh    ''流入条件３（伊留場の連続）
                    dl = pondLevel - (outerLevel + horyuData.HoryuLevel + dhoryuBL) / 2.0#
                    dt1 = dhoryuC1 * drr * Math.Sqrt(2 * Gravity * dl)
                Case Else       '流入条件２－２  一部没
                    ' The two end flows are the same formulas evaluated at dc1l = 1.2 BL and at
                    ' 1.8 BL. Each head is clamped at zero so Sqrt never sees a negative value,
                    ' and the result is then blended linearly in dc1l.
                    dl = horyuData.HoryuLevel + dhMid - outerLevel
                    If dl < 0 Then
                        dl = 0
                    End If
                    dt2 = dhoryuC1 * drr * Math.Sqrt(2 * Gravity * dl)

                    dl = horyuData.HoryuLevel + dhHigh - (outerLevel + horyuData.HoryuLevel + dhoryuBL) / 2.0#
                    If dl < 0 Then
                        dl = 0
                    End If
                    dt1 = (dhoryuC1 * drr * Math.Sqrt(2 * Gravity * dl) - dt2) / (dhHigh - dhMid) * (dc1l - dhMid) + dt2
                End Select
        ElseIf (horyuData.HoryuLevel + dhoryuBL) <= outerLevel Then
            Select Case dc1l
                Case Is <= 0
                Case Is <= dhMid
                    dl = pondLevel - outerLevel
                    dt1 = dhoryuC1 * drr * Math.Sqrt(2 * Gravity * dl)
                Case Is >= dhHigh
                    dl = pondLevel - outerLevel
                    dt1 = dhoryuC1 * drr * Math.Sqrt(2 * Gravity * dl)
                Case Else
                    dl = horyuData.HoryuLevel + dhMid - outerLevel
                    If dl < 0 Then
                        dl = 0
                    End If
                    dt2 = dhoryuC1 * drr * Math.Sqrt(2 * Gravity * dl)

                    dl = horyuData.HoryuLevel + dhHigh - outerLevel
                    If dl < 0 Then
                        dl = 0
                    End If
                    dt1 = (dhoryuC1 * drr * Math.Sqrt(2 * Gravity * dl) - dt2) / (dhHigh - dhMid) * (dc1l - dhMid) + dt2
            End Select
        End If

        CalcHoryuOutflow = dt1

    End Function

#End Region

#Region "シミュレーション2023.11加筆"
    ''' <summary>
    ''' 現況ポンドの横型スクリーンの貯留池（行き止まり以外）に浸透機能を追加して浸透量を求める(豊昼横断ｺﾝｸﾘｰﾄ貯留槽）
    ''' </summary>
    ''' <param name="Hinp"></param>
    ''' <param name="SintouOneData"></param>
    ''' <returns></returns>
    ''' <remarks>2023.10.28</remarks>
    Public Shared Function CalPenetrationAmount(ByVal Hinp As Double, ByRef SintouOneData As ClassBO2Data.ClsBo2Data.ClsSintouInputData) As Double
        ' Returns CalcSintouDischarge's result for the given level and seepage data unchanged.
        CalPenetrationAmount = CalcSintouDischarge(Hinp, SintouOneData)
    End Function
#End Region

#Region "浸透施設計算"

    ''' <summary>
    ''' 傾斜グレーチング　撤）
    ''' </summary>
    ''' <param name="Hin"></param>
    ''' <param name="Qs"></param>
    ''' <param name="L"></param>
    ''' <param name="a"></param>
    ''' <param name="Hm"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CalSintouModelType_1(ByVal Hin As Double, ByVal Qs As Double, ByVal L As Double, ByVal a As Double, ByVal Hm As Double) As Double
        ' Each Cal* and CalKf* wrapper below forwards its arguments, in the same order, to the
        ' routine that does the work and returns that routine's result. A change of formula
        ' therefore belongs in the called routine.
        CalSintouModelType_1 = CalcSintouWaterFlux(Hin, Qs, L, a, Hm)
    End Function

    ''' <summary>
    ''' 漏水桝 ・集水桝 Csinを求める
    ''' </summary>
    ''' <param name="Hin">水深　ｍ</param>
    ''' <param name="H">漏水桝　躯体高さ    集水桝　桝掘り上げ深さ　ｍ</param>
    ''' <param name="S1">漏水桝　側面第1法面　集水桝　 縦　ｍ</param>
    ''' <param name="S2">漏水桝　側面第2法面　集水桝　 横　　ｍ</param>
    ''' <param name="ko">漏水桝透水係数　ｍ/ｈ 既知から入力するので、ここで計算しない</param>
    ''' <param name="CW">周辺長　漏水桝　側面第1法面　集水桝 　躯体外周　ｍ</param>
    ''' <param name="CM">面積　漏水桝　側面第2法面　集水桝 　躯体内面積  単位面積当り　㎡</param>
    ''' <param name="Lw">LW=1の時、土砂堆積がない  LW = 1 　アレイグレーチング</param>
    ''' <param name="Sp">側面（’S’）底面（’K’）側底面（’B’）{1 }　水路・側溝・地面との接合状況　土質区分の中に入れる</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CalSintouModelType_2(ByVal Hin As Double, ByVal H As Double, ByVal S1 As Double, ByVal S2 As Double, ByVal ko As Double, ByVal Cw As Double, ByVal Cm As Double, ByVal Lw As Integer, ByVal Sp As String) As Double
        ' The argument list matches CalcSintouSeepageType2 one to one, including Lw and the Sp
        ' string, and nothing is checked here.
        CalSintouModelType_2 = CalcSintouSeepageType2(Hin, H, S1, S2, ko, Cw, Cm, Lw, Sp)
    End Function

    ''' <summary>
    ''' 円形グレーチング　撤）
    ''' </summary>
    ''' <param name="Hin">水深　ｍ</param>
    ''' <param name="H">躯体高さ   ｍ</param>
    ''' <param name="W">躯体幅　幅　ｍ（鉛直方向投影幅）</param>
    ''' <param name="L">鉛直下面の長さ   ｍ</param>
    ''' <param name="ko">透水係数　ｍ/ｈ</param>
    ''' <param name="Cw">周辺長　円形グレーチングの　鉛直面周囲長（幅ではない）</param>
    ''' <param name="Cm">円形グレーチングの　円面積　単位面積当り　㎡</param>
    ''' <param name="Lw">LW=1の時、土砂堆積がない  LW = 1 　アレイグレーチング</param>
    ''' <param name="Sp">側面（’S’）底面（’K’）側底面（’B’）{1 }　水路・側溝・地面との接合状況　n =W/h　&gt;1.1の時　'S'　と計算 n≦1.1 ’S’（桝位置00） ’K’（桝位置10）　’B’（桝位置11）</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CalSintouModelType_3(ByVal Hin As Double, ByVal H As Double, ByVal W As Double, ByVal L As Double, ByVal ko As Double, ByVal Cw As Double, ByVal Cm As Double, ByVal Lw As Integer, ByVal Sp As String) As Double
        CalSintouModelType_3 = CalcSintouSeepageType3(Hin, H, W, L, ko, Cw, Cm, Lw, Sp)
    End Function

    ''' <summary>
    ''' ポーラス貯留管　撤）
    ''' </summary>
    ''' <param name="Hin"></param>
    ''' <param name="H"></param>
    ''' <param name="D"></param>
    ''' <param name="ko"></param>
    ''' <param name="Cw"></param>
    ''' <param name="Cm"></param>
    ''' <param name="Lw"></param>
    ''' <param name="Sp"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CalSintouModelType_4(ByVal Hin As Double, ByVal H As Double, ByVal D As Double, ByVal ko As Double, ByVal Cw As Double, ByVal Cm As Double, ByVal Lw As Integer, ByVal Sp As String) As Double
        CalSintouModelType_4 = CalcSintouSeepageType4(Hin, H, D, ko, Cw, Cm, Lw, Sp)
    End Function


    ''' <summary>
    ''' 底面横断管　撤）
    ''' </summary>
    ''' <param name="Hin"></param>
    ''' <param name="H"></param>
    ''' <param name="W"></param>
    ''' <param name="ko"></param>
    ''' <param name="Cw"></param>
    ''' <param name="Cm"></param>
    ''' <param name="Lw"></param>
    ''' <param name="Sp"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CalSintouModelType_5(ByVal Hin As Double, ByVal H As Double, ByVal W As Double, ByVal ko As Double, ByVal Cw As Double, ByVal Cm As Double, ByVal Lw As Integer, ByVal Sp As String) As Double
        CalSintouModelType_5 = CalcSintouSeepageType5(Hin, H, W, ko, Cw, Cm, Lw, Sp)
    End Function

    ''' <summary>
    ''' 底面横断管　撤）
    ''' </summary>
    ''' <param name="Hin"></param>
    ''' <param name="H"></param>
    ''' <param name="W"></param>
    ''' <param name="L"></param>
    ''' <param name="ko"></param>
    ''' <param name="Cw"></param>
    ''' <param name="Cm"></param>
    ''' <param name="Lw"></param>
    ''' <param name="Sp"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CalSintouModelType_6(ByVal Hin As Double, ByVal H As Double, ByVal W As Double, ByVal L As Double, ByVal ko As Double, ByVal Cw As Double, ByVal Cm As Double, ByVal Lw As Integer, ByVal Sp As String) As Double
        CalSintouModelType_6 = CalcSintouSeepageType6(Hin, H, W, L, ko, Cw, Cm, Lw, Sp)
    End Function

    ''' <summary>
    ''' 底面横断管　撤）
    ''' </summary>
    ''' <param name="Hin"></param>
    ''' <param name="H"></param>
    ''' <param name="W"></param>
    ''' <param name="L"></param>
    ''' <param name="ko"></param>
    ''' <param name="Cw"></param>
    ''' <param name="Cm"></param>
    ''' <param name="Lw"></param>
    ''' <param name="Sp"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CalSintouModelType_7(ByVal Hin As Double, ByVal H As Double, ByVal W As Double, ByVal L As Double, ByVal ko As Double, ByVal Cw As Double, ByVal Cm As Double, ByVal Lw As Integer, ByVal Sp As String) As Double
        CalSintouModelType_7 = CalcSintouSeepageType7(Hin, H, W, L, ko, Cw, Cm, Lw, Sp)
    End Function

    ''' <summary>
    ''' 漏水桝 ・集水桝 Csinを求める
    ''' </summary>
    ''' <param name="Hin">水深　ｍ</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CalKf_Type2(ByVal Hin As Double) As Double
        ' Only the depth is passed for this type; the types below also take W, L or D and a
        ' SufaceNo.
        CalKf_Type2 = EvaluateLowFlow(Hin)
    End Function

    Public Shared Function CalKf_Type3(ByVal Hin As Double, ByVal W As Double) As Double
        CalKf_Type3 = EvaluateMidFlow(Hin, W)
    End Function

    Public Shared Function CalKf_Type4(ByVal Hin As Double, ByVal D As Double, ByVal SufaceNo As Integer) As Double
        CalKf_Type4 = ComputeOutflowType4(Hin, D, SufaceNo)
    End Function

    Public Shared Function CalKf_Type5(ByVal Hin As Double, ByVal W As Double, ByVal SufaceNo As Integer) As Double
        CalKf_Type5 = ComputeOutflowType5(Hin, W, SufaceNo)
    End Function

    Public Shared Function CalKf_Type6(ByVal Hin As Double, ByVal W As Double, ByVal L As Double, ByVal SufaceNo As Integer) As Double
        CalKf_Type6 = ComputeAuxiliaryFlow(Hin, W, L, SufaceNo)
    End Function

    Public Shared Function CalKf_Type7(ByVal Hin As Double, ByVal W As Double, ByVal L As Double, ByVal SufaceNo As Integer) As Double
        CalKf_Type7 = ComputeBandedOutflow(Hin, W, L, SufaceNo)
    End Function

    ''' <summary>
    ''' W is an Integer here, so a Double width argument is rounded to the nearest whole number,
    ''' halves to even, before ComputePondOutflowCoefficient sees it. For example, 2.5 becomes 2.
    ''' </summary>
    Public Shared Function CalKf_7(ByVal H As Double, ByVal W As Integer, ByVal L As Double, ByVal SufaceNo As Integer) As Double
        CalKf_7 = ComputePondOutflowCoefficient(H, W, L, SufaceNo)
    End Function

    ''' <summary>
    ''' 浸透施設から計算したPf　m2/m2 　撤）
    ''' </summary>
    ''' <param name="TypeNo">浸透枡又は　Type2のとき,浸透連結管の時、孔・側面・底面のPtn </param>
    ''' <param name="H">桝掘り上げ深さ</param>
    ''' <param name="W"> 縦 </param>
    ''' <param name="L">横　</param>
    ''' <param name="Hm">枡の残存深さ </param>
    ''' <param name="SufaceNo">孔・側面・底面のPtn</param>
    ''' <returns></returns>
    ''' <remarks>2023,10,03</remarks>
    Public Shared Function CalPf(ByVal TypeNo As Integer, ByVal H As Double, ByVal W As Double, ByVal L As Double, ByVal Hm As Double, Optional ByVal SufaceNo As Integer = 1) As Double
        ' When SufaceNo is omitted it is 1; TypeNo and the dimensions go to
        ' ComputeSectionDischarge as given.
        CalPf = ComputeSectionDischarge(TypeNo, H, W, L, Hm, SufaceNo)
    End Function

#End Region

#Region "Runge-kutta公式"

    ''' <summary>
    ''' Returns the straight-line value through (x1, y1) and (x2, y2), also outside that range.
    ''' Example: x = 2 with (1, 10) and (3, 30) gives 20.
    ''' </summary>
    Private Shared Function InterpolateLinear(ByVal x As Double, x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Double
        '
        If Math.Abs(x2 - x1) < 0.00001 Then
            InterpolateLinear = y1
            Exit Function
        End If
        Dim value As Double
        value = (y2 - y1) / (x2 - x1) * (x - x1) + y1
        InterpolateLinear = value

    End Function


    Private Shared Function CalcConeVolume(ByVal y As Double, ByVal yprime As Double, t As Double) As Double
        ' Frustum volume: 1.0471975511965976 is π/3, so the result is π t (y² + y yprime +
        ' yprime²)/3, with y and yprime as the two end radii and t as the height. Equal radii of 1
        ' with t = 1 give π, the volume of a cylinder.
        CalcConeVolume = 1.0471975511965976 * t * (y ^ 2.0# + y * yprime + yprime ^ 2.0#)

    End Function

    '二次貯留管貯留量の計算
    Private Shared Function CalcCylinderVolume(ByVal R As Double, ByVal L As Double) As Double
        ' Example: R = 0.5 and L = 10 give π × 0.25 × 10, about 7.85.
        CalcCylinderVolume = Math.PI * R ^ 2 * L
    End Function
#End Region


#Region "Ｄホントピ"

    <Serializable()>
    Partial Public Class ClsBo2AnaData

#Region "コンストラクター"

        ''' <summary>
        ''' Field initializers run before this body, so both lists already exist and Clear acts on
        ''' fresh empty lists.
        ''' </summary>
        Public Sub New()
            AnaPondAll.Clear()
            AnaAllStep.Clear()
        End Sub

#End Region
        ''' <summary>
        ''' 事前のRunge-Kutta計算結果
        ''' </summary>
        Public AnaPondAll As List(Of ClsAnaPondOne) = New List(Of ClsAnaPondOne)
        ''' <summary>
        ''' A single record created with each instance, separate from the AnaPondAll list.
        ''' </summary>
        Public AnaKasenData As ClsAnaPondOne = New ClsAnaPondOne
        ''' <summary>
        ''' 本線計算用の流入条件表
        ''' </summary>
        Public AnaAllStep As List(Of ClsAnaOneStepData) = New List(Of ClsAnaOneStepData)

#Region "ClsShisetuInSuiryoHyou クラス定義"

        ''' <summary>
        ''' ディープコピー　（複製のコピー）
        ''' </summary>
        ''' <typeparam name="T">コピー元のオブジェクト</typeparam>
        ''' <param name="objSrc"></param>
        ''' <returns>複製のコピー</returns>
        ''' <remarks></remarks>
        Public Function DeepCopy(Of T)(objSrc As T) As T
            ' Makes a deep copy by a BinaryFormatter round trip. Every object reachable from
            ' objSrc must be serializable, which is why the nested record classes carry the
            ' Serializable attribute. Position is reset to 0 so that Deserialize reads from the
            ' start of what was just written. If either step throws, the exception is caught and
            ' the default of T is returned, Nothing for classes. The stream is closed either way.
            Dim retVal As T = Nothing
            Dim bf = New BinaryFormatter()
            Dim ms = New MemoryStream()
            Try
                bf.Serialize(ms, objSrc)
                ms.Position = 0
                retVal = CType(bf.Deserialize(ms), T)
            Catch ex As Exception
            Finally
                ms.Close()
            End Try
            Return retVal
        End Function

        ''' <summary>
        ''' Add Sample Data 2019
        ''' </summary>
        ''' <remarks></remarks>
        <Serializable()> Public Class ClsAnaRainKyodo
            ''' <summary>
            ''' A plain per-step record with public fields only. The constructor sets each field to
            ''' zero, the same value it would have by default.
            ''' </summary>
            Public No As Long
            Public Time As Long		        '流域番号
            Public Uryo As Double		    '分類名		/// 降水量　mm/1min
            Public Rt As Double		        '流域面積		/// 流域格納量
            Public IshiguroRt As Double		'流域定数　1/mm  		/// 石黒で求めた　流域定数
            Public Nrt As Double		    '流域定数　1/mm  		/// 集中豪雨で求めた　流域定数
            Public Ri As Double		        '流域定数　1/mm  		/// 有効雨量
            Public Q As Double				'流域流入流量

            Public Sub New()
                Me.No = 0
                Me.Time = 0
                Me.Uryo = 0
                Me.Rt = 0
                Me.IshiguroRt = 0
                Me.Nrt = 0
                Me.Ri = 0
                Me.Q = 0
            End Sub
        End Class

        ''' <summary>
        ''' Add Sample Data 
        ''' </summary>
        ''' <remarks></remarks>
        <Serializable()> Public Class ClsAnaRainFall
            ''' <summary>
            ''' Follows the same pattern, with one time and one rainfall value per step, both zeroed
            ''' in New.
            ''' </summary>
            Public Time As Long		        '流域番号
            Public RainFall As Double		    '分類名		/// 降水量　mm/毎時
            Public Sub New()
                Me.Time = 0
                Me.RainFall = 0
            End Sub
        End Class

        ''' <summary>
        ''' Add Sample Data 
        ''' </summary>
        ''' <remarks></remarks>
        <Serializable()> Public Class ClsAnaRainHakei
            Public No As Long
            Public Time As Long		        '流域番号
            Public Rt As Double		        '分類名		/// 降水量　mm/1min
            Public Uryo As Double		    '流域面積		/// 流域格納量
            Public Ri As Double		        '流域定数　1/mm  		/// 有効雨量
            Public Qo As Double				'流域流入流量
            ''' <summary>
            ''' Height is not set in New; as a Double field it starts at 0 anyway.
            ''' </summary>
            Public Height As Double
            Public Sub New()
                Me.No = 0
                Me.Time = 0
                Me.Rt = 0
                Me.Uryo = 0
                Me.Ri = 0
                Me.Qo = 0
            End Sub
        End Class

        ''' <summary>
        ''' Add Sample Data 
        ''' </summary>
        ''' <remarks></remarks>
        <Serializable()> Public Class ClsAnaSintoRyuiki
            Public No As Long
            Public Time As Long				'No  Time QinIn qin qs q vmax H
            ''' <summary>
            ''' QiIn and QiUp are not assigned in New but start at 0 by default.
            ''' SummarizeSintoRyuiki reads Ru1, Ru2, Qi, Qs, Qo, Vo, H, QiIn, QiUp and Time from
            ''' these records.
            ''' </summary>
            Public QiIn As Double           '流域直接流入　当地境界流入       QiinからQ1,Q2,Q3の流入を減じた値（瞬間値)
            Public QiUp As Double
            Public Qi As Double				'流域流入流量
            Public Qs As Double
            Public Qo As Double
            Public Vo As Double
            Public H As Double
            Public Ri As Double		        '流域定数　1/mm  		/// 有効雨量
            Public Ru0 As Double				'流域流入流量
            Public Ru1 As Double				'流域流入流量
            Public Ru2 As Double				'流域流入流量

            Public Sub New()
                Me.No = 0
                Me.Time = 0
                Me.Qi = 0
                Me.Qs = 0
                Me.Qo = 0
                Me.Vo = 0
                Me.H = 0
                Me.Ri = 0
                Me.Ru0 = 0
                Me.Ru1 = 0
                Me.Ru2 = 0
            End Sub
        End Class

        ''' <summary>
        ''' 全流量配分計算の自然流入系統
        ''' </summary>
        ''' <remarks></remarks>
        <Serializable()> Public Class ClsAnaAllRyusyutuiki
            Public No As Long
            Public Time As Long				'No  Time QinIn qin qs q vmax H
            ''' <summary>
            ''' SummarizeAllRyusyutuiki reads QiIn, QiUp, Qo and Time from these records. QiIn and
            ''' QiUp are not set in New and start at 0 by default.
            ''' </summary>
            Public QiIn As Double
            Public QiUp As Double
            Public Qo As Double

            Public Sub New()
                Me.No = 0
                Me.Time = 0
                Me.Qo = 0
            End Sub
        End Class

        ''' <summary>
        ''' Add Sample Data 
        ''' </summary>
        ''' <remarks></remarks>
        <Serializable()> Public Class ClsAnaBosaiCyosetu
#Region "プロパテイー"
            Public No As Long
            Public Time As Long				'No  Time QinIn qin qs q vmax H
            Public QinIn As Double '流域流入流量
            Public QinUp As Double '流域流入流量
            Public Qin As Double   '流域流入流量
            Public Qpeakcut As Double   '流域流入流量
            ''' <summary>
            ''' Each record owns its own three lists, created with the instance, and New leaves them
            ''' empty.
            ''' </summary>
            Public QoutSintou As New List(Of Double)
            Public QoutOrifice As New List(Of Double)        '流入流量
            Public QoutOrificeC1 As New List(Of Double) '流出流量
            Public Qout As Double '流出流量
            Public QoutSin As Double '流出流量
            Public QoutDw As Double '流出流量
            Public Qin2 As Double            '流入流量 ＋
            Public Qout2 As Double       '流出流量
            ''' <summary>
            ''' The Tank* fields feed the second set of peaks (Vmax2, Hmax2, Smax2) in
            ''' SummarizeBosaiPondTank. The Water* fields feed the main Vmax, Hmax and Smax.
            ''' </summary>
            Public TankLevel As Double		'タンク水位     /// タンク水位
            Public TankVol As Double		'タンク容積     	/// タンク容積 
            Public TankMenseki As Double		'タンク面積     ///　タンク面積

            Public WaterLevel As Double		'タンク水位     /// タンク水位
            Public WaterMenseki As Double		'タンク水位     /// タンク水位
            Public WaterVol As Double		'タンク容積     	/// タンク容積 
            Public RiverLevel As Double		'河川水位     	/// タンク容積 
            ''' <summary>
            ''' This flag is not set in New, so it starts False.
            ''' </summary>
            Public ConvergenceDecision As Boolean			'収束判定フラグ

            Public Ri As Double		        '流域定数　1/mm  		/// 有効雨量
            Public Ru0 As Double				'流域流入流量
            Public Ru1 As Double				'流域流入流量
            Public Ru2 As Double				'流域流入流量

#End Region
#Region "プロパテイー➁"

#End Region
#Region "ルーチン"
            Public Sub New()
                Me.No = 0
                Me.Time = 0
                Me.QinIn = 0
                Me.QinUp = 0
                Me.Qin = 0
                Me.Qout = 0
                Me.QoutDw = 0
                Me.Qin2 = 0
                Me.Qout2 = 0
                Me.TankLevel = 0
                Me.TankVol = 0
                Me.TankMenseki = 0
                Me.WaterLevel = 0
                Me.WaterMenseki = 0
                Me.WaterVol = 0
                Me.Ri = 0
                Me.Ru0 = 0
                Me.Ru1 = 0
                Me.Ru2 = 0
            End Sub
#End Region
#Region "プロシジャー"

#End Region
        End Class

#End Region

    End Class

    ''' <summary>
    ''' Summary for a pond whose records are in AnaBosaiCyosetu, used for plan type 0 when
    ''' PondPlan2sousiki is not 1. Only records whose Time is a multiple of 10 count: with times 0,
    ''' 5, 10, 15 and 20, the records at 0, 10 and 20 are used. It keeps the peaks of QinIn, Qin,
    ''' Qout and QoutSin. From the record with the highest WaterLevel it takes the volume, area,
    ''' time and the flows at that moment.
    ''' </summary>
    Private Shared Sub SummarizeBosaiPondLevel(ByRef anaPond As ClsAnaPondOne, ByRef evaluation As ClsOutflowControlEvaluation)
        Dim timeVmax As Long = 0
        Dim timeQinMax As Long = 0
        Dim timeQoutMax As Long = 0
        Dim vmax As Double = 0.0#
        ' The level peaks start far below zero so that any level, even a negative one, replaces
        ' them. With no sampled records, Hmax is reported as this starting value.
        Dim hmax As Double = -10000000000.0#
        Dim smax As Double = 0.0#
        Dim vamax As Double = 0.0#
        Dim hamax As Double = -10000000000.0#
        Dim samax As Double = 0.0#

        Dim QinMax As Double = 0.0#
        Dim QoutMax As Double = 0.0#
        Dim QsinMax As Double = 0.0#

        Dim dTotalTime As Long = 0
        Dim dVmaxondosu As Integer = 10                                 '時刻ごと選択時刻

        Dim rytQinMax1 As Double = 0.0#
        Dim rytSintoQinMax1 As Double = 0.0#
        Dim rytQoutMax1 As Double = 0.0#

        Dim dtimeOfFinalPond As Double = 0.0#
        Dim dQinOfTime As Double = 0.0#
        Dim dQinInOfTime As Double = 0.0#
        Dim dQinUpOfTime As Double = 0.0#
        Dim dFromQinOfTime As Double = 0.0#
        Dim dQoutOfTime As Double = 0.0#
        Dim dQsinOfTime As Double = 0.0#
        Dim ii As Integer

        For ii = 0 To anaPond.AnaBosaiCyosetu.Count - 1
            ' Every comparison is strict, so on a tie the earliest sampled record wins.
            If anaPond.AnaBosaiCyosetu(ii).Time Mod dVmaxondosu = 0 Then
                If anaPond.AnaBosaiCyosetu(ii).QinIn > rytQinMax1 Then
                    rytQinMax1 = anaPond.AnaBosaiCyosetu(ii).QinIn
                End If
                rytQoutMax1 = rytQinMax1
                If anaPond.AnaBosaiCyosetu(ii).Qin > QinMax Then
                    QinMax = anaPond.AnaBosaiCyosetu(ii).Qin
                    dQinInOfTime = anaPond.AnaBosaiCyosetu(ii).QinIn
                    dQinUpOfTime = anaPond.AnaBosaiCyosetu(ii).QinUp
                    timeQinMax = anaPond.AnaBosaiCyosetu(ii).Time
                End If
                If anaPond.AnaBosaiCyosetu(ii).Qout > QoutMax Then
                    QoutMax = anaPond.AnaBosaiCyosetu(ii).Qout
                    timeQoutMax = anaPond.AnaBosaiCyosetu(ii).Time
                End If
                If anaPond.AnaBosaiCyosetu(ii).QoutSin > QsinMax Then
                    QsinMax = anaPond.AnaBosaiCyosetu(ii).QoutSin
                End If
                If anaPond.AnaBosaiCyosetu(ii).WaterLevel > hmax Then
                    hmax = anaPond.AnaBosaiCyosetu(ii).WaterLevel
                    vmax = anaPond.AnaBosaiCyosetu(ii).WaterVol
                    smax = anaPond.AnaBosaiCyosetu(ii).WaterMenseki
                    timeVmax = anaPond.AnaBosaiCyosetu(ii).Time
                    dQinOfTime = anaPond.AnaBosaiCyosetu(ii).QinIn
                    dFromQinOfTime = anaPond.AnaBosaiCyosetu(ii).QinUp
                    dQoutOfTime = anaPond.AnaBosaiCyosetu(ii).Qout
                    dQsinOfTime = anaPond.AnaBosaiCyosetu(ii).QoutSin
                End If
                ' TotalTimeOfCalc ends as the Time of the last sampled record in list order, which
                ' is the largest Time only if the list is in time order.
                dTotalTime = anaPond.AnaBosaiCyosetu(ii).Time
            End If
        Next
        evaluation.RyuikiQinMax = rytQinMax1                                  '流域Ｑｉｎ流入量
        evaluation.RyuikiSintoMax = rytSintoQinMax1                            '流域Ｑｓｉｎ流入量
        evaluation.RyuikiQoutMax = rytQoutMax1                                  '流域Ｑｏ流入量
        evaluation.TimeOfVmMax = timeVmax                                      '最大貯留量の到達時間
        evaluation.TimeOfQinMax = timeQinMax                                  '最大ピーク流量到達時間
        evaluation.TimeOfQoutMax = timeQoutMax                                  '最大流出流量到達時間
        evaluation.TotalTimeOfCalc = dTotalTime                                     '外線流入における計算時間
        evaluation.TotalTimeHantei = anaPond.AnaBosaiEndFlag                                '外線流入の判定時間
        evaluation.QinMax = QinMax                                           '流入管ピーク流量
        evaluation.QoutMax = QoutMax                                         '流出管ピーク流量
        evaluation.QsinMax = QsinMax
        evaluation.Vmax = vmax                                           '計算最大貯留量
        evaluation.Hmax = hmax                                           '計算最大水位
        evaluation.Smax = smax                                           '貯留池水面積
        evaluation.Vmax2 = vamax
        evaluation.Hmax2 = hamax
        evaluation.Smax2 = samax
        evaluation.TimeOfFinalPond = CType(dtimeOfFinalPond, Long)
        evaluation.RyuikiQinOfTime = dQinOfTime
        evaluation.FromQinOfTime = dFromQinOfTime
        evaluation.QoutOfTime = dQoutOfTime
        evaluation.QsinOfTime = dQsinOfTime

    End Sub

    ''' <summary>
    ''' Uses the same scan and sampling as SummarizeBosaiPondLevel, plus a separate peak of
    ''' TankLevel. The record holding that peak also supplies TankVol and TankMenseki for Vmax2 and
    ''' Smax2. Used for plan type 0 when PondPlan2sousiki is 1.
    ''' </summary>
    Private Shared Sub SummarizeBosaiPondTank(ByRef anaPond As ClsAnaPondOne, ByRef evaluation As ClsOutflowControlEvaluation)
        Dim timeVmax As Long = 0
        Dim timeQinMax As Long = 0
        Dim timeQoutMax As Long = 0
        Dim vmax As Double = 0.0#
        Dim hmax As Double = -10000000000.0#
        Dim smax As Double = 0.0#
        Dim vamax As Double = 0.0#
        Dim hamax As Double = -10000000000.0#
        Dim samax As Double = 0.0#

        Dim QinMax As Double = 0.0#
        Dim QoutMax As Double = 0.0#
        Dim QsinMax As Double = 0.0#

        Dim dTotalTime As Long = 0
        Dim dVmaxondosu As Integer = 10                                 '時刻ごと選択時刻

        Dim rytQinMax1 As Double = 0.0#
        Dim rytSintoQinMax1 As Double = 0.0#
        Dim rytQoutMax1 As Double = 0.0#

        Dim dtimeOfFinalPond As Double = 0.0#
        Dim dQinOfTime As Double = 0.0#
        Dim dQinInOfTime As Double = 0.0#
        Dim dQinUpOfTime As Double = 0.0#
        Dim dFromQinOfTime As Double = 0.0#
        Dim dQoutOfTime As Double = 0.0#
        Dim dQsinOfTime As Double = 0.0#
        Dim ii As Integer

        For ii = 0 To anaPond.AnaBosaiCyosetu.Count - 1
            If anaPond.AnaBosaiCyosetu(ii).Time Mod dVmaxondosu = 0 Then
                If anaPond.AnaBosaiCyosetu(ii).QinIn > rytQinMax1 Then
                    rytQinMax1 = anaPond.AnaBosaiCyosetu(ii).QinIn
                End If
                rytQoutMax1 = rytQinMax1
                If anaPond.AnaBosaiCyosetu(ii).Qin > QinMax Then
                    QinMax = anaPond.AnaBosaiCyosetu(ii).Qin
                    dQinInOfTime = anaPond.AnaBosaiCyosetu(ii).QinIn
                    dQinUpOfTime = anaPond.AnaBosaiCyosetu(ii).QinUp
                    timeQinMax = anaPond.AnaBosaiCyosetu(ii).Time
                End If
                If anaPond.AnaBosaiCyosetu(ii).Qout > QoutMax Then
                    QoutMax = anaPond.AnaBosaiCyosetu(ii).Qout
                    timeQoutMax = anaPond.AnaBosaiCyosetu(ii).Time
                End If
                If anaPond.AnaBosaiCyosetu(ii).QoutSin > QsinMax Then
                    QsinMax = anaPond.AnaBosaiCyosetu(ii).QoutSin
                End If
                If anaPond.AnaBosaiCyosetu(ii).WaterLevel > hmax Then
                    hmax = anaPond.AnaBosaiCyosetu(ii).WaterLevel
                    vmax = anaPond.AnaBosaiCyosetu(ii).WaterVol
                    smax = anaPond.AnaBosaiCyosetu(ii).WaterMenseki
                    timeVmax = anaPond.AnaBosaiCyosetu(ii).Time
                    dQinOfTime = anaPond.AnaBosaiCyosetu(ii).QinIn
                    dFromQinOfTime = anaPond.AnaBosaiCyosetu(ii).QinUp
                    dQoutOfTime = anaPond.AnaBosaiCyosetu(ii).Qout
                    dQsinOfTime = anaPond.AnaBosaiCyosetu(ii).QoutSin
                End If
                ' The tank peak is tracked on its own, so it can come from a different record than
                ' the water-level peak.
                If anaPond.AnaBosaiCyosetu(ii).TankLevel > hamax Then
                    hamax = anaPond.AnaBosaiCyosetu(ii).TankLevel
                    vamax = anaPond.AnaBosaiCyosetu(ii).TankVol
                    samax = anaPond.AnaBosaiCyosetu(ii).TankMenseki
                End If
                dTotalTime = anaPond.AnaBosaiCyosetu(ii).Time
            End If
        Next
        evaluation.RyuikiQinMax = rytQinMax1                                  '流域Ｑｉｎ流入量
        evaluation.RyuikiSintoMax = rytSintoQinMax1                            '流域Ｑｓｉｎ流入量
        evaluation.RyuikiQoutMax = rytQoutMax1                                  '流域Ｑｏ流入量
        evaluation.TimeOfVmMax = timeVmax                                      '最大貯留量の到達時間
        evaluation.TimeOfQinMax = timeQinMax                                  '最大ピーク流量到達時間
        evaluation.TimeOfQoutMax = timeQoutMax                                  '最大流出流量到達時間
        evaluation.TotalTimeOfCalc = dTotalTime                                     '外線流入における計算時間
        evaluation.TotalTimeHantei = anaPond.AnaBosaiEndFlag                                '外線流入の判定時間
        evaluation.QinMax = QinMax                                           '流入管ピーク流量
        evaluation.QoutMax = QoutMax                                         '流出管ピーク流量
        evaluation.QsinMax = QsinMax
        evaluation.Vmax = vmax                                           '計算最大貯留量
        evaluation.Hmax = hmax                                           '計算最大水位
        evaluation.Smax = smax                                           '貯留池水面積
        evaluation.Vmax2 = vamax
        evaluation.Hmax2 = hamax
        evaluation.Smax2 = samax
        evaluation.TimeOfFinalPond = CType(dtimeOfFinalPond, Long)
        evaluation.RyuikiQinOfTime = dQinOfTime
        evaluation.FromQinOfTime = dFromQinOfTime
        evaluation.QoutOfTime = dQoutOfTime
        evaluation.QsinOfTime = dQsinOfTime

    End Sub

    ''' <summary>
    ''' Summary for plan type 1 from AnaSintoRyuiki, with every record counted and no Time sampling.
    ''' It keeps the peaks of Ru1, Ru2, Qi, Qs and Qo. The record with the largest Vo supplies H,
    ''' its Time and the flows at that moment.
    ''' </summary>
    Private Shared Sub SummarizeSintoRyuiki(ByRef anaPond As ClsAnaPondOne, ByRef evaluation As ClsOutflowControlEvaluation)
        Dim rytQinMax1 As Double = 0.0#
        Dim rytSintoQinMax1 As Double = 0.0#
        Dim rytQoutMax1 As Double = 0.0#
        Dim rytYukoRi As Double = 0.0#
        Dim rytSintoYukoRi As Double = 0.0#
        Dim rytQinMax As Double = 0.0#
        Dim rytSintoQinMax As Double = 0.0#
        Dim rytQoutMax As Double = 0.0#

        Dim vmax As Double = 0.0#
        ' Peaks start at 0 in this routine, so when no record has a positive Vo the level, time
        ' and moment flows stay 0. Smax and the tank peaks are never raised here.
        Dim hmax As Double = 0.0#
        Dim smax As Double = 0.0#
        Dim vamax As Double = 0.0#
        Dim hamax As Double = 0.0#
        Dim samax As Double = 0.0#
        Dim dtimeVmax As Double = 0.0#
        Dim dtimeOfFinalPond As Double
        Dim dQinOfTime As Double = 0.0#
        Dim dQinInOfTime As Double = 0.0#
        Dim dQinUpOfTime As Double = 0.0#
        Dim dFromQinOfTime As Double = 0.0#
        Dim dQoutOfTime As Double = 0.0#
        Dim dQsinOfTime As Double = 0.0#
        Dim i As Integer

        For i = 0 To anaPond.AnaSintoRyuiki.Count - 1
            If anaPond.AnaSintoRyuiki(i).Ru1 > rytYukoRi Then
                rytYukoRi = anaPond.AnaSintoRyuiki(i).Ru1
            End If
            If anaPond.AnaSintoRyuiki(i).Ru2 > rytSintoYukoRi Then
                rytSintoYukoRi = anaPond.AnaSintoRyuiki(i).Ru2
            End If
            If anaPond.AnaSintoRyuiki(i).Qi > rytQinMax Then
                rytQinMax = anaPond.AnaSintoRyuiki(i).Qi
                dQinInOfTime = anaPond.AnaSintoRyuiki(i).QiIn
                dQinUpOfTime = anaPond.AnaSintoRyuiki(i).QiUp
                rytQinMax1 = rytQinMax
            End If
            If anaPond.AnaSintoRyuiki(i).Qs > rytSintoQinMax Then
                rytSintoQinMax = anaPond.AnaSintoRyuiki(i).Qs
                rytSintoQinMax1 = rytSintoQinMax
            End If
            If anaPond.AnaSintoRyuiki(i).Qo > rytQoutMax Then
                rytQoutMax = anaPond.AnaSintoRyuiki(i).Qo
                rytQoutMax1 = rytQoutMax
            End If
            If anaPond.AnaSintoRyuiki(i).Vo > vmax Then
                vmax = anaPond.AnaSintoRyuiki(i).Vo
                hmax = anaPond.AnaSintoRyuiki(i).H
                dtimeVmax = anaPond.AnaSintoRyuiki(i).Time
                dQinOfTime = anaPond.AnaSintoRyuiki(i).QiIn
                dFromQinOfTime = anaPond.AnaSintoRyuiki(i).QiUp
                dQoutOfTime = anaPond.AnaSintoRyuiki(i).Qo
                dQsinOfTime = anaPond.AnaSintoRyuiki(i).Qs
            End If
        Next
        evaluation.RyuikiQinMax = rytQinMax1                                  '流域Ｑｉｎ流入量
        evaluation.RyuikiSintoMax = rytSintoQinMax1                            '流域Ｑｓｉｎ流入量
        evaluation.RyuikiQoutMax = rytQoutMax1                                  '流域Ｑｏ流入量
        evaluation.RyuikiYukoRiMax = rytYukoRi
        evaluation.RyuikiSintoYukoRiMax = rytSintoYukoRi
        evaluation.TimeOfVmMax = CType(dtimeVmax, Long)                                      '最大貯留量の到達時間
        evaluation.QinMax = rytQinMax                                        '流入管ピーク流量
        evaluation.QoutMax = rytQoutMax                                         '流出管ピーク流量
        evaluation.QsinMax = rytSintoQinMax
        evaluation.Vmax = vmax                                           '計算最大貯留量
        evaluation.Hmax = hmax                                           '計算最大水位
        evaluation.Smax = smax                                           '貯留池水面積
        evaluation.Vmax2 = vamax
        evaluation.Hmax2 = hamax
        evaluation.Smax2 = samax
        ' dtimeOfFinalPond is declared without a value and holds 0 here. PutAnaOutFlowControl
        ' replaces TimeOfFinalPond with TimeOfVmMax for this plan type.
        evaluation.TimeOfFinalPond = CType(dtimeOfFinalPond, Long)
        evaluation.RyuikiQinOfTime = dQinOfTime
        evaluation.FromQinOfTime = dFromQinOfTime
        evaluation.QoutOfTime = dQoutOfTime
        evaluation.QsinOfTime = dQsinOfTime

    End Sub


    ''' <summary>
    ''' Summary for plan type 2 from AnaAllRyusyutuiki, with every record counted. It keeps the peak
    ''' of QiIn. The record with the largest Qo supplies its Time, stored as TimeOfFinalPond,
    ''' together with QiIn and QiUp at that moment.
    ''' </summary>
    Private Shared Sub SummarizeAllRyusyutuiki(ByRef anaPond As ClsAnaPondOne, ByRef evaluation As ClsOutflowControlEvaluation)
        Dim rytQinMax1 As Double = 0.0#
        Dim rytSintoQinMax1 As Double = 0.0#
        Dim rytQoutMax1 As Double = 0.0#
        Dim rytQinMax As Double = 0.0#
        Dim rytSintoQinMax As Double = 0.0#
        Dim rytQoutMax As Double = 0.0#

        Dim vmax As Double = 0.0#
        Dim hmax As Double = 0.0#
        Dim smax As Double = 0.0#
        Dim vamax As Double = 0.0#
        Dim hamax As Double = 0.0#
        Dim samax As Double = 0.0#
        Dim dtimeVmax As Double = 0.0#
        Dim dtimeOfFinalPond As Double
        Dim dQinOfTime As Double = 0.0#
        Dim dQinInOfTime As Double = 0.0#
        Dim dFromQinOfTime As Double = 0.0#
        Dim dQoutOfTime As Double = 0.0#
        Dim dQsinOfTime As Double = 0.0#
        Dim i As Integer

        For i = 0 To anaPond.AnaAllRyusyutuiki.Count - 1
            If anaPond.AnaAllRyusyutuiki(i).QiIn > rytQinMax1 Then
                rytQinMax1 = anaPond.AnaAllRyusyutuiki(i).QiIn
                rytQinMax = anaPond.AnaAllRyusyutuiki(i).QiIn
            End If
            If anaPond.AnaAllRyusyutuiki(i).Qo > rytQoutMax1 Then
                rytQoutMax1 = anaPond.AnaAllRyusyutuiki(i).Qo
                dQinOfTime = anaPond.AnaAllRyusyutuiki(i).QiIn
                Dim dQinUp As Double = anaPond.AnaAllRyusyutuiki(i).QiUp
                rytQoutMax = rytQoutMax1
                ' PutAnaOutFlowControl overwrites TimeOfFinalPond only for other plan types, so
                ' this Time is kept. If no Qo is above 0, it stays 0.
                dtimeOfFinalPond = anaPond.AnaAllRyusyutuiki(i).Time
                dQinInOfTime = dQinOfTime
                dFromQinOfTime = dQinUp
                dQoutOfTime = rytQoutMax
            End If
        Next
        evaluation.RyuikiQinMax = rytQinMax1                                  '流域Ｑｉｎ流入量
        evaluation.RyuikiSintoMax = rytSintoQinMax1                            '流域Ｑｓｉｎ流入量
        evaluation.RyuikiQoutMax = rytQinMax                                  '流域Ｑｏ流入量
        ' dtimeVmax and the volume, level and area peaks are never raised in this routine, so
        ' these fields are written as 0.
        evaluation.TimeOfVmMax = CType(dtimeVmax, Long)                                      '最大貯留量の到達時間
        evaluation.QinMax = rytQoutMax1                                        '流入管ピーク流量
        evaluation.QoutMax = rytQoutMax                                         '流出管ピーク流量
        evaluation.QsinMax = rytSintoQinMax
        evaluation.Vmax = vmax                                           '計算最大貯留量
        evaluation.Hmax = hmax                                           '計算最大水位
        evaluation.Smax = smax                                           '貯留池水面積
        evaluation.Vmax2 = vamax
        evaluation.Hmax2 = hamax
        evaluation.Smax2 = samax
        evaluation.TimeOfFinalPond = CType(dtimeOfFinalPond, Long)
        evaluation.RyuikiQinOfTime = dQinInOfTime
        evaluation.FromQinOfTime = dFromQinOfTime
        evaluation.QoutOfTime = dQoutOfTime
        evaluation.QsinOfTime = dQsinOfTime
    End Sub

    ''' <summary>
    ''' Only QoutMax and TimeOfQoutMax are written, and every other field keeps what the caller set.
    ''' The Time of the peak QoutDw goes to TimeOfQoutMax. Records are sampled by the same Time mod
    ''' 10 rule as the pond summaries.
    ''' </summary>
    Private Shared Sub SummarizeDwOutflow(ByRef anaPond As ClsAnaPondOne, ByRef evaluation As ClsOutflowControlEvaluation)
        Dim dwdMax As Double = 0.0#
        Dim timeQ As Double = 0.0#

        Dim dVmaxondosu As Integer = 10                                 '時刻ごと選択時刻

        Dim i As Integer


        For i = 0 To anaPond.AnaBosaiCyosetu.Count - 1
            If anaPond.AnaBosaiCyosetu(i).Time Mod dVmaxondosu = 0 Then
                If anaPond.AnaBosaiCyosetu(i).QoutDw > dwdMax Then
                    dwdMax = anaPond.AnaBosaiCyosetu(i).QoutDw
                    timeQ = anaPond.AnaBosaiCyosetu(i).Time
                End If
            End If
        Next
        ' If no sampled record has a QoutDw above 0, both fields are written as 0.
        evaluation.QoutMax = dwdMax
        evaluation.TimeOfQoutMax = CLng(timeQ)

    End Sub

    ''' <summary>
    ''' The Put and Get members from here on are thin public entry points that pass their arguments
    ''' unchanged to the routine they call.
    ''' </summary>
    Public Shared Sub PutAnaPond(ByVal AnaPond As ClsBo2AnaData.ClsAnaPondOne)
        SetAnaPond(AnaPond)
    End Sub

    ''' <summary>
    ''' Builds one evaluation per call for the given pond. It copies GuidValue, PondPlanZokusei, HWL
    ''' and Qc from the input, zeros the tank peaks, runs the summary chosen by plan type and
    ''' appends the result. Nothing looks for an earlier entry with the same GuidValue, so two calls
    ''' for one pond add two entries.
    ''' </summary>
    Public Shared Sub PutAnaOutFlowControl(ByVal inpPond As ClassBO2Data.ClsBo2Data.ClsPondOneData, ByVal AnaPond As ClsBo2AnaData.ClsAnaPondOne, ByVal AnaOutflowControl As List(Of ClsBo2AnaData.ClsOutflowControlEvaluation))
        Dim Json As ClsBo2AnaData.ClsOutflowControlEvaluation = New ClsBo2AnaData.ClsOutflowControlEvaluation
        Json.GuidValue = inpPond.GuidValue
        Json.PondPlanZokusei = inpPond.PondPlanZokusei
        ' These zeros remain for plan type 3, whose summary does not write these fields; the other
        ' summaries overwrite them.
        Json.Vmax2 = 0.0#
        Json.Hmax2 = 0.0#
        Json.Smax2 = 0.0#
        Json.HWL = inpPond.PondShapeHWL
        Json.Qc = inpPond.Qc                       '堤頂水位(ここでは、Qcを流入管渠の１０年確率の断面決定水位とする）
        ' PondPlanZokusei 0 splits again on PondPlan2sousiki. Any value outside 0 to 3 runs no
        ' summary, and the entry is still added with only the fields set above.
        Select Case inpPond.PondPlanZokusei
            Case 0  '一般流下型（囲い型を含む）
                If inpPond.PondPlan2sousiki = 1 Then '堤塘型
                    SummarizeBosaiPondTank(AnaPond, Json)
                Else
                    SummarizeBosaiPondLevel(AnaPond, Json)
                End If
            Case 1  '水路貯留型
                SummarizeSintoRyuiki(AnaPond, Json)
            Case 2  '全流量配分型（Ｔ型分水工）
                SummarizeAllRyusyutuiki(AnaPond, Json)
            Case 3  '貯留排水型（地下河川、地下式トンネル）
                SummarizeDwOutflow(AnaPond, Json)
        End Select
        ' This runs after the summary, so except for type 2 TimeOfFinalPond ends equal to
        ' TimeOfVmMax. For those types it replaces whatever value the summary stored there.
        If inpPond.PondPlanZokusei <> 2 Then
            Json.TimeOfFinalPond = Json.TimeOfVmMax
        End If
        AnaOutflowControl.Add(Json)
    End Sub

    Public Shared Sub PutAnaOutFlowOfTime(ByVal inpPond As ClassBO2Data.ClsBo2Data.ClsPondOneData, ByVal AnaPond As ClsBo2AnaData.ClsAnaPondOne, ByVal AnaOutflow As ClsBo2AnaData.ClsOutflowControlEvaluation, ByVal Time As Long)
        ' Passes the pond input, its results, the evaluation and the time straight to
        ' ApplyFinalPondOutflow.
        ApplyFinalPondOutflow(inpPond, AnaPond, AnaOutflow, Time)
    End Sub

    Public Shared Function GetAnaPond() As ClsBo2AnaData.ClsAnaPondOne
        GetAnaPond = GetCurrentAnaPond()
    End Function

    Public Shared Function GetAnaOutFlow(Pi As Integer, Pj As Integer) As ClsBo2AnaData.ClsOutflowControlEvaluation
        GetAnaOutFlow = FindOutflowControl(Pi, Pj)
    End Function

    Public Shared Sub PutAnaKasen(ByRef AnaKasen As ClsBo2AnaData.ClsAnaPondOne)
        SetKasenData(AnaKasen)
    End Sub

    Public Shared Function GetAnaKasen(Pi As Integer, Pj As Integer) As ClsBo2AnaData.ClsAnaPondOne
        GetAnaKasen = FindKasenData(Pi, Pj)
    End Function

#End Region


End Class
