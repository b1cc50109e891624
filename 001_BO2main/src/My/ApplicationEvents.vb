Imports Microsoft.VisualBasic.ApplicationServices
Imports BochoApp

Namespace My
    ' MyApplication に対して次のイベントが利用できます:
    ' Startup:アプリケーションが開始されたとき、スタートアップ フォームが作成される前に発生します。
    ' Shutdown:アプリケーション フォームがすべて閉じられた後に発生します。
    Partial Friend Class MyApplication

        'ライセンスの確認：確認できなければ案内を表示して終了する
        Private Sub MyApplication_Startup(sender As Object, e As StartupEventArgs) Handles Me.Startup
            Common.ExecEVVAVOMainCls = New ExecEVVAVO.Main
            ' The running executable's file version information is passed in. Any non-zero result
            ' shows the error dialog, and e.Cancel stops the application before the startup form
            ' opens.
            If Common.ExecEVVAVOMainCls.GetLicense(FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly().Location)) <> 0 Then
                Common.GetMe().ShowEVVAVOErrorDialog()
                e.Cancel = True
                Exit Sub
            End If
            ' UserName is set only after the check succeeds.
            AppGlobals.UserName = Common.ExecEVVAVOMainCls.GetUserName()
        End Sub

        'ライセンスの解放
        Private Sub MyApplication_Shutdown(sender As Object, e As EventArgs) Handles Me.Shutdown
            ' Called on the object created at startup.
            Common.ExecEVVAVOMainCls.ReleaceLIcense()
        End Sub
    End Class
End Namespace
