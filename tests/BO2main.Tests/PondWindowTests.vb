Imports System.Reflection
Imports System.Windows.Forms
Imports BochoApp
Imports BO2main
Imports BO2main.ClassBO2Data

''' <summary>
''' 横越流式計算の画面 frm横越流式：物件とケース数、池の属性、池の追加・挿入・コピー・貼付け・削除、保存、Ver5 の読込み
''' </summary>
Public Class PondWindowTests

    ''' <summary>
    ''' Index 1 of DanNum gives two ponds, as PondDanNum(1) = 2 confirms. Button3 fixes the job,
    ''' company and 30-minute print interval. ResultsTests reuses this method.
    ''' </summary>
    Friend Shared Function OpenWindow() As frm横越流式
        AppGlobals.Bo2data = New ClsBo2Data
        AppGlobals.modCommon = New ClsIniSettei
        AppGlobals.Bo2solve = New ClassBO2Calc.ClsBo2AnaData
        Dim frm As New frm横越流式
        frm.Show()
        frm.DanNum.SelectedIndex = 1
        frm.TextBox1.Text = "試験案件"
        frm.TextBox2.Text = "試験会社"
        frm.TextBox3.Text = "30"
        frm.Button3.PerformClick()
        Return frm
    End Function

    ' 池 k の名前のラベル（見本の SiteNameLabel も "sName_1" という名前なので除く）
    Private Shared Function NameLabel(ByVal frm As frm横越流式, ByVal k As Integer) As Control
        ' Find with True searches nested containers. First throws if no control other than
        ' SiteNameLabel has the name.
        Return frm.Controls.Find("sName_" & k, True).First(Function(c) c IsNot frm.SiteNameLabel)
    End Function

    ' 池の名前を左クリックしてメニューの項目を選ぶ
    Friend Shared Sub ChooseOnPond(ByVal frm As frm横越流式, ByVal k As Integer, ByVal item As ToolStripMenuItem)
        Dim nameLabel As Control = PondWindowTests.NameLabel(frm, k)
        ' OnPondNameClick is private, so it is invoked through reflection with the name label as
        ' sender, as a click would. The popup is closed before the menu item is clicked directly.
        GetType(frm横越流式).GetMethod("OnPondNameClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {nameLabel, EventArgs.Empty})
        frm.PopupMenu.Close()
        item.PerformClick()
    End Sub

    Private Shared Sub SetAttribute(ByVal frm As frm横越流式, ByVal k As Integer, ByVal name As String)
        ' Only the attribute dialog is answered: it gets the name, RadioButton2 and the 設定 button,
        ' which gives status 1 and attribute 1. Any other dialog gets an empty answer.
        Answering(Sub() ChooseOnPond(frm, k, frm.池の属性設定ToolStripMenuItem),
                  Function(f)
                      Dim dlg = TryCast(f, frm横越流式_池の属性設定)
                      If dlg Is Nothing Then Return ""
                      dlg.TextBox1.Text = name
                      dlg.RadioButton2.Checked = True
                      Return "設定"
                  End Function)
    End Sub

    Private Shared Function PondNames(ByVal frm As frm横越流式) As String
        ' The comma-joined label texts for ponds 1 to PondDanNum(1) show the display order after
        ' each edit.
        Return String.Join(",", Enumerable.Range(1, AppGlobals.Bo2data.PondDanNum(1)).Select(Function(k) NameLabel(frm, k).Text))
    End Function

    <Fact>
    Public Sub 物件とケース数を確定し池の属性を設定する()
        Using frm = OpenWindow()
            With AppGlobals.Bo2data
                Assert.Equal(1, .DataStatusFlag)
                Assert.Equal("試験案件", .JobName)
                Assert.Equal("試験会社", .CompanyName)
                Assert.Equal(30, .prnIntervalTime)
                Assert.Equal(2, .PondDanNum(1))
                SetAttribute(frm, 2, "下流池")
                Assert.Equal(1, .GetPondStatus(2))
                Assert.Equal(1, .GetPondZokusei(2))
                Assert.Equal(AppGlobals.MakeShoetName("下流池"), NameLabel(frm, 2).Text)
            End With
        End Using
    End Sub

    <Fact>
    Public Sub 池の追加と挿入とコピー貼付けと削除で池と表示が移る()
        Using frm = OpenWindow()
            SetAttribute(frm, 1, "池Ａ")
            ' Trace: copying pond 1 and pasting onto 2 gives [A, A]. Insert-paste at 2 gives [A,
            ' A, A]. Inserting at 3 gives [A, A, empty, A], and the new pond has status 0.
            ChooseOnPond(frm, 1, frm.池のコピーToolStripMenuItem)
            ChooseOnPond(frm, 2, frm.池の貼り付けToolStripMenuItem)
            Assert.Equal(AppGlobals.MakeShoetName("池Ａ"), NameLabel(frm, 2).Text)
            ChooseOnPond(frm, 2, frm.池の挿入貼り付けToolStripMenuItem)
            ChooseOnPond(frm, 3, frm.池の挿入ToolStripMenuItem)
            Assert.Equal(0, AppGlobals.Bo2data.GetPondStatus(3))
            Assert.Equal(String.Join(",", {"池Ａ", "池Ａ", "未入力", "池Ａ"}.Select(Function(n) AppGlobals.MakeShoetName(n))), PondNames(frm))
            ' ４つを超える追加は断る
            Dim refused = Answering(Sub() ChooseOnPond(frm, 1, frm.池の追加ToolStripMenuItem), Function(f) "OK")
            Assert.Contains("4個まで", refused.Single())
            ' 入力済みの池の削除は確かめてから、未入力の池はそのまま削除する
            Dim asked = Answering(Sub() ChooseOnPond(frm, 2, frm.池の削除ToolStripMenuItem), Function(f) "OK")
            Assert.Contains("を削除して良いですか", asked.Single())
            ' Pond 2 is now the empty one. It is deleted with no dialog, since none is answered
            ' here, which leaves [A, A].
            ChooseOnPond(frm, 2, frm.池の削除ToolStripMenuItem)
            Assert.Equal(String.Join(",", {"池Ａ", "池Ａ"}.Select(Function(n) AppGlobals.MakeShoetName(n))), PondNames(frm))
            ' Adding after a delete appends a third pond that has not been entered.
            ChooseOnPond(frm, 2, frm.池の追加ToolStripMenuItem)
            Assert.Equal(0, AppGlobals.Bo2data.GetPondStatus(3))
        End Using
    End Sub

    ' 戻るボタンでも窓を閉じても、保存すると物件と池がファイルに残る（計算書出力間隔の欄が空なら間隔はそのまま）
    <Fact>
    Public Sub 戻るで保存すると物件と池がファイルに残る()
        ' Leaving through the back button and closing the window must both save.
        For Each closing As Action(Of frm横越流式) In {Sub(f As frm横越流式) f.Button2.PerformClick(), Sub(f As frm横越流式) f.Close()}
            Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".BO2")
            Dim frm = OpenWindow()
            SetAttribute(frm, 1, "保存池")
            AppGlobals.GetHistoryPathNameToReg()
            AppGlobals.Bo2data.DataFilePath = path
            AppGlobals.Bo2data.DataFileName = IO.Path.GetFileName(path)
            ' An empty interval box leaves prnIntervalTime at 30, which the reload below checks.
            frm.TextBox3.Text = ""
            Try
                ' The dialog whose text contains 保存しますか is answered Yes, and every other dialog
                ' OK.
                Answering(Sub() closing(frm), Function(f) If(AllText(f).Contains("保存しますか"), "Yes", "OK"))
                Assert.Equal(0, AppGlobals.LoadBo2data(True, path))
                Assert.Equal("試験案件", AppGlobals.Bo2data.JobName)
                Assert.Equal(30, AppGlobals.Bo2data.prnIntervalTime)
                Assert.Equal("保存池", AppGlobals.Bo2data.GetPondShortName(1))
            Finally
                IO.File.Delete(path)
            End Try
        Next
    End Sub

    <Fact>
    Public Sub Ver5のデータを読込み属性のない池の詳細入力は断る()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".dat")
        ' The file has a name line, a header line and three value rows.
        IO.File.WriteAllText(path, "観測所Ａ" & vbCrLf & "2024.07.05,09:00,10,3" & vbCrLf & "1.5,2024.07.05,09:00" & vbCrLf & "12.0,2024.07.05,09:10" & vbCrLf & "4.5,2024.07.05,09:20" & vbCrLf)
        Using frm = OpenWindow()
            Dim refused = Answering(Sub() ChooseOnPond(frm, 1, frm.池の詳細データ入力ToolStripMenuItem), Function(f) "OK")
            Assert.Contains("調節池の属性設定をしてから", refused.Single())
            ' ReadBocho2File targets the pond at the private _currentPondIndex, which is set to 1
            ' here.
            GetType(frm横越流式).GetField("_currentPondIndex", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frm, 1)
            Dim message As String = ""
            ' Invoke passes the arguments as an array, and the method returns 0 on success.
            Dim result = GetType(frm横越流式).GetMethod("ReadBocho2File", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {path, message})
            Assert.Equal(0, result)
            With AppGlobals.Bo2data.GetPondOneData(1)
                Assert.Equal({1.5, 12.0, 4.5}, .RainFall.ToArray())
                Assert.Equal(10, .StepTime)
                Assert.Equal(4, .RainHakei)
                Assert.Equal("観測所Ａ", .ShortName)
            End With
        End Using
        IO.File.Delete(path)
    End Sub
End Class
