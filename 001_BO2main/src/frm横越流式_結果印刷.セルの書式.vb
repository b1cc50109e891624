Option Strict Off
Option Explicit On
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports BochoApp

Partial Public Class frm横越流式_結果印刷
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label5 As System.Windows.Forms.Label

    ''' <summary>
    ''' When True, both active-sheet handlers below return at once, so neither the remembered sheet
    ''' nor the sheet redirect is updated.
    ''' </summary>
    Dim _isSheetChangeSuppressed As Boolean '        プロセス中フラグ


    ''' <summary>
    ''' Draws a thin outline around the range on _sheet. The two flags choose the inside lines: both
    ''' True gives a full grid, only one True gives only vertical or only horizontal inner lines,
    ''' and both False leaves just the outline.
    ''' </summary>
    Private Sub ApplyCellBorders(row As Integer, col As Integer, rowCount As Integer, colCount As Integer, Optional insideVertical As Boolean = True, Optional insideHorizontal As Boolean = True)
        Dim range As FarPoint.Win.Spread.Model.CellRange = New FarPoint.Win.Spread.Model.CellRange(row, col, rowCount, colCount)
        Dim thin As ComplexBorderSide = New ComplexBorderSide(ComplexBorderSideStyle.ThinLine)

        Dim outline As ComplexBorder = New ComplexBorder(thin, thin, thin, thin)
        Dim inside As ComplexBorder = New ComplexBorder(thin, thin, thin, thin)
        ' verticalOnly sets only the left and right sides, and horizontalOnly only the top and
        ' bottom sides, so each draws inner lines in one direction.
        Dim verticalOnly As ComplexBorder = New ComplexBorder(thin, Nothing, thin, Nothing)
        Dim horizontalOnly As ComplexBorder = New ComplexBorder(Nothing, thin, Nothing, thin)
        _sheet.SetOutlineBorder(range, outline)

        If insideVertical And insideHorizontal Then
            _sheet.SetInsideBorder(range, inside)
        ElseIf insideVertical And Not insideHorizontal Then
            _sheet.SetInsideBorder(range, verticalOnly)
        ElseIf Not insideVertical And insideHorizontal Then
            _sheet.SetInsideBorder(range, horizontalOnly)
        End If

    End Sub


    ''' <summary>
    ''' Puts a thin border on one cell from a short code: "L" for the left side, "D" for the bottom,
    ''' and "LD" for both. Any other code, including an empty one, leaves the cell untouched.
    ''' Assigning Border replaces the cell's whole border, so sides set earlier on that cell are not
    ''' kept.
    ''' </summary>
    Private Sub ApplyCellBorderByCode(row As Integer, col As Integer, code As String)
        Dim thin As ComplexBorderSide = New ComplexBorderSide(ComplexBorderSideStyle.ThinLine)
        Dim bottomBorder As ComplexBorder = New ComplexBorder(Nothing, Nothing, Nothing, thin)
        Dim leftBorder As ComplexBorder = New ComplexBorder(thin, Nothing, Nothing, Nothing)
        Dim leftBottomBorder As ComplexBorder = New ComplexBorder(thin, Nothing, Nothing, thin)

        Dim borderCode As String = code

        Select Case borderCode
            Case "L"
                _sheet.Cells(row, col).Border = leftBorder
            Case "D"
                _sheet.Cells(row, col).Border = bottomBorder
            Case "LD"
                _sheet.Cells(row, col).Border = leftBottomBorder
        End Select

    End Sub

    ' 指定範囲のセルを結合して中央揃えにする
    ' row 開始行番号
    ' col 開始列番号
    ' rowCount 行数
    ' colCount 列数
    ' withBorders 罫線を設定するかを表すBoolean値 (Boolean)
    Private Sub SpanCenteredCell(row As Integer, col As Integer, rowCount As Integer, colCount As Integer, Optional withBorders As Boolean = False)
        ' The span is added before alignment is set because the spanned block shows the anchor
        ' cell at (row, col), and that is the only cell aligned.
        _sheet.AddSpanCell(row, col, rowCount, colCount)
        _sheet.Cells(row, col).HorizontalAlignment = CellHorizontalAlignment.Center
        If withBorders Then
            ApplyCellBorders(row, col, rowCount, colCount, True, True)
        End If

    End Sub

    ' 指定範囲に色を設定
    ' row 開始行番号
    ' col 開始列番号
    ' rowCount 行数
    ' colCount 列数
    ' color 設定する色 (Color)
    Private Sub SetCellRangeBackColor(row As Integer, col As Integer, rowCount As Integer, colCount As Integer, color As System.Drawing.Color)
        Dim rowOffset As Integer
        Dim colOffset As Integer

        ' Each cell is coloured one by one, so a rowCount or colCount of zero or less sets
        ' nothing.
        For rowOffset = 0 To rowCount - 1
            For colOffset = 0 To colCount - 1
                _sheet.Cells(row + rowOffset, col + colOffset).BackColor = color
            Next colOffset
        Next rowOffset
    End Sub


    ''' <summary>
    ''' Sets the rows and columns that repeat on every printed page of _sheet. The settings are made
    ''' on the sheet's PrintInfo and then assigned back to the sheet.
    ''' </summary>
    Private Sub SetRepeatHeaders(rowStart As Integer, rowEnd As Integer, colStart As Integer, colEnd As Integer)


        Dim prnInfo As PrintInfo
        prnInfo = New PrintInfo
        prnInfo = _sheet.PrintInfo
        prnInfo.RepeatColStart = colStart
        prnInfo.RepeatColEnd = colEnd
        prnInfo.RepeatRowStart = rowStart
        prnInfo.RepeatRowEnd = rowEnd
        _sheet.PrintInfo = prnInfo

    End Sub


    ''' <summary>
    ''' Called by ComputePageBreaks once for each break row it collects.
    ''' </summary>
    Private Sub AddRowPageBreak(row As Long)

        _sheet.SetRowPageBreak(row, True)

    End Sub


    ''' <summary>
    ''' Prepares every sheet for printing and reassigns _sheet to each one in turn, so helpers that
    ''' use _sheet act on the current sheet. A cover sheet named 表紙 at index 0 keeps page 1, and
    ''' numbering of the others starts at 2. Otherwise numbering starts at 1. Page breaks are
    ''' computed only when OutputPageNo is 1. Column 0 holds the H, L and P markers that
    ''' ComputePageBreaks reads, so it is cleared only after the breaks are set. A second run would
    ''' find no markers.
    ''' </summary>
    Private Sub FormatSheetsForPrint(Optional rowsPerPage As Integer = 0)
        Dim pageCount As Integer

        Dim sheetIndex As Integer
        Dim startPage As Integer


        Dim sheetCount As Integer
        Dim defaultRows As Integer = rowsPerPage
        sheetCount = fpSpread1.Sheets.Count
        startPage = 0
        For sheetIndex = 0 To sheetCount - 1

            _sheet = fpSpread1.Sheets(sheetIndex)

            ' startPage is set only for index 0, so a cover sheet found later only skips
            ' processing.
            If sheetIndex = 0 Then
                If _sheet.SheetName = "表紙" Then
                    _sheet.Protect = False
                    SumWidthUpToMarker()
                    _sheet.Protect = True
                    startPage = 2
                Else
                    startPage = 1
                End If
            End If


            If _sheet.SheetName <> "表紙" Then
                _sheet.Protect = False

                If AppGlobals.OutputPageNo = 1 Then
                    _sheet.PrintInfo.FirstPageNumber = startPage
                    ' FarPoint footer codes: /c centres the text, /p is the page number and /pc
                    ' the page count, so it prints "Page: n / total". Because FirstPageNumber
                    ' carries on from the sheets before, the numbering continues across sheets.
                    _sheet.PrintInfo.Footer = "/c Page:/p / /pc"

                    ' Sheets not listed below use the argument. When it is 0, ComputePageBreaks
                    ' picks the row count from the page orientation.
                    rowsPerPage = defaultRows
                    Select Case _sheet.SheetName

                        Case "横越流堤検討図"
                            rowsPerPage = 47
                        Case "横越流堤中詳細計算書1"
                            rowsPerPage = 47
                        Case "横越流堤計算書1"
                            rowsPerPage = 81
                        Case "平面図・構造図"
                            rowsPerPage = 70
                        Case "横越流堤断面図"
                            rowsPerPage = 65
                        Case "縦断図"
                            rowsPerPage = 47
                        Case "横断図"
                            rowsPerPage = 47
                        Case "縦断図継続"
                            rowsPerPage = 47
                        Case "施工前後土質定数表"
                            rowsPerPage = 74
                        Case "堤防縦断図"
                            ' Values of OutputA4TateOnly other than 0 and 1 keep the default row
                            ' count.
                            Select Case AppGlobals.OutputA4TateOnly
                                Case 0
                                    rowsPerPage = 37
                                Case 1
                                    rowsPerPage = 88
                            End Select
                        Case "配置平面図"
                            rowsPerPage = 47

                    End Select

                    ComputePageBreaks(pageCount, rowsPerPage)

                    ' pageCount comes back ByRef, so the next sheet's first page number follows on
                    ' from this sheet's last page.
                    startPage = startPage + pageCount

                End If


                Dim row As Integer
                ' Removes the marker codes so they are not printed.
                For row = 0 To _sheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                    _sheet.Cells(row, 0).Text = ""
                Next row


                _sheet.Protect = True
            End If

            ' Phase 1 moves the bar through its last 10% as sheets are finished.
            UpdatePrintProgress(sheetIndex + 1, sheetCount, 1)

        Next sheetIndex

    End Sub

    ' シートの改ページ位置を設定し、ページ数を返す
    ' rowsPerPage が 0 のときは印刷の向きから1ページの行数を決める
    Private Sub ComputePageBreaks(ByRef pageCount As Integer, rowsPerPage As Integer)
        ' Column 0 markers drive the scan. "H1" starts a header block, and the rows after it that
        ' start with "H" belong to that header. The rows that follow and start with "L" form its
        ' body, and "L1" starts a body group. "P" marks a row where an ordinary page may break.
        Dim breakIndex As Long
        Dim breakCount As Integer
        ' Breaks are stored from index 1, so index 0 stays unused. The array holds at most 2000
        ' breaks.
        Dim breakRows(2000) As Integer
        Dim headerStart As Long
        Dim headerEnd As Long
        Dim bodyStart As Long
        Dim lastRow As Long

        Dim lineCount As Integer
        Dim lastBreakRow As Long

        Dim cellText As String

        Dim row As Long

        Dim labelColumn As Integer = 0
        Dim margin As Integer = 0

        ' Default page heights: 48 rows for portrait and 30 rows for landscape.
        If rowsPerPage = 0 Then
            Select Case _sheet.PrintInfo.Orientation

                Case PrintOrientation.Portrait
                    rowsPerPage = 48
                Case PrintOrientation.Landscape
                    rowsPerPage = 30

            End Select

        End If

        lastRow = _sheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data)

        ' The first page loses 3 rows. For example, with 48 rows per page the first page fills at
        ' 45 lines. The margin drops to 0 after the first block that fits or the first break.
        margin = 3
        lastBreakRow = 0
        row = 0

        lineCount = 0

        pageCount = 0
        breakCount = 0
        While (True)
            cellText = _sheet.Cells(row, labelColumn).Text

            If cellText = "H1" Then
                headerStart = row
                headerEnd = row
                While (True)
                    row = row + 1
                    cellText = _sheet.Cells(row, labelColumn).Text
                    cellText = cellText & " "
                    ' Appending a space lets Substring(0, 1) work on an empty cell, which then
                    ' ends the header.
                    If cellText.Substring(0, 1) = "H" Then
                        headerEnd = row
                    Else
                        Exit While
                    End If
                End While

                ' The first row after the header is taken into the body without testing its
                ' marker.
                bodyStart = row
                Dim bodyEnd As Long
                bodyEnd = row
                While (True)
                    row = row + 1
                    cellText = _sheet.Cells(row, labelColumn).Text
                    cellText = cellText & " "
                    If cellText.Substring(0, 1) = "L" Then
                        bodyEnd = row
                    Else
                        Exit While
                    End If
                End While

                Dim blockRows As Integer
                ' For example, a header of 2 rows and a body of 10 rows gives 12. The whole block
                ' stays on the current page if those 12 lines still fit.
                blockRows = headerEnd - headerStart + 1 + (bodyEnd - bodyStart + 1)

                If lineCount + blockRows <= rowsPerPage - margin Then
                    lineCount = lineCount + blockRows
                    margin = 0
                Else
                    Dim headerRows As Integer

                    ' When the block does not fit, its rows are counted one by one from the header
                    ' until the page fills.
                    row = headerStart
                    Do

                        lineCount = lineCount + 1
                        row = row + 1

                        If lineCount >= rowsPerPage - margin Then
                            If row >= bodyEnd Then Exit Do


                            ' When the page fills within the header or the first body row, the
                            ' break goes two rows above the block. The outer loop then resumes
                            ' from that row, so those two rows and the block are counted again on
                            ' the new page.
                            If row <= headerEnd + 1 Then
                                row = headerStart - 2
                                breakCount = breakCount + 1
                                breakRows(breakCount) = row
                                pageCount = pageCount + 1
                                lineCount = 0
                                Exit Do
                            Else


                                ' A break inside the body moves back up to the nearest "L1" row so
                                ' that a body group is not split. This walk does not stop until it
                                ' finds an "L1" row.
                                If _sheet.Cells(row, 0).Text <> "L" Then
                                    While (True)
                                        If _sheet.Cells(row, 0).Text = "L1" Then
                                            Exit While
                                        End If
                                        row = row - 1
                                    End While
                                End If

                                margin = 0

                                breakCount = breakCount + 1
                                breakRows(breakCount) = row

                                pageCount = pageCount + 1
                                lineCount = 0

                                ' A row is inserted at the break, its column 1 text is cleared,
                                ' and the header rows are copied below it. The body then continues
                                ' on the new page under a repeated header.
                                InsertCopiedRow(0, row, 15)

                                _sheet.Cells(row, 1).Text = ""
                                lineCount = lineCount + 1
                                row = row + 1
                                headerRows = headerEnd - headerStart + 1
                                InsertCopiedRows(headerStart, row, headerRows)
                                ' The insertions push the block's end down by the copied header
                                ' plus the one inserted row.
                                bodyEnd = bodyEnd + headerRows + 1

                                Dim nextText As String
                                nextText = _sheet.Cells(bodyEnd, 0).Text
                                nextText = nextText & " "

                                Dim followingText As String
                                followingText = _sheet.Cells(bodyEnd + 1, 0).Text
                                followingText = followingText & ""

                                ' After the shift, bodyEnd should still be an "L" row followed by
                                ' an empty marker. When SourceExecuteFlag is set and this does not
                                ' hold, Stop halts in the debugger.
                                If Not (nextText.Substring(0, 1) = "L" And followingText = "") Then
                                    If AppGlobals.SourceExecuteFlag Then
                                        Stop
                                    End If
                                End If

                                lineCount = lineCount + headerRows

                                row = row + headerRows

                            End If


                        End If

                    Loop Until row > bodyEnd

                End If
                ' Rows were inserted, so the last data row is read again.
                lastRow = _sheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data)



            Else
                lineCount = lineCount + 1


                If lineCount >= rowsPerPage - margin Then

                    ' When the page fills, the scan walks back to the nearest "P" row and breaks
                    ' there. The rows between that row and the current one are then counted again
                    ' on the new page.
                    While (True)

                        If cellText = "P" Then

                            breakCount = breakCount + 1
                            breakRows(breakCount) = row
                            margin = 0

                            pageCount = pageCount + 1
                            lineCount = 0
                            lastBreakRow = row
                            Exit While
                        Else
                            If row >= lastRow Then
                                Exit While
                            Else
                                row = row - 1


                                ' If no "P" row lies after the previous P break, row jumps to
                                ' lastRow. The scan then ends and this sheet gets no further
                                ' breaks.
                                If row = lastBreakRow Then
                                    row = lastRow
                                    Exit While
                                End If
                                cellText = _sheet.Cells(row, labelColumn).Text

                            End If
                        End If

                    End While
                End If

                row = row + 1

                If row > lastRow Then

                    Exit While
                End If



            End If

        End While

        ' A partly filled last page still counts as a page.
        If lineCount > 0 Then
            pageCount = pageCount + 1

        End If


        ' Breaks are applied only after the scan. Rows are only inserted at or below the newest
        ' break, so the rows recorded earlier stay valid.
        For breakIndex = 1 To breakCount
            AddRowPageBreak(breakRows(breakIndex))
        Next breakIndex

    End Sub


    ''' <summary>
    ''' Phase 0 maps progress onto 0–90% of the bar, and other phases map onto 90–100%. For example,
    ''' with Maximum 100, phase 0 at 3 of 10 gives 27, and phase 1 at 2 of 4 gives 90 + 10*2/4 = 95.
    ''' </summary>
    Private Sub UpdatePrintProgress(current As Long, total As Long, Optional phase As Integer = 0)
        Dim maximum As Long
        maximum = ProgressBar1.Maximum

        If phase = 0 Then
            ProgressBar1.Value = maximum * current / total * 0.9
        Else
            ProgressBar1.Value = (maximum * 0.9) + ((maximum * 0.1) * current / total)
        End If

        ProgressBar1.Refresh()

    End Sub


    Private Sub OnPrintPreviewClick(sender As Object, e As System.EventArgs) Handles Button1.Click

        Dim tempFile As String

        ' The spread is written to a temporary workbook, and Excel then opens that workbook for
        ' the preview.
        tempFile = AppGlobals.TempFolder & "\Temp$$$$.xls"
        tempFile = GetAvailableFileName(tempFile)
        fpSpread1.SaveExcel(tempFile)
        PrintPreviewWorkbook(tempFile)

    End Sub


    Private Sub OnSavePdfClick(sender As Object, e As System.EventArgs) Handles Button2.Click

        Dim fileName As String

        Dim folder As String

        Dim dialog As SaveFileDialog

        fileName = AppGlobals.Bo2data.DataFilePath
        folder = AppGlobals.Bo2data.DataPathName
        dialog = New SaveFileDialog

        ' A name ending in ".BO2" becomes the default PDF name. For example, a.BO2 becomes
        ' a(計算書).pdf, or a(計算根拠).pdf when PrnCalculationBasisFlag is set. InStr compares binary
        ' here, so a lower-case ".bo2" keeps the full name.
        If InStr(fileName, ".BO2") > 0 Then
            Dim extPos As Integer
            extPos = InStr(fileName, ".BO2")
            If AppGlobals.PrnCalculationBasisFlag Then
                fileName = Mid(fileName, 1, extPos - 1) & "(計算根拠).pdf"

            Else
                fileName = Mid(fileName, 1, extPos - 1) & "(計算書).pdf"

            End If
        End If

        dialog.FileName = fileName
        dialog.InitialDirectory = folder
        dialog.Filter = "PDFファイル(*.PDF)|*.PDF|すべてのファイル(*.*)|*.*"
        dialog.FilterIndex = 1
        dialog.Title = "保存先のファイルを選択してください"
        dialog.RestoreDirectory = True
        dialog.OverwritePrompt = True
        dialog.CheckPathExists = True

        If dialog.ShowDialog() = DialogResult.OK Then
            Dim tempFile As String

            Label5.Text = "ＰＤＦファイル作成中"
            Label5.Visible = True
            Label5.Refresh()

            Try
                tempFile = AppGlobals.TempFolder & "\Temp$$$$.xls"
                tempFile = GetAvailableFileName(tempFile)
                fpSpread1.SaveExcel(tempFile)

                ' ExportToPdf reports its own errors and returns False. This Catch only sees
                ' failures from saving the temporary workbook or from starting Excel.
                ExportToPdf(tempFile, dialog.FileName)

            Catch ex As Exception
                MsgBox("ｐｄｆファイル保存中にエラーが発生しました" & vbCrLf & "ERROR! ->" & ex.ToString)
            End Try
            Label5.Visible = False

        End If
    End Sub


    ''' <summary>
    ''' Builds the default name the same way as the PDF save, with .xls. The spread is then saved
    ''' directly to the chosen file.
    ''' </summary>
    Private Sub OnSaveExcelClick(sender As Object, e As System.EventArgs) Handles Button3.Click

        Dim fileName As String

        Dim folder As String

        Dim dialog As SaveFileDialog

        fileName = AppGlobals.Bo2data.DataFilePath
        folder = AppGlobals.Bo2data.DataPathName
        dialog = New SaveFileDialog
        If InStr(fileName, ".BO2") > 0 Then
            Dim extPos As Integer
            extPos = InStr(fileName, ".BO2")
            If AppGlobals.PrnCalculationBasisFlag Then
                fileName = Mid(fileName, 1, extPos - 1) & "(計算根拠).xls"

            Else
                fileName = Mid(fileName, 1, extPos - 1) & "(計算書).xls"

            End If


        End If
        dialog.FileName = fileName
        dialog.InitialDirectory = folder
        dialog.Filter = "xlsファイル(*.xls)|*.xls|すべてのファイル(*.*)|*.*"
        dialog.FilterIndex = 1
        dialog.Title = "保存先のファイルを選択してください"
        dialog.RestoreDirectory = True
        dialog.OverwritePrompt = True
        dialog.CheckPathExists = True

        If dialog.ShowDialog() = DialogResult.OK Then

            Label5.Text = "エクセルファイル作成中"
            Label5.Visible = True
            Label5.Refresh()

            Dim excelFile As String
            excelFile = dialog.FileName

            Try
                fpSpread1.SaveExcel(excelFile)

            Catch ex As Exception
                MsgBox("エクセルファイル保存中にエラーが発生しました" & vbCrLf & "ERROR! ->" & ex.ToString)
            End Try

            Label5.Visible = False
        End If

    End Sub


    Private Sub OnCloseClick(sender As Object, e As System.EventArgs) Handles Button4.Click

        Me.Close()

    End Sub


    ''' <summary>
    ''' Converts the workbook to PDF through late-bound Excel automation. It returns True on success
    ''' and False after reporting an error. DisplayAlerts is turned off so that Save and Close do
    ''' not stop on prompts.
    ''' </summary>
    Private Function ExportToPdf(workbookFile As String, pdfFile As String) As Boolean

        ExportToPdf = False
        Dim excelApp As Object

        Dim workbook As Object

        Dim workbookSheets As Object

        excelApp = CreateObject("Excel.Application")
        excelApp.DisplayAlerts = False

        Try
            Dim workbooks As Object
            workbooks = excelApp.Workbooks
            workbook = workbooks.Open(workbookFile)

            workbookSheets = workbook.Sheets

            ' Type 0 is the Excel constant for PDF and Quality 0 is standard quality.
            ' IgnorePrintAreas False keeps the sheets' print areas.
            workbook.ExportAsFixedFormat([Type]:=0, Filename:=pdfFile, Quality:=0, IncludeDocProperties:=True, IgnorePrintAreas:=False, OpenAfterPublish:=False)
            workbook.Save
            workbook.Close


            excelApp.Application.DisplayAlerts = True
            excelApp.Quit
            If System.Runtime.InteropServices.Marshal.IsComObject(workbookSheets) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(workbookSheets)
            If System.Runtime.InteropServices.Marshal.IsComObject(workbook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(workbook)
            If System.Runtime.InteropServices.Marshal.IsComObject(excelApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(excelApp)
            excelApp = Nothing

            ' excelApp was set to Nothing just before this, so Finally skips a second Quit. On
            ' failure, Finally quits Excel and releases it.
            Return True

        Catch exc As Exception
            MsgBox("ｐｄｆファイル保存中にエラーが発生しました" & vbCrLf & "ERROR! ->" & exc.Message)
        Finally
            If Not excelApp Is Nothing Then
                Try
                    excelApp.Quit
                Finally
                    If System.Runtime.InteropServices.Marshal.IsComObject(excelApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(excelApp)
                End Try
            End If
        End Try

    End Function


    ''' <summary>
    ''' Opens the workbook in a visible Excel instance and previews all sheets. PrintPreview waits
    ''' until the user closes the preview, and only then is the workbook closed and Excel released.
    ''' It returns True on success and False after an error message.
    ''' </summary>
    Private Function PrintPreviewWorkbook(workbookFile As String) As Boolean

        PrintPreviewWorkbook = False

        Dim excelApp As Object

        Dim workbook As Object

        Dim workbookSheets As Object

        excelApp = CreateObject("Excel.Application")
        excelApp.DisplayAlerts = False

        Try
            Dim workbooks As Object
            workbooks = excelApp.Workbooks
            workbook = workbooks.Open(workbookFile)

            workbookSheets = workbook.Sheets

            excelApp.Visible = True


            workbookSheets.PrintPreview
            workbook.Close


            excelApp.Application.DisplayAlerts = True
            excelApp.Quit
            If System.Runtime.InteropServices.Marshal.IsComObject(workbookSheets) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(workbookSheets)
            If System.Runtime.InteropServices.Marshal.IsComObject(workbook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(workbook)
            If System.Runtime.InteropServices.Marshal.IsComObject(excelApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(excelApp)
            excelApp = Nothing

            Return True

        Catch exc As Exception
            MsgBox("印刷プレビュー中にエラーが発生しました" & vbCrLf & "ERROR! ->" & exc.Message)
        Finally
            If Not excelApp Is Nothing Then
                Try
                    excelApp.Quit
                Finally
                    If System.Runtime.InteropServices.Marshal.IsComObject(excelApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(excelApp)
                End Try
            End If
        End Try

    End Function


    ''' <summary>
    ''' Returns a name whose file is absent or could be deleted. The name is assumed to end in the
    ''' 4-character ".xls". An existing file is deleted first. If the delete fails, for example
    ''' because the file is open, suffixes 001, 002 and so on are tried, such as Temp$$$$.xls
    ''' becoming Temp$$$$001.xls.
    ''' </summary>
    Private Function GetAvailableFileName(ByVal fileName As String) As String

        Dim count As Integer
        Dim extension As String = ".xls"

        Dim originalBase As String

        Dim baseName As String
        baseName = Mid(fileName, 1, Len(fileName) - Len(extension))

        originalBase = baseName

        GetAvailableFileName = ""

        If Dir(baseName & extension, FileAttribute.Normal) <> "" Then
            count = 0

            Do
                Try
                    If Dir(baseName & extension, FileAttribute.Normal) <> "" Then
                        Kill(baseName & extension)
                    End If

                Catch ex As System.Exception
                    count = count + 1

                    baseName = originalBase & Format(count, "000")

                    ' The next name is tried. A name with no file skips the delete and ends the
                    ' loop.
                    Continue Do
                End Try

                Exit Do
            Loop
            GetAvailableFileName = baseName & extension

        Else
            GetAvailableFileName = fileName
        End If
    End Function


    ''' <summary>
    ''' Records the sheet that is being left, before the change. OnSheetActivatedCheck returns to
    ''' this sheet.
    ''' </summary>
    Private Sub OnActiveSheetChanging(sender As Object, e As ActiveSheetChangingEventArgs) Handles fpSpread1.ActiveSheetChanging
        If _isSheetChangeSuppressed Then
            Exit Sub
        End If

        _activeSheetIndex = fpSpread1.ActiveSheetIndex
        _activeSheetName = fpSpread1.Sheets(fpSpread1.ActiveSheetIndex).SheetName
    End Sub


    Private Sub OnSheetActivatedCheck(sender As Object, e As System.EventArgs) Handles fpSpread1.ActiveSheetChanged


        Dim sheetName As String = ""


        If Me._isSheetChangeSuppressed Or AppGlobals.SourceExecuteFlag Then
            Exit Sub
        End If


        sheetName = fpSpread1.Sheets(fpSpread1.ActiveSheetIndex).SheetName

        ' Sheets whose names contain either phrase cannot be opened here. The view is sent back to
        ' the previous sheet, and the sheet name is shown in a message. A name with neither phrase
        ' matches Case False, and nothing happens.
        Select Case InStr(sheetName, "水位・貯留量") > 0 Or InStr(sheetName, "雨量・水位・流量") > 0
            Case False
            Case True
                fpSpread1.ActiveSheetIndex = _activeSheetIndex

                MsgBox(sheetName & String.Empty)


                Exit Sub
        End Select
    End Sub

End Class
