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
        Public Function TryStart() As Boolean
            Return OnStartup(New StartupEventArgs(New ReadOnlyCollection(Of String)(New String() {})))
        End Function
    End Class

    <Fact>
    Public Sub ライセンスが確認できなければ案内を出して起動しない()
        Dim saved As String = Environment.CurrentDirectory
        Try
            Environment.CurrentDirectory = IO.Path.GetTempPath()
            ' 案内（ShowURL）が表示されたら「終了」を押す
            Dim seen = Answering(Sub() Assert.False(New StartTrial().TryStart()), Function(f) If(TypeOf f Is ShowURL, "終了", ""))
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
            Assert.True(AppGlobals.厳密解法FrmFlag)
        Finally
            If AppGlobals.厳密解法FrmFlag Then AppGlobals.厳密解法Frm.Close()
            menu.Close()
            IO.File.Delete(path)
        End Try
    End Sub
End Class
