Imports BochoApp

Partial Public Class frm横越流式

    '池の名前の左クリック：ポップアップメニューを表示する
    Private Sub OnPondNameClick(ByVal sender As Object, ByVal e As EventArgs)
        ' The sender must be a Label, or CType throws.
        Dim nameLabel As Label = CType(sender, Label)
        If nameLabel.ContextMenuStrip IsNot Nothing AndAlso nameLabel.ContextMenuStrip.Enabled Then
            ' The label is remembered so the insert and attribute menu handlers can take the pond
            ' number from its name.
            _activeControl = nameLabel
            ' The menu opens just below the label's lower-left corner.
            nameLabel.ContextMenuStrip.Show(nameLabel, New Point(0, nameLabel.Height))
        End If
    End Sub

    '物件の確認：物件名と計算書出力間隔が入っていること
    Private Function KakuninCheck() As Boolean
        If TextBox1.Text = "" Then
            MsgBox("物件名を入力してください")
            TextBox1.Select()
            Return False
        End If
        ' Val makes empty or non-numeric text 0, which is refused. "15分" reads as 15.
        If Val(TextBox3.Text) <= 0 Then
            MsgBox("計算書出力間隔(分)を入力してください")
            TextBox3.Select()
            Return False
        End If
        ' Bo2data is changed only after both checks pass.
        Bo2data.JobName = TextBox1.Text
        Bo2data.CompanyName = TextBox2.Text
        ' CInt rounds a tie to even, so "7.5" gives 8.
        Bo2data.prnIntervalTime = CInt(Val(TextBox3.Text))
        Return True
    End Function

    ''' <summary>
    ''' BOCHO-2(Ver5)データ（.dat）の実績降雨を選択中の池（_currentPondIndex）へ読込む
    ''' 1行目：地点名、2行目：開始日(yyyy.mm.dd), 開始時刻(hh:mm), 時間間隔(分), データ数、
    ''' 3行目以降：データごとに 雨量(mm), 日付, 時刻
    ''' </summary>
    ''' <returns>0:正常 -1:エラー（message に内容）</returns>
    Private Function ReadBocho2File(ByVal fileName As String, ByRef message As String) As Integer
        Dim fileNumber As Integer = FreeFile()
        ' Only element (1,1) of these arrays is used.
        Dim itemCounts(1, 1), durations(1, 1), offsets(1, 1), rowCounts(1, 1) As Double
        Dim startDates(1, 1), startTimes(1, 1), endDates(1, 1), endTimes(1, 1) As String
        Try
            FileOpen(fileNumber, fileName, OpenMode.Input)
            Dim pointName As String = ToText(fileNumber)
            startDates(1, 1) = ReadInput(fileNumber)
            startTimes(1, 1) = ReadInput(fileNumber)
            Dim interval As Integer = CInt(Val(ReadInput(fileNumber)))
            itemCounts(1, 1) = Val(ReadInput(fileNumber))
            durations(1, 1) = interval
            ' Or evaluates both sides and refuses a zero or negative interval or count.
            If interval <= 0 Or itemCounts(1, 1) <= 0 Then
                message = "BOCHO-2(Ver5)データの時間間隔またはデータ数が正しくありません" & vbCrLf & fileName
                Return -1
            End If
            Dim count As Integer = CInt(itemCounts(1, 1))
            ' The third index runs from 0 to count+1, and the rainfall values sit at 1 to count.
            Dim itemDates(1, 1, count + 1), itemTimes(1, 1, count + 1), scheduleTimes(1, 1, count + 1) As String
            Dim itemValues(1, 1, count + 1), reservedValues(1, 1, count + 1) As Double
            ' After this call, the loop below takes the rainfall from itemValues(1,1,1..count).
            FillSchedule(1, fileNumber, interval, 0, 1, 1, itemCounts, durations, offsets, rowCounts, itemDates, itemTimes, reservedValues, itemValues, reservedValues, scheduleTimes, startDates, startTimes, endDates, endTimes, durations, itemCounts, startDates, startTimes, endDates, endTimes, itemValues, itemDates, itemTimes)

            '池の実績降雨
            With Bo2data.GetPondOneData(_currentPondIndex)
                ' Existing rainfall is replaced, not appended to.
                .RainFall.Clear()
                For rc As Integer = 1 To count
                    .RainFall.Add(itemValues(1, 1, rc))
                Next
                .StepTime = interval
                .RainHakei = 4
                ' Hours are rounded up: 25 values at 10 minutes make 250 minutes, which gives 5.
                .RainContinueTime = CInt(Math.Ceiling(count * interval / 60))
                ' A short name that is already set is kept.
                If .ShortName = "" Then .ShortName = pointName
            End With
            ' Finally closes the file on every path, including the early return of -1.
            Return 0
        Catch ex As Exception
            message = "BOCHO-2(Ver5)データの読込みでエラーが発生しました" & vbCrLf & fileName & vbCrLf & ex.Message
            Return -1
        Finally
            FileClose(fileNumber)
        End Try
    End Function

