Imports FarPoint.Win.Spread
Imports BochoApp

Partial Public Class frm横越流式_結果印刷

    '帳票のシート（計算の種類ごと）
    Private Shared ReadOnly PondSheets() As String = {"計算根拠", "流出抑制評価", "洪水調節計算結果", "水位・貯留量", "雨量・水位・流量"}
    ''' <summary>
    ''' Each report builds its sheets from one of these arrays. WriteKanbenPeak later finds a sheet
    ''' by the exact name it prints, so these names must match the names used there.
    ''' </summary>
    Private Shared ReadOnly KanbenSheets() As String = {"表紙", "貯留単独", "浸透単独", "貯留浸透併用（オンサイト）", "貯留浸透併用（オフサイト）", "静岡県土地利用事業", "貯留計算 (詳細)"}
    ''' <summary>
    ''' The 越流堰 report at the ElseIf below also builds its sheets from this list.
    ''' </summary>
    Private Shared ReadOnly KozuiBakiSheets() As String = {"表紙", "矩形形状", "台形形状", "排水塔形式", "越流堰"}
    Private Shared ReadOnly KozuiTotatuSheets() As String = {"表紙", "洪水到達時間"}

    '計算と帳票の作成：開いた画面の PrnCalculation...Flag で帳票を選ぶ
    Private Sub frm横越流式_結果印刷_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.SuperBO2_32
        Me.Left = CInt(AppGlobals.FormPosX)
        Me.Top = CInt(AppGlobals.FormPosY)
        _currentTag = 0
        _printMode = 0
        ' Each section that writes a numbered title adds one to this, so the numbers follow the
        ' order of the print calls, starting at 1.
        _pageIndex = 1
        ' True only while the sheets are built. It is set back to False after the first sheet is
        ' activated at the end of Load.
        _isSheetChangeSuppressed = True
        ' The flags are tested in this order, so if more than one is set the first one wins. The
        ' pond is calculated only when none of the flags is set.
        If AppGlobals.PrnCalculationKanbenFlag Then
            CreateSheets(KanbenSheets)
            PrintKanbenReport()
        ElseIf AppGlobals.PrnCalculationKozuiBakiFlag Then
            CreateSheets(KozuiBakiSheets)
            PrintKozuiBakiReport()
        ElseIf AppGlobals.PrnCalculationEturyuSekiFlag Then
            CreateSheets(KozuiBakiSheets)
            PrintEturyuSekiReport()
        ElseIf AppGlobals.PrnCalculationKozuiArrivalFlag Then
            CreateSheets(KozuiTotatuSheets)
            PrintKozuiTotatuReport()
        Else
            ' Must run before PrintPondResults, which reads the analysis from
            ' ClassBO2Calc.GetAnaPond and the pond data through _activePondJ set here.
            CalculatePond()
            CreateSheets(PondSheets)
            PrintPondResults()
            PrintFloodPondReport()
            ' PondSheets(1) is the 流出抑制評価 sheet.
            PrintFlowReport(PondSheets(1))
        End If
        fpSpread1.ActiveSheetIndex = 0
        _isSheetChangeSuppressed = False
    End Sub

    '帳票のシートを用意する
    Private Sub CreateSheets(ByVal names() As String)
        ' Clearing first stops a second build from adding to the old sheets. Each sheet starts
        ' with 120 rows and 16 columns, and later writers grow RowCount when they need more rows.
        fpSpread1.Sheets.Clear()
        For Each name As String In names
            fpSpread1.Sheets.Add(New SheetView With {.SheetName = name, .RowCount = 120, .ColumnCount = 16})
        Next
    End Sub

    '選択された池（ActivePond_J）の計算
    Private Sub CalculatePond()
        Dim anaPond As New ClassBO2Calc.ClsBo2AnaData.ClsAnaPondOne
        _activePondI = AppGlobals.Bo2data.ActivePond_I
        _activePondJ = AppGlobals.Bo2data.ActivePond_J
        AppGlobals.ActivePI = _activePondI
        AppGlobals.ActivePJ = _activePondJ
        Dim pond As ClassBO2Data.ClsBo2Data.ClsPondOneData = AppGlobals.Bo2data.GetPondOneData(_activePondJ)
        ' CalSuperBocho2 fills anaPond from the pond. SetBosaiCyosetu then copies the rows, and
        ' only after that does PutAnaPond store the result.
        ClassBO2Calc.CalSuperBocho2(pond, anaPond)
        SetBosaiCyosetu(anaPond)
        ClassBO2Calc.PutAnaPond(anaPond)
        ' Removes every outflow entry with this pond's Guid before adding new ones, so calculating
        ' the same pond twice leaves one set of entries.
        ClassBO2Calc.AnaOutflowControl.RemoveAll(Function(c) c.GuidValue = pond.GuidValue)
        ClassBO2Calc.PutAnaOutFlowControl(pond, anaPond, ClassBO2Calc.AnaOutflowControl)
        AppGlobals.JobDataChangeFlag = True
    End Sub

    '横越流の計算結果を、流出抑制評価が読む調節池の計算結果へ写す
    Private Shared Sub SetBosaiCyosetu(ByVal anaPond As ClassBO2Calc.ClsBo2AnaData.ClsAnaPondOne)
        ' Cleared first so that a repeated calculation replaces the old rows rather than adding to
        ' them.
        anaPond.AnaBosaiCyosetu.Clear()
        For Each yoko As ClassBO2Calc.ClsBo2AnaData.ClsAnaYokoBosaiCyosetu In anaPond.AnaYokoBosaiCyosetu
            ' Qin and QinIn are both set from Qi, and Qout and QoutDw are both set from Qo. A row
            ' with Qi 0.5 and Qo 0.2 therefore gives Qin = QinIn = 0.5 and Qout = QoutDw = 0.2.
            anaPond.AnaBosaiCyosetu.Add(New ClassBO2Calc.ClsBo2AnaData.ClsAnaBosaiCyosetu With {
                .No = yoko.No, .Time = yoko.Time, .Qin = yoko.Qi, .QinIn = yoko.Qi, .Qout = yoko.Qo, .QoutSin = yoko.QoutSin,
                .QoutDw = yoko.Qo, .WaterLevel = yoko.PondH, .WaterVol = yoko.PondV, .WaterMenseki = yoko.PondS})
        Next
    End Sub

    'セル位置（行 H、列 V：0 から）の文字列 "A1" 形式
    Private Function セル位置(ByVal H As Integer, ByVal V As Integer) As String
        ' Both indexes start at 0, so セル位置(3, 2) gives "C4". The column is a single letter, so
        ' only V from 0 to 25 gives A to Z.
        Return Chr(65 + V) & CStr(H + 1)
    End Function

#Region "計算根拠"
    ''' <summary>
    ''' This wrapper and the one below differ only in the method name printed on the 計算方式 row.
    ''' </summary>
    Private Sub PrintPondBasisModel(ByVal posH As Integer)
        PrintPondBasis(posH, "モデル式")
    End Sub

    Private Sub PrintPondBasisPrefecture(ByVal posH As Integer)
        PrintPondBasis(posH, "県方式")
    End Sub

    '計算条件と計算結果の一覧
    Private Sub PrintPondBasis(ByVal posH As Integer, ByVal method As String)
        ' Each item holds a label, a value and a unit, written to columns 1, 5 and 7 of one row.
        Dim items As New List(Of String())
        ' _pondData and _anaPondOne are set in PrintPondResults, so this method depends on that
        ' having run first.
        With _pondData
            items.Add({"物件名", AppGlobals.Bo2data.JobName, ""})
            items.Add({"事業所名", AppGlobals.Bo2data.CompanyName, ""})
            items.Add({"調節池", AppGlobals.MakePondLabelName(_activePondJ) & " " & .ShortName, ""})
            items.Add({"計算方式", method, ""})
            ' The number of decimals is fixed by the pattern: 1.5 gives "1.500" and 0.25 gives
            ' "0.250".
            items.Add({"処理区域面積", Format(.ShoriKuiki_AllMenseki, "#0.000"), "(ha)"})
            items.Add({"流出係数", Format(.ShoriKuiki_AllExtKeisu, "#0.00"), ""})
            items.Add({"降雨継続時間", CStr(.RainContinueTime), "(hr)"})
            items.Add({"許容放流量 Qc", Format(.Qc, "#0.0000"), "(m3/s)"})
            items.Add({"越流堰長 L", Format(.DamL, "#0.00"), "(m)"})
            items.Add({"越流堰天端高", Format(.DamHc, "#0.000"), "(m)"})
            items.Add({"計画高水位 HWL", Format(.PondShapeHWL, "#0.000"), "(m)"})
        End With
        With _anaPondOne
            items.Add({"最大流入量", Format(.QiMax, "#0.0000"), "(m3/s)"})
            items.Add({"最大流出量（河道下流）", Format(.QoMax, "#0.0000"), "(m3/s)"})
            items.Add({"最大放流量（放流施設）", Format(.QoutMax, "#0.0000"), "(m3/s)"})
            items.Add({"最高水位", Format(.pHMax, "#0.000"), "(m)"})
            items.Add({"最大貯留量", Format(.pVMax, "#0.000"), "(m3)"})
        End With
        For Each item As String() In items
            SetCellTextAt(posH, 1, item(0))
            SetCellTextAt(posH, 5, item(1))
            SetCellTextAt(posH, 7, item(2))
            posH += 1
        Next
        '浸透施設の計算式
        Dim storageVolume As Double
        For Each sintou As ClassBO2Data.ClsBo2Data.ClsSintouInputData In _pondData.SintouData
            Dim formulaLines As New List(Of String)
            Dim legendLines As New List(Of String)
            WriteSintouReport(sintou, formulaLines, legendLines, storageVolume)
            ' Each infiltration facility starts after one blank row. Its formula lines come first,
            ' then its legend lines, left-aligned in column 2.
            posH += 1
            For Each line As String In formulaLines.Concat(legendLines)
                SetCellTextAt(posH, 2, line, "L")
                posH += 1
            Next
        Next
    End Sub
