Imports System.IO
Imports BochoApp

''' <summary>
''' メインメニュー
''' </summary>
Public Class BO2menu

    ''' <summary>
    ''' Shown alone in the title bar for a new job; after an open or save the job's file path is
    ''' added after " : ".
    ''' </summary>
    Private Const TitleName As String = "Super BOCHO-2"

    '起動時の設定：フォルダ、初期設定、案件データ、ファイルの履歴
    Private Sub BO2menu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.SuperBO2_32

        'サンプルデータの確認（製品共通領域のフォルダを用意する）
        Call New SampleData().CheckFile()

        'フォルダの設定
        DataFolderName = Common.GetMe().GetAppDirectory()
        TempFolder = Path.Combine(DataFolderName, "Temp")
        TableFolderName = Path.Combine(DataFolderName, "Table")
        TableFolderGalteVia = Path.Combine(TableFolderName, "GalteVia")
        TableFolderHDG = Path.Combine(TableFolderName, "HDG")
        TableFolderLVL = Path.Combine(TableFolderName, "LVL")
        TableFolderARF = Path.Combine(TableFolderName, "ARF")
        TableFolderXls = Path.Combine(TableFolderName, "Xls")
        ' CreateDirectory makes any missing parent folders and does nothing for folders that
        ' already exist. TableFolderName is therefore created through its subfolders.
        For Each folder As String In New String() {DataFolderName, TempFolder, TableFolderGalteVia, TableFolderHDG, TableFolderLVL, TableFolderARF, TableFolderXls}
            Directory.CreateDirectory(folder)
        Next

        '初期設定と案件データ
        modCommon = New ClsIniSettei
        modCommon.GetIniDataFromReg()
        Bo2data = New ClsBo2Data
        Bo2solve = New ClassBO2Calc.ClsBo2AnaData
        ' A freshly loaded empty job starts out unchanged.
        JobDataChangeFlag = False

        'ファイルの履歴
        StartPosInFileMenu = ファイルToolStripMenuItem.DropDownItems.IndexOf(ToolStripSeparator1) + 1
        GetHistoryPathNameToReg()
        SetHistoryMenu()
    End Sub

    '子画面の表示位置の基準
    Private Sub BO2menu_Move(sender As Object, e As EventArgs) Handles Me.Move, Me.Shown
        ' The child dialogs are placed relative to this position. Handling Shown as well records
        ' the starting position before any move.
        FormPosX = Me.Left
        FormPosY = Me.Top
    End Sub

#Region "ファイル"
    Private Sub OnNewClick(sender As Object, e As EventArgs) Handles 新規作成ToolStripMenuItem.Click
        ' A False result means the calculation window stayed open, for example because its save
        ' prompt was cancelled. The current job is then kept.
        If Not ClosePondWindow() Then Exit Sub
        Bo2data = New ClsBo2Data
        JobDataChangeFlag = False
        Me.Text = TitleName
        OpenPondWindow()
    End Sub

    Private Sub OnOpenClick(sender As Object, e As EventArgs) Handles 開くToolStripMenuItem.Click
        OpenJob(False, "")
    End Sub

    Private Sub OnHistoryClick(sender As Object, e As EventArgs)
        ' The Tag holds the full path that SetHistoryMenu stored for this entry.
        OpenJob(True, CStr(CType(sender, ToolStripItem).Tag))
    End Sub

    '案件ファイルを開いて、横越流式計算を表示する
    Private Sub OpenJob(ByVal loadFlag As Boolean, ByVal filePath As String)
        If Not ClosePondWindow() Then Exit Sub
        ' Open from the menu passes False and an empty path, and a history entry passes True and
        ' its path. Only a result of 0 updates the history, the flag and the title.
        If LoadBo2data(loadFlag, filePath) = 0 Then
            SetHistoryPathNameToReg(Bo2data.DataFilePath)
            JobDataChangeFlag = False
            Me.Text = TitleName & " : " & Bo2data.DataFilePath
            OpenPondWindow()
        End If
    End Sub

    Private Sub OnSaveClick(sender As Object, e As EventArgs) Handles 上書き保存ToolStripMenuItem.Click, 名前を付けて保存ToolStripMenuItem.Click
        '横越流式計算が開いていれば、その物件名・会社名・出力間隔を案件に写してから保存する
        If 厳密解法FrmFlag Then
            With 厳密解法Frm
                Bo2data.JobName = .TextBox1.Text
                Bo2data.CompanyName = .TextBox2.Text
                Bo2data.prnIntervalTime = CInt(.TextBox3.Text)
            End With
        End If
        ' Both menu items share this handler: True for overwrite save, False for save under a new
        ' name.
        SaveBo2Data(sender Is 上書き保存ToolStripMenuItem)
        JobDataChangeFlag = False
        ' An empty DataFilePath leaves the title as it was.
        If Bo2data.DataFilePath <> "" Then Me.Text = TitleName & " : " & Bo2data.DataFilePath
    End Sub

    Private Sub OnClearHistoryClick(sender As Object, e As EventArgs) Handles 履歴のクリアToolStripMenuItem.Click
        ' The registry is cleared and read back, so the rebuilt menu has no entries and the clear
        ' item is disabled.
        RemoveHistoryPathNameFromReg()
        GetHistoryPathNameToReg()
        SetHistoryMenu()
    End Sub

    Private Sub OnExitClick(sender As Object, e As EventArgs) Handles 終了ToolStripMenuItem.Click
        Me.Close()
    End Sub

    '終了の前に横越流式計算を閉じる（保存の確認で取り消されたら終了しない）
    Private Sub BO2menu_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' OrElse keeps a cancel already set by another handler and skips closing the window in
        ' that case.
        e.Cancel = e.Cancel OrElse Not ClosePondWindow()
    End Sub

    'ファイルメニューの StartPosInFileMenu の位置に履歴を並べる（開くたびに最新の履歴）
    Private Sub SetHistoryMenu() Handles ファイルToolStripMenuItem.DropDownOpening
        Dim items As ToolStripItemCollection = ファイルToolStripMenuItem.DropDownItems
        ' Deletes the entries from the previous build. The loop stops at ToolStripSeparator2, so
        ' only the history range is cleared.
        Do While items(StartPosInFileMenu) IsNot ToolStripSeparator2
            items.RemoveAt(StartPosInFileMenu)
        Loop
        ' HistoryPathName(0) holds the entry count as text. Each item is inserted at the same
        ' index from last to first, so with a count of 3 the menu reads 1, 2, 3 from the top.
        For i As Integer = CInt(Val(HistoryPathName(0))) To 1 Step -1
            Dim item As New ToolStripMenuItem(i & " " & HistoryPathName(i), Nothing, AddressOf OnHistoryClick)
            item.Tag = HistoryPathName(i)
            items.Insert(StartPosInFileMenu, item)
        Next
        履歴のクリアToolStripMenuItem.Enabled = Val(HistoryPathName(0)) > 0
    End Sub
#End Region

#Region "計算"
    Private Sub OnStrictCalcClick(sender As Object, e As EventArgs) Handles 横越流式計算ToolStripMenuItem.Click
        OpenPondWindow()
    End Sub

    '横越流式計算（厳密解法）を表示する（二重には開かない）
    Private Sub OpenPondWindow()
        ' The flag marks an open calculation window. Activating it again avoids a second instance.
        If 厳密解法FrmFlag Then
            厳密解法Frm.Activate()
            Exit Sub
        End If
        厳密解法Frm = New frm横越流式
        厳密解法FrmFlag = True
        厳密解法Frm.Show(Me)
    End Sub

    '横越流式計算を閉じる（保存の確認で取り消されたら False）
    Private Function ClosePondWindow() As Boolean
        If 厳密解法FrmFlag Then
            厳密解法Frm.Close()
        End If
        ' The result is read from the flag after Close, so a close stopped by the window's save
        ' prompt returns False. With no window open it returns True at once.
        Return Not 厳密解法FrmFlag
    End Function

    Private Sub OnSimpleCalcClick(sender As Object, e As EventArgs) Handles 簡便計算ToolStripMenuItem.Click
        Dim frm As New frmその他_簡便計算

        ' Each dialog opens offset by 30 from the main form, and the offset is removed after the
        ' modal dialog returns.
        FormPosX += 30
        FormPosY += 30
        frm.StartPosition = FormStartPosition.Manual
        frm.FormBorderStyle = FormBorderStyle.FixedDialog

        ' This flag is True only while the dialog is shown modally.
        PrnCalculationKanbenFlag = True
        frm.ShowDialog(Me)
        frm.Dispose()
        PrnCalculationKanbenFlag = False
        FormPosX -= 30
        FormPosY -= 30
    End Sub

    Private Sub OnKozuiBakiCalcClick(sender As Object, e As EventArgs) Handles 洪水吐計算ToolStripMenuItem.Click
        Dim frm As New frmその他_洪水吐計算

        FormPosX += 30
        FormPosY += 30
        frm.StartPosition = FormStartPosition.Manual
        frm.FormBorderStyle = FormBorderStyle.FixedDialog

        PrnCalculationKozuiBakiFlag = True
        frm.ShowDialog(Me)
        frm.Dispose()
        PrnCalculationKozuiBakiFlag = False
        FormPosX -= 30
        FormPosY -= 30
    End Sub
#End Region

    Private Sub OnIniSetteiClick(sender As Object, e As EventArgs) Handles 初期設定ToolStripMenuItem.Click
        Dim frm As New frm初期設定
        ' ShowDialog does not dispose the form when it closes, so Dispose is called here.
        frm.ShowDialog(Me)
        frm.Dispose()
    End Sub
End Class
