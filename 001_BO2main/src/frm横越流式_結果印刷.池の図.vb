' Builds the report's pond-network diagram and the water-level/area/volume chart as metafile
' pictures, picks which time steps to print, and numbers the blocks and columns a report needs.
' The drawing methods share the fields _pondData, _anaPondOne and _outflowEvaluation: each pass
' loads them for one pond, then calls DrawPondSymbol and one label helper, which read those fields
' instead of taking arguments, so the fields must be set first. DrawAllPondGraphs walks rows (dan)
' and ponds down to _activePondI on a 210 by 297 coordinate page, and hands off to DrawPondGraph
' when _activePondJ is above 1. CreateReportGraph writes the title, renders the diagram and
' reserves the sheet cells for it.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports BochoApp

Partial Public Class frm横越流式_結果印刷
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Current pond's input data; the row and pond loops overwrite it, and DrawPondSymbol and the
    ''' label helpers read whatever was loaded last.
    ''' </summary>
    Dim _pondData As ClassBO2Data.ClsBo2Data.ClsPondOneData
    ''' <summary>
    ''' Row (dan) index of the selected pond; rows below it are never drawn or counted.
    ''' </summary>
    Dim _activePondI As Integer
    ''' <summary>
    ''' Pond number of the selected pond within its row; a value above 1 switches the diagram and
    ''' AssignPondIndices to that single pond.
    ''' </summary>
    Dim _activePondJ As Integer
    ''' <summary>
    ''' Analysis results (rain and outflow series) for the current pond, read by FindPeakRainfall
    ''' and MarkYokoBosaiOutputFlags.
    ''' </summary>
    Dim _anaPondOne As ClassBO2Calc.ClsBo2AnaData.ClsAnaPondOne
    ''' <summary>
    ''' Outflow evaluation for the current pond, whose peak and time-based flows are printed by the
    ''' label helpers.
    ''' </summary>
    Dim _outflowEvaluation As ClassBO2Calc.ClsBo2AnaData.ClsOutflowControlEvaluation
    ''' <summary>
    ''' Sheet whose column widths SetColumnWidths adjusts.
    ''' </summary>
    Dim _sheet As SheetView
    ''' <summary>
    ''' Page number placed, as wide characters, at the start of the graph title.
    ''' </summary>
    Dim _pageIndex As Integer

    ''' <summary>
    ''' Value converted to an integer and passed to SetupPrintPage.
    ''' </summary>
    Dim _currentTag As Object
    ''' <summary>
    ''' Returns slope and offset of the line v = slope * u + offset through (u1, v1) and (u2, v2);
    ''' e.g. (0, 1) and (2, 5) give slope 2 and offset 1. When the u values coincide within 1e-9 no
    ''' slope exists, so a flat line is returned instead.
    ''' </summary>
    Private Sub ComputeLineCoefficients(ByVal v1 As Double, ByVal u1 As Double, ByVal v2 As Double, ByVal u2 As Double, ByRef slope As Double, ByRef offset As Double)
        If ClassBO2Calc.Α.AbsoluteValue01(u2 - u1) <= 0.000000001 Then
            ' Equal points give a flat line at v1; the same u with different v gives a flat line
            ' at the midpoint of v1 and v2, e.g. v 3 and 7 give offset 5.
            If ClassBO2Calc.Α.AbsoluteValue02(v2 - v1) <= 0.000000001 Then
                slope = 0
                offset = v1
            Else
                slope = 0
                offset = (v1 + v2) / 2
            End If
        Else
            slope = (v2 - v1) / (u2 - u1)
            ' Offset solves v1 = slope * u1 + offset, so the line passes through the first point.
            offset = -slope * u1 + v1
        End If
    End Sub

    ''' <summary>
    ''' Compares rainfall settings of the current pond with another; any difference in a compared
    ''' field yields False. Comparison stops at the first mismatch in ElseIf order, and fields are
    ''' compared only where the chosen RainHakei uses them.
    ''' </summary>
    Private Function IsSamePondData(ByVal other As ClassBO2Data.ClsBo2Data.ClsPondOneData) As Boolean
        'True なら継続　：False ならリセット必要

        IsSamePondData = True

        If _pondData.RainHakei <> other.RainHakei Then
            IsSamePondData = False
        ElseIf _pondData.RainHakei = 1 AndAlso _pondData.RainHakeiNextPos <> other.RainHakeiNextPos Then
            IsSamePondData = False
        ElseIf _pondData.RainHakei = 3 AndAlso _pondData.PeakRatio <> other.PeakRatio Then
            IsSamePondData = False
        ElseIf _pondData.RainContinueTime <> other.RainContinueTime Then
            IsSamePondData = False
        Else
            ' For RainHakei 4 or above the probability year and intensity-formula fields are not
            ' compared, so differences there still return True.
            If _pondData.RainHakei >= 4 Then
            Else
                If _pondData.RainKakurituNen <> other.RainKakurituNen Then
                    IsSamePondData = False
                ElseIf _pondData.TiTani <> other.TiTani Then
                    IsSamePondData = False
                ElseIf _pondData.SikiNum <> other.SikiNum Then
                    IsSamePondData = False
                ElseIf _pondData.a1 <> other.a1 Then
                    IsSamePondData = False
                ElseIf _pondData.b1 <> other.b1 Then
                    IsSamePondData = False
                ElseIf _pondData.n1 <> other.n1 Then
                    IsSamePondData = False
                ElseIf _pondData.m1 <> other.m1 Then
                    IsSamePondData = False
                ElseIf _pondData.SikiNum = 1 Then
                    If _pondData.SikiGoseiHo <> other.SikiGoseiHo Then
                        IsSamePondData = False
                    ElseIf _pondData.SikiGoseiHo = 0 AndAlso _pondData.SikiChangeTime <> other.SikiChangeTime Then
                        IsSamePondData = False
                    ElseIf _pondData.a2 <> other.a2 Then
                        IsSamePondData = False
                    ElseIf _pondData.b2 <> other.b2 Then
                        IsSamePondData = False
                    ElseIf _pondData.n2 <> other.n2 Then
                        IsSamePondData = False
                    ElseIf _pondData.m2 <> other.m2 Then
                        IsSamePondData = False
                    End If
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Draws one pond with its inflow labels; does nothing unless the pond's status is 9. Loads the
    ''' three shared fields for pond _activePondJ before drawing, because DrawPondSymbol and the
    ''' label helpers read them.
    ''' </summary>
    Private Sub DrawPondGraph()
        Dim meta As New classGraMod.clsMetafile
        Dim symX, symY, startX, startY, endX, endY As Double
        Dim qIn As Double = 0

        If AppGlobals.Bo2data.GetPondStatus(_activePondJ) <> 9 Then
            Exit Sub

        Else
            _pondData = AppGlobals.Bo2data.GetPondOneData(_activePondJ)
            _anaPondOne = ClassBO2Calc.GetAnaPond()
            _outflowEvaluation = ClassBO2Calc.GetAnaOutFlow(_activePondI, _activePondJ)

            Dim picWidth As Integer = 768
            ' Picture height keeps the 210:297 page ratio: 768 * 297 / 210 is about 1086.2,
            ' rounded by CInt to 1086.
            Dim picHeight As Integer = CInt(picWidth * 297 / 210)

            meta.SetPicture(picWidth, picHeight, 10.5)

            ' Coordinates span -1..211 across and -1..298 up, giving a one-unit margin around the
            ' 210 by 297 page.
            meta.Window(-1, 211, -1, 298)
            symX = 105
            symY = 287
            ' Symbol sits centred near the top; the stem starts 20 below it and runs 60 further
            ' down, e.g. from 267 to 207.
            DrawPondSymbol(meta, symX, symY, 25, 20)

            startX = symX
            startY = symY - 20
            endX = startX
            endY = startY - 60
            ' Attributes 0, 1 and 2 all label RyuikiQinMax with totals shown; any other attribute
            ' draws the symbol only.
            Select Case _pondData.PondPlanZokusei
                Case 0 '樹型ダムの場合

                    qIn = _outflowEvaluation.RyuikiQinMax
                    DrawTreeFlowLabels(meta, startX, startY, endX, endY, 25, 15, True, qIn, -1, -1)
                Case 1
                    qIn = _outflowEvaluation.RyuikiQinMax
                    DrawParallelFlowLabels(meta, startX, startY, endX, endY, 25, 15, True, qIn, -1, -1)
                Case 2
                    qIn = _outflowEvaluation.RyuikiQinMax
                    DrawFlowLabels(meta, startX, startY, endX, endY, 25, 15, True, qIn, -1, -1)

            End Select
            meta.DisposePicture()


        End If
    End Sub

    ''' <summary>
    ''' Lays out every pond of rows 1 up to _activePondI as a tree on one picture, keeping a running
    ''' flow total and joining each row to the one above through pond 1 of each row.
    ''' </summary>
    Private Sub DrawAllPondGraphs()
        Dim dan As Integer
        Dim meta As New classGraMod.clsMetafile
        Dim symX, symY, nodeX, nodeY, labelX, labelY, lineX, lineY As Double
        Dim originX As Double = 0
        Dim rowY As Double
        Dim qSum As Double
        Dim linkX, linkY As Double
        Dim pondPitch As Double
        Dim rowPitch As Double
        Dim stemLength As Double
        Dim pageWidth As Integer = 210
        Dim pageHeight As Integer = 297
        Dim isLast As Boolean = False
        Dim danCount As Integer = AppGlobals.Bo2data.PondDansu
        Dim maxPonds As Integer = 0

        ' Widest row sets the horizontal spacing; rows 1 to danCount - 1 are scanned.
        For dan = 1 To danCount - 1
            If AppGlobals.Bo2data.PondDanNum(dan) > maxPonds Then maxPonds = AppGlobals.Bo2data.PondDanNum(dan)
        Next

        ' Two extra pitches leave room at the left, e.g. 3 ponds give 210 / 5 = 42 units per pond.
        pondPitch = pageWidth / (maxPonds + 2)      '流域間隔
        If danCount = 1 Then
            ' A single row still gets half a page, so the stem length stays within the page.
            rowPitch = pageHeight / 2
        Else
            rowPitch = pageHeight / danCount
        End If

        ' Stem length splits what is left of a row after 15 + 10 units by 3.5; e.g. three rows
        ' give (99 - 25) / 3.5, about 21.1.
        stemLength = (rowPitch - 15 - 10) / 3.5

        qSum = 0
        ' A pond other than the first in its row shows only that pond's diagram.
        If _activePondJ > 1 Then
            DrawPondGraph()
        Else
            ' x = 2 * pondPitch is the trunk column that side branches join.
            originX = 2 * pondPitch

            rowY = pageHeight - 10

            Dim picWidth As Integer = 768
            Dim picHeight As Integer = CInt(picWidth * 297 / 210)

            meta.SetPicture(picWidth, picHeight, 10.5)
            meta.Window(-1, pageWidth + 1, -1, pageHeight + 1)

            For dan = 1 To 5
                ' Once the row count is reached the counter jumps to 5, so the bottom row is drawn
                ' as row 5 and the loop ends after it.
                If dan >= AppGlobals.Bo2data.PondDansu Then dan = 5

                If dan > _activePondI Then
                    '下流端までは対象としない
                    Exit For
                End If
                For pondNo As Integer = 1 To AppGlobals.Bo2data.PondDanNum(dan)
                    ' Ponds whose status is not 9 are skipped and add nothing to the total.
                    If AppGlobals.Bo2data.GetPondStatus(pondNo) <> 9 Then Continue For

                    _pondData = AppGlobals.Bo2data.GetPondOneData(pondNo)
                    _anaPondOne = ClassBO2Calc.GetAnaPond()
                    _outflowEvaluation = ClassBO2Calc.GetAnaOutFlow(dan, pondNo)

                    Select Case _pondData.PondPlanZokusei

                        Case 0
                            ' Attributes 0-2 add their peak inflow to the running total and
                            ' attribute 3 adds its peak outflow, so each later label shows the sum
                            ' of everything drawn so far.
                            qSum += _outflowEvaluation.RyuikiQinMax
                        Case 1
                            qSum += _outflowEvaluation.RyuikiQinMax
                        Case 2
                            qSum += _outflowEvaluation.RyuikiQinMax
                        Case 3
                            qSum += _outflowEvaluation.QoutMax
                        Case Else
                    End Select
                    ' Row 1 spreads ponds from x = 2 * pondPitch; in later rows pond 1 sits at x =
                    ' pondPitch, half a row above its row line, and the rest keep the row-1
                    ' spacing.
                    If dan = 1 Then
                        symX = pondPitch * (pondNo + 1)
                        symY = rowY
                    Else
                        If pondNo = 1 Then
                            symX = pondPitch
                            symY = rowY + rowPitch / 2
                        Else
                            symX = pondPitch * (pondNo + 1)
                            symY = rowY
                        End If
                    End If
                    DrawPondSymbol(meta, symX, symY, 20, 15)
                    ' Further positions are measured from the bottom of the symbol.
                    symY = symY - 15
                    If dan = 1 Then
                        nodeX = symX
                        nodeY = symY - stemLength
                        labelX = symX    '表示位置　中央
                        labelY = nodeY - 10
                        lineX = symX     'ラインの中央
                        lineY = labelY - stemLength
                    Else
                        ' Pond 1 of a later row takes its node on the trunk column at the row
                        ' line, with its label a stem length above.
                        If pondNo = 1 Then
                            nodeX = 2 * pondPitch
                            nodeY = rowY

                            labelX = 2 * pondPitch   '表示位置　中央
                            labelY = rowY + stemLength
                            lineX = nodeX     'ラインの中央
                            lineY = nodeY - 10

                        Else
                            '次の流域の表示
                            nodeX = symX
                            nodeY = symY - stemLength

                            labelX = symX    '表示位置　中央
                            labelY = nodeY - 10

                            lineX = symX     'ラインの中央
                            lineY = labelY - stemLength
                        End If
                    End If
                    isLast = False
                    ' Pond 1 of rows after the first is labelled with the running total, and only
                    ' a row numbered 5 shows the full total block.
                    If dan > 1 And pondNo = 1 Then
                        If dan = 5 Then
                            isLast = True
                        End If

                        Select Case _pondData.PondPlanZokusei
                            Case 0 '樹型ダムの場合
                                DrawTreeFlowLabels(meta, symX, symY, nodeX, nodeY, 20, 10, isLast, qSum, labelX, labelY)
                            Case 1
                                DrawParallelFlowLabels(meta, symX, symY, nodeX, nodeY, 20, 10, isLast, qSum, labelX, labelY)
                            Case 2
                                DrawFlowLabels(meta, symX, symY, nodeX, nodeY, 20, 10, isLast, qSum)
                            Case 3
                                DrawTimeLabels(meta, symX, symY, labelX, labelY, 20, 10, isLast, qSum)

                        End Select

                    Else
                        ' Other ponds show only their own values; -1 for the x position keeps the
                        ' helper's default.
                        Select Case _pondData.PondPlanZokusei
                            Case 0 '樹型ダムの場合
                                DrawTreeFlowLabels(meta, symX, symY, nodeX, nodeY, 20, 10, False, qSum, -1, lineY)
                            Case 1
                                DrawParallelFlowLabels(meta, symX, symY, nodeX, nodeY, 20, 10, False, qSum, -1, lineY)
                            Case 2
                                DrawFlowLabels(meta, symX, symY, nodeX, nodeY, 20, 10, False, qSum, -1, lineY)
                            Case 3
                                DrawTimeLabels(meta, symX, symY, labelX, labelY, 20, 10, isLast, qSum, -1, lineY)

                        End Select

                    End If

                    ' Row 1 pond 1 stores its label point as the link; each later pond 1 draws a
                    ' line from the stored link to its node, then stores its own line point for
                    ' the next row.
                    If pondNo = 1 Then
                        If dan = 1 Then
                            linkX = labelX : linkY = labelY
                        Else

                            meta.Line(linkX, linkY, nodeX, nodeY)
                            linkX = lineX : linkY = lineY
                        End If
                    Else
                        ' Side ponds drop a line from label to line point, then a horizontal line
                        ' back to the trunk column.
                        meta.Line(labelX, labelY, lineX, lineY)
                        meta.Line(originX, lineY, lineX, lineY)
                    End If

                Next

                '次の段のため
                rowY -= rowPitch
            Next
            meta.DisposePicture()
        End If
    End Sub

    ''' <summary>
    ''' Draws the current pond's symbol centred on centerX with its base at baseY. Attributes 0-2
    ''' get a triangle whose apex lies height below the base, labelled with its short name and its
    ''' peak inflow; attribute 3 gets a circle; other values draw nothing.
    ''' </summary>
    Private Sub DrawPondSymbol(ByVal meta As classGraMod.clsMetafile, ByVal centerX As Double, ByVal baseY As Double, _
                   ByVal width As Double, ByVal height As Double)
        Dim x1, y1, x2, y2 As Double
        Dim text As String = ""

        Select Case _pondData.PondPlanZokusei
            Case 0, 1, 2

                '左上の座標
                x1 = centerX - width / 2.0 : x2 = centerX + width / 2.0

                y1 = baseY : y2 = y1
                meta.Line(x1, y1, x2, y2)
                meta.Line(x1, y1, centerX, baseY - height)
                meta.Line(x2, y2, centerX, baseY - height)

                text = "流域"
                ' Label offsets are multiplied by the metafile scale factor so they stay a fixed
                ' size whatever the window size.
                meta.Text(centerX, baseY - (height / 3), text, 8, 4)

                text = _pondData.ShortName
                meta.Text(centerX, baseY + 3 * meta.GetScakeFactorY(), text, 8, 7)

                x1 = centerX + 3 * meta.GetScakeFactorX()
                y1 = baseY - height

                text = CompatHelpers.ConcatStringsA(CompatHelpers.FormatObjectText(_outflowEvaluation.RyuikiQinMax, "#0.0000"), "(m3/s)")
                meta.Text(x1, y1, text, 8, 0)
            Case 3
                'ハイドロ
                x1 = centerX - height / 2.0 : x2 = centerX + height / 2.0
                y1 = baseY : y2 = baseY - height
                meta.Circle(x1, y1, x2, y2)
                text = "ハイドロ"
                meta.Text(centerX, baseY - height / 2, text, 8, 4)
                text = _pondData.ShortName
                meta.Text(centerX, baseY + 3 * meta.GetScakeFactorY(), text, 8, 7)


            Case Else

        End Select

    End Sub
    ''' <summary>
    ''' Draws a connector from (x1, y1) to (x2, y2) and a stem of the given height below it, then
    ''' writes flow labels beside the stem. With showTotal it prints inflow, outflow, peak outflow
    ''' and the running total in braces; otherwise it prints the time-based outflow, a blue
    ''' &lt;Time&gt; tag and the peak inflow in parentheses.
    ''' </summary>
    Private Sub DrawFlowLabels(ByVal meta As classGraMod.clsMetafile, ByVal x1 As Double, ByVal y1 As Double, _
                   ByVal x2 As Double, ByVal y2 As Double, _
                   ByVal width As Double, ByVal height As Double, _
                   Optional ByVal showTotal As Boolean = False, _
                   Optional ByVal totalQ As Double = 0, _
                   Optional ByVal labelX As Double = -1, _
                   Optional ByVal labelY As Double = -1)

        Dim stemX, stemTopY, stemBottomY As Double
        Dim lineGap As Double = 3.5
        Dim label As String
        Dim blackBrush As System.Drawing.Brush = frm横越流式_詳細入力.τ.GetBlackBrush()
        Dim redBrush As System.Drawing.Brush = frm横越流式_詳細入力.τ.GetRedBrush()
        Dim blueBrush As System.Drawing.Brush = CompatHelpers.SolidBrushBlue03()
        Dim greenBrush As System.Drawing.Brush = CompatHelpers.SolidBrushGreen03()

        meta.Line(x1, y1, x2, y2)
        stemX = x2
        stemTopY = y2
        stemBottomY = y2 - height
        '放流能力
        meta.Line(x2, y2, stemX, stemBottomY)


        ' Read before the coordinates are reused, so the stem label uses this pond's peak outflow.
        Dim qoutMax As Double = _outflowEvaluation.RyuikiQoutMax

        If showTotal = True Then

            x1 = stemX + 5
            y1 = stemTopY
            label = CompatHelpers.ConcatThreeStringsA("Qi=", CompatHelpers.FormatObjectWith(_outflowEvaluation.RyuikiQinMax, "#0.0000"), " (m3/s)")
            meta.Text(x1, y1, label, 8, 0)

            'Qcが設定されており、QoutがQcを超える場合には赤色で描画する
            If _outflowEvaluation.Qc > 0 And _outflowEvaluation.RyuikiQoutMax > _outflowEvaluation.Qc Then
                meta.SetColor(redBrush)
            End If
            ' Each further line sits lineGap (3.5) units lower.
            y1 = y1 - lineGap
            label = CompatHelpers.ConcatThreeStringsB("Qo=", CompatHelpers.FormatObjectTwo(_outflowEvaluation.RyuikiQoutMax, "#0.0000"), " (m3/s)")

            meta.Text(x1, y1, label, 8, 0)
            meta.SetColor(blackBrush)
            x1 = stemX : y1 = y2 - 5
            label = CompatHelpers.ConcatStringsB(CompatHelpers.FormatObjectThree(qoutMax, "#0.0000"), " (m3/s)")
            meta.Text(x1, y1, label, 8, 1)

            y1 = y1 - lineGap
            label = CompatHelpers.ConcatThreeStringsC("{ ", CompatHelpers.FormatObjectFour(totalQ, "#0.0000"), " } (m3/s)")
            meta.Text(x1, y1, label, 8, 1)

        Else
            '画面右
            If labelY = -1 Then labelY = stemBottomY - 5
            x1 = stemX + 1 : y1 = y2
            label = CompatHelpers.ConcatStringsC(CompatHelpers.FormatObjectText(_outflowEvaluation.QoutOfTime, "#0.0000"), " (m3/s)")
            meta.Text(x1, y1, label, 8, 6)
            meta.SetColor(blueBrush)

            ' Tag is placed 20 units right of the flow value on the same line.
            x2 = x1 + 20
            label = "<Time>"

            meta.Text(x2, y1, label, 8, 6)
            meta.SetColor(blackBrush)
            y1 = y2 - 8
            label = CompatHelpers.ConcatThreeStringsD("( ", CompatHelpers.FormatObjectWith(_outflowEvaluation.RyuikiQinMax, "#0.0000"), " ) (m3/s)")
            meta.Text(x2, y1, label, 8, 6)

        End If

    End Sub
    ''' <summary>
    ''' Same connector and stem as DrawFlowLabels, for attribute-3 ponds: prints the time-based
    ''' outflow, a blue =Time tag and the peak outflow in parentheses. The total and label-position
    ''' arguments do not change the output.
    ''' </summary>
    Private Sub DrawTimeLabels(ByVal meta As classGraMod.clsMetafile, ByVal x1 As Double, ByVal y1 As Double, _
                   ByVal x2 As Double, ByVal y2 As Double, _
                   ByVal width As Double, ByVal height As Double, _
                   Optional ByVal showTotal As Boolean = False, _
                   Optional ByVal totalQ As Double = 0, _
                   Optional ByVal labelX As Double = -1, _
                   Optional ByVal labelY As Double = -1)

        Dim stemX, stemBottomX, stemBottomY As Double
        Dim label As String
        Dim blackBrush As System.Drawing.Brush = frm横越流式_詳細入力.τ.GetBlackBrush()
        Dim redBrush As System.Drawing.Brush = frm横越流式_詳細入力.τ.GetRedBrush()
        Dim blueBrush As System.Drawing.Brush = CompatHelpers.SolidBrushBlue03()
        Dim greenBrush As System.Drawing.Brush = CompatHelpers.SolidBrushGreen03()


        meta.Line(x1, y1, x2, y2)
        stemX = x2
        Dim stemTopY As Double = y2
        stemBottomX = stemX
        stemBottomY = stemTopY - height
        '放流能力
        meta.Line(x2, y2, stemBottomX, stemBottomY)

        ' Labels start one unit right of the stem; the second line sits 8 units below the stem
        ' top.
        x1 = stemX + 1
        y1 = stemTopY
        label = CompatHelpers.ConcatStringsD(CompatHelpers.FormatObjectTwo(_outflowEvaluation.QoutOfTime, "#0.0000"), " (m3/s)")
        meta.Text(x1, y1, label, 8, 6)
        meta.SetColor(blueBrush)

        x2 = x1 + 20
        label = "=Time"

        meta.Text(x2, y1, label, 6, 6)

        meta.SetColor(blackBrush)
        y1 = stemTopY - 8
        label = CompatHelpers.ConcatThreeStringsE("( ", CompatHelpers.FormatObjectThree(_outflowEvaluation.QoutMax, "#0.0000"), " )")

        meta.Text(x1, y1, label, 8, 6)

    End Sub

    ''' <summary>
    ''' Scans the rain series for the largest rainfall and returns its time, rain, Ri and Qo, plus
    ''' the first time step. The strict comparison keeps the earliest of equal peaks. The series
    ''' needs at least two entries because entries 0 and 1 give the step.
    ''' </summary>
    Private Sub FindPeakRainfall(ByRef peakTime As Long, _
                   ByRef peakRain As Double, ByRef peakRi As Double, ByRef peakQo As Double, _
                   ByRef timeStep As Integer)
        '雨量を判断する
        Dim idx As Integer

        ' Start far below any real value so the first entry always becomes the candidate.
        peakRain = -10000000000.0
        For idx = 0 To _anaPondOne.AnaRainHakei.Count - 1
            If peakRain < _anaPondOne.AnaRainHakei(idx).Uryo Then
                '雨量が大きい場合の時間
                peakTime = _anaPondOne.AnaRainHakei(idx).Time
                peakRain = _anaPondOne.AnaRainHakei(idx).Uryo
                peakRi = _anaPondOne.AnaRainHakei(idx).Ri
                peakQo = _anaPondOne.AnaRainHakei(idx).Qo

            End If
        Next
        '一段目の時間刻み
        timeStep = _anaPondOne.AnaRainHakei(1).Time - _anaPondOne.AnaRainHakei(0).Time

    End Sub
    ''' <summary>
    ''' Sets widths for consecutive columns from startColumn using multipliers of a base width of
    ''' 65: the first column gets 65 and each other 1.2 * 65 = 78.
    ''' </summary>
    Private Sub SetColumnWidths(ByVal startColumn As Integer)


        Dim factors(20) As String
        Dim idx As Integer
        Dim baseWidth As Integer = 65
        Dim widths(20) As Double
        Dim count As Integer

        '列幅の倍率をcsv形式で設定する
        count = AppGlobals.CutCSVline("1.0 , 1.2 , 1.2 , 1.2 ,1.2  ,1.2  ,1.2 ,1.2 ,1.2 ,1.2 ,1.2  ", factors)
        For idx = 0 To count - 1
            '列の横幅を変える
            widths(idx) = baseWidth * CompatHelpers.ParseDoubleValue(factors(idx))
        Next
        For idx = 0 To count - 1
            With _sheet
                .Columns(startColumn + idx).Width = widths(idx)
            End With

        Next
    End Sub
    ''' <summary>
    ''' Returns 1 when the current pond's RainHakei is below 4, else 0.
    ''' </summary>
    Private Function CountRainPondsBelowFour(ByRef indices() As Integer, _
                        Optional ByVal countAll As Boolean = True) As Integer
        '貯留管　ブロック数を計算する
        Dim count As Integer = 0

        If _pondData.RainHakei < 4 Then
            count = count + 1
        End If
        CountRainPondsBelowFour = count
    End Function
    ''' <summary>
    ''' Returns 1 when the current pond's RainHakei is exactly 4, else 0.
    ''' </summary>
    Private Function CountRainPondsEqualFour(ByRef indices() As Integer) As Integer
        '貯留管　ブロック数を計算する
        Dim count As Integer = 0

        If _pondData.RainHakei = 4 Then
            count = count + 1
        End If
        CountRainPondsEqualFour = count
    End Function
    ''' <summary>
    ''' Counts rows down to _activePondI whose first pond has RainHakei below 4, and stores each
    ''' one's running number in indices(dan); rows that do not qualify leave their slot unchanged.
    ''' Only pond 1 of each row is checked, and _pondData is left holding the last one loaded.
    ''' </summary>
    Private Function AssignRainPondIndices(ByRef indices() As Integer) As Integer
        '洪水調節池　ブロック数を計算する
        Dim count As Integer = 0
        Dim dan, pondNo As Integer

        '段、列を順番に見て行く
        For dan = 1 To 5
            ' As elsewhere, the counter jumps to 5 once the row count is reached, so the last row
            ' is checked as row 5.
            If dan >= AppGlobals.Bo2data.PondDansu Then dan = 5

            If dan > _activePondI Then
                '下流端までは対象としない
                Exit For
            End If
            pondNo = 1
            If AppGlobals.Bo2data.GetPondStatus(pondNo) <> 9 Then Continue For


            _pondData = AppGlobals.Bo2data.GetPondOneData(pondNo)
            If _pondData.RainHakei < 4 Then
                '貯留管　必ず個数が１なので
                count = count + 1
                indices(dan) = count
            End If

        Next
        AssignRainPondIndices = count
    End Function

    ''' <summary>
    ''' Flags which one-step rows to print and returns the index of the peak total outflow. Times
    ''' are stored ×10, so the interval, end time and limit are scaled the same way; e.g. an
    ''' interval of 1.5 becomes 15, marking times 0, 15, 30 and so on.
    ''' </summary>
    Private Function MarkOneStepOutputFlags(ByVal stepData As ClassBO2Calc.ClsBo2AnaData.ClsAnaOneStepData, _
                        ByVal endTime As Long, ByRef outputFlags() As Boolean) As Long
        '1ステップ目の計算結果から印刷すべき時間を拾う
        Dim idx As Long
        ' Starts at 0, so the first printed row is the one with time 0.
        Dim nextTime As Long

        '10倍で計算
        Dim interval As Long = CLng(AppGlobals.Bo2data.prnIntervalTime * 10)
        Dim endTime10 As Long = endTime * 10
        ' OutputMaxTime is scaled by 60 and then by 10 to match the stored times; a value of 0
        ' means no limit.
        Dim maxTime As Long = AppGlobals.OutputMaxTime * 60 * 10
        Dim peakIndex As Long
        Dim peakQo As Double
        Dim lastFlowIndex As Long = 0 '最後に流出があった位置

        For idx = 0 To stepData.OneStep.Count - 1
            If stepData.OneStep(idx).Time = nextTime Then
                outputFlags(idx) = True
                nextTime = nextTime + interval
                ' Marking stops at the first scheduled row at or past the end time or limit; later
                ' rows are not scanned for the peak.
                If stepData.OneStep(idx).Time >= endTime10 OrElse _
                    (AppGlobals.OutputMaxTime > 0 AndAlso stepData.OneStep(idx).Time >= maxTime) Then
                    '時間間隔のタイミング
                    '最大時間（分　ｘ10）に達した時には計算を中止
                    Exit For
                End If
            End If
            ' Only rows whose stored time is a multiple of 10 can become the peak.
            If stepData.OneStep(idx).Time Mod 10 = 0 Then
                If stepData.OneStep(idx).TotalQo > peakQo Then
                    '流出総量が最大の時
                    peakQo = stepData.OneStep(idx).TotalQo
                    peakIndex = idx
                End If

            End If

            If stepData.OneStep(idx).TotalQo > 0 Then
                lastFlowIndex = idx
            End If
        Next
        '最大の前後５個を追加し、流出終了後２０個以降は出力しない
        For idx = peakIndex To peakIndex - 5 Step -1
            If idx < 0 Then Exit For
            outputFlags(idx) = True
        Next
        For idx = peakIndex To peakIndex + 5
            If idx > stepData.OneStep.Count - 1 Then Exit For
            outputFlags(idx) = True
        Next
        ' Applied last, so even peak rows are cleared; e.g. last outflow at row 100 clears rows
        ' 120 onward.
        For idx = lastFlowIndex + 20 To stepData.OneStep.Count - 1
            outputFlags(idx) = False
        Next
        MarkOneStepOutputFlags = peakIndex
    End Function
    ''' <summary>
    ''' Numbers the outflow-facility columns in row order and stores each number in indices at 5 *
    ''' (dan - 1) + pondNo; e.g. row 2, pond 3 uses slot 8. Only attributes 0-2 are counted, and
    ''' only ponds with status 9.
    ''' </summary>
    Private Function AssignPondIndices(ByRef indices() As Integer) As Integer
        '流出施設の列数
        Dim count As Integer = 0
        Dim dan, pondNo As Integer

        '段、列を順番に見て行く
        For dan = 1 To 5
            If dan >= AppGlobals.Bo2data.PondDansu Then dan = 5

            If dan > _activePondI Then
                '下流端までは対象としない
                Exit For
            End If
            For pondNo = 1 To AppGlobals.Bo2data.PondDanNum(dan)
                Dim isTarget As Boolean = False

                ' With _activePondJ above 1 only that one pond qualifies; otherwise every pond of
                ' the rows above _activePondI qualifies, plus pond _activePondJ of its own row.
                If _activePondJ > 1 Then
                    If _activePondI = dan And _activePondJ = pondNo Then
                        isTarget = True
                    End If
                Else
                    If dan < _activePondI Then
                        isTarget = True
                    ElseIf dan = _activePondI AndAlso _activePondJ = pondNo Then
                        isTarget = True

                    End If


                End If

                If AppGlobals.Bo2data.GetPondStatus(pondNo) = 9 And isTarget Then
                    _pondData = AppGlobals.Bo2data.GetPondOneData(pondNo)
                    Select Case _pondData.PondPlanZokusei
                        Case 0 '樹型ダムの場合
                            count = count + 1
                            indices(5 * (dan - 1) + pondNo) = count

                        Case 1
                            count = count + 1
                            indices(5 * (dan - 1) + pondNo) = count

                        Case 2
                            count = count + 1
                            indices(5 * (dan - 1) + pondNo) = count

                        Case Else


                    End Select
                End If
            Next
        Next
        AssignPondIndices = count


    End Function
    ''' <summary>
    ''' Flags printable rows of the flood-control series at each print interval and returns the
    ''' index of the largest Qout (when showOutflow) or PondV. Unlike the one-step version, times
    ''' here are used unscaled.
    ''' </summary>
    Private Function MarkYokoBosaiOutputFlags(ByVal endTime As Long, ByRef outputFlags() As Boolean, _
                        Optional ByVal showOutflow As Boolean = False) As Long

        Dim idx As Long
        Dim interval As Long = CLng(AppGlobals.Bo2data.prnIntervalTime)
        Dim maxTime As Long = AppGlobals.OutputMaxTime * 60
        Dim peakIndex As Long = 0
        Dim peakValue As Double
        Dim nextTime As Long = 0

        For idx = 0 To _anaPondOne.AnaYokoBosaiCyosetu.Count - 1
            If _anaPondOne.AnaYokoBosaiCyosetu(idx).Time = nextTime Then
                outputFlags(idx) = True
                nextTime = nextTime + interval
                ' Stops at the first scheduled row at or past the end time or the limit of
                ' OutputMaxTime * 60, when that limit is above 0.
                If _anaPondOne.AnaYokoBosaiCyosetu(idx).Time >= endTime OrElse _
                   (AppGlobals.OutputMaxTime > 0 AndAlso _
                    _anaPondOne.AnaYokoBosaiCyosetu(idx).Time >= maxTime) Then
                    '時間間隔のタイミング
                    '最大時間（分)に達した時には計算を中止
                    Exit For
                End If

            End If
            '流域内水体積の最大値を探す

            If showOutflow Then
                '流出量を表示する場合
                If _anaPondOne.AnaYokoBosaiCyosetu(idx).Qout > peakValue Then
                    '流出量が最大の時
                    peakValue = _anaPondOne.AnaYokoBosaiCyosetu(idx).Qout
                    peakIndex = idx

                End If
            Else
                '流域内水量を表示する場合
                If _anaPondOne.AnaYokoBosaiCyosetu(idx).PondV > peakValue Then
                    '流域内水量が最大の時
                    peakValue = _anaPondOne.AnaYokoBosaiCyosetu(idx).PondV
                    peakIndex = idx

                End If
            End If
        Next

        '最後まで到達した場合は最終データを必ず表示
        If idx > _anaPondOne.AnaYokoBosaiCyosetu.Count - 1 Then outputFlags(_anaPondOne.AnaYokoBosaiCyosetu.Count - 1) = True
        ' Peak rows are widened by five on each side, within bounds, as in MarkOneStepOutputFlags.
        For idx = peakIndex To peakIndex - 5 Step -1
            If idx < 0 Then Exit For
            outputFlags(idx) = True
        Next
        For idx = peakIndex To peakIndex + 5
            If idx > _anaPondOne.AnaYokoBosaiCyosetu.Count - 1 Then Exit For
            outputFlags(idx) = True
        Next
        MarkYokoBosaiOutputFlags = peakIndex
    End Function

    ''' <summary>
    ''' Draws the pond-shape chart: water level up the side, and across either area and volume
    ''' (PondShapeInputMethod 0) or volume alone. Picture height is the page ratio times
    ''' heightRatio, e.g. ratio 0.5 gives 543.
    ''' </summary>
    Private Sub DrawWaterLevelGraph(ByVal heightRatio As Double, ByRef shapePoints As List(Of ClassBO2Data.ClsBo2Data.PondShapePoint))
        Dim meta As New classGraMod.clsMetafile

        Dim px1, py1, px2, py2 As Double
        Dim inputMethod As Integer
        inputMethod = _pondData.PondShapeInputMethod
        Dim picWidth As Integer = 768
        Dim picHeight As Integer = CInt(picWidth * 297 / 210 * heightRatio)

        meta.SetPicture(picWidth, picHeight, 10.5)


        '最大最小
        Dim levelMin As Double = 10000000000.0
        Dim levelMax As Double = -10000000000.0
        Dim idx As Integer
        Dim levelRange As Double
        '面積
        Dim areaMin As Double = 0
        Dim areaMax As Double
        Dim areaRange As Double
        '貯水量
        Dim volMin As Double = 0
        Dim volMax As Double
        Dim volRange As Double
        Dim levelSpan As Double
        Dim areaFormat As String

        Dim areaTickMin As Double
        Dim areaTickMax As Double
        Dim areaLabelPitch As Double
        Dim areaStep As Double
        Dim volFormat As String
        Dim volTickMin As Double
        Dim volTickMax As Double
        Dim volLabelPitch As Double
        Dim volStep As Double
        Dim levelFormat As String
        Dim levelTickMin As Double
        Dim levelTickMax As Double
        Dim levelLabelPitch As Double
        Dim levelStep As Double
        Dim winLeft As Double
        Dim winRight As Double
        Dim winBottom As Double
        Dim winTop As Double
        Dim tickPen As System.Drawing.Pen
        Dim axisPen As System.Drawing.Pen
        Dim dashPen As System.Drawing.Pen
        Dim labelBrush As System.Drawing.Brush
        Dim subLabelBrush As System.Drawing.Brush
        Dim volumeTitleBrush As System.Drawing.Brush
        Dim areaTitleBrush As System.Drawing.Brush

        ' Level range comes from all points; area is scanned only for input method 0, while volume
        ' is scanned for both.
        For idx = 0 To shapePoints.Count - 1

            If shapePoints(idx).WaterLevel < levelMin Then
                levelMin = shapePoints(idx).WaterLevel
            End If
            If shapePoints.Item(idx).WaterLevel > levelMax Then
                levelMax = shapePoints(idx).WaterLevel
            End If
            If inputMethod = 0 Then

                '面積
                If shapePoints(idx).WaterMenseki > areaMax Then
                    areaMax = shapePoints(idx).WaterMenseki
                End If
                '貯水量
                If shapePoints(idx).WaterVolume > volMax Then
                    volMax = shapePoints(idx).WaterVolume
                End If
            Else
                '貯水量
                If shapePoints(idx).WaterVolume > volMax Then
                    volMax = shapePoints(idx).WaterVolume
                End If
            End If
        Next
        ' Area and volume are plotted in thousands, matching the axis titles.
        areaMin = areaMin / 1000
        areaMax = areaMax / 1000
        volMin = volMin / 1000
        volMax = volMax / 1000

        areaMin = 0

        volMin = 0
        levelSpan = levelMax - levelMin
        ' A zero level range cannot be scaled, so nothing is drawn.
        If ClassBO2Calc.Α.AbsoluteValue03(levelSpan) <= 0 Then Exit Sub

        areaFormat = ""
        volFormat = ""
        levelFormat = ""
        ' Each GetMemoriInfo call returns axis bounds, label pitch, step and format through its
        ' ByRef arguments, and those bounds then replace the data ranges.
        AppGlobals.GetMemoriInfo(areaMin, areaMax, areaTickMin, areaTickMax, areaLabelPitch, areaStep, areaFormat)
        AppGlobals.GetMemoriInfo(volMin, volMax, volTickMin, volTickMax, volLabelPitch, volStep, volFormat)
        AppGlobals.GetMemoriInfo(levelMin, levelMax, levelTickMin, levelTickMax, levelLabelPitch, levelStep, levelFormat)

        areaMin = areaTickMin : areaMax = areaTickMax
        volMin = volTickMin : volMax = volTickMax
        levelMin = levelTickMin : levelMax = levelTickMax

        levelRange = levelMax - levelMin

        areaRange = areaMax - areaMin
        volRange = volMax - volMin
        If inputMethod = 0 Then
            winLeft = areaMin - (areaRange * 0.1)
            winRight = areaMax + (areaRange * 0.1)
            ' The extra 30% below the level axis leaves room for the second, volume axis under the
            ' area axis; e.g. levels 10 to 20 give a bottom of 7 and a top of 21.
            winBottom = levelMin - (levelRange * 0.3)       'Y軸の一番下
            winTop = levelMax + (levelRange * 0.1)      'Y軸の一番上
        Else
            winLeft = volMin - (volRange * 0.1)
            winRight = volMax + (volRange * 0.1)
            winBottom = levelMin - (levelRange * 0.1)       'Y軸の一番下
            winTop = levelMax + (levelRange * 0.1)      'Y軸の一番上
        End If
        meta.Window(winLeft, winRight, winBottom, winTop)  '図形のサイズと座標の設定

        tickPen = New System.Drawing.Pen(frm横越流式_詳細入力.τ.GetBlackColor10(), 1)  '軸の目盛り
        axisPen = New System.Drawing.Pen(frm横越流式_詳細入力.τ.GetBlackColor23(), 2)  ' 軸のライン

        dashPen = New System.Drawing.Pen(CompatHelpers.DashLineColor(), 1)  ' 破線

        CompatHelpers.SetPenDashStyle(dashPen, System.Drawing.Drawing2D.DashStyle.Dash)


        Dim guidePen1 As New System.Drawing.Pen(CompatHelpers.GetLightGrayColor3(), 1)
        Dim guidePen2 As New System.Drawing.Pen(CompatHelpers.GetLightGrayColorAlt(), 1)
        Dim guidePen3 As New System.Drawing.Pen(CompatHelpers.GetLightGrayColorSecond(), 1)

        Dim guidePen4 As New System.Drawing.Pen(CompatHelpers.GetLightGrayColorThird(), 1)
        Dim volumePen As New System.Drawing.Pen(CompatHelpers.GetBlueColor(), 2)

        Dim areaPen As New System.Drawing.Pen(CompatHelpers.GetRedColor(), 2)

        labelBrush = frm横越流式_詳細入力.τ.GetBlackBrush()

        subLabelBrush = CompatHelpers.SubLabelBrush()
        volumeTitleBrush = CompatHelpers.VolumeTitleBrush()
        areaTitleBrush = CompatHelpers.AreaTitleBrush()

        Dim extraBrush As Brush

        extraBrush = CompatHelpers.ExtraBrush()

        Dim volAxisY As Double

        ' Volume axis sits a tenth of the level range below the area axis.
        volAxisY = levelMin - (levelRange / 10)

        Dim volScale As Double

        Select Case inputMethod
            Case 0
                ' Volume values are multiplied by this so they share the area x scale; e.g. area
                ' max 50 and volume max 200 give 0.25, putting volume 100 at x 25.
                volScale = (areaTickMax / volTickMax)

                meta.SetPen(axisPen)
                meta.Line(areaMin, levelMin, areaMax, levelMin)
                '始点 終点
                meta.SetPen(tickPen)


                ' Upper bound adds a third of a step so rounding error cannot drop the last tick;
                ' ticks at label positions are 20 scale units long, the others 10.
                For px1 = areaTickMin To areaTickMax + (areaStep / 3) Step areaStep
                    If AppGlobals.ChkMod0(px1, areaLabelPitch) Then
                        py1 = (-20 * (meta.GetScakeFactorY())) + levelMin
                    Else
                        py1 = (-10 * (meta.GetScakeFactorY())) + levelMin
                    End If
                    py2 = levelMin
                    meta.Line(px1, py1, px1, py2)
                Next

                meta.SetColor(labelBrush)
                For px1 = areaTickMin To areaTickMax + (areaStep / 3) Step areaStep

                    If AppGlobals.ChkMod0(px1, areaLabelPitch) Then


                        py1 = (levelMin) - (30 * (meta.GetScakeFactorY()))   '-Y方向
                        meta.Text(px1, py1, CompatHelpers.FormatObjectText((px1), areaFormat), 8, 1, 0)
                    End If
                Next

                px1 = areaMax / 2
                py1 = levelMin - (80 * meta.GetScakeFactorY())
                meta.SetColor(areaTitleBrush)
                meta.Text(px1, py1, "面積 F(×1000m2)", 10, 1, 0)
            Case Else
                ' Without an area axis the volume axis takes the bottom line, volume is unscaled,
                ' and areaMin/areaMax take the volume bounds so the side axis and titles line up.
                volAxisY = levelMin
                volScale = 1
                areaMin = volTickMin
                areaMax = volTickMax
        End Select


        meta.SetPen(axisPen)
        meta.Line(areaMin, volAxisY, areaMax, volAxisY)
        meta.SetPen(tickPen)

        For px1 = volTickMin To volTickMax + (volStep / 3) Step volStep
            If AppGlobals.ChkMod0(px1, volLabelPitch) Then

                py1 = (-20 * (meta.GetScakeFactorY())) + volAxisY
            Else

                py1 = (-10 * (meta.GetScakeFactorY())) + volAxisY
            End If
            py2 = volAxisY
            meta.Line(px1 * volScale, py1, px1 * volScale, py2)
        Next

        meta.SetColor(labelBrush)
        For px1 = volTickMin To volTickMax + (volStep / 3) Step volStep

            If AppGlobals.ChkMod0(px1, volLabelPitch) Then


                py1 = (volAxisY) - (30 * (meta.GetScakeFactorY()))   '-Y方向
                meta.Text(px1 * volScale, py1, CompatHelpers.FormatObjectWith((px1), volFormat), 8, 1, 0)
            End If
        Next

        px1 = areaMax / 2
        py1 = volAxisY - (80 * meta.GetScakeFactorY())
        meta.SetColor(volumeTitleBrush)
        meta.Text(px1, py1, "貯留量 V(×1000m3)", 10, 1, 0)
        meta.SetPen(axisPen)
        meta.Line(areaMin, levelMin, areaMin, levelMax)
        meta.SetPen(tickPen)

        ' Level ticks run left from the side axis at areaMin, the longer ones at label positions.
        For py1 = levelTickMin To levelTickMax + (levelStep / 3) Step levelStep
            If AppGlobals.ChkMod0(py1, levelLabelPitch) Then

                px1 = (-20 * (meta.GetScakeFactorX())) + areaMin '-X方向
            Else
                px1 = (-10 * (meta.GetScakeFactorX())) + areaMin '-X方向
            End If
            px2 = areaMin
            meta.Line(px1, py1, px2, py1)
        Next

        meta.SetColor(labelBrush)

        For py1 = levelTickMin To levelTickMax + (levelStep / 3) Step levelStep
            If AppGlobals.ChkMod0(py1, levelLabelPitch) Then

                px1 = (-60 * (meta.GetScakeFactorX())) + areaMin '-X方向

                meta.Text((px1), py1, CompatHelpers.FormatObjectTwo((py1), levelFormat), 8, 5, 0)


            End If

        Next

        px1 = areaMin
        py1 = levelMax + (20 * meta.GetScakeFactorY())

        meta.Text(px1, py1, "水位(m)", 8, 7)
        If inputMethod = 0 Then
            meta.SetPen(areaPen)
            For idx = 0 To shapePoints.Count - 2
                px1 = shapePoints(idx).WaterMenseki / 1000
                px2 = shapePoints(idx + 1).WaterMenseki / 1000
                py1 = shapePoints(idx).WaterLevel
                py2 = shapePoints(idx + 1).WaterLevel
                ' Segments with zero area at both ends are skipped; one starting from zero area is
                ' drawn flat at the upper point's level.
                If (px1 = 0 And px2 = 0) = False Then
                    If px1 = 0 And px2 > 0 Then

                        py1 = py2 : meta.Line(px1, py1, px2, py2)
                    Else
                        meta.Line(px1, py1, px2, py2)
                    End If
                End If

            Next



        End If
        meta.SetPen(volumePen)
        For idx = 0 To shapePoints.Count - 2

            ' Volume curve uses every segment, divided by 1000 and scaled onto the shared x axis.
            px1 = shapePoints(idx).WaterVolume / 1000 * volScale '貯水量データ

            px2 = shapePoints(idx + 1).WaterVolume / 1000 * volScale
            py1 = shapePoints(idx).WaterLevel
            py2 = shapePoints(idx + 1).WaterLevel


            meta.Line(px1, py1, px2, py2)


        Next
        meta.DisposePicture()
    End Sub

    ''' <summary>
    ''' Builds one report page on the named sheet: a title with the page number at row 1, then the
    ''' pond diagram, then a 50-row by 11-column span at row 3, column 2, for it, and finally the
    ''' print setup.
    ''' </summary>
    Private Sub CreateReportGraph(ByVal sheetName As String)

        Dim cell As String = ""
        Dim title As String = ""
        Dim values(20) As Double
        Dim texts(10) As String
        Dim items(20) As String
        ActivateNamedSheet(sheetName)

        Dim row As Integer = 1 : Dim col As Integer = 1

        ' Page number is converted to wide characters before the title text is appended.
        title = CompatHelpers.ConcatStringsE(CompatHelpers.ConvertStringWidth(CompatHelpers.DoubleToText(_pageIndex), VbStrConv.Wide, 0), "．洪水調節計算結果（雨量・水位・流量）グラフ")
        cell = セル位置(row, col)
        SetCellText(cell, title, "")

        SetCellFont(cell, 12, True)

        row += 2
        Dim graphRows As Integer = 50
        Dim graphColumns As Integer = 11
        ' Diagram is drawn before the span is added for it on the sheet.
        DrawAllPondGraphs()
        col = 2
        cell = セル位置(row, col)
        AddLogoSpanCell(cell, graphRows, graphColumns)
        SetupPrintPage(CompatHelpers.ObjectToInteger(_currentTag), 0, True)
    End Sub

End Class