#End Region

#Region "洪水調節計算結果"
    '時刻ごとの表と二つの図（計算根拠の FormatSheetsForPrint が改ページを入れるので、その前に書く）
    Private Sub PrintPondResults()
        _pondData = AppGlobals.Bo2data.GetPondOneData(_activePondJ)
        _anaPondOne = ClassBO2Calc.GetAnaPond()
        ' This call order sets the page numbers: the time table gets the first number and the
        ' water-level figure the next.
        PrintPondTimeSeries(PondSheets(2))
        PrintWaterLevelSheet(PondSheets(3))
        CreateReportGraph(PondSheets(4))
    End Sub

    '印刷する時刻（MarkYokoBosaiOutputFlags）の横越流の計算結果：見出しは H1、各行は L（改ページで見出しを繰り返す）
    Private Sub PrintPondTimeSeries(ByVal sheetName As String)
        Dim records As List(Of ClassBO2Calc.ClsBo2AnaData.ClsAnaYokoBosaiCyosetu) = _anaPondOne.AnaYokoBosaiCyosetu
        ' Holds one flag per record. MarkYokoBosaiOutputFlags fills the flags from the last
        ' record's time and returns the index of the row to mark red. An empty record list throws
        ' at records(records.Count - 1).
        Dim outputFlags(records.Count - 1) As Boolean
        Dim peakIndex As Long = MarkYokoBosaiOutputFlags(records(records.Count - 1).Time, outputFlags)
        ' Stays -1 when there is no rain waveform, so then no row is coloured blue unless a record
        ' has time -1.
        Dim rainPeakTime As Long = -1
        Dim rainPeak, rainPeakRi, rainPeakQo As Double
        Dim rainStep As Integer
        Dim row As Integer = 1

        ActivateNamedSheet(sheetName)
        ' StrConv Wide turns the page number into full-width digits, so 1 becomes "１".
        SetCellTextAt(row, 1, CompatHelpers.ConvertStringWidth(CStr(_pageIndex), VbStrConv.Wide, 0) & "．洪水調節計算結果")
        SetCellFontAt(row, 1, 12, True)
        _pageIndex += 1
        row += 2
        SetCellTextAt(row, 2, "【 Qi：流入量、Qo：河道下流の流量、Sq：越流量、Ho：河道水位、Hm：河道の最高水位、H：池の水位、F：水面積、V：貯留量、Qout：放流量、Qsin：浸透量 】")
        row += 1
        SetCellTextAt(row, 2, "【 赤字：最大貯留量、青字：降雨ピーク 】")
        '雨から計算した池は降雨ピーク
        If _anaPondOne.AnaRainHakei.Count > 1 Then
            FindPeakRainfall(rainPeakTime, rainPeak, rainPeakRi, rainPeakQo, rainStep)
            row += 1
            SetCellTextAt(row, 2, "降雨ピーク：" & rainPeakTime & "分　雨量 " & Format(rainPeak, "#0.00") & "(mm)　降雨強度 " & Format(rainPeakRi, "#0.00") & "(mm/hr)　流量 " & Format(rainPeakQo, "#0.0000") & "(m3/s)　降雨の時間刻み " & rainStep & "分")
        End If

        row += 2
        Dim header() As String = {"時間(分)", "Qi(m3/s)", "Qo(m3/s)", "Sq(m3/s)", "Ho(m)", "Hm(m)", "H(m)", "F(m2)", "V(m3)", "Qout(m3/s)", "Qsin(m3/s)"}
        SetRowLabelAt(row, 0, "H1")
        For col As Integer = 0 To header.Length - 1
            SetCellTextAt(row, col + 1, header(col), "C")
        Next
        For idx As Integer = 0 To records.Count - 1
            ' Records that are not flagged are skipped, and row moves forward only for printed
            ' records.
            If Not outputFlags(idx) Then Continue For
            row += 1
            SetRowLabelAt(row, 0, "L")
            With records(idx)
                Dim values() As String = {CStr(.Time), Format(.Qi, "#0.0000"), Format(.Qo, "#0.0000"), Format(.Sq, "#0.0000"), Format(.Ho, "#0.000"), Format(.Hm, "#0.000"),
                                          Format(.PondH, "#0.000"), Format(.PondS, "#0.000"), Format(.PondV, "#0.000"), Format(.Qout, "#0.0000"), Format(.QoutSin, "#0.0000")}
                For col As Integer = 0 To values.Length - 1
                    SetCellTextAt(row, col + 1, values(col), "R")
                Next
                If .Time = rainPeakTime Then SetCellForeColorAt(row, 1, Color.Blue)
            End With
            ' The values start at column 1, so V(m3), the ninth value, lands in column 9.
            If idx = peakIndex Then SetCellForeColorAt(row, 9, Color.Red)
        Next
        ' Grows RowCount when the table runs past it and never shrinks it.
        _sheet.RowCount = Math.Max(_sheet.RowCount, row + 1)
        SetColumnWidths(1)
        SetupPrintPage(CInt(_currentTag), 0)
    End Sub

    '池の形状（水位・面積・貯留量）の図
    Private Sub PrintWaterLevelSheet(ByVal sheetName As String)
        ActivateNamedSheet(sheetName)
        SetCellTextAt(1, 1, CompatHelpers.ConvertStringWidth(CStr(_pageIndex), VbStrConv.Wide, 0) & "．調節池の水位・面積・貯留量")
        SetCellFontAt(1, 1, 12, True)
        _pageIndex += 1
        ' The graph is drawn first. The logo then takes a span from cell "C4".
        DrawWaterLevelGraph(1, _pondData.PondShapeTaisa)
        AddLogoSpanCell(セル位置(3, 2), 50, 11)
        SetupPrintPage(CInt(_currentTag), 0, True)
    End Sub
