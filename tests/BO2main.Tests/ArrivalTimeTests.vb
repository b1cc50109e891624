Imports System.Xml.Serialization
Imports System.Windows.Forms
Imports BochoApp
Imports BO2main
Imports BO2main.ClassBO2Data

''' <summary>
''' 洪水到達時間（frmその他_洪水到達時間計算）：T = 流入時間 + Σ L / V、表の行の挿入・削除、入力の確認、案件への保存
''' </summary>
Public Class ArrivalTimeTests

    '新しい案件で画面を開き（流入時間は初期値の 10 分）、流下区間（区間名, 延長, 流速）を入れる
    Private Shared Function OpenForm(ByVal ParamArray rows()() As String) As frmその他_洪水到達時間計算
        ' Every test replaces the shared globals with a new job and new settings, and clears the
        ' change flag, so the asserts on the flag and on KozuiTotatuData see only what this form
        ' does.
        AppGlobals.Bo2data = New ClsBo2Data
        AppGlobals.modCommon = New ClsIniSettei
        AppGlobals.JobDataChangeFlag = False
        Dim frm As New frmその他_洪水到達時間計算
        frm.Show()
        For r As Integer = 0 To rows.Length - 1
            For c As Integer = 0 To rows(r).Length - 1
                ' Row 0 of the table is the heading, so section r goes into sheet row r + 1, with
                ' columns for name, length and velocity.
                frm.Sheet1.Cells(r + 1, c).Text = rows(r)(c)
            Next
        Next
        Return frm
    End Function

    <Fact>
    Public Sub 三区間の流下時間を足した到達時間が手計算と合う()
        Using frm = OpenForm({"A", "300", "1.5"}, {"B", "450", "2"}, {"C", "600", "2.5"})
            ' 計算 returns an empty string when it succeeds and an error message when it fails,
            ' which the later tests check.
            Assert.Equal("", frm.計算())
            '手計算：t2 = (300/1.5 + 450/2 + 600/2.5) / 60 = 665 / 60 分
            With AppGlobals.Bo2data.KozuiTotatuData
                Assert.True(.EffectiveData)
                Assert.True(AppGlobals.JobDataChangeFlag)
                Assert.Equal(665 / 60, .RyukaTime, 9)
                Assert.Equal(10 + 665 / 60, .TotatuTime, 9)
            End With
            ' The displayed total is rounded to two decimals: 10 + 665 / 60 = 21.083… shows as
            ' "21.08".
            Assert.Equal("21.08", frm.TextBox20.Text)
            ' Section B is in sheet row 2, and column 3 gets its time L / V = 450 / 2 = 225
            ' seconds, shown with one decimal.
            Assert.Equal("225.0", frm.Sheet1.Cells(2, 3).Text)

            'マニング式：V = 1/0.02・0.5^(2/3)・0.004^(1/2)
            frm.Sheet2.Cells(1, 0).Text = "水路"
            frm.Sheet2.Cells(1, 1).Text = "500" : frm.Sheet2.Cells(1, 2).Text = "0.02"
            frm.Sheet2.Cells(1, 3).Text = "0.004" : frm.Sheet2.Cells(1, 4).Text = "0.5"
            frm.RadioButton4.Checked = True
            Dim V As Double = 1 / 0.02 * 0.5 ^ (2 / 3) * Math.Sqrt(0.004)
            ' 計算 is not called again, so choosing the Manning option recalculates at once, and the
            ' total uses only this table: V ≈ 1.99 m/s, so 500 m takes about 251 s, and the 665 s
            ' from the first table no longer counts.
            Assert.Equal(10 + 500 / V / 60, AppGlobals.Bo2data.KozuiTotatuData.TotatuTime, 9)

            'クラーヘン式：I = 3 / 600 = 1/200 で W = 3.0 m/s を加える
            frm.Sheet3.Cells(1, 0).Text = "河道"
            frm.Sheet3.Cells(1, 1).Text = "600" : frm.Sheet3.Cells(1, 2).Text = "3"
            frm.CheckBox3.Checked = True
            ' Ticking the check box adds the Kraven section to the Manning one: 600 m at 3.0 m/s
            ' is 200 s.
            Assert.Equal(10 + (500 / V + 600 / 3.0) / 60, AppGlobals.Bo2data.KozuiTotatuData.TotatuTime, 9)
        End Using
    End Sub

    <Fact>
    Public Sub 貼り付けた区間の行を削除し挿入すると合計が変わる()
        Using frm = OpenForm()
            Clipboard.SetText("A" & vbTab & "300" & vbTab & "1.5" & vbCrLf & "B" & vbTab & "450" & vbTab & "2" & vbCrLf & "C" & vbTab & "600" & vbTab & "2.5" & vbCrLf)
            ' The menu click pastes the tab-separated rows and updates the total without a call to
            ' 計算, giving the same 665 s as typed input.
            frm.貼付けToolStripMenuItemFs1.PerformClick()
            Assert.Equal(10 + 665 / 60, AppGlobals.Bo2data.KozuiTotatuData.TotatuTime, 9)

            '選択セルの行（1 行目の区間 A）を削除
            frm.行削除ToolStripMenuItemFs1.PerformClick()
            Assert.Equal("B", frm.Sheet1.Cells(1, 0).Text)
            ' Without section A, B + C = 225 + 240 = 465 s.
            Assert.Equal(10 + 465 / 60, AppGlobals.Bo2data.KozuiTotatuData.TotatuTime, 9)

            '行を挿入して区間を入れる
            frm.行挿入ToolStripMenuItemFs1.PerformClick()
            ' Inserting above the selected row pushes B down to sheet row 2 and leaves row 1 empty
            ' for a new section.
            Assert.Equal("B", frm.Sheet1.Cells(2, 0).Text)
            frm.Sheet1.Cells(1, 0).Text = "D" : frm.Sheet1.Cells(1, 1).Text = "120" : frm.Sheet1.Cells(1, 2).Text = "1"
            Assert.Equal("", frm.計算())
            ' D adds 120 / 1 = 120 s to the 465 s, which makes 585 s.
            Assert.Equal(10 + 585 / 60, AppGlobals.Bo2data.KozuiTotatuData.TotatuTime, 9)
        End Using
    End Sub

    <Fact>
    Public Sub 数値でないセルと流入時間は断り案件を変えない()
        Using frm = OpenForm({"A", "300", "速い"})
            '行は表の行見出しのとおり（見出しが 1 行目、最初の区間は 2 行目）
            Assert.Contains("の 2 行目の 流速V(m/s)", frm.計算())
            ' A failed calculation leaves the job's result invalid and the total box empty.
            Assert.False(AppGlobals.Bo2data.KozuiTotatuData.EffectiveData)
            Assert.Equal("", frm.TextBox20.Text)

            '表で打ち込んだ数値でないセルは空にして断る
            Assert.Contains("数値を入力してください", frm.セルを確認(frm.Fs1, 1, 2))
            Assert.Equal("", frm.Sheet1.Cells(1, 2).Text)
            Assert.Equal("", frm.セルを確認(frm.Fs1, 1, 0))

            frm.TextBox8.Text = "十分"
            Assert.Contains("流入時間", frm.計算())
            Assert.False(AppGlobals.Bo2data.KozuiTotatuData.EffectiveData)
            ' A bad inflow time fails before the job is touched, so the change flag stays false.
            Assert.False(AppGlobals.JobDataChangeFlag)
        End Using
    End Sub

    <Fact>
    Public Sub 到達時間と区間が案件ファイルに保存され画面に戻る()
        ' A unique file in the temp folder keeps parallel or repeated runs from colliding, and the
        ' Finally block deletes it.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".BO2")
        Try
            Using frm = OpenForm({"A", "300", "1.5"}, {"B", "450", "2"})
                frm.TextBox1.Text = "○○川"
                Assert.Equal("", frm.計算())
            End Using
            Using sw As New IO.StreamWriter(path, False, New Text.UTF8Encoding(False))
                Call New XmlSerializer(GetType(ClsBo2Data)).Serialize(sw, AppGlobals.Bo2data)
            End Using
            ' The job is replaced before loading, so every value checked below must come from the
            ' file.
            AppGlobals.Bo2data = New ClsBo2Data
            Assert.Equal(0, AppGlobals.LoadBo2data(True, path))
            With AppGlobals.Bo2data.KozuiTotatuData
                Assert.True(.EffectiveData)
                Assert.Equal("○○川", .Title)
                Assert.Equal(2, .Kukan.Count)
                Assert.Equal(450, .Kukan(1).L)
                ' 300 / 1.5 + 450 / 2 = 200 + 225 = 425 s of travel time, plus the 10 minutes of
                ' inflow time.
                Assert.Equal(10 + 425 / 60, .TotatuTime, 9)
            End With
            '計算書はこの写しから作る
            Assert.Equal(10 + 425 / 60, AppGlobals.Bo2data.DeepCopy(AppGlobals.Bo2data.KozuiTotatuData).TotatuTime, 9)
            ' This form is opened without OpenForm, so it fills its table and total from the
            ' loaded job: 10 + 425 / 60 shows as "17.08".
            Using frm As New frmその他_洪水到達時間計算
                frm.Show()
                Assert.Equal("B", frm.Sheet1.Cells(2, 0).Text)
                Assert.Equal("17.08", frm.TextBox20.Text)
            End Using
        Finally
            IO.File.Delete(path)
        End Try
    End Sub

End Class
