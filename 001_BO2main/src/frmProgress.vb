' Positions the progress form on load, either at a fixed screen point or centred in a
' 1024-pixel-wide area anchored at AppGlobals.FormPosX and FormPosY.
Imports BochoApp

Public Class frmProgress
    Private Sub frmProgress_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim objWidth As Long = Me.Width
        Dim objheigth As Long = Me.Height
        If (AppGlobals.SourceExecuteFlag) Then
            Me.Left = 1024
            Me.Top = 0
        Else
            ' Example: a 400-wide form gets Left = FormPosX + 312.
            Me.Left = AppGlobals.FormPosX + (1024 - objWidth) / 2
            Me.Top = AppGlobals.FormPosY + 700 - objheigth - 50
        End If
    End Sub
End Class
