' Simulates, step by step in time, a pond that takes the part of a river inflow that does not pass
' downstream along a reach, and fills anaPond with one record per step plus peak values.
' RunPondAnalysis first prepares its inputs: it may rebuild the inflow hydrograph, copies and
' refines the river sections and sets their bed and crest heights, builds or sorts the level–flow
' table, and extends the pond's level–volume curve. Each time step searches by bracketing for the
' downstream discharge that agrees with inflow minus the overflow integrated along the reach.
' Inside that search a water-surface profile is marched section by section, and the pond volume is
' updated from the side flow and the pond's own outlets. Shared ClassBO2Calc fields (wrkInpPond,
' wrkAnaPond, ConvergedFlag, DownstreamLevel, outlet counts and pump flags) are set before the
' time loop, where the helper methods called inside it read them.
Option Strict On
Option Explicit On
Imports ClassBO2Data
Imports BochoApp

Partial Public Class ClassBO2Calc
    Partial Friend Class Α
        ''' <summary>
        ''' Both arguments are ByRef, but only their members change: inPond.HdgData and its timing
        ''' fields may be rebuilt, and anaPond's section list, flow table, step records and maxima
        ''' are cleared or overwritten. inPond needs at least one river section. When the hydrograph
        ''' is rebuilt, the chosen series needs at least two points, since entries 0, 1 and the last
        ''' one are read.
        ''' </summary>
        Friend Shared Sub RunPondAnalysis(ByRef inPond As ClsBo2Data.ClsPondOneData, ByRef anaPond As ClassBO2Calc.ClsBo2AnaData.ClsAnaPondOne)
            Dim pondArea As Double
            ' Hydraulic properties returned by calRiverTokusei for the upstream (prev) and trial
            ' (cur) section of the segment being marched.
            Dim prevArea As Double, prevWidth As Double, prevRadius As Double, prevDepth As Double
            Dim curArea As Double, curWidth As Double, curRadius As Double, curDepth As Double
            Dim idx As Integer
            Dim damHb As Double
            Dim damHc As Double
            damHb = inPond.DamHb
            damHc = inPond.DamHc
            ' Step length; every volume change below multiplies a rate by timeStep * 60, so with 1
            ' each step adds 60 times the current rate.
            Dim timeStep As Long = 1L
            ' Sets the shared fields read by other ClassBO2Calc helpers; wrkAnaPond is read back
            ' when the per-section maxima are stored.
            ClassBO2Calc.wrkInpPond = inPond
            ClassBO2Calc.wrkAnaPond = anaPond

            With AppGlobals.Bo2data
                ' ConvergedFlag decides whether each river level found in the discharge search is
                ' copied to DownstreamLevel; flag values other than 0 and 1 leave whatever shared
                ' value was there before.
                If inPond.KasenKouryoFlag = 0 Then
                    ClassBO2Calc.ConvergedFlag = False
                ElseIf inPond.KasenKouryoFlag = 1 Then
                    ClassBO2Calc.ConvergedFlag = True
                End If

                Dim pondZokusei = .GetPondZokusei(AppGlobals.ActivePJ)
                Dim planZokusei = inPond.PondPlanZokusei
                ClassBO2Calc.OrificeCount = inPond.HoryuDataNum
                ClassBO2Calc.SintouCount = inPond.SintouDataNum

                ' Only for pond attribute 0 is the inflow hydrograph regenerated through
                ' CalSuperBocho2a; otherwise the HdgData already in inPond feeds GetHdgData in the
                ' time loop.
                If pondZokusei = 0 Then
                    ClassBO2Calc.CalSuperBocho2a(inPond, anaPond)

                    With inPond.HdgData
                        .Clear()
                        ' Plan attribute 0 takes Qo from AnaRainHakei and 1 from AnaSintoRyuiki;
                        ' any other value leaves HdgData empty after the Clear. The step time is
                        ' the Time of point 1, which equals the spacing when point 0 is at time 0.
                        If planZokusei = 0 Then
                            For idx = 0 To anaPond.AnaRainHakei.Count - 1
                                .Add(anaPond.AnaRainHakei(idx).Qo)
                            Next
                            inPond.HdgContinueTime = CType(RoundToNearest01(anaPond.AnaRainHakei(anaPond.AnaRainHakei.Count - 1).Time / 60), Integer)
                            inPond.HdgStepTime = CType(anaPond.AnaRainHakei(1).Time, Integer)
                        ElseIf planZokusei = 1 Then
                            For idx = 0 To anaPond.AnaSintoRyuiki.Count - 1
                                .Add(anaPond.AnaSintoRyuiki(idx).Qo)
                            Next
                            inPond.HdgContinueTime = CType(RoundToNearest02(anaPond.AnaSintoRyuiki(anaPond.AnaSintoRyuiki.Count - 1).Time / 60), Integer)
                            inPond.HdgStepTime = CType(anaPond.AnaSintoRyuiki(1).Time, Integer)
                        End If
                    End With
                End If

                ' Rebuilds the analysis section list from Copy of each input section; the inserts
                ' and heights below act on this list, while inPond.RiverShape is still read for
                ' the gradients.
                anaPond.AnaRiverShape.Clear()
                For idx = 0 To inPond.RiverShape.Count - 1
                    Dim shapeCopy As New ClsBo2Data.ClsRiverShapeData
                    shapeCopy = inPond.RiverShape(idx).Copy
                    anaPond.AnaRiverShape.Add(shapeCopy)
                Next

                anaPond.AnaHWL = inPond.DamHWL
                ' Section 0 is anchored at bed height DamHb and crest height DamHc; every later
                ' height is built from it by distance and gradient.
                anaPond.AnaRiverShape(0).KasenHeight = damHb
                anaPond.AnaRiverShape(0).EturuHeight = damHc

                ClassBO2Calc.wrkEturyuParam = AppGlobals.modCommon.GetEturyuKeisu(inPond.DamFlowCoefficientNo)
                ClassBO2Calc.wrkEturyuParam.No = inPond.DamFlowCoefficientNo

                ' RiverShapeFlag 0 measures the reach from 0, so generated sections span 0 to the
                ' last input distance. Flag 1 takes the last distance minus the first minus DamL,
                ' scales it by 1000, adds 0.5001, passes it through IntegerPart01 and scales it
                ' back.
                Dim startDist As Double = inPond.RiverShape(0).Distance
                Dim endDist As Double = inPond.RiverShape(inPond.RiverShape.Count - 1).Distance
                Dim damL As Double = inPond.DamL
                Select Case inPond.RiverShapeFlag
                    Case 0
                        startDist = 0.0#
                    Case 1
                        startDist = IntegerPart01((endDist - startDist - damL) * 1000 + 0.5001) / 1000
                End Select

                ' DamKobaiFlag 0 copies each input section's KasenKobai by matching index, which
                ' works because the analysis list still has the input's count here; any other flag
                ' applies the single DamKobaiIs to every section.
                If inPond.DamKobaiFlag = 0 Then
                    For idx = 0 To anaPond.AnaRiverShape.Count - 1
                        anaPond.AnaRiverShape(idx).EturuKobai = inPond.RiverShape(idx).KasenKobai
                    Next
                Else
                    For idx = 0 To anaPond.AnaRiverShape.Count - 1
                        anaPond.AnaRiverShape(idx).EturuKobai = inPond.DamKobaiIs
                    Next
                End If

                Dim dist As Double
                Dim slope As Double
                slope = 0.0#
                dist = 0.0#

                Dim sidePos = inPond.RiverSidePondPosition
                Dim overflowCase = inPond.CaseOfoverflow
                Dim shapes As List(Of ClsBo2Data.ClsRiverShapeData) = anaPond.AnaRiverShape
                Dim insertPos As Integer
                Dim startPos As Integer

                With shapes
                    ' Flag 0 fills the reach with interpolated sections every RiverCalPitch (1
                    ' when it is zero). Each new section goes in just before the current last
                    ' item, so the last input section stays last and the new ones stay in distance
                    ' order; e.g. pitch 10 with end distance 35 inserts sections at 10, 20 and 30
                    ' and stops at 40.
                    If inPond.RiverShapeFlag = 0 Then
                        Dim pitch As Double = inPond.RiverCalPitch
                        Dim totalLen As Double = endDist - startDist
                        If pitch = 0.0 Then pitch = 1
                        slope = .Item(0).KasenKobai
                        idx = 1
                        Do
                            ' The loop ends once the next offset reaches endDist within 1e-9, so
                            ' no generated section lands on or past the last one.
                            dist = pitch * idx
                            If dist + 0.000000001 >= endDist Then
                                Exit Do
                            End If
                            Dim newShape As ClsBo2Data.ClsRiverShapeData
                            newShape = New ClsBo2Data.ClsRiverShapeData
                            newShape = anaPond.AnaRiverShape(0).Copy
                            Dim lastIdx As Integer = .Count - 1
                            newShape.Distance = .Item(0).Distance + dist
                            ' Each shape parameter is interpolated linearly between the first and
                            ' the current last section by dist / totalLen; e.g. BW1 going from 4
                            ' to 6 over a length of 40 gives 5 at dist 20.
                            newShape.BW1 = .Item(0).BW1 + (.Item(lastIdx).BW1 - .Item(0).BW1) * dist / totalLen
                            newShape.KL1 = .Item(0).KL1 + (.Item(lastIdx).KL1 - .Item(0).KL1) * dist / totalLen
                            newShape.KR1 = .Item(0).KR1 + (.Item(lastIdx).KR1 - .Item(0).KR1) * dist / totalLen
                            newShape.HL1 = .Item(0).HL1 + (.Item(lastIdx).HL1 - .Item(0).HL1) * dist / totalLen
                            newShape.HR1 = .Item(0).HR1 + (.Item(lastIdx).HR1 - .Item(0).HR1) * dist / totalLen
                            newShape.BWL2 = .Item(0).BWL2 + (.Item(lastIdx).BWL2 - .Item(0).BWL2) * dist / totalLen
                            newShape.BWR2 = .Item(0).BWR2 + (.Item(lastIdx).BWR2 - .Item(0).BWR2) * dist / totalLen
                            newShape.KL2 = .Item(0).KL2 + (.Item(lastIdx).KL2 - .Item(0).KL2) * dist / totalLen
                            newShape.KR2 = .Item(0).KR2 + (.Item(lastIdx).KR2 - .Item(0).KR2) * dist / totalLen
                            newShape.HL2 = .Item(0).HL2 + (.Item(lastIdx).HL2 - .Item(0).HL2) * dist / totalLen
                            newShape.HR2 = .Item(0).HR2 + (.Item(lastIdx).HR2 - inPond.RiverShape(0).HR2) * dist / totalLen
                            ' Bed height rises by distance divided by KasenKobai, so the gradient
                            ' acts as run per unit rise: with 500, a section 100 further on sits
                            ' 0.2 higher.
                            newShape.KasenHeight = .Item(0).KasenHeight + dist / slope
                            .Insert(lastIdx, newShape)
                            idx = idx + 1
                        Loop
                        Dim lastPos As Integer = .Count - 1
                        ' The generating loop never reaches the last section, so its bed height is
                        ' set here from its own Distance with the same gradient.
                        .Item(lastPos).KasenHeight = .Item(0).KasenHeight + .Item(lastPos).Distance / slope
                    Else
                        ' With given sections, heights accumulate segment by segment from DamHb,
                        ' each segment using the gradient of its upstream section.
                        .Item(0).KasenHeight = damHb
                        For idx = 0 To .Count - 1
                            If idx > 0 Then
                                dist = .Item(idx).Distance - .Item(idx - 1).Distance
                                slope = .Item(idx - 1).KasenKobai
                                .Item(idx).KasenHeight = .Item(idx - 1).KasenHeight + dist / slope
                            End If
                        Next
                    End If

                    ' Crest heights accumulate the same way from DamHc, but a non-positive
                    ' EturuKobai keeps the crest level over that segment instead of dividing by
                    ' it.
                    .Item(0).EturuHeight = damHc

                    For idx = 1 To .Count - 1
                        dist = .Item(idx).Distance - .Item(idx - 1).Distance
                        slope = .Item(idx - 1).EturuKobai
                        If slope > 0.0# Then
                            .Item(idx).EturuHeight = .Item(idx - 1).EturuHeight + dist / slope
                        Else
                            .Item(idx).EturuHeight = .Item(idx - 1).EturuHeight
                        End If
                    Next

                    ' Finds the first section at distance 0 and inserts a copy of it in front, so
                    ' that section appears twice; insertPos is the index of the copy, or -1 when
                    ' no section sits at 0, which makes startPos 0.
                    insertPos = -1
                    For idx = 0 To .Count - 1
                        If .Item(idx).Distance = 0.0# Then
                            Dim zeroShape As ClsBo2Data.ClsRiverShapeData
                            zeroShape = New ClsBo2Data.ClsRiverShapeData
                            zeroShape = anaPond.AnaRiverShape(idx).Copy
                            insertPos = idx
                            .Insert(insertPos, zeroShape)
                            Exit For
                        End If
                    Next

                    ' Index 0 is left out of the side position and overflow case settings here and
                    ' out of the naming below.
                    For idx = 1 To .Count - 1
                        .Item(idx).SekiSidePos = sidePos
                        .Item(idx).CaseOverFlow = overflowCase
                    Next

                    ' startPos is the first section after the inserted copy, where the overflow
                    ' sum and the output maxima begin. Sections up to and including the copy get
                    ' crest height 1000, so the sign term in the profile march is zero there for
                    ' any level up to 1000.
                    startPos = insertPos + 1
                    For idx = 0 To insertPos
                        .Item(idx).EturuHeight = 1000.0#
                    Next

                    anaPond.AnaRiverStartPos = startPos
                    ' Every name from index 1 on is cleared, then startPos and the last index get
                    ' the two fixed labels; if startPos is also the last index, Select Case
                    ' matches startPos first and only that label is written.
                    For idx = 1 To .Count - 1
                        .Item(idx).DanmenName = ""
                        Select Case idx
                            Case startPos
                                .Item(idx).DanmenName = "越流堰下流端"
                            Case .Count - 1
                                .Item(idx).DanmenName = "越流堰上流端"
                        End Select
                    Next
                End With

                ' Flag 0 derives the level–flow table from section 0 through MakeHVtable;
                ' otherwise the input pairs are copied and exchange-sorted by ascending
                ' WaterLevel, swapping FlowRate along with it so each pair stays together.
                If inPond.DamFlowRatesFlag = 0 Then
                    anaPond.MakeHVtable(anaPond.AnaRiverShape.Item(0))
                Else
                    anaPond.AnaFlowRates.Clear()
                    For idx = 0 To inPond.DamFlowRatesData.Count - 1
                        Dim rate As New ClsBo2Data.ClsFlowRatesData
                        rate.WaterLevel = inPond.DamFlowRatesData(idx).WaterLevel
                        rate.FlowRate = inPond.DamFlowRatesData(idx).FlowRate
                        anaPond.AnaFlowRates.Add(rate)
                    Next
                    Dim rateCount = anaPond.AnaFlowRates.Count
                    For idx = 0 To rateCount - 2
                        For other = idx + 1 To rateCount - 1
                            If anaPond.AnaFlowRates(idx).WaterLevel > anaPond.AnaFlowRates(other).WaterLevel Then
                                AppGlobals.Swap(anaPond.AnaFlowRates(idx).WaterLevel, anaPond.AnaFlowRates(other).WaterLevel)
                                AppGlobals.Swap(anaPond.AnaFlowRates(idx).FlowRate, anaPond.AnaFlowRates(other).FlowRate)
                            End If
                        Next
                    Next
                End If

                ' CalPondShape fills the pond's level–volume curve; minLevel is its first point's
                ' level and goes to the outlet helper on every pass.
                Dim pondShape = New List(Of ClsBo2Data.PondShapePoint)
                ClassBO2Calc.CalPondShape(inPond, pondShape)
                Dim minLevel As Double = pondShape(0).WaterLevel
                ' When the curve stops below DamHc + 1 and has two or more points, one point is
                ' added at DamHc + 1. Method 0 keeps the top area constant: area 200 at level 10
                ' with DamHc + 1 = 10.5 adds 200 × 0.5 = 100 to the volume. Method 1 extends
                ' volume along the last segment's slope; other methods set only the new point's
                ' level.
                If pondShape(pondShape.Count - 1).WaterLevel < inPond.DamHc + 1 And pondShape.Count >= 2 Then
                    Dim newPoint As New ClsBo2Data.PondShapePoint
                    newPoint.WaterLevel = inPond.DamHc + 1
                    Dim lowerLevel = pondShape(pondShape.Count - 2).WaterLevel
                    Dim upperLevel = pondShape(pondShape.Count - 1).WaterLevel
                    Dim lowerVolume = pondShape(pondShape.Count - 2).WaterVolume
                    Dim upperVolume = pondShape(pondShape.Count - 1).WaterVolume
                    Dim upperArea = pondShape(pondShape.Count - 1).WaterMenseki
                    Select Case inPond.PondShapeInputMethod
                        Case 0
                            newPoint.WaterMenseki = upperArea
                            newPoint.WaterVolume = upperVolume + (upperArea + upperArea) * (newPoint.WaterLevel - upperLevel) / 2.0#
                            newPoint.WaterOneSide = SquareRoot01(upperArea)
                        Case 1
                            newPoint.WaterVolume = upperVolume + (upperVolume - lowerVolume) / (upperLevel - lowerLevel) * (newPoint.WaterLevel - upperLevel)
                            newPoint.WaterMenseki = SquareRoot02(newPoint.WaterVolume - upperVolume)
                            newPoint.WaterOneSide = SquareRoot03(newPoint.WaterMenseki)
                        Case Else
                    End Select
                    pondShape.Add(newPoint)
                End If

                ' Per-outlet results filled by SumPenetrationAmount and SumHoryuOutflow; HoryuData
                ' positions index horyuFlows directly, so six slots hold outlets 0 to 5.
                Dim penetration(5) As Double
                Dim horyuFlows(5) As Double
                Dim horyuFlows2(5) As Double

                ClassBO2Calc.SegmentIndex = inPond.extcalculation
                ClassBO2Calc.StepIndex = AppGlobals.modCommon._kasenHoryuMiekenFlag

                Dim stepNo As Long = 0
                Dim elapsed As Long = 0
                ' rainEnd is the rain duration plus one, times 60, and the run may last cutoff
                ' times that; e.g. RainContinueTime 2 and utikiriTime 3 give rainEnd 180 and
                ' endTime 540.
                Dim rainEnd As Integer = (inPond.RainContinueTime + 1) * 60
                Dim cutoff As Integer = AppGlobals.Bo2data.CalIniJyoken.utikiriTime
                Dim endTime As Long = rainEnd * cutoff

                Dim prevVolume As Double
                prevVolume = 0.0#
                Dim maxVolume As Double
                ' The top of the pond curve caps the stored volume; anything above it becomes
                ' spill inside the time loop.
                maxVolume = pondShape(pondShape.Count - 1).WaterVolume

                Dim pondLevel As Double
                Dim prevPondLevel As Double
                pondLevel = 0.0#
                prevPondLevel = 0.0#
                Dim riverLevel As Double
                riverLevel = damHb
                Dim prevQi As Double
                prevQi = 0.0#
                Dim prevQo As Double
                prevQo = 0.0#

                ' pointCount is taken after all inserts, so the per-section arrays match the final
                ' list; they live across passes and steps, so each march starts with the previous
                ' profile still in levels.
                Dim pointCount = shapes.Count

                ' tolH is the level tolerance of the profile iteration and tolQ the discharge
                ' tolerance of the outer search.
                Dim tolH = 0.0001
                Dim tolQ = 0.00001
                Dim eturuQ(pointCount - 1) As Double
                Dim levels(pointCount - 1) As Double
                Dim froude(pointCount - 1) As Double

                Dim frLimit As Double = inPond.DamFr
                Dim frMax = 0.0#
                Dim frCount As Long = 0

                Dim headFactor As Double = inPond.DamFlowHeadFactor

                ' Entries with HoryuNo 3 whose HoryuPumpUpSL exceeds HoryuPumpUpEL set
                ' HoryuEnabled and reset their PumpStateFlags slot, which is indexed by outlet
                ' position.
                ClassBO2Calc.HoryuEnabled = False
                For idx = 0 To inPond.HoryuDataNum - 1
                    Select Case inPond.HoryuData(idx).HoryuNo
                        Case 3
                            If inPond.HoryuData(idx).HoryuPumpUpSL > inPond.HoryuData(idx).HoryuPumpUpEL Then
                                ClassBO2Calc.HoryuEnabled = True
                                ClassBO2Calc.PumpStateFlags(idx) = False
                            End If
                        Case Else
                    End Select
                Next

                prevVolume = 0.0#
                Dim sideQ As Double
                sideQ = 0.0#
                Dim qout As Double
                qout = 0.0#

                anaPond.GetHoFromQo(qout)
                Dim prevSideQ As Double
                prevSideQ = 0.0#

                stepNo = 1
                elapsed = 0
                anaPond.AnaYokoBosaiCyosetu.Clear()
                ' Record 1 at time 0 is the initial state: empty pond, zero flows, every section's
                ' level at its bed, and Ho and Hm both at DamHb.
                Dim firstRecord As New ClsBo2AnaData.ClsAnaYokoBosaiCyosetu
                firstRecord.No = stepNo
                firstRecord.Time = elapsed
                For idx = 0 To ClassBO2Calc.SintouCount - 1
                    Dim zero As Double = 0.0#
                    firstRecord.QoutSintou.Add(zero)
                Next
                ' One zero per outlet, as in the later records.
                For idx = 0 To ClassBO2Calc.OrificeCount - 1
                    Dim zero As Double = 0.0#
                    firstRecord.QoutOrifice.Add(zero)
                Next
                For idx = 0 To ClassBO2Calc.OrificeCount - 1
                    Dim zero As Double = 0.0#
                    firstRecord.QoutOrificeC1.Add(zero)
                Next
                firstRecord.Qout = 0.0

                Dim volume As Double
                volume = 0.0#
                ' pondArea is never assigned in this method except through this call, which also
                ' returns the level for the given volume.
                pondLevel = ClassBO2Calc.LevelFromVolumeClamped(pondShape, volume, pondArea)

                firstRecord.PondH = pondLevel
                firstRecord.PondS = pondArea
                firstRecord.PondV = volume
                firstRecord.Ho = damHb
                firstRecord.Hm = damHb

                For idx = 0 To shapes.Count - 1
                    Dim bedHeight As Double = shapes(idx).KasenHeight
                    Dim zeroQ As Double = 0.0#
                    Dim zeroFr As Double = 0.0#
                    firstRecord.Hp.Add(bedHeight)
                    firstRecord.WaterLevelList.Add(zeroQ)
                    firstRecord.Fr.Add(zeroFr)
                Next

                anaPond.AnaYokoBosaiCyosetu.Add(firstRecord)

                prevVolume = 0.0#

                Dim orificeSum As Double
                Dim sideSum As Double
                Dim sintouSum As Double
                Dim horyuTotal As Double
                Dim extraFlow As Double
                Dim orificeOut As Double
                Dim sideOut As Double
                Dim sintouOut As Double
                orificeOut = 0
                sideOut = 0
                sintouOut = 0

                Dim qGuess = 0.0#
                ' The progress bar runs from 0 to endTime / timeStep + 2 and advances every tenth
                ' time unit.
                ShowControl(My.Forms.frmProgress)
                SetFormStartPosition(My.Forms.frmProgress, FormStartPosition.CenterScreen)
                SetFormTopMost(My.Forms.frmProgress, True)
                SetControlVisible(My.Forms.frmProgress.ProgressBar1, True)
                SetProgressMinimum(My.Forms.frmProgress.ProgressBar1, 0)
                SetProgressMaximum(My.Forms.frmProgress.ProgressBar1, CType(RoundToNearest03(endTime / timeStep + 2), Integer))

                ' Each pass is one time step; the loop ends after endTime, or earlier through the
                ' drain-out test at its end.
                Do While elapsed <= endTime
                    stepNo = stepNo + 1
                    elapsed = elapsed + timeStep
                    If elapsed Mod 10 = 0 Then
                        SetProgressValue(My.Forms.frmProgress.ProgressBar1, CType(RoundToNearest04(elapsed / timeStep), Integer))
                        RefreshControl(My.Forms.frmProgress.ProgressBar1)
                    End If

                    Dim record As New ClsBo2AnaData.ClsAnaYokoBosaiCyosetu
                    record.No = stepNo
                    record.Time = elapsed
                    Dim qi As Double = inPond.GetHdgData(elapsed)

                    ' Seed for the discharge search: zero on the first step, zero when there is
                    ' neither inflow nor side flow, the inflow itself when the last result was
                    ' zero, and otherwise the last step's discharge.
                    If elapsed = timeStep Then
                        prevQo = 0.0#
                    ElseIf qi = 0.0# And prevSideQ = 0.0# Then
                        prevQo = 0.0#
                    ElseIf prevQo = 0.0# Then
                        prevQo = qi
                    End If

                    qGuess = prevQo
                    ' After rainEnd with no inflow, the search starts from zero discharge.
                    If elapsed >= rainEnd And qi = 0.0# Then
                        qGuess = 0.0#
                    End If
                    ' The downstream discharge is bracketed between 0 and 10000; qFound records
                    ' whether tolQ was met.
                    Dim qHigh = 10000.0#
                    Dim qLow = 0.0#
                    Dim retry = 0
                    Dim qFound As Boolean = False
                    Do
                        riverLevel = anaPond.GetHoFromQo(qGuess)
                        ' Inflow that does not pass downstream goes to the pond; the volume adds
                        ' the trapezoid of the last and current side flows over the step, e.g. 2
                        ' and 4 give 3 × 60 = 180 with timeStep 1. Negative results are clamped to
                        ' 0.
                        sideQ = qi - qGuess
                        volume = prevVolume + ((prevSideQ + sideQ) / 2.0#) * timeStep * 60
                        If volume < 0.0 Then volume = 0.0#
                        ' With ConvergedFlag set, the river level is stored in DownstreamLevel
                        ' and written to each record as RiverLevel. Otherwise its earlier
                        ' value is recorded.
                        If ClassBO2Calc.ConvergedFlag = True Then ClassBO2Calc.DownstreamLevel = riverLevel
                        ' Seepage and outlets are evaluated at the pond level from the previous
                        ' pass or step, not at the volume just computed.
                        sintouSum = ClassBO2Calc.SumPenetrationAmount(pondLevel, inPond, penetration)
                        horyuTotal = ClassBO2Calc.SumHoryuOutflow(pondLevel, inPond, horyuFlows, horyuFlows2, minLevel)
                        orificeSum = 0.0#
                        sideSum = 0.0#
                        extraFlow = 0.0#
                        ' Outlet types 1 to 3 add to orificeSum and types 6 and 7 to sideSum;
                        ' other types count only in horyuTotal.
                        If horyuTotal <> 0 Then
                            For idx = 0 To inPond.HoryuData.Count - 1
                                Select Case inPond.HoryuData(idx).HoryuNo
                                    Case 1, 2, 3
                                        orificeSum = orificeSum + horyuFlows(idx)
                                    Case 6, 7
                                        sideSum = sideSum + horyuFlows(idx)
                                    Case Else
                                End Select
                            Next
                        End If
                        ' Volume above the curve's top is turned back into a rate and reported as
                        ' both side outflow and total outlet flow: 60 over the cap with timeStep 1
                        ' gives 1.
                        volume -= (horyuTotal + sintouSum) * timeStep * 60
                        If volume < 0.0 Then volume = 0.0#
                        If volume > maxVolume Then
                            sideSum = (volume - maxVolume) / timeStep / 60
                            volume = maxVolume
                            horyuTotal = sideSum
                        End If
                        pondLevel = ClassBO2Calc.LevelFromVolumeClamped(pondShape, volume, pondArea)
                        Dim pondLevelForFlow As Double = pondLevel
                        record.PondH = pondLevel
                        record.PondS = pondArea
                        record.PondV = volume
                        record.RiverLevel = ClassBO2Calc.DownstreamLevel
                        ' sectionFlow starts as qi − sideQ, which equals qGuess, and the first
                        ' section's level comes from the level–flow relation for it.
                        Dim sectionFlow As Double = qi - sideQ
                        Dim upLevel As Double = anaPond.GetHoFromQo(sectionFlow)
                        Dim sectionIdx As Integer = 0
                        levels(sectionIdx) = upLevel
                        eturuQ(sectionIdx) = ConvertToDouble01(ClassBO2Calc.CalculateEturuFlow(shapes, sectionIdx, levels, upLevel, pondLevelForFlow))
                        ' Marches the profile downstream section by section; sectionFlow changes
                        ' by the overflow between sections, and each level comes from iterating a
                        ' trial level until the computed level agrees within tolH.
                        Do While sectionIdx < pointCount - 1
                            sectionIdx = sectionIdx + 1
                            Dim segLen As Double = shapes(sectionIdx).Distance - shapes(sectionIdx - 1).Distance
                            Dim prevBed As Double = shapes(sectionIdx - 1).KasenHeight
                            Dim curBed As Double = shapes(sectionIdx).KasenHeight
                            Dim prevEturu As Double = shapes(sectionIdx - 1).EturuHeight
                            Dim curEturu As Double = shapes(sectionIdx).EturuHeight
                            Dim iter As Long = 0
                            upLevel = levels(sectionIdx - 1)
                            shapes(sectionIdx - 1).calRiverTokusei(upLevel - prevBed, prevArea, prevWidth, prevRadius, prevDepth)

                            ' A dry upstream section ends the march for this pass, with every
                            ' section's level, overflow and Froude number reset.
                            If prevArea = 0.0# Then
                                For idx = 0 To pointCount - 1
                                    levels(idx) = shapes(sectionIdx).KasenHeight
                                    eturuQ(idx) = 0.0#
                                    froude(idx) = 0.0#
                                Next
                                Exit Do
                            End If

                            Dim prevQ As Double = eturuQ(sectionIdx - 1)
                            Dim roughness As Double = shapes(sectionIdx - 1).SodoKeisu

                            ' The sign logic makes prevTerm equal −prevQ for either sign of prevQ
                            ' (0.3 gives −0.3, −0.2 gives 0.2), and 0 when the upstream level is
                            ' at or below its crest.
                            Dim sign As Double
                            sign = -1.0
                            If prevQ < 0 Then sign = 1.0
                            If upLevel <= prevEturu Then sign = 0.0
                            Dim prevTerm As Double = sign * AbsoluteValue01(prevQ)
                            Dim baseHead As Double
                            ' baseHead is the upstream level plus the upstream half of a friction
                            ' term in sectionFlow, prevArea, prevRadius, roughness² and segLen/2,
                            ' plus a term in prevTerm scaled by headFactor / (4g).
                            If prevArea > 0.0# Then
                                baseHead = upLevel + RaisePower01(sectionFlow, 2) / (RaisePower02(prevArea, 2) * RaisePower03(prevRadius, 4 / 3)) * roughness * roughness * segLen / 2.0# + sectionFlow / RaisePower04(prevArea, 2) * 3.0# * prevTerm * segLen / (4.0# * ClassBO2Calc.Gravity) * headFactor
                            Else
                                baseHead = upLevel
                            End If

                            Dim lowLevel As Double = shapes(sectionIdx).KasenHeight
                            Dim highLevel As Double = 10000.0#
                            ' When inflow is not rising and there was no side flow last step, the
                            ' upper bound starts at the level this section held from before
                            ' instead of 10000.
                            If qi <= prevQi AndAlso prevSideQ = 0.0 Then
                                highLevel = levels(sectionIdx)
                            End If
                            ' The trial level starts at the upstream level, lifted to 0.1 above
                            ' the bed when it is at or below it.
                            Dim trialLevel As Double = upLevel
                            If trialLevel <= curBed Then trialLevel = curBed + 0.1
                            Dim calcLevel As Double
                            Dim nextFlow As Double
                            Dim levelFound As Boolean = False
                            Do
                                iter = iter + 1
                                If trialLevel < curBed Then
                                    highLevel = 1000.0
                                    lowLevel = curBed
                                    trialLevel = curBed + 0.1
                                End If
                                eturuQ(sectionIdx) = ConvertToDouble02(ClassBO2Calc.CalculateEturuFlow(shapes, sectionIdx, levels, trialLevel, pondLevelForFlow))
                                Dim curQ As Double = eturuQ(sectionIdx)
                                ' nextFlow adds the mean overflow of the two sections times the
                                ' segment length, e.g. 0.01 and 0.03 over 50 add 1.0; the
                                ' discharge sum below integrates the same way.
                                nextFlow = sectionFlow + ((prevQ + curQ) / 2.0#) * segLen
                                shapes(sectionIdx).calRiverTokusei(trialLevel - curBed, curArea, curWidth, curRadius, curDepth)
                                sign = -1.0
                                If curQ < 0 Then sign = 1.0
                                If trialLevel <= curEturu Then sign = 0.0
                                Dim curTerm As Double = sign * AbsoluteValue02(curQ)
                                Dim prevVelTerm As Double = 0
                                If prevArea > 0.0# Then
                                    prevVelTerm = RaisePower05(sectionFlow, 2) / RaisePower06(prevArea, 3)
                                End If
                                Dim curVelTerm As Double = 0
                                Dim frictionTerm As Double = 0
                                Dim slopeTerm As Double = 0
                                If curArea > 0.0# Then
                                    curVelTerm = RaisePower07(nextFlow, 2) / RaisePower08(curArea, 3)
                                    frictionTerm = RaisePower09(nextFlow, 2) / (RaisePower102(curArea, 2) * RaisePower112(curRadius, 4 / 3)) * roughness * roughness * segLen / 2.0#
                                    slopeTerm = nextFlow / RaisePower122(curArea, 2) * 3.0# * curTerm * segLen / (4.0# * ClassBO2Calc.Gravity) * headFactor
                                End If
                                ' calcLevel adds to baseHead an area-change term scaled by
                                ' headFactor / (2g), the downstream half of the friction term and
                                ' the downstream lateral-flow term.
                                calcLevel = baseHead + (prevArea - curArea) * (prevVelTerm + curVelTerm) / (2.0# * ClassBO2Calc.Gravity) * headFactor + frictionTerm + slopeTerm
                                ' At startPos and at section 1, the level is copied from the
                                ' section upstream without iterating.
                                If startPos = sectionIdx Or sectionIdx = 1 Then
                                    calcLevel = levels(sectionIdx - 1)
                                    levelFound = True
                                    Exit Do
                                End If
                                If AbsoluteValue03(trialLevel - calcLevel) < tolH Then
                                    levelFound = True
                                    Exit Do
                                End If
                                ' A trial below its result raises the lower bound and moves to the
                                ' lower of the result and the midpoint with the upper bound; a
                                ' trial above lowers the upper bound and moves to the higher of
                                ' the result and the midpoint with the lower bound.
                                If (trialLevel - calcLevel) < 0.0# Then
                                    lowLevel = trialLevel
                                    If 0.5 * (trialLevel + highLevel) >= calcLevel Then
                                        trialLevel = calcLevel
                                    Else
                                        trialLevel = 0.5 * (trialLevel + highLevel)
                                    End If

                                ElseIf (trialLevel - calcLevel) > 0.0# Then
                                    highLevel = trialLevel
                                    If 0.5 * (trialLevel + lowLevel) >= calcLevel Then
                                        trialLevel = 0.5 * (trialLevel + lowLevel)
                                    Else
                                        trialLevel = calcLevel
                                    End If
                                End If
                                ' A trial at or below the bed resets the bracket to bed..1000 and
                                ' restarts 0.1 above the bed.
                                If trialLevel <= curBed Then
                                    highLevel = 1000.0
                                    lowLevel = curBed
                                    trialLevel = curBed + 0.1
                                End If
                            Loop Until iter >= 200
                            ' After 200 iterations without agreement, the level is the bracket
                            ' midpoint, or the bed when the bracket has closed and the result is
                            ' not above the bed.
                            If Not levelFound Then
                                If lowLevel = highLevel And calcLevel <= curBed Then
                                    calcLevel = curBed
                                Else
                                    calcLevel = (lowLevel + highLevel) / 2.0#
                                End If
                            End If

                            ' The Froude number uses curRadius from calRiverTokusei under the
                            ' square root with gravity.
                            Dim velocity As Double = nextFlow / curArea
                            Dim froudeNo = 0.0#
                            If curRadius > 0.0# Then
                                froudeNo = velocity / SquareRoot04(ClassBO2Calc.Gravity * curRadius)
                            End If

                            ' Above DamFr, with radius over 0.01 and some inflow, the level is
                            ' replaced by CalculateCapacityHead plus the bed and the overflow is
                            ' recomputed there. frMax and frCount grow only once the pond held
                            ' water at the previous step, and since this runs inside the discharge
                            ' search, every pass can add to frCount.
                            If froudeNo > frLimit And curRadius > 0.01 And qi > 0.0# Then
                                If prevVolume > 0.0# Then
                                    If froudeNo > frMax Then frMax = froudeNo
                                    frCount = frCount + 1
                                End If
                                Dim depthNow As Double = calcLevel - shapes(sectionIdx).KasenHeight
                                Dim capacityLevel As Double = ClassBO2Calc.CalculateCapacityHead(shapes(sectionIdx), nextFlow, depthNow) + shapes(sectionIdx).KasenHeight
                                eturuQ(sectionIdx) = ConvertToDouble03(ClassBO2Calc.CalculateEturuFlow(shapes, sectionIdx, levels, capacityLevel, pondLevelForFlow))
                                calcLevel = capacityLevel
                            End If

                            ' levels keeps the result for the next segment and for the next pass
                            ' or step.
                            levels(sectionIdx) = calcLevel
                            froude(sectionIdx) = froudeNo
                            upLevel = calcLevel
                            sectionFlow = nextFlow
                        Loop

                        ' Overflow is integrated only from startPos to the last section, and the
                        ' discharge passing downstream is inflow minus that total.
                        Dim sumQ As Double = 0.0#
                        For idx = startPos To pointCount - 2
                            Dim segLen As Double = shapes(idx + 1).Distance - shapes(idx).Distance
                            sumQ = sumQ + (eturuQ(idx) + eturuQ(idx + 1)) / 2.0# * segLen
                        Next
                        qout = qi - sumQ
                        If AbsoluteValue04(qGuess - qout) <= tolQ Then
                            qFound = True
                            Exit Do
                        End If

                        ' Same bracketing as for levels: a low guess moves qLow up and takes the
                        ' lower of qout and the midpoint to qHigh; a high guess moves qHigh down
                        ' and takes the higher of qout and the midpoint to qLow.
                        If qGuess - qout < 0.0# Then
                            qLow = qGuess
                            If (qGuess + qHigh) / 2.0# >= qout Then
                                qGuess = qout
                            Else
                                qGuess = (qGuess + qHigh) / 2.0#
                            End If

                        ElseIf qGuess - qout > 0.0# Then
                            qHigh = qGuess
                            If (qGuess + qLow) / 2.0# >= qout Then
                                qGuess = (qGuess + qLow) / 2.0#
                            Else
                                qGuess = qout
                            End If
                        End If

                        ' Once the bracket is narrower than tolQ, a qout outside it sends the
                        ' guess to the midpoint; the first time allows one more pass, and the
                        ' following pass ends the search, whose result is then the midpoint.
                        If AbsoluteValue05(qLow - qHigh) <= tolQ Or retry = 1 Then
                            If qout > qHigh Then
                                qGuess = (qLow + qHigh) / 2.0#
                            End If
                            If qout < qLow Then
                                qGuess = (qLow + qHigh) / 2.0#
                            End If
                            If retry <> 0 Then Exit Do
                            retry = retry + 1
                        End If

                    Loop

                    If Not qFound Then
                        qout = (qLow + qHigh) / 2.0#
                    End If
                    retry = 0

                    ' Level and outlet flows are recomputed at the final volume, so the record and
                    ' UpdateYokoBosaiFlows see the state after the search.
                    pondLevel = ClassBO2Calc.LevelFromVolumeClamped(pondShape, volume, pondArea)

                    sintouSum = ClassBO2Calc.SumPenetrationAmount(pondLevel, inPond, penetration)
                    horyuTotal = ClassBO2Calc.SumHoryuOutflow(pondLevel, inPond, horyuFlows, horyuFlows2, minLevel)
                    ' A start section within 1e-5 of its bed resets the whole profile to bed
                    ' heights.
                    If AbsoluteValue01(levels(startPos) - shapes(startPos).KasenHeight) <= 0.00001 Then
                        For idx = 0 To pointCount - 1
                            levels(idx) = shapes(idx).KasenHeight
                        Next
                    End If

                    ' Levels below the bed are raised to it; allDry stays true only if every
                    ' section was strictly below its bed, so a level exactly at the bed counts as
                    ' wet. maxHp starts at 0, so Hm ignores levels below 0.
                    Dim allDry = True
                    Dim maxHp = 0.0#
                    For idx = 0 To pointCount - 1
                        If levels(idx) - shapes(idx).KasenHeight < 0.0# Then
                            levels(idx) = shapes(idx).KasenHeight
                        Else
                            allDry = False
                        End If
                        Dim stepHp = levels(idx)
                        Dim stepQ = eturuQ(idx)
                        Dim stepFr = froude(idx)
                        If stepHp > maxHp Then maxHp = stepHp
                        record.Hp.Add(stepHp)
                        record.WaterLevelList.Add(stepQ)
                        record.Fr.Add(stepFr)
                    Next
                    record.Qi = qi
                    record.Qo = qout
                    record.Sq = qi - qout
                    ' Ho is the level at the first overflow section; Hm is the highest level in
                    ' the profile, or Ho when every section was dry.
                    record.Ho = levels(anaPond.AnaRiverStartPos)
                    record.Hm = maxHp
                    If allDry = True Then record.Hm = record.Ho
                    prevQi = record.Qi
                    prevQo = record.Qo
                    orificeOut = orificeSum
                    sideOut = sideSum
                    sintouOut = sintouSum
                    ' orificeSum and sideSum come from the last search pass, except that a volume
                    ' cap in that pass set sideSum to the spill.
                    ClassBO2Calc.UpdateYokoBosaiFlows(record, penetration, horyuFlows, horyuFlows2, sintouSum, orificeOut, sideOut, sintouOut, extraFlow, pondLevel, inPond)
                    anaPond.AnaYokoBosaiCyosetu.Add(record)

                    ' After rainEnd with no inflow, the run stops once the volume is unchanged or
                    ' the pond level moved by 5e-5 or less; this exit comes before the prev values
                    ' are updated.
                    If elapsed > rainEnd AndAlso (qi = 0.0# And (prevVolume = volume Or AbsoluteValue02(prevPondLevel - pondLevel) <= 0.00005)) Then
                        Exit Do
                    End If
                    prevSideQ = sideQ
                    prevVolume = volume
                    prevPondLevel = pondLevel
                Loop

                SetProgressValue2(My.Forms.frmProgress.ProgressBar1, CType(RoundToNearest05(endTime / timeStep), Integer))

                ' Peaks run over every record, including record 1. Levels start at −1000 so
                ' negative values can register, while flows start at 0 so negative flows never do.
                ' Pond area and volume come from the first record that reaches the highest PondH.
                Dim sqMax = 0.0#
                Dim qiMax = 0.0#
                Dim qoMax = 0.0#
                Dim hoMax = -1000.0#
                Dim hmMax = -1000.0#
                Dim qoutMax = 0.0
                Dim qsinMax = 0.0
                Dim qqoutMax = 0.0

                Dim pondHMax = -1000.0
                Dim pondSAtMax = 0.0
                Dim pondVAtMax = 0.0

                For idx = 0 To anaPond.AnaYokoBosaiCyosetu.Count - 1
                    If anaPond.AnaYokoBosaiCyosetu(idx).Qi > qiMax Then qiMax = anaPond.AnaYokoBosaiCyosetu(idx).Qi
                    If anaPond.AnaYokoBosaiCyosetu(idx).Qo > qoMax Then qoMax = anaPond.AnaYokoBosaiCyosetu(idx).Qo
                    If anaPond.AnaYokoBosaiCyosetu(idx).Sq > sqMax Then sqMax = anaPond.AnaYokoBosaiCyosetu(idx).Sq
                    If anaPond.AnaYokoBosaiCyosetu(idx).Ho > hoMax Then hoMax = anaPond.AnaYokoBosaiCyosetu(idx).Ho
                    If anaPond.AnaYokoBosaiCyosetu(idx).Hm > hmMax Then hmMax = anaPond.AnaYokoBosaiCyosetu(idx).Hm
                    If anaPond.AnaYokoBosaiCyosetu(idx).Qout > qoutMax Then qoutMax = anaPond.AnaYokoBosaiCyosetu(idx).Qout
                    If anaPond.AnaYokoBosaiCyosetu(idx).QoutSin > qsinMax Then qsinMax = anaPond.AnaYokoBosaiCyosetu(idx).QoutSin
                    Dim totalOut = anaPond.AnaYokoBosaiCyosetu(idx).Qo + anaPond.AnaYokoBosaiCyosetu(idx).Qout
                    If totalOut > qqoutMax Then qqoutMax = totalOut
                    If anaPond.AnaYokoBosaiCyosetu(idx).PondH > pondHMax Then
                        pondHMax = anaPond.AnaYokoBosaiCyosetu(idx).PondH
                        pondSAtMax = anaPond.AnaYokoBosaiCyosetu(idx).PondS
                        pondVAtMax = anaPond.AnaYokoBosaiCyosetu(idx).PondV
                    End If
                Next

                anaPond.QiMax = qiMax
                anaPond.QoMax = qoMax
                anaPond.SqMax = sqMax
                anaPond.HoMax = hoMax
                anaPond.HmMax = hmMax
                anaPond.QoutMax = qoutMax
                anaPond.QsinMax = qsinMax
                anaPond.QQoutmax = qqoutMax
                anaPond.pHMax = pondHMax
                anaPond.pFMax = pondSAtMax
                anaPond.pVMax = pondVAtMax

                ' frCount and frMax cover every pass in which the Froude limit replaced a level
                ' after the pond held water.
                anaPond.FrLimit = frLimit
                anaPond.FrMax = frMax
                anaPond.FrNum = frCount

                ' For each section from startPos on, stores the highest level and the first
                ' time it occurred. No counts from 1. Cleared first, like AnaYokoBosaiCyosetu (a
                ' second run on the same anaPond appended a second set).
                anaPond.AnaYokoBosaiHmax.Clear()
                ' Record 1 holds bed heights, so each section's maximum is at least its bed, and a
                ' section that never rises above it reports time 0.
                For idx = startPos To pointCount - 1
                    Dim danmen As New ClsBo2AnaData.ClsAnaYokoBosaiCyosetuDanmenSuii
                    danmen.No = idx - startPos + 1
                    ' wrkAnaPond was set to anaPond at the start, so this reads the same section
                    ' list.
                    danmen.Distance = ClassBO2Calc.wrkAnaPond.AnaRiverShape(idx).Distance
                    Dim maxH = -1000.0#
                    Dim maxTime As Long = 0
                    For recIdx As Integer = 0 To anaPond.AnaYokoBosaiCyosetu.Count - 1
                        If anaPond.AnaYokoBosaiCyosetu(recIdx).Hp(idx) > maxH Then
                            maxH = anaPond.AnaYokoBosaiCyosetu(recIdx).Hp(idx)
                            maxTime = anaPond.AnaYokoBosaiCyosetu(recIdx).Time
                        End If
                    Next
                    danmen.Hmax = maxH
                    danmen.Time = maxTime
                    anaPond.AnaYokoBosaiHmax.Add(danmen)
                Next

                '設定情報を反映する(Lock)
                .SetStatus(.ActivePond_J, CType(CalInfoStatus.enumPondResult_S_ZanryuSuii, BO2Status), False)
                ' Ends the progress display that was shown before the time loop.
                DisposeComponent(My.Forms.frmProgress)

            End With
        End Sub
    End Class
End Class
