Imports System.Collections.ObjectModel
Imports System.Windows.Forms
Imports System.Xml.Serialization
Imports Microsoft.VisualBasic.ApplicationServices
Imports BochoApp
Imports BO2main
Imports BO2main.ClassBO2Data

''' <summary>
''' 起動とメインメニュー（ライセンス確認の後ろで New BO2menu() から）
''' </summary>
Public Class StartTests

    ' アプリケーションの起動処理（Startup イベント）だけを呼ぶ
    Private Class StartTrial
        Inherits BO2main.My.MyApplication
        ''' <summary>
        ''' OnStartup is protected, so this subclass exposes it; False means the application must
        ''' not go on starting.
        ''' </summary>
        Public Function TryStart() As Boolean
            ' An empty argument list is passed, as when the application is started without a file.
            Return OnStartup(New StartupEventArgs(New ReadOnlyCollection(Of String)(New String() {})))
        End Function
    End Class

    <Fact>
    Public Sub ライセンスが確認できなければ案内を出して起動しない()
        Dim saved As String = Environment.CurrentDirectory
        Try
            ' The license check runs with the temp folder as the working directory and must fail
            ' there; Finally restores the directory for other tests.
            Environment.CurrentDirectory = IO.Path.GetTempPath()
            ' 案内（ShowURL）が表示されたら「終了」を押す
            Dim seen = Answering(Sub() Assert.False(New StartTrial().TryStart()), Function(f) If(TypeOf f Is ShowURL, "終了", ""))
            ' seen holds the text of every modal form answered, and one of them must point to the
            ' license tool.
            Assert.Contains(seen, Function(t) t.Contains("ユーザーライセンス管理ツール"))
        Finally
            Environment.CurrentDirectory = saved
        End Try
    End Sub

    <Fact>
    Public Sub メインメニューが起動時の設定をして履歴から案件を開く()
        ' 保存済みの案件を履歴に載せておく
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".BO2")
        Using sw As New IO.StreamWriter(path, False, New Text.UTF8Encoding(False))
            Call New XmlSerializer(GetType(ClsBo2Data)).Serialize(sw, New ClsBo2Data With {.JobName = "履歴の案件", .DataStatusFlag = 1})
        End Using
        ' The stored history is read first, then this path is added, so the menu can list it as a
        ' history item whose Tag is the path.
        AppGlobals.GetHistoryPathNameToReg()
        AppGlobals.SetHistoryPathNameToReg(path)
        Dim menu As New BO2menu()
        Try
            menu.Show()
            Assert.NotNull(AppGlobals.Bo2data)
            Assert.NotNull(AppGlobals.modCommon)
            Assert.NotNull(AppGlobals.Bo2solve)
            Assert.True(IO.Directory.Exists(AppGlobals.TempFolder))
            Assert.True(IO.Directory.Exists(AppGlobals.TableFolderHDG))

            ' ファイルメニューの履歴から開く
            menu.上書き保存ToolStripMenuItem.Owner.Items.Cast(Of ToolStripItem)().First(Function(i) path.Equals(i.Tag)).PerformClick()
            Assert.Equal("履歴の案件", AppGlobals.Bo2data.JobName)
            Assert.Equal("Super BOCHO-2 : " & path, menu.Text)
            ' Opening a job also opens the calculation form, so Finally closes it when its flag is
            ' set.
            Assert.True(AppGlobals.厳密解法FrmFlag)
        Finally
            If AppGlobals.厳密解法FrmFlag Then AppGlobals.厳密解法Frm.Close()
            menu.Close()
            IO.File.Delete(path)
        End Try
    End Sub

    ' 横越流式計算に物件名を打ち、メインメニューの上書き保存で同じファイルに二度保存する
    <Fact>
    Public Sub 上書き保存で横越流式計算の物件名を同じファイルに保存し直す()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".BO2")
        AppGlobals.GetHistoryPathNameToReg()
        Dim menu As New BO2menu()
        Try
            menu.Show()
            ' New creates fresh job data and opens the calculation form whose text boxes the loop
            ' fills.
            menu.新規作成ToolStripMenuItem.PerformClick()
            With AppGlobals.Bo2data
                ' With the path fields set, overwrite saves to this file.
                .DataFilePath = path
                .DataPathName = IO.Path.GetDirectoryName(path)
                .DataFileName = IO.Path.GetFileName(path)
            End With
            For Each name As String In {"一回目の案件", "二回目の案件"}
                AppGlobals.厳密解法Frm.TextBox1.Text = name
                AppGlobals.厳密解法Frm.TextBox3.Text = "20"
                ' Every dialog is answered OK and none may mention an error; the second round
                ' proves the overwrite replaces the first job name.
                Dim seen = Answering(Sub() menu.上書き保存ToolStripMenuItem.PerformClick(), Function(f) "OK")
                Assert.DoesNotContain(seen, Function(t) t.Contains("エラー"))
            Next
            ' LoadBo2data returns 0 when the file loads.
            Assert.Equal(0, AppGlobals.LoadBo2data(True, path))
            Assert.Equal("二回目の案件", AppGlobals.Bo2data.JobName)
            Assert.Equal(20, AppGlobals.Bo2data.prnIntervalTime)
        Finally
            AppGlobals.JobDataChangeFlag = False   '失敗したときも閉じる前に尋ねさせない
            menu.Close()
            IO.File.Delete(path)
        End Try
    End Sub

    ' 修正された案件があれば、メインメニューを閉じる前に保存を尋ね、キャンセルなら両方の画面を残す
    <Fact>
    Public Sub 修正された案件はメインメニューを閉じる前に保存を尋ねる()
        Dim menu As New BO2menu()
        Try
            menu.Show()
            menu.新規作成ToolStripMenuItem.PerformClick()
            ' The flag is set by hand to simulate an edit, which makes closing ask about saving.
            AppGlobals.JobDataChangeFlag = True
            ' Exactly one dialog must appear, and answering Cancel must keep both the menu and the
            ' calculation form open.
            Dim asked = Answering(Sub() menu.終了ToolStripMenuItem.PerformClick(), Function(f) "Cancel")
            Assert.Contains("保存しますか", asked.Single())
            Assert.True(menu.Visible)
            Assert.True(AppGlobals.厳密解法FrmFlag)
        Finally
            AppGlobals.JobDataChangeFlag = False
            menu.Close()
        End Try
        ' After menu.Close the flag is False, so closing the menu also closes the calculation
        ' form.
        Assert.False(AppGlobals.厳密解法FrmFlag)
    End Sub
End Class