#End Region

#Region "流出抑制評価の図"
    '樹型（一般流下型）
    Private Sub DrawTreeFlowLabels(ByVal meta As classGraMod.clsMetafile, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal width As Double, ByVal height As Double, Optional ByVal showTotal As Boolean = False, Optional ByVal totalQ As Double = 0, Optional ByVal labelX As Double = -1, Optional ByVal labelY As Double = -1)
        DrawFlowLabels(meta, x1, y1, x2, y2, width, height, showTotal, totalQ, labelX, labelY)
    End Sub

    '水路貯留型：水路を二本線で描く
    Private Sub DrawParallelFlowLabels(ByVal meta As classGraMod.clsMetafile, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal width As Double, ByVal height As Double, Optional ByVal showTotal As Boolean = False, Optional ByVal totalQ As Double = 0, Optional ByVal labelX As Double = -1, Optional ByVal labelY As Double = -1)
        ' Draws a second line width/10 to the left of the flow line. With width 20, the line sits
        ' 2 units left.
        meta.Line(x1 - width / 10, y1, x2 - width / 10, y2)
        DrawFlowLabels(meta, x1, y1, x2, y2, width, height, showTotal, totalQ, labelX, labelY)
    End Sub
#End Region

#Region "簡便計算のピーク"
    '貯留単独
    Private Sub WriteChoryuPeak(ByVal peakValue As Double, ByVal peakTime As Long)
        WriteKanbenPeak("貯留単独", "必要調節容量 V", peakValue, peakTime, 3)
    End Sub

    ''' <summary>
    ''' WriteKanbenSeries writes into the sheet made active last, so WriteChoryuPeak must run before
    ''' this call. The same holds for the other …PeakTime methods.
    ''' </summary>
    Private Sub WriteChoryuPeakTime(ByVal peakTime As Long)
        WriteKanbenSeries(peakTime)
    End Sub

    '浸透単独
    Private Sub WriteSintouPeak(ByVal peakValue As Double, ByVal peakTime As Long)
        WriteKanbenPeak("浸透単独", "必要浸透容量 V", peakValue, peakTime, 3)
    End Sub

    Private Sub WriteSintouPeakTime(ByVal peakTime As Long)
        WriteKanbenSeries(peakTime)
    End Sub

    '貯留浸透併用（オンサイト）：浸透処理区域 V1 と直接流出区域 V2
    Private Sub WriteOnSitePeak(ByVal peakValue1 As Double, ByVal peakTime1 As Long, ByVal peakValue2 As Double, ByVal peakTime2 As Long)
        WriteKanbenPeak("貯留浸透併用（オンサイト）", "浸透処理区域 V1", peakValue1, peakTime1, 3)
        ' V2 goes to rows 5 and 6, below V1 at rows 3 and 4, so the two blocks do not overlap.
        WriteKanbenPeak("貯留浸透併用（オンサイト）", "直接流出区域 V2", peakValue2, peakTime2, 5)
        ' The table runs up to the later peak: with peaks at 30 and 45 it goes to 45.
        WriteKanbenSeries(Math.Max(peakTime1, peakTime2))
    End Sub

    '貯留浸透併用（オフサイト）
    Private Sub WriteOffSitePeak(ByVal peakValue As Double, ByVal peakTime As Long)
        WriteKanbenPeak("貯留浸透併用（オフサイト）", "必要調節容量 V", peakValue, peakTime, 3)
    End Sub

    Private Sub WriteOffSitePeakTime(ByVal peakTime As Long)
        WriteKanbenSeries(peakTime)
    End Sub

    '表題と条件、ピークの容量と時刻
    Private Sub WriteKanbenPeak(ByVal sheetName As String, ByVal label As String, ByVal peakValue As Double, ByVal peakTime As Long, ByVal row As Integer)
        ' Activating by name means the name must be one of KanbenSheets. The title, label rows and
        ' later table all go to this sheet.
        ActivateNamedSheet(sheetName)
        SetCellTextAt(1, 1, "【 簡便法による貯留池の容量計算（" & sheetName & "） 】")
        SetCellFontAt(1, 1, 12, True)
        SetCellTextAt(row, 1, label)
        SetCellTextAt(row, 5, Format(peakValue, "#0.000"), "R")
        SetCellTextAt(row, 6, "(m3)")
        SetCellTextAt(row + 1, 1, "ピーク時刻")
        SetCellTextAt(row + 1, 5, CStr(peakTime), "R")
        SetCellTextAt(row + 1, 6, "(分)")
    End Sub

    'ピーク時刻までの時間ごとの計算値（降雨強度、t 分間の流入量と浸透量（容量）、浸透の流量、容量）
    Private Sub WriteKanbenSeries(ByVal peakTime As Long)
        ' The table starts at row 8, below the peak rows, which use at most rows 3 to 6.
        Dim row As Integer = 8
        Dim header() As String = {"時間(分)", "ri(mm/hr)", "Qi(m3)", "Qs(m3)", "qo(m3/s)", "V(m3)"}
        For col As Integer = 0 To header.Length - 1
            SetCellTextAt(row, col + 1, header(col), "C")
        Next
        For Each ana As ClassBO2Calc.ClsBo2AnaData.ClsAnaKanbenData In _anaKanbenList
            ' Stops at the first entry later than peakTime. With times 10, 20, 30, 40 and a
            ' peakTime of 30, three rows are written, including the row equal to the peak.
            If ana.Time > peakTime Then Exit For
            row += 1
            SetCellTextAt(row, 1, CStr(ana.Time), "R")
            SetCellTextAt(row, 2, Format(ana.ri, "#0.00"), "R")
            SetCellTextAt(row, 3, Format(ana.Qi, "#0.0000"), "R")
            SetCellTextAt(row, 4, Format(ana.Qs, "#0.0000"), "R")
            SetCellTextAt(row, 5, Format(ana.qo, "#0.0000"), "R")
            SetCellTextAt(row, 6, Format(ana.V, "#0.000"), "R")
        Next
        ' Grows the sheet when the table runs past its row count, as in the time table.
        _sheet.RowCount = Math.Max(_sheet.RowCount, row + 1)
        SetupPrintPage(CInt(_currentTag), 0)
    End Sub
#End Region

End Class
