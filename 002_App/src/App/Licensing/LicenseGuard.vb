Namespace App.Licensing
    ''' <summary>
    ''' ライセンス確認の窓口
    ''' HASPプロテクト（Genuine.dll と CODEファイル）による確認と、
    ''' 『ユーザーライセンス管理ツール』による確認のどちらかを行う
    ''' </summary>
    Public Class LicenseGuard
#Region "定数"
        ' 本製品のアプリケーションID（CODEファイル名 <ID>.code）
        Private Const ProductAppID As Long = 2
        ' HASPプロテクトを読み取るライブラリ
        Private Const HaspLibraryName As String = "Genuine.dll"
#End Region
#Region "プライベートメンバー"
        ''' <summary>
        ''' mode_ stays None until one of the Init methods runs; VerifyLicenseByMode chooses its
        ''' check by it.
        ''' </summary>
        Private Enum LicenseMode
            None = 0
            Hasp = 1
            FileVersion = 2
        End Enum
        ' 最後に初期化した確認方法
        Private Shared mode_ As LicenseMode = LicenseMode.None
        ' ライセンスが確認済みか
        Private Shared licensed_ As Boolean = False
#End Region
        ''' <summary>
        ''' The private constructor leaves only the shared members usable; no instance can be made.
        ''' </summary>
        Private Sub New()
        End Sub
        '----------------------------------------------------------------------
        '機能：HASPプロテクト用のファイルがあるかを調べる
        '引数：調べるフォルダ
        '戻値：True あり（HASPプロテクトで確認する）
        '----------------------------------------------------------------------
        Public Shared Function HaspFileExist(ByVal directoryPath As String) As Boolean
            ' Only the presence of Genuine.dll in the folder decides; the file is not opened or
            ' checked here.
            Return IO.File.Exists(IO.Path.Combine(directoryPath, HaspLibraryName))
        End Function
        '----------------------------------------------------------------------
        '機能：HASPプロテクトと CODEファイル でライセンスを確認する
        '引数：実行ファイルのバージョン情報, silent メッセージを出さない
        '戻値：True ライセンスあり
        '----------------------------------------------------------------------
        Public Shared Function InitFromHasp(ByVal fileVersionInfo As FileVersionInfo, ByVal silent As Boolean) As Boolean
            ' The mode is set and licensed_ cleared before any check, so a failed or throwing
            ' check leaves the state as unlicensed in HASP mode.
            mode_ = LicenseMode.Hasp
            licensed_ = False
            ' Environment.CurrentDirectory is passed here, not the folder given to HaspFileExist.
            HaspLicense.InitializeApp(ProductAppID, GetAppName(fileVersionInfo), fileVersionInfo.FileMajorPart, fileVersionInfo.FileMinorPart, fileVersionInfo.FileBuildPart, False, Environment.CurrentDirectory)
            licensed_ = VerifyHasp(silent)
            Return licensed_
        End Function
        '----------------------------------------------------------------------
        '機能：『ユーザーライセンス管理ツール』でライセンスを確認する
        '引数：実行ファイルのバージョン情報, silent メッセージを出さない
        '戻値：True ライセンスあり
        '備考：ツールの確認手段はこの製品に含まれないため、常に拒否する
        '    ：（呼び出し側が ShowURL でツールの導入を案内する）
        '----------------------------------------------------------------------
        Public Shared Function InitFromFileVersion(ByVal fileVersionInfo As FileVersionInfo, ByVal silent As Boolean) As Boolean
            ' Recording this mode makes every later VerifyLicenseByMode call return False.
            mode_ = LicenseMode.FileVersion
            licensed_ = False
            Return licensed_
        End Function
        '----------------------------------------------------------------------
        '機能：最後に初期化した方法でライセンスを再確認する
        '引数：silent メッセージを出さない
        '戻値：True ライセンスあり
        '----------------------------------------------------------------------
        Public Shared Function VerifyLicenseByMode(ByVal silent As Boolean) As Boolean
            Dim result As Boolean = False
            ' Only HASP mode checks again; None and FileVersion both give False.
            Select Case mode_
                Case LicenseMode.Hasp
                    result = VerifyHasp(silent)
                Case Else
                    result = False
            End Select
            ' 再確認で未確認からライセンスありに変わることはない
            licensed_ = licensed_ AndAlso result
            ' The fresh result is returned, not licensed_: after a failed Init a passing re-check
            ' returns True, yet licensed_ stays False and GetLicenseInfo still returns an empty
            ' string.
            Return result
        End Function
        '----------------------------------------------------------------------
        '機能：ライセンスのユーザー名を取得する
        '戻値：ユーザー名（未確認のときは空文字）
        '----------------------------------------------------------------------
        Public Shared Function GetLicenseInfo() As String
            ' The user name is given only after a successful Init with no failed re-check since.
            If Not licensed_ Then
                Return ""
            End If
            Return HaspLicense.GetLicensedUserName()
        End Function

        Private Shared Function VerifyHasp(ByVal silent As Boolean) As Boolean
            ' A failed VerifyLicense returns at once, with no expiry check; any message then
            ' depends on HaspLicense and the silent argument.
            If Not HaspLicense.VerifyLicense(silent) Then
                Return False
            End If
            ' 有効期限の確認
            If HaspLicense.GetExpirationDate() < Date.Today Then
                ' silent suppresses only this expiry message.
                If Not silent Then
                    MsgBox("ライセンスの有効期限（" & HaspLicense.GetExpirationDate().ToString("yyyy/MM/dd") & "）が過ぎています！！！", MsgBoxStyle.Exclamation)
                End If
                Return False
            End If
            Return True
        End Function

        Private Shared Function GetAppName(ByVal fileVersionInfo As FileVersionInfo) As String
            ' A product name of Nothing also equals "" in Visual Basic, so both fall back to
            ' FileDescription.
            If fileVersionInfo.ProductName <> "" Then
                Return fileVersionInfo.ProductName
            End If
            Return fileVersionInfo.FileDescription
        End Function
    End Class
End Namespace
