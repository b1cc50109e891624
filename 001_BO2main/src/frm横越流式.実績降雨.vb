' Fills one slot (index1, index2) of a set of parallel arrays with timed values and then builds
' that slot's list of timestamp labels. FillSchedule first sizes the row count from item count,
' duration, offset and interval. It then loads item values, dates and times either from an open
' sequential file or from the saved arrays, and steps a calendar clock forward by the interval for
' each row. ReadInput and ToText wrap the Visual Basic file-number reading functions, so in input
' mode 1 the caller must already have opened fileNumber for input.
Partial Public Class frm横越流式
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in place on the arrays passed in, all of which are indexed by the same (index1,
    ''' index2) slot; item and row positions start at 1.
    ''' </summary>
    Private Sub FillSchedule(ByVal inputMode As Integer, ByVal fileNumber As Integer, ByVal intervalMinutes As Integer, ByVal reservedValue As Integer, ByVal index1 As Integer, ByVal index2 As Integer, ByVal itemCounts(,) As Double, ByVal durations(,) As Double, ByVal offsets(,) As Double, ByVal rowCounts(,) As Double, ByVal itemDates(,,) As String, ByVal itemTimes(,,) As String, ByVal reservedValues(,,) As Double, ByVal itemValues(,,) As Double, ByVal extraValues(,,) As Double, ByVal scheduleTimes(,,) As String, ByVal startDates(,) As String, ByVal startTimes(,) As String, ByVal endDates(,) As String, ByVal endTimes(,) As String, ByVal savedDurations(,) As Double, ByVal savedItemCounts(,) As Double, ByVal savedStartDates(,) As String, ByVal savedStartTimes(,) As String, ByVal savedEndDates(,) As String, ByVal savedEndTimes(,) As String, ByVal savedItemValues(,,) As Double, ByVal savedItemDates(,,) As String, ByVal savedItemTimes(,,) As String)

        Dim resultValue As Long
        Dim rc As Long
        Dim tc As Long
        Dim xx As Long
        Dim monthdays(12) As Integer
        Dim ssc As String = ""
        Dim wssc As String = ""
        Dim workText As String
        Dim textLength As Integer
        Dim sepPos As Integer

        ' A nonzero interval is treated as True. Rows are (count * duration + offset) / interval +
        ' 1, and CLng rounds the result; for example 24 items of 60 at offset 0 and interval 60
        ' give 25. With a zero interval resultValue stays 0.
        If (intervalMinutes) Then resultValue = CLng((itemCounts(index1, index2) * durations(index1, index2) + offsets(index1, index2)) / intervalMinutes + 1)
        ' The row count only ever grows here and is never reduced.
        If (resultValue > rowCounts(index1, index2)) Then rowCounts(index1, index2) = resultValue

        ' Mode 1 reads each item as three consecutive fields in the order value, date, time. Any
        ' other mode restores the slot from the saved arrays.
        If (inputMode = 1) Then
            tc = itemCounts(index1, index2)
            rc = 1
            While (rc <= tc)
                itemValues(index1, index2, rc) = Val(ReadInput(fileNumber))
                itemDates(index1, index2, rc) = ReadInput(fileNumber)
                itemTimes(index1, index2, rc) = ReadInput(fileNumber)
                ' Keeps the date to 10 characters and the time to 5, matching the "yyyy.mm.dd" and
                ' "hh:mm" layout that is parsed below.
                itemDates(index1, index2, rc) = Mid(itemDates(index1, index2, rc), 1, 10)
                itemTimes(index1, index2, rc) = Mid(itemTimes(index1, index2, rc), 1, 5)
                rc = rc + 1
            End While
        Else
            durations(index1, index2) = savedDurations(index1, index2)
            itemCounts(index1, index2) = savedItemCounts(index1, index2)
            startDates(index1, index2) = savedStartDates(index1, index2)
            startTimes(index1, index2) = savedStartTimes(index1, index2)
            endDates(index1, index2) = savedEndDates(index1, index2)
            endTimes(index1, index2) = savedEndTimes(index1, index2)
            ' The loop bound uses the restored item count, so it must be copied before this line.
            xx = itemCounts(index1, index2)
            rc = 1
            While (rc <= xx)
                itemValues(index1, index2, rc) = savedItemValues(index1, index2, rc)
                itemDates(index1, index2, rc) = savedItemDates(index1, index2, rc)
                itemTimes(index1, index2, rc) = savedItemTimes(index1, index2, rc)
                itemDates(index1, index2, rc) = Mid(itemDates(index1, index2, rc), 1, 10)
                itemTimes(index1, index2, rc) = Mid(itemTimes(index1, index2, rc), 1, 5)
                rc = rc + 1
            End While
        End If

        monthdays(1) = 31
        monthdays(2) = 28
        monthdays(3) = 31
        monthdays(4) = 30
        monthdays(5) = 31
        monthdays(6) = 30
        monthdays(7) = 31
        monthdays(8) = 31
        monthdays(9) = 30
        monthdays(10) = 31
        monthdays(11) = 30
        monthdays(12) = 31

        ' February gets 29 days for any year divisible by 4.
        If ((CInt(Val(Mid(startDates(index1, index2), 1, 4))) Mod 4) = 0) Then monthdays(2) = 29

        ' Fixed character positions are assumed: year 1-4, month 6-7 and day 9-10 of the date, and
        ' hour 1-2 and minute 4-5 of the time. Val turns non-numeric text into 0.
        Dim yearValue As Integer = CInt(Val(Mid(startDates(index1, index2), 1, 4)))
        Dim monthValue As Integer = CInt(Val(Mid(startDates(index1, index2), 6, 2)))
        Dim dayValue As Integer = CInt(Val(Mid(startDates(index1, index2), 9, 2)))
        Dim hourValue As Integer = CInt(Val(Mid(startTimes(index1, index2), 1, 2)))
        Dim minuteValue As Integer = CInt(Val(Mid(startTimes(index1, index2), 4, 2)))
        Dim lastRow As Long = CLng(rowCounts(index1, index2))
        rc = 1
        While (rc <= lastRow)
            ' Row 1 gets blank text and row 2 the start date and time exactly as stored. From row
            ' 3 each row adds one interval, so row n holds start + (n - 2) * interval.
            If rc = 1 Then
                ssc = "          "
                wssc = "     "
            ElseIf rc = 2 Then
                ssc = startDates(index1, index2)
                wssc = startTimes(index1, index2)
            Else
                ' Minutes and hours carry as often as needed; days, months and years carry at
                ' most once per row.
                minuteValue = minuteValue + intervalMinutes
                While (minuteValue >= 60)
                    minuteValue = minuteValue - 60
                    hourValue = hourValue + 1
                End While
                While (hourValue >= 24)
                    hourValue = hourValue - 24
                    dayValue = dayValue + 1
                End While
                ' Example: day 32 in month 1 becomes day 1 of month 2.
                If (dayValue > monthdays(monthValue)) Then
                    dayValue = dayValue - monthdays(monthValue)
                    monthValue = monthValue + 1
                End If
                If (monthValue > 12) Then
                    monthValue = monthValue - 12
                    yearValue = yearValue + 1
                End If
                ' Str puts a leading space before positive numbers, so Mid from position 2 drops
                ' it. Single-digit parts stay one character long, giving text like "2020.3.5".
                ssc = Mid(Str(yearValue), 2, 4) & "." & Mid(Str(monthValue), 2, 2) & "." & Mid(Str(dayValue), 2, 2)
                wssc = Mid(Str(hourValue), 2, 2) & ":" & Mid(Str(minuteValue), 2, 2)

                workText = ssc
                resultValue = InStr(1, workText, ".")
                InStr(CInt(resultValue + 1), workText, ".", CompareMethod.Text)
                textLength = Len(workText)
                ' "2020.3.5" has its month padded to "2020.03.5" (length 9), then its day padded
                ' to "2020.03.05". "2020.12.5" only needs the day step.
                If (textLength <> 10) Then
                    sepPos = InStr(1, workText, ".")
                    If ((InStr(sepPos + 1, workText, ".") - sepPos) = 2) Then
                        workText = Mid(workText, 1, 5) & "0" & Mid(workText, 6, 4)
                        textLength = textLength + 1
                    End If
                    If (textLength = 9) Then
                        workText = Mid(workText, 1, 8) & "0" & Mid(workText, 9, 1)
                    End If
                End If
                ssc = Mid(workText, 1, 10)

                workText = wssc
                resultValue = InStr(1, workText, ":")
                textLength = Len(workText)
                ' "9:5" becomes "09:5" and then "09:05"; "12:5" only needs the minute step.
                If (textLength <> 5) Then
                    sepPos = InStr(1, workText, ":")
                    If (sepPos = 2) Then
                        workText = "0" & Mid(workText, 1, 4)
                        textLength = textLength + 1
                    End If
                    If (textLength = 4) Then
                        workText = Mid(workText, 1, 3) & "0" & Mid(workText, 4, 1)
                    End If
                End If
                wssc = Mid(workText, 1, 5)
            End If
            ' Each label takes the form "yyyy.mm.dd hh:mm" with one space between date and time;
            ' row 1 is all blanks.
            scheduleTimes(index1, index2, rc) = Mid(ssc, 1, 10) & " " & Mid(wssc, 1, 5)
            rc = rc + 1
        End While
    End Sub

    ''' <summary>
    ''' Input reads the next comma- or line-delimited field from a file opened by number.
    ''' </summary>
    Private Function ReadInput(ByVal fileNumber As Integer) As String
        Dim value As String = Nothing
        Input(fileNumber, value)
        Return value
    End Function

    Private Function ToText(ByVal fileNumber As Integer) As String
        ' Returns a whole line from the file, unlike ReadInput, which returns a single field.
        Return LineInput(fileNumber)
    End Function

End Class
