Option Strict On
Option Explicit On

Namespace My

    'メモ: このファイルは自動生成されました。直接変更しないでください。変更を行うか、
    ' ビルド エラーが発生した場合は、プロジェクト デザイナー へ移動し
    ' (プロジェクト プロパティに移動するか、またはソリューション エクスプローラーのメイン ノードをダブルクリック)、
    ' [アプリケーション] タブで変更を行ってください。
    '
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.BO2main.BO2menu
        End Sub
    End Class
End Namespace