#Region "池の追加・挿入・属性設定"
    '最後の池の後ろに空の池を追加する
    Private Sub OnAddPondClick(sender As Object, e As EventArgs) Handles 池の追加ToolStripMenuItem.Click
        With Bo2data
            ' At the limit nothing is inserted and the view is left unchanged.
            If (.PondDanNum(1) >= Me._maxPondCount) Then
                MsgBox("設定可能な池は、" & CStr(Me._maxPondCount) & "個までになります")
                Exit Sub
            End If
            ' The position is one past the current count, so the new pond goes after the last.
            .InsPondData(.PondDanNum(1) + 1)
        End With
        Call RefreshView()
        Me._dataModified = True
        JobDataChangeFlag = True
    End Sub

    'クリックした池の前に空の池を挿入する
    Private Sub OnInsertEmptyPondClick(sender As Object, e As EventArgs) Handles 池の挿入ToolStripMenuItem.Click
        ' The pond number is the seventh character of the remembered label's name, so it has one
        ' digit. A non-digit character gives 0 through Val.
        Dim ta As Integer = CInt(Val(Me._activeControl.Name.Substring(6, 1)))
        With Bo2data
            If (.PondDanNum(1) >= Me._maxPondCount) Then
                MsgBox("設定可能な池は、" & CStr(Me._maxPondCount) & "個までになります")
                Exit Sub
            End If
            .InsPondData(ta)
            .SetStatus(ta, 0, False) '挿入した池のステータスは、未入力である
        End With
        Call RefreshView()
        Me._dataModified = True
        JobDataChangeFlag = True
    End Sub

    '池の属性設定：名称、属性、計画の型
    Private Sub OnPondAttributeClick(sender As Object, e As EventArgs) Handles 池の属性設定ToolStripMenuItem.Click
        If (Me._isDirty = False) Then
            MsgBox("「パターン数確定」をクリックしてから入力してください")
            Exit Sub
        End If
        ' The number comes from the same seventh character as in the insert handler.
        Dim ta As Integer = CInt(Val(Me._activeControl.Name.Substring(6, 1)))
        Dim frm As New frm横越流式_池の属性設定(ta)
        ' Each open dialog shifts the position by 30. The shift is undone after the dialog closes,
        ' so nested dialogs cascade.
        FormPosX += 30
        FormPosY += 30
        frm.StartPosition = FormStartPosition.Manual
        frm.FormBorderStyle = FormBorderStyle.FixedDialog
        ' Only OK marks the job as changed. Cancel leaves the flags as they were.
        If frm.ShowDialog(Me) = DialogResult.OK Then
            Call RefreshView()
            Me._dataModified = True
            JobDataChangeFlag = True
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        frm.Dispose()
        FormPosX -= 30
        FormPosY -= 30
    End Sub
#End Region

End Class
