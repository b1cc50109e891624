' Builds the application's folder paths and copies, renames or opens dialogs through one shared
' instance obtained from GetMe. Paths chain together: GetSCDirectory puts COMPANY_NAME under the
' user's Documents folder, GetAppDirectory and GetBackUpDirectoryRoot sit beside each other inside
' it, and GetBackUpDirectoryOrigin adds a per-version subfolder. The sample-data path is built
' from the executable's folder instead. CopyFolder and RenameFolder report failure through a
' Boolean rather than letting most file-system exceptions escape.
Imports System.Runtime.InteropServices
Imports System.Resources
Imports System.IO

Public Class Common

#Region "定数"
    Public Const COMPANY_NAME As String = "SoftwareCenter"
    Public Const APP_NAME As String = "SuperBOCHO-2"
    ''' <summary>
    ''' Evaluates to "SuperBOCHO-2.BAK", so backups live in a sibling folder of the application
    ''' folder under the company folder.
    ''' </summary>
    Private Const APP_NAME_BAK As String = APP_NAME & ".BAK"
    Public Shared Property ExecEVVAVOMainCls As New Object
#End Region
    'シングルトンパターン
    Private Shared fg As Common
    ''' <summary>
    ''' Private so that GetMe is the only way to obtain an instance.
    ''' </summary>
    Private Sub New()
    End Sub
    '----------------------------------------------------------------------
    '機能：インスタンスを取得する
    '    ：
    '引数：なし
    '戻値：インスタンス
    '備考：なし
    '----------------------------------------------------------------------
    Public Shared Function GetMe() As Common
        ' Created on the first call; every later call returns that same object.
        If fg Is Nothing Then
            fg = New Common
        End If
        GetMe = fg
    End Function
    '----------------------------------------------------------------------
    '機能：実行用ファイルのディレクトリパスを取得する
    '    ：
    '引数：なし
    '戻値：実行用ファイルのディレクトリパス
    '備考：なし
    '----------------------------------------------------------------------
    Public Function GetExecDirectory() As Object
        GetExecDirectory = My.Application.Info.DirectoryPath
    End Function
    '----------------------------------------------------------------------
    '機能：製品共通領域パスを取得する
    '    ：
    '引数：なし
    '戻値：
    '備考：なし
    '----------------------------------------------------------------------
    Public Function GetSCDirectory() As Object
        ' Despite the variable name, the root is the user's Documents folder.
        Dim strUserAppDataPath As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        GetSCDirectory = Path.Combine(strUserAppDataPath, COMPANY_NAME)
    End Function
    '----------------------------------------------------------------------
    '機能：アプリケーション用ディレクトリのパスを取得する
    '    ：
    '引数：なし
    '戻値：
    '備考：なし
    '----------------------------------------------------------------------
    Public Function GetAppDirectory() As Object
        ' Example: with Documents at D, this yields D\SoftwareCenter\SuperBOCHO-2.
        GetAppDirectory = Path.Combine(GetSCDirectory(), APP_NAME)
    End Function
    '----------------------------------------------------------------------
    '機能：Erapotサンプルデータ参照用パスを取得する
    '    ：
    '引数：なし
    '戻値：
    '備考：なし
    '----------------------------------------------------------------------
    Public Function GetSampleDataDirectoryOrigin() As Object
        ' Sample data sits beside the running executable, not under Documents.
        GetSampleDataDirectoryOrigin = Path.Combine(GetExecDirectory(), APP_NAME)
    End Function
    '----------------------------------------------------------------------
    '機能：バックアップルートフォルダのパスを取得する
    '    ：
    '引数：なし
    '戻値：
    '    ：
    '備考：なし
    '----------------------------------------------------------------------
    Public Function GetBackUpDirectoryRoot() As Object
        GetBackUpDirectoryRoot = Path.Combine(GetSCDirectory(), APP_NAME_BAK)
    End Function
    '----------------------------------------------------------------------
    '機能：バックアップフォルダのパスを取得する
    '    ：
    '引数：Version
    '    ：
    '戻値：
    '    ：
    '備考：なし
    '----------------------------------------------------------------------
    Public Function GetBackUpDirectoryOrigin(ByVal Version As String) As Object
        ' Example: Version "3" gives D\SoftwareCenter\SuperBOCHO-2.BAK\SuperBOCHO-2.3 when
        ' Documents is D.
        GetBackUpDirectoryOrigin = Path.Combine(GetBackUpDirectoryRoot(), APP_NAME & "." & Version)
    End Function
    '----------------------------------------------------------------------
    '機能：フォルダコピー処理
    '    ：VBのメソッドでは実行時エラーになる場合があるので、改めて自前でコピーする
    '引数：コピー元パス
    '    ：コピー先パス
    '戻値：True正常
    '    ：False異常
    '備考：なし
    '----------------------------------------------------------------------
    Public Function CopyFolder(ByVal SourcePath As String, ByVal DestPath As String) As Boolean
        Dim rtn As Boolean = True

        'バックアップフォルダのクリアー
        If Not Directory.Exists(DestPath) Then
            ' Creates any missing parent folders too; this step is outside the Try, so its
            ' exceptions reach the caller.
            Directory.CreateDirectory(DestPath)
        Else
            ' Existing destination files are not deleted; only their read-only flag is cleared,
            ' recursively, so the overwriting copy below can replace them. Files present only in
            ' the destination remain.
            For Each Files As String In Directory.GetFiles(DestPath, "*", SearchOption.AllDirectories)
                Dim FileAttr As FileAttributes
                FileAttr = File.GetAttributes(Files)
                File.SetAttributes(Files, FileAttr And Not FileAttributes.ReadOnly)
            Next
        End If

        'フォルダコピー
        If Directory.Exists(SourcePath) Then
            Try
                ' Overwrite is True, so same-named files are replaced; any exception during the
                ' copy turns into a False result.
                My.Computer.FileSystem.CopyDirectory(SourcePath, DestPath, True)
            Catch ex As Exception
                rtn = False
            End Try
        Else
            ' A missing source still returns False after the destination was created or had
            ' attributes changed above.
            rtn = False
        End If

        '戻り
        CopyFolder = rtn
    End Function
    '----------------------------------------------------------------------
    '機能：リネーム処理
    '    ：VBのメソッドでは管理者権限のないフォルダではできないので、頑張ります
    '引数：コピー元パス
    '    ：コピー先パス
    '戻値：True正常
    '    ：False異常
    '備考：なし
    '----------------------------------------------------------------------
    Public Function RenameFolder(ByVal SourcePath As String, ByVal DestPath As String) As Boolean
        Dim rtn As Boolean = True
        If Directory.Exists(SourcePath) Then
            Try
                ' Directory.Move throws if the destination already exists or lies on another
                ' volume, which lands here as False.
                Directory.Move(SourcePath, DestPath)
            Catch ex As Exception
                rtn = False
            End Try
        Else
            rtn = False
        End If

        '戻り
        RenameFolder = rtn
    End Function
    ''' <summary>
    ''' バグ報告ダイアログを表示する
    ''' </summary>
    ''' <remarks>Bug化API流用</remarks>
    Public Sub ShowEVVAVOErrorDialog()
        Dim dlg As New ShowURL
        ' Blocks until the dialog closes; it is disposed immediately afterwards.
        dlg.ShowDialog()
        dlg.Dispose()
    End Sub
End Class
