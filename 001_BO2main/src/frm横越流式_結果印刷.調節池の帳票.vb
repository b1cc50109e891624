' Fills the pages of spreadsheet report templates for several calculation results and prepares
' them for printing. Each top-level Print…Report routine loads its input data, activates a named
' or indexed sheet, writes text into fixed cells, removes the template sheets the chosen
' calculation case does not need, and ends by calling FormatSheetsForPrint. All the cell, font,
' image and row helpers write through the shared _sheet field, so a sheet must first be made
' current with ActivateNamedSheet or ActivateSheetByIndex. Those two unprotect the sheet, and
' SetupPrintPage protects it again after setting orientation, scaling and footer.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports BochoApp


Partial Public Class frm横越流式_結果印刷
	Inherits System.Windows.Forms.Form
	
	'池データ（調節池毎）
	Private _kanbenData As ClassBO2Data.ClsBo2Data.ClsKanbenData
	''' <summary>
	''' Deep copy of the flood-basin data taken at the start of PrintKozuiBakiReport or
	''' PrintEturyuSekiReport, so filling the report does not touch the live AppGlobals.Bo2data
	''' object.
	''' </summary>
	Private _kozuibakiData As ClassBO2Data.ClsBo2Data.ClsKozuibakiData
	Private _kozuiTotatuData As ClassBO2Data.ClsBo2Data.ClsKozuiTotatuData
	
	'池指定用
	
	Private _anaKanbenList As List(Of ClassBO2Calc.ClsBo2AnaData.ClsAnaKanbenData)
	''' <summary>
	''' Result list read by FindPeakValue and FindPeakValues to find the peak volumes and their
	''' times.
	''' </summary>
	Private _anaKanbenShizuoka As ClassBO2Calc.ClsBo2AnaData.ClsAnaKanbenSizuoka
	Private _anaKozuiBakiList As List(Of ClassBO2Calc.ClsBo2AnaData.ClsAnaKozuiBakiData)
	
	'現在のシート情報
	Private _activeCell As String
	''' <summary>
	''' Set together with _activeCell and _activeSheetName by the activate routines; the index is -1
	''' when no sheet matched.
	''' </summary>
	Private _activeSheetIndex As Integer
	Private _activeSheetName As String
	
	''' <summary>
	''' Kept as Object and converted with CInt when passed as the print direction, where 0 means
	''' portrait and 1 means landscape.
	''' </summary>
	Private _printMode As Object
	
	''' <summary>
	''' The workbook control whose Sheets collection holds the template pages that are activated,
	''' copied and removed here.
	''' </summary>
	Friend WithEvents fpSpread1 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
	
	''' <summary>
	''' Writes the calculation-basis heading and three fixed method lines, then adds the
	''' pond-specific part chosen by the pond's calculation method.
	''' </summary>
	Private Sub PrintFloodPondReport()
		Dim sTitle1 As String
		Dim sTitle2 As String
		
		' Pond number is read from the form's current selection, so it must be set before this
		' routine runs.
		Dim PutPondNo As Integer = _activePondJ
		
		Dim posH, posV As Integer
		
		'固定値
		posH = 1
		posV = 1
		
		'部分計画位置へアクティブシート設定
		Dim SheetNo As Integer = 0
		' Sheet 0 is activated before any write because every cell helper writes into _sheet.
		Call ActivateSheetByIndex(SheetNo)
		_pondData = AppGlobals.Bo2data.GetPondOneData(PutPondNo)
		
		_anaPondOne = ClassBO2Calc.GetAnaPond()

		sTitle1 = "【 洪水調節計算根拠 】"

		' The heading goes at position (1,1); the three method lines follow at rows 3, 4 and 5 in
		' column 2, each a step of one row.
		sTitle2 = セル位置(posH, posV)
		SetCellText(sTitle2, sTitle1)
		SetCellFont(sTitle2, 12#, True)
		
		'内容：3
		posH = posH + 2
		posV = 2
		sTitle1 = "① 計算ピッチ＝１分毎に収束計算を行います"
		sTitle2 = セル位置(posH, posV)
		SetCellText(sTitle2, sTitle1)
		SetCellFont(sTitle2, 10#)
		
		'内容：4
		posH = posH + 1
		sTitle1 = "② ①で収束しなかった場合、計算ピッチ＝０.１分毎に収束計算を行い、１０回繰り返します（１分間）"
		sTitle2 = セル位置(posH, posV)
		SetCellText(sTitle2, sTitle1)
		SetCellFont(sTitle2, 10#)
		
		'内容：5
		posH = posH + 1
		sTitle1 = "③ ②の0.1分で収束しなかった場合、計算ピッチ＝1秒毎にその時間における直接計算を行い、６回繰り返します（０.１分間）"
		sTitle2 = セル位置(posH, posV)
		SetCellText(sTitle2, sTitle1)
		SetCellFont(sTitle2, 10#)
		
		' A blank row is left before the model or prefecture section, which starts writing at this
		' posH.
		posH = posH + 2
		
		ProgressBar1.Value = 10
		ProgressBar1.Refresh()
		
		' A method value of 0 selects the model-formula section; any other value selects the
		' prefecture-method section.
		If _pondData.PondPlan2sousiki = 0 Then
			'モデル式の時
			Call PrintPondBasisModel(posH)
		Else
			'県方式の時
			Call PrintPondBasisPrefecture(posH)
		End If

		' When only A4 portrait output is allowed, the direction comes from _currentTag instead of
		' the user-chosen _printMode.
		If AppGlobals.OutputA4TateOnly = 1 Then
			SetupPrintPage(CInt(_currentTag), 0)
		Else
			SetupPrintPage(CInt(_printMode), 0)
		End If
		_sheet.SetActiveCell(0, 0)
		_sheet.Protect = True

		FormatSheetsForPrint(34)
		
		ProgressBar1.Value = ProgressBar1.Maximum
		ProgressBar1.Refresh()
		
	End Sub
	
	''' <summary>
	''' Builds the outflow-control report by keeping only the template sheet for the chosen method
	''' and calculation case, deleting the others by name, and writing the peak storage values into
	''' the sheet that remains.
	''' </summary>
	Private Sub PrintKanbenReport()
		Dim nKanbenMethod As Integer
		Dim nKanbenCalNo As Integer
		Dim OnOffSite As Integer
		
		Dim PondTmp1 As Double
		Dim PondTimeTmp1 As Long
		Dim PondTmp2 As Double
		Dim PondTimeTmp2 As Long
		Dim PondTmp3 As Double
		Dim PondTimeTmp3 As Long

		' Works on a deep copy, so writing the report leaves AppGlobals.Bo2data.KanbenData
		' unchanged.
		_kanbenData = AppGlobals.Bo2data.DeepCopy(Of ClassBO2Data.ClsBo2Data.ClsKanbenData)(AppGlobals.Bo2data.KanbenData)

		_anaKanbenList = ClassBO2Calc.AnaKanbenData
		_anaKanbenShizuoka = ClassBO2Calc.AnaKanbenShizuoka
		
		nKanbenMethod = _kanbenData.KanbenMethod
		nKanbenCalNo = _kanbenData.KanbenCalNo
		OnOffSite = _kanbenData.OnOffSite
		
		Call PrintCoverSheet()
		
		' Method 0 keeps the storage-only, infiltration-only or combined sheet picked by
		' nKanbenCalNo. Method 1 keeps only the Shizuoka sheet and removes the detail sheet as
		' well.
		Select Case nKanbenMethod
			Case 0
				' The single peak is found before the case split. Cases 0, 1 and off-site 2 use
				' it, while the on-site case computes two separate peaks below.
				Call FindPeakValue(PondTmp1, PondTimeTmp1)
				' RemoveSheetByName shows an error box if the name is absent, so the template must
				' contain every sheet named in these branches.
				Call RemoveSheetByName("静岡県土地利用事業")
				
				Select Case nKanbenCalNo
					Case 0
						Call RemoveSheetByName("浸透単独")
						Call RemoveSheetByName("貯留浸透併用（オンサイト）")
						Call RemoveSheetByName("貯留浸透併用（オフサイト）")
						
						' Progress is reported in three steps for method 0 and two steps for
						' method 1; the third argument is always 0 here.
						Call UpdatePrintProgress(1, 3, 0)
						Call WriteChoryuPeak(PondTmp1, PondTimeTmp1)
						
						Call UpdatePrintProgress(2, 3, 0)
						Call WriteChoryuPeakTime(PondTimeTmp1)
						
						Call UpdatePrintProgress(3, 3, 0)
						
					Case 1
						Call RemoveSheetByName("貯留単独")
						Call RemoveSheetByName("貯留浸透併用（オンサイト）")
						Call RemoveSheetByName("貯留浸透併用（オフサイト）")
						
						Call UpdatePrintProgress(1, 3, 0)
						Call WriteSintouPeak(PondTmp1, PondTimeTmp1)
						
						Call UpdatePrintProgress(2, 3, 0)
						Call WriteSintouPeakTime(PondTimeTmp1)
						
						Call UpdatePrintProgress(3, 3, 0)
						
					Case 2
						Call RemoveSheetByName("貯留単独")
						Call RemoveSheetByName("浸透単独")
						
						' OnOffSite 0 keeps the on-site combined sheet and 1 keeps the off-site
						' one. Other values remove neither sheet and write nothing.
						Select Case OnOffSite
							Case 0
								Call RemoveSheetByName("貯留浸透併用（オフサイト）")
								
								Call UpdatePrintProgress(1, 3, 0)
								Call FindPeakValues(PondTmp2, PondTimeTmp2, PondTmp3, PondTimeTmp3)

								Call UpdatePrintProgress(2, 3, 0)
								Call WriteOnSitePeak(PondTmp2, PondTimeTmp2, PondTmp3, PondTimeTmp3)
								
								Call UpdatePrintProgress(3, 3, 0)
								
							Case 1
								Call RemoveSheetByName("貯留浸透併用（オンサイト）")
								
								Call UpdatePrintProgress(1, 3, 0)
								Call WriteOffSitePeak(PondTmp1, PondTimeTmp1)
								
								Call UpdatePrintProgress(2, 3, 0)
								Call WriteOffSitePeakTime(PondTimeTmp1)
								
								Call UpdatePrintProgress(3, 3, 0)
						End Select
				End Select
				
			Case 1
				Call RemoveSheetByName("貯留単独")
				Call RemoveSheetByName("浸透単独")
				Call RemoveSheetByName("貯留浸透併用（オンサイト）")
				
				Call RemoveSheetByName("貯留浸透併用（オフサイト）")
				Call RemoveSheetByName("貯留計算 (詳細)")
				
				Call UpdatePrintProgress(1, 2, 0)
				Call PrintKanbenDetail()
				
				Call UpdatePrintProgress(2, 2, 0)
		End Select
		
		FormatSheetsForPrint(50)
	End Sub
	
	''' <summary>
	''' Fills the cover sheet with job name, company, pond name and the current date-time, then
	''' applies page setup, which also protects the sheet.
	''' </summary>
	Private Sub PrintCoverSheet()
		ActivateNamedSheet("表紙")

		SetCellText("D10", AppGlobals.Bo2data.JobName)
		SetCellText("D12", AppGlobals.Bo2data.CompanyName)
		SetCellText("D14", _kanbenData.PondName)
		Dim td As Date = Now

		' CStr(Now) uses the current culture's date format, and "C" forces centered alignment
		' instead of the automatic left alignment for text.
		SetCellText("D23", CStr(td), "C")
		SetupPrintPage(CInt(_currentTag), 0)
	End Sub
	
	''' <summary>
	''' Scans the result list for the largest V. Because MaxV starts at 0, an empty list or one with
	''' no positive V returns 0 and time 0. The strict &gt; keeps the earliest time on ties: V = 3,
	''' 5, 5 at times 1, 2, 3 gives peak 5 at time 2.
	''' </summary>
	Private Sub FindPeakValue(ByRef PeakValue As Double, ByRef PeakTime As Long)
		Dim idx As Long
		Dim MaxV As Double = 0
		Dim MaxTime As Long
		
		For idx = 0 To _anaKanbenList.Count - 1
			If _anaKanbenList(CInt(idx)).V > MaxV Then
				MaxV = _anaKanbenList(CInt(idx)).V
				MaxTime = _anaKanbenList(CInt(idx)).Time
			End If
		Next idx
		
		PeakValue = MaxV
		PeakTime = MaxTime
	End Sub
	
	''' <summary>
	''' Same scan as FindPeakValue, but tracks V1 and V2 separately, so the two peaks can fall at
	''' different times.
	''' </summary>
	Private Sub FindPeakValues(ByRef PeakValue1 As Double, ByRef PeakTime1 As Long, ByRef PeakValue2 As Double, ByRef PeakTime2 As Long)
		Dim idx As Long
		Dim MaxV1 As Double = 0
		Dim MaxTime1 As Long
		Dim MaxV2 As Double = 0
		Dim MaxTime2 As Long
		
		For idx = 0 To _anaKanbenList.Count - 1
			If _anaKanbenList(CInt(idx)).V1 > MaxV1 Then
				MaxV1 = _anaKanbenList(CInt(idx)).V1
				MaxTime1 = _anaKanbenList(CInt(idx)).Time
			End If
			If _anaKanbenList(CInt(idx)).V2 > MaxV2 Then
				MaxV2 = _anaKanbenList(CInt(idx)).V2
				MaxTime2 = _anaKanbenList(CInt(idx)).Time
			End If
		Next idx
		
		PeakValue1 = MaxV1
		PeakTime1 = MaxTime1
		PeakValue2 = MaxV2
		PeakTime2 = MaxTime2
	End Sub
	
	''' <summary>
	''' Picks the cross-section sheet from KozuibakiKeijyo: 0 keeps the rectangular sheet, 1 the
	''' trapezoidal sheet and 2 the drain-tower sheet. The weir sheet is removed in all three cases.
	''' Other values remove nothing and write no body.
	''' </summary>
	Private Sub PrintKozuiBakiReport()
		Dim nKozuibakiKeijyo As Integer

		_kozuibakiData = AppGlobals.Bo2data.DeepCopy(Of ClassBO2Data.ClsBo2Data.ClsKozuibakiData)(AppGlobals.Bo2data.KozuiBakiData)
		_anaKozuiBakiList = ClassBO2Calc.AnaKozuiBakiData
		nKozuibakiKeijyo = _kozuibakiData.KozuibakiKeijyo
		
		'表紙の印刷
		Call PrintKozuiBakiCover()
		
		UpdatePrintProgress(1, 2, 0)
		Select Case nKozuibakiKeijyo
			Case 0
				RemoveSheetByName("台形形状")
				RemoveSheetByName("排水塔形式")
				RemoveSheetByName("越流堰")
				PrintKozuiBakiKukei()
			Case 1
				RemoveSheetByName("矩形形状")
				RemoveSheetByName("排水塔形式")
				RemoveSheetByName("越流堰")
				PrintKozuiBakiDaikei()
			Case 2
				RemoveSheetByName("矩形形状")
				RemoveSheetByName("台形形状")
				RemoveSheetByName("越流堰")
				PrintKozuiBakiHaisuito()
		End Select
		UpdatePrintProgress(2, 2, 0)
		FormatSheetsForPrint(0)
	End Sub
	
	''' <summary>
	''' The same cover layout as PrintCoverSheet, but without a pond name in D14.
	''' </summary>
	Private Sub PrintKozuiBakiCover()
		ActivateNamedSheet("表紙")

		SetCellText("D10", AppGlobals.Bo2data.JobName)
		SetCellText("D12", AppGlobals.Bo2data.CompanyName)
		Dim td As Date = Now

		SetCellText("D23", CStr(td), "C")
		SetupPrintPage(CInt(_currentTag), 0)
	End Sub
	
	''' <summary>
	''' Uses the same basin data type as PrintKozuiBakiReport but loads it from EturyuSekiData, and
	''' always keeps only the weir sheet.
	''' </summary>
	Private Sub PrintEturyuSekiReport()
		Dim nKozuibakiKeijyo As Integer

		_kozuibakiData = AppGlobals.Bo2data.DeepCopy(Of ClassBO2Data.ClsBo2Data.ClsKozuibakiData)(AppGlobals.Bo2data.EturyuSekiData)
		_anaKozuiBakiList = ClassBO2Calc.AnaKozuiBakiData
		nKozuibakiKeijyo = _kozuibakiData.KozuibakiKeijyo
		
		Call PrintEturyuSekiCover()

		UpdatePrintProgress(1, 2, 0)
		RemoveSheetByName("矩形形状")
		RemoveSheetByName("台形形状")
		RemoveSheetByName("排水塔形式")
		PrintEturyuSekiBody()

		UpdatePrintProgress(2, 2, 0)
		Call FormatSheetsForPrint(0)
	End Sub
	
	Private Sub PrintEturyuSekiCover()
		ActivateNamedSheet("表紙")

		SetCellText("D10", AppGlobals.Bo2data.JobName)
		SetCellText("D12", AppGlobals.Bo2data.CompanyName)
		Dim td As Date = Now
		SetCellText("D23", CStr(td), "C")
		SetupPrintPage(CInt(_currentTag), 0)

	End Sub
	
	''' <summary>
	''' Unlike the other reports, no template sheets are removed and no progress is reported.
	''' </summary>
	Private Sub PrintKozuiTotatuReport()
		_kozuiTotatuData = AppGlobals.Bo2data.DeepCopy(Of ClassBO2Data.ClsBo2Data.ClsKozuiTotatuData)(AppGlobals.Bo2data.KozuiTotatuData)

		Call PrintKozuiTotatuCover()
		
		Call PrintKozuiTotatuBody()
		
		Call FormatSheetsForPrint(0)
	End Sub
	
	Private Sub PrintKozuiTotatuCover()
		ActivateNamedSheet("表紙")
		SetCellText("D10", AppGlobals.Bo2data.JobName)
		SetCellText("D12", AppGlobals.Bo2data.CompanyName)
		Dim td As Date = Now
		SetCellText("D23", CStr(td), "C")
		SetupPrintPage(CInt(_currentTag), 0)
	End Sub
	
	
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	''		アクティブシート,実印刷,その他
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Private Sub SetupPrintPage(ByVal PrintDirection As Integer, ByVal PageStart As Long, Optional ByVal PageEnd As Boolean = False)
		'アクティブシートの印刷の設定
		'印刷方向=<PrintDirection> 印刷開始ページ=<PageStart>
		
		Dim PrintInfo As PrintInfo
		
		PrintInfo = New FarPoint.Win.Spread.PrintInfo

		' The sheet's own PrintInfo replaces the new instance, so settings already on the sheet
		' are kept unless changed below.
		PrintInfo = _sheet.PrintInfo
		
		'グリッドの存在により印刷データの整合が行われないため
		'グリッドを印刷させないように指定
		PrintInfo.ShowGrid = False
		' 枠線なし
		PrintInfo.ShowBorder = False

		Dim SmartPrintRules1 As SmartPrintRulesCollection
		Select Case PrintDirection
			Case 0
				' 縦 / 横 設定
				PrintInfo.Orientation = PrintOrientation.Portrait ' 縦
			Case 1
				' 縦 / 横 設定
				PrintInfo.Orientation = PrintOrientation.Landscape ' 横
		End Select

		SmartPrintRules1 = New SmartPrintRulesCollection
		' LandscapeRule(用紙方向とアクティブシートの調整) ' 縮尺  と縦 / 横 の設定で必要
		SmartPrintRules1.Add(New BestFitColumnRule(ResetOption.All))
		SmartPrintRules1.Add(New BestFitColumnRule(ResetOption.None))
		SmartPrintRules1.Add(New LandscapeRule(ResetOption.None))
		' Scale is tried from 1.0 down to 0.4 in steps of 0.2 so the sheet can shrink to fit the
		' one-page-wide limit set below.
		SmartPrintRules1.Add(New ScaleRule(ResetOption.All, 1.0F, 0.4F, 0.2F))
		
		PrintInfo.SmartPrintRules = SmartPrintRules1
		
		'印刷ページの指定
		PrintInfo.SmartPrintPagesWide = 1
		If PageEnd Then PrintInfo.SmartPrintPagesTall = 1
		
		'縮小拡大印刷を有効にする
		PrintInfo.UseSmartPrint = True
		
		If PageStart > 0 Then
			PrintInfo.PageStart = CInt(PageStart)
			' Footer codes give a centered "Page: n / total". Every call in this file passes 0, so
			' the footer is cleared.
			PrintInfo.Footer = "/c Page:/p / /pc"
		Else
			PrintInfo.Footer = ""
		End If
		
		_sheet.PrintInfo = PrintInfo
		_sheet.HorizontalGridLine = New GridLine(GridLineType.None)
		_sheet.VerticalGridLine = New GridLine(GridLineType.None)
		'好きな位置へ
		_sheet.SetActiveCell(0, 0)
		' Leaves the sheet protected; the activate routines unprotect it before the next writes.
		_sheet.Protect = True

	End Sub
	
	''' <summary>
	''' Makes the first sheet named strName current and returns its index, or -1 after an error box.
	''' When there is no match, _sheet keeps the previous sheet while _activeSheetName still records
	''' strName.
	''' </summary>
	Private Function ActivateNamedSheet(ByVal strName As String) As Long
		'指定名のシートをアクティブへ
		Dim ShC As Integer = fpSpread1.Sheets.Count
		Dim Ct As Long = 0
		Dim i As Integer
		Dim No As Integer = -1
		For i = 0 To ShC - 1
			If fpSpread1.Sheets(i).SheetName = strName Then
				fpSpread1.ActiveSheetIndex = i
				_sheet = fpSpread1.Sheets(i)
				_sheet.HorizontalGridLine = New GridLine(GridLineType.None)
				_sheet.VerticalGridLine = New GridLine(GridLineType.None)
				_sheet.SetActiveCell(0, 0)
				_sheet.Protect = False
				No = i
				Exit For
			End If
		Next i
		_activeCell = セル位置(0, 0)
		_activeSheetIndex = No
		_activeSheetName = strName
		If No = -1 Then
			MsgBox("アクティブシートエラー　：　シート名=" & strName & " が見つかりません")
		End If
		Ct = No

		Return Ct
	End Function
	
	''' <summary>
	''' Adds up the widths of columns 0–14 into PageCount and columns 0–10 into PageCount2. Each
	''' step rounds through CInt.
	''' </summary>
	Private Sub MeasureColumnWidths(ByRef PageCount As Integer, ByRef PageCount2 As Integer)
		
		Dim S As Integer = 0
		
		PageCount = 0
		PageCount2 = 0
		For S = 0 To 14
			PageCount = CInt(PageCount + _sheet.Columns(S).Width)
			If S <= 10 Then	'分割箇所
				PageCount2 = CInt(PageCount2 + _sheet.Columns(S).Width)
			End If
		Next S

	End Sub
	
	''' <summary>
	''' Finds the row-0 cell in columns A–Z whose text is "1"; the last match wins. It clears every
	''' such marker and returns the summed widths of column 0 through that column. With a marker in
	''' column D the result is the widths of A, B, C and D. With no marker it is the width of column
	''' A.
	''' </summary>
	Private Function SumWidthUpToMarker() As Integer
		'１行目に"1"が書かれた列までの列幅合計を返す
		
		Dim i As Integer = 0
		Dim MaxH As Integer = 0
		
		Dim MaxW As Integer = 0
		
		For i = 0 To 25	'Z
			If _sheet.Cells(0, i).Text = "1" Then
				MaxH = i
				_sheet.Cells(0, i).Text = ""
			End If
		Next i
		
		For i = 0 To MaxH
			MaxW = CInt(MaxW + _sheet.Columns(i).Width)
		Next 
		
		SumWidthUpToMarker = MaxW
	End Function
	
	''' <summary>
	''' Index form of ActivateNamedSheet. No must be below the sheet count, because the sheet name
	''' is read by index even when the bounds check fails.
	''' </summary>
	Private Sub ActivateSheetByIndex(ByVal No As Integer)
		' アクティブシートへ
		' 部分計画位置へアクティブシート設定
		Dim ShC As Integer
		
		Dim MaxNo As Integer = -1
		
		ShC = fpSpread1.Sheets.Count
		If No < ShC Then
			'部分計画位置へアクティブシート設定
			fpSpread1.ActiveSheetIndex = No
			_sheet = fpSpread1.Sheets(No)
			_sheet.HorizontalGridLine = New GridLine(GridLineType.None)
			_sheet.VerticalGridLine = New GridLine(GridLineType.None)
			_sheet.SetActiveCell(0, 0)
			_sheet.Protect = False
			MaxNo = No
		End If
		
		_activeCell = セル位置(0, 0)
		_activeSheetIndex = MaxNo
		_activeSheetName = fpSpread1.Sheets(No).SheetName
		If MaxNo = -1 Then
			MsgBox("アクティブシートエラー　：　シート番号 = " & CStr(No) & " が見つかりません")
		End If
	End Sub
	
	''' <summary>
	''' Clones the first sheet named SheetName by writing it to XML and reading it back, renames the
	''' clone and inserts it at the source index plus updowns. updowns = 1 places the copy right
	''' after the source.
	''' </summary>
	Private Sub InsertSheetCopy(ByVal SheetName As String, ByVal NewSheetName As String, ByVal updowns As Integer)
		'指定シートを複製して挿入
		
		Dim newsheet As SheetView = Nothing
		
		Dim i, ShC, SubjectNo As Integer
		
		Dim MaxNo As Integer = -1
		
		'下方向に複数準備されます / updowns > 0 の時
		ShC = fpSpread1.Sheets.Count
		For i = 0 To ShC - 1
			If fpSpread1.Sheets(i).SheetName = SheetName Then
				MaxNo = i
				Exit For
			End If
		Next i
		
		If MaxNo >= 0 Then
			SubjectNo = MaxNo + updowns
			newsheet = CType(FarPoint.Win.Serializer.LoadObjectXml(GetType(SheetView), FarPoint.Win.Serializer.GetObjectXml(fpSpread1.Sheets(MaxNo), "temp"), "temp"), SheetView)
			newsheet.SheetName = NewSheetName
			fpSpread1.Sheets.Insert(SubjectNo, newsheet)
		Else
			MsgBox("アクティブシートエラー　：　シート名=" & SheetName & " が見つかりません")
		End If
	End Sub
	
	''' <summary>
	''' Writes text at an "A1"-style position. With no alignment given, numeric text is
	''' right-aligned and other text left-aligned: "12.5" goes right, a label goes left. Empty text
	''' with no alignment leaves the cell's alignment as it was.
	''' </summary>
	Private Sub SetCellText(ByVal position As String, ByVal strStr As String, Optional ByVal strAlign As String = "")
		'指定位置へPositons文字位置へstrStr文字列を設定
		'「位置=<Position>」「文字列=<strStr>」
		Dim H As Integer
		Dim V As Integer
		
		'セル位置の文字列をHV軸数値型へ

		ParseCellReference(position, H, V)

		'文字列貼り付け
		_sheet.Cells(H, V).Text = strStr
		
		' 文字整列の指定が無い場合 文字列の種類で判定
		If strAlign = "" And strStr <> "" Then
			If IsNumeric(strStr) Then
				strAlign = "R" ' 右づめ
			Else
				strAlign = "L" ' 左づめ
			End If
		End If
		Dim LocalAlign = strAlign
		Select Case LocalAlign
			Case "L"
				'文字整列左揃え
				_sheet.Cells(H, V).HorizontalAlignment = CellHorizontalAlignment.Left
			Case "C"
				'文字整列センタリング
				_sheet.Cells(H, V).HorizontalAlignment = CellHorizontalAlignment.Center
			Case "R"
				'文字整列右詰め
				_sheet.Cells(H, V).HorizontalAlignment = CellHorizontalAlignment.Right
		End Select
		_activeCell = position
	End Sub
	
	''' <summary>
	''' Row/column-index form of SetCellText with the same automatic alignment.
	''' </summary>
	Private Sub SetCellTextAt(ByVal H As Integer, ByVal V As Integer, ByVal strStr As String, Optional ByVal strAlign As String = "")
		'H=文字位置(数値)縦, V=文字位置(数値), strStr = 文字列
		
		_sheet.Cells(H, V).Text = strStr

		' 文字整列の指定が無い場合 文字列の種類で判定
		If strAlign = "" And strStr <> "" Then
			If IsNumeric(strStr) Then
				strAlign = "R" ' 右づめ
			Else
				strAlign = "L" ' 左づめ
			End If
		End If
		Dim LocalAlign = strAlign
		Select Case LocalAlign
			Case "L"
				'文字整列左揃え
				_sheet.Cells(H, V).HorizontalAlignment = CellHorizontalAlignment.Left
			Case "C"
				'文字整列センタリング
				_sheet.Cells(H, V).HorizontalAlignment = CellHorizontalAlignment.Center
			Case "R"
				'文字整列右詰め
				_sheet.Cells(H, V).HorizontalAlignment = CellHorizontalAlignment.Right
		End Select

		_activeCell = セル位置(H, V)
	End Sub
	
	''' <summary>
	''' Only the row is taken from position. The text always goes to column 0 of that row.
	''' </summary>
	Private Sub SetRowLabel(ByVal position As String, ByVal strStr As String)
		'指定位置の行の先頭列へstrStr文字列を設定
		'「位置=<Position>」「文字列=<strStr>」
		
		Dim H As Integer
		Dim V As Integer
		
		'セル位置の文字列をHV軸数値型へ

		ParseCellReference(position, H, V)
		'文字列貼り付け
		_sheet.Cells(H, 0).Text = strStr
	End Sub
	
	Private Sub SetRowLabelAt(ByVal H As Integer, ByVal V As Integer, ByVal strStr As String)
		_sheet.Cells(H, 0).Text = strStr
	End Sub
	
	''' <summary>
	''' Reuses the cell's current type, which must be a text type, or a new TextCellType when there
	''' is none. "ABC" limits input to ASCII and "123" to digits; other values reassign the type
	''' unchanged.
	''' </summary>
	Private Sub SetCellCharacterSet(ByVal position As String, ByVal FontIndex As String)
		'指定位置テキスト書式設定(CharacterSetで文字指定時使用)
		Dim H As Integer
		Dim V As Integer
		Dim cellTemp As New TextCellType

		'セル位置の文字列をHV軸数値型へ

		ParseCellReference(position, H, V)

		If Not IsNothing(_sheet.Cells(H, V).CellType) Then
			cellTemp = CType(_sheet.Cells(H, V).CellType, TextCellType)
		End If

		If FontIndex = "ABC" Then
			cellTemp.CharacterSet = CharacterSet.Ascii
		ElseIf FontIndex = "123" Then
			cellTemp.CharacterSet = CharacterSet.Numeric
		End If

		_sheet.Cells(H, V).CellType = cellTemp
	End Sub
	
	Private Sub SetCellForeColor(ByVal position As String, ByVal color As System.Drawing.Color)
		'指定位置へPositions文字位置へcolorオブジェクト文字色を設定
		'「位置=<Position>」「文字色=<color>」
		
		Dim H As Integer
		Dim V As Integer
		
		'セル位置の文字列をHV軸数値型へ

		ParseCellReference(position, H, V)
		'文字色設定
		_sheet.Cells(H, V).ForeColor = color
		
	End Sub
	
	Private Sub SetCellForeColorAt(ByVal H As Integer, ByVal V As Integer, ByVal color As System.Drawing.Color)
		_sheet.Cells(H, V).ForeColor = color
	End Sub
	
	''' <summary>
	''' Every font set here is ＭＳ 明朝 at the given size, bold or regular.
	''' </summary>
	Private Sub SetCellFont(ByVal position As String, ByVal FontSize As Single, Optional ByVal BoldFlag As Boolean = False)
		
		Dim H As Integer
		Dim V As Integer
		
		'セル位置の文字列をHV軸数値型へ

		ParseCellReference(position, H, V)
		'文字サイズ設定,ボールド(太字）
		
		If BoldFlag = True Then
			_sheet.Cells(H, V).Font = New Font("ＭＳ 明朝", FontSize, FontStyle.Bold)
		Else
			_sheet.Cells(H, V).Font = New Font("ＭＳ 明朝", FontSize)
		End If
	End Sub
	
	Private Sub SetCellFontAt(ByVal H As Integer, ByVal V As Integer, ByVal FontSize As Single, Optional ByVal BoldFlag As Boolean = False)
		'文字サイズ設定,ボールド(太字）
		If BoldFlag = True Then
			_sheet.Cells(H, V).Font = New Font("ＭＳ 明朝", FontSize, FontStyle.Bold)
		Else
			_sheet.Cells(H, V).Font = New Font("ＭＳ 明朝", FontSize)
		End If
		
	End Sub
	
	'小数点設定
	Private Sub SetNumberCellFormat(ByVal position As String, ByVal DecimalNo As Integer)
		'指定位置へPositions文字位置へDecimalNo小数点位置を設定
		'「位置=<Position>」「小数点位置=<DecimalNo>」
		
		Dim Cnum As New NumberCellType
		
		Dim H As Integer
		Dim V As Integer
		
		'セル位置の文字列をHV軸数値型へ

		ParseCellReference(position, H, V)
		'小数点位置指定
		Cnum.DecimalPlaces = DecimalNo
		Cnum.ShowSeparator = True
		_sheet.Cells(H, V).CellType = Cnum
	End Sub
	
	Private Sub SetNumberCellFormatAt(ByVal H As Integer, ByVal V As Integer, ByVal DecimalNo As Integer)
		'H=文字位置(数値)縦, V=文字位置(数値), DecimalNo=小数点位置
		
		Dim Cnum As New NumberCellType
		'小数点位置設定
		Cnum.DecimalPlaces = DecimalNo
		Cnum.ShowSeparator = True
		_sheet.Cells(H, V).CellType = Cnum
	End Sub
	
	''' <summary>
	''' Shrinks the text to fit on one line and centers it; any earlier cell type is replaced.
	''' </summary>
	Private Sub SetShrinkTextCell(ByVal position As String)
		'テキストセル幅設定
		
		Dim textCell As New TextCellType
		
		Dim H As Integer
		Dim V As Integer
		
		'アクティブシートの指定セル位置へ設定
		ParseCellReference(position, H, V)

		' 縮小して表示
		textCell.ShrinkToFit = True
		textCell.Multiline = False
		textCell.WordWrap = False

		_sheet.Cells(H, V).CellType = textCell
		_sheet.Cells(H, V).HorizontalAlignment = CellHorizontalAlignment.Center

	End Sub
	
	Private Sub SetShrinkTextCellAt(ByVal H As Integer, ByVal V As Integer)
		'テキストセル幅設定
		
		Dim textCell As New TextCellType
		
		'アクティブシートの指定セル位置へ設定
		' 縮小して表示
		textCell.ShrinkToFit = True
		textCell.Multiline = False
		textCell.WordWrap = False
		
		_sheet.Cells(H, V).CellType = textCell
		_sheet.Cells(H, V).HorizontalAlignment = CellHorizontalAlignment.Center
	End Sub
	
	''' <summary>
	''' Wraps the text onto several lines instead of shrinking it, and centers it.
	''' </summary>
	Private Sub SetWrapTextCell(ByVal position As String)
		'行サイズ設定
		
		Dim textCell As New TextCellType
		
		Dim H As Integer
		Dim V As Integer
		
		'アクティブシートの指定セル位置へ設定

		ParseCellReference(position, H, V)

		'縮小して表示禁止
		textCell.ShrinkToFit = False
		'複数行OK/全文字表示
		textCell.Multiline = True
		textCell.WordWrap = True
		'セルセット
		_sheet.Cells(H, V).CellType = textCell
		_sheet.Cells(H, V).HorizontalAlignment = CellHorizontalAlignment.Center
	End Sub
	
	''' <summary>
	''' Searches down the column of position, over 101 rows at most, for a cell whose text equals
	''' SearchCham. With updowns empty, it writes sideSplaceNo rows down and InsideSpace columns
	''' across from the match. Otherwise updowns is a column letter joined to the match's 1-based
	''' row. For example, "F" with a match at row index 7 becomes "F8", so the text goes to row 7,
	''' column 5.
	''' </summary>
	Private Sub FindAndSetCell(ByVal position As String, ByVal SearchCham As String, ByVal updowns As String, ByVal strResult As String, Optional ByVal InsideSpace As Integer = 0, Optional ByVal sideSplaceNo As Integer = 0)
		
		Dim H As Integer
		Dim V As Integer
		Dim i As Integer
		
		Dim updownflag As Integer = 0
		
		Dim MaxI As Integer = 100
		
		'セル位置の文字列をHV軸数値型へ
		ParseCellReference(position, H, V)

		'アクティブシートの検索文字を検索
		For i = 0 To MaxI
			If _sheet.Cells(H, V).Text = SearchCham Then
				updownflag = 1
				Exit For
			End If
			H = H + 1
		Next i

		'検索文字発見時はアクティブシートへ書き込み
		If updownflag = 1 Then
			If Len(updowns) = 0 Then
				'検索文字からの相対位置
				H = H + sideSplaceNo
				V = V + InsideSpace
			Else
				'指定列の検索文字の行へ
				updowns = updowns & Format(H + 1)
				ParseCellReference(updowns, H, V)
			End If
			'文字列設定
			_sheet.Cells(H, V).Text = strResult
			_activeCell = セル位置(H, V)
		Else
			'アクティブシートの検索文字が見つからない時はエラー
			MsgBox("検索文字エラー　：　検索文字＝" & SearchCham & " が見つかりません")
		End If

	End Sub
	
	''' <summary>
	''' Merges a block starting at position and fills it with the image, scaled to fit on a white
	''' background.
	''' </summary>
	Private Sub AddImageSpanCell(ByVal position As String, ByVal columnCnt As Integer, ByVal RowCnt As Integer, ByVal Pic As System.Drawing.Image)
		Dim H As Integer
		Dim V As Integer

		Dim ImageDef As New ImageCellType

		ParseCellReference(position, H, V)

		'セル結合
		_sheet.AddSpanCell(H, V, columnCnt, RowCnt)
		'自動拡大・縮小の仕様
		ImageDef.Style = FarPoint.Win.RenderStyle.StretchAndScale
		_sheet.Cells(H, V).BackColor = Color.White
		_sheet.Cells(H, V).CellType = ImageDef
		_sheet.Cells(H, V).Value = Pic
	End Sub
	
	''' <summary>
	''' Loads the image file named by AppGlobals.MetaFileName on every call and places it scaled and
	''' transparent in a merged block.
	''' </summary>
	Private Sub AddMetafileSpanCell(ByVal position As String, ByVal columnCnt As Integer, ByVal RowCnt As Integer)
		'メタファイル画像貼り付け
		
		Dim TmpMeta As New classGraMod.clsMetafile
		
		Dim H As Integer
		Dim V As Integer

		Dim ImageDef As New ImageCellType
		Dim Pic As Image = Image.FromFile(AppGlobals.MetaFileName)
		
		ParseCellReference(position, H, V)
		
		'セル結合
		_sheet.AddSpanCell(H, V, columnCnt, RowCnt)
		
		'自動拡大・縮小の設定
		'表示サイズが大きい時小さく
		'表示サイズが小さい時大きく
		ImageDef.Style = FarPoint.Win.RenderStyle.StretchAndScale
		
		_sheet.Cells(H, V).BackColor = System.Drawing.Color.Transparent
		_sheet.Cells(H, V).CellType = ImageDef
		_sheet.Cells(H, V).Value = Pic

	End Sub
	
	Private Sub AddImageFileSpanCell(ByVal position As String, ByVal columnCnt As Integer, ByVal RowCnt As Integer, ByVal PicFName As String)
		
		Dim TmpMeta As New classGraMod.clsMetafile
		
		Dim H As Integer
		Dim V As Integer
		
		Dim Pic As Image = Image.FromFile(PicFName)

		ParseCellReference(position, H, V)

		'セル結合
		_sheet.AddSpanCell(H, V, columnCnt, RowCnt)

		_sheet.Cells(H, V).BackColor = System.Drawing.Color.Transparent
		' Uses CustomImageCellType instead of ImageCellType and then scrolls back to A1.
		_sheet.Cells(H, V).CellType = New CustomImageCellType() With {.Style = RenderStyle.StretchAndScale}
		_sheet.Cells(H, V).Value = Pic
		'スクロール自動移動
		_sheet.SetActiveCell(0, 0)

	End Sub
	
	''' <summary>
	''' DrawModTmp 0 draws the image at its normal size, 1 stretches it and 2, the default,
	''' stretches it while keeping its proportions. Other values leave the cell type unchanged.
	''' </summary>
	Private Sub AddImageSpanCellWithStyle(ByVal position As String, ByVal columnCnt As Integer, ByVal RowCnt As Integer, ByVal Pic As System.Drawing.Image, Optional ByVal DrawModTmp As Integer = 2)
		'画像の表示方法を指定して貼り付け
		Dim TmpMeta As New classGraMod.clsMetafile
		Dim H As Integer
		Dim V As Integer
		Dim PicTmp As Image = Pic
		ParseCellReference(position, H, V)
		'セル結合
		_sheet.AddSpanCell(H, V, columnCnt, RowCnt)
		_sheet.Cells(H, V).BackColor = System.Drawing.Color.White
		Select Case DrawModTmp
			Case 0
				_sheet.Cells(H, V).CellType = New CustomImageCellType() With {.Style = RenderStyle.Normal}
			Case 1
				_sheet.Cells(H, V).CellType = New CustomImageCellType() With {.Style = RenderStyle.Stretch}
			Case 2
				_sheet.Cells(H, V).CellType = New CustomImageCellType() With {.Style = RenderStyle.StretchAndScale}
		End Select
		_sheet.Cells(H, V).Value = PicTmp
		'スクロール自動移動
		_sheet.SetActiveCell(0, 0)
	End Sub
	
	Private Sub AddLogoSpanCell(ByVal position As String, ByVal columnCnt As Integer, ByVal RowCnt As Integer)
		Dim TmpMeta As New classGraMod.clsMetafile
		Dim H As Integer
		Dim V As Integer
		Dim Pic As Image = Image.FromFile(AppGlobals.MetaFileName)
		ParseCellReference(position, H, V)
		'セル結合
		_sheet.AddSpanCell(H, V, columnCnt, RowCnt)
		_sheet.Cells(H, V).BackColor = System.Drawing.Color.Transparent
		_sheet.Cells(H, V).CellType = New CustomImageCellType() With {.Style = RenderStyle.StretchAndScale}
		_sheet.Cells(H, V).Value = Pic
		'スクロール自動移動
		_sheet.SetActiveCell(0, 0)
	End Sub
	
	''' <summary>
	''' Turns an "A1"-style reference into zero-based indices: "D10" gives V = Asc("D") - 65 = 3 and
	''' H = 10 - 1 = 9. Only capital letters are kept, and Asc reads the first of them, so columns
	''' map to 0–25. A position with no digits gives H = -1.
	''' </summary>
	Private Sub ParseCellReference(ByVal position As String, ByRef H As Integer, ByRef V As Integer)
		'アクティブシートセル位置の文字列をHV軸数値型へ変換
		
		Dim OnMoji As String
		Dim OnSuuji As String
		
		'英字抽出
		OnMoji = System.Text.RegularExpressions.Regex.Replace(position, "[^A-Z]", "")
		'数値抽出
		OnSuuji = System.Text.RegularExpressions.Regex.Replace(position, "[^0-9]", "")
		
		V = Asc(OnMoji) - 65
		H = CInt(Val(OnSuuji) - 1)
	End Sub
	
	''' <summary>
	''' Removes only the first sheet with that name and shows an error box when none matches.
	''' Callers therefore remove each template name once.
	''' </summary>
	Private Sub RemoveSheetByName(ByVal SheetName As Object)
		'アクティブシートを指定された名前で削除する
		Dim i As Integer
		Dim ShC As Integer = fpSpread1.Sheets.Count
		Dim Flag As Integer = 0
		'アクティブシート検索
		For i = 0 To ShC - 1
			If fpSpread1.Sheets(i).SheetName = SheetName Then
				fpSpread1.Sheets.Remove(fpSpread1.Sheets(i))
				Flag = 1
				Exit For
			End If
		Next i
		If Flag = 0 Then
			MsgBox("削除エラー　：　シート名＝" & SheetName & " が見つかりません")
		End If
	End Sub
	
	''' <summary>
	''' Inserts one empty row at Add1, copies the first Column cells of row Cnt into it and gives it
	''' Cnt's height. The height is read before the insertion.
	''' </summary>
	Private Sub InsertCopiedRow(ByVal Cnt As Integer, ByVal Add1 As Integer, Optional ByVal Column As Integer = 15)
		' 行を追加
		Dim BeforeRowH As Double = _sheet.GetRowHeight(Cnt)
		_sheet.AddRows(Add1, 1)
		'行貼り付け(元行),(追加する場所へ)
		_sheet.CopyRange(Cnt, 0, Add1, 0, 1, Column, False)
		'サイズチェンジ
		_sheet.Rows(Add1).Height = CSng(BeforeRowH)
	End Sub
	
	Private Sub CopyRowAt(ByVal Cnt As Integer, ByVal Add1 As Integer, Optional ByVal Column As Integer = 15)
		'行を追加せずに指定行へコピー
		Dim BeforeRowH As Double
		BeforeRowH = _sheet.GetRowHeight(Cnt)
		_sheet.CopyRange(Cnt, 0, Add1, 0, 1, Column, False)
		'サイズチェンジ
		_sheet.Rows(Add1).Height = CSng(BeforeRowH)
	End Sub
	
	''' <summary>
	''' Copies AddCnt rows starting at Cnt into newly inserted rows at Add1. The copy width comes
	''' from the non-empty cells scanned in columns 0–300 but is never fewer than 30 columns. Each
	''' new row takes the height of its source row.
	''' </summary>
	Private Sub InsertCopiedRows(ByVal Cnt As Integer, ByVal Add1 As Integer, ByVal AddCnt As Integer)
		
		Dim i As Integer
		Dim S As Integer
		
		Dim MaxHyo As Integer = 30
		
		'値のある行を検索し最大の列位置を取得
		'最低でもMaxHyo = 30
		For i = 0 To AddCnt - 1
			S = 0
			Do
				If _sheet.Cells(Cnt + i, S).Text <> "" Then MaxHyo = S + 1
				S = S + 1
			Loop Until S > 300
		Next i
		
		If MaxHyo < 30 Then
			MaxHyo = 30
		End If
		
		'行の追加 / 行のコピー追加行へ
		_sheet.AddRows(Add1, AddCnt)
		
		'上下でコピー後
		_sheet.CopyRange(Cnt, 0, Add1, 0, AddCnt, MaxHyo, False)
		
		For S = 0 To AddCnt - 1
			_sheet.Rows(Add1 + S).Height = _sheet.Rows(Cnt + S).Height
		Next S
	End Sub
	
	Private Sub DeleteRows(ByVal Cnt As Integer, Optional ByVal EndJ As Integer = 1)
		'基本的には一行削除
		_sheet.RemoveRows(Cnt, EndJ)
	End Sub
	
	Private Sub DeleteColumns(ByVal Cnt As Integer, Optional ByVal EndJ As Integer = 1)
		'基本的には一列削除
		_sheet.RemoveColumns(Cnt, EndJ)
	End Sub
End Class
