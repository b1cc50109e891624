''' <summary>
''' Shows a dialog whose caption and left label padding are set at construction; one button opens a
''' fixed web page through the system's default handler and another closes the form.
''' </summary>
Public Class ShowURL

    Public Title As String = ""
    Const FLMinvCOL As Integer = 5 '左余白

    Public Sub New()
        InitializeComponent()
        SetupForm()
    End Sub

    '画面の設定：タイトルと文字列の左余白
    Private Sub SetupForm()
        ' Field initializers run before the constructor body, so Title is still empty here and the
        ' caption always becomes Common.APP_NAME; setting Title later does not update it.
        If Title = "" Then
            Title = Common.APP_NAME
        End If
        Me.Text = Title
        For Each lbl As Label In New Label() {MessageLabel, InstructionLabel, SupportLabel}
            ' Only the left side gets FLMinvCOL (5) pixels.
            lbl.Padding = New Padding(FLMinvCOL, 0, 0, 0)
        Next
    End Sub

    Private Sub btOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOpen.Click
        System.Diagnostics.Process.Start("https://www.devco.example/products/license-tool/index.html#sub_menu_1_6")
    End Sub

    ''' <summary>
    ''' Esc also triggers this button, since it is the form's CancelButton with DialogResult Cancel.
    ''' </summary>
    Private Sub btEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEnd.Click
        Me.Close()
    End Sub

End Class
