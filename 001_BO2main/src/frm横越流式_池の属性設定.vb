Imports BochoApp

''' <summary>
''' 調節池の属性設定（名称、属性、型式）
''' </summary>
Public Class frm横越流式_池の属性設定

    ''' <summary>
    ''' Index of the pond this dialog edits. Load and the set handler both use it, so they read and
    ''' write the same pond, and it also appears in the window title.
    ''' </summary>
    Private ReadOnly _pondIndex As Integer

    Public Sub New(ByVal pondIndex As Integer)
        InitializeComponent()
        _pondIndex = pondIndex
    End Sub

    Private Sub frm横越流式_池の属性設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.SuperBO2_32
        Me.Left = CInt(AppGlobals.FormPosX)
        Me.Top = CInt(AppGlobals.FormPosY)
        Me.Text = "調節池の属性設定 " & AppGlobals.MakePondLabelName(_pondIndex)
        With AppGlobals.Bo2data.GetPondOneData(_pondIndex)
            TextBox1.Text = .ShortName
            ' RadioButton2 is checked only when PondZokusei is 1.
            RadioButton2.Checked = (.PondZokusei = 1)
            ' The combo index is the stored PondPlanZokusei itself. A stored value outside the
            ' item range makes SelectedIndex throw ArgumentOutOfRangeException.
            ComboBox1.SelectedIndex = .PondPlanZokusei
        End With
    End Sub

    '設定：名称は必須。未入力の池は修正の状態にする
    Private Sub OnSetClick(sender As Object, e As EventArgs) Handles Button1.Click
        ' A name made only of spaces counts as empty. The dialog then stays open with no data
        ' written and no DialogResult set.
        If TextBox1.Text.Trim() = "" Then
            MsgBox("調節池の名称を入力してください")
            TextBox1.Select()
            Exit Sub
        End If
        With AppGlobals.Bo2data
            .GetPondOneData(_pondIndex).ShortName = TextBox1.Text.Trim()
            .GetPondOneData(_pondIndex).PondZokusei = If(RadioButton2.Checked, 1, 0)
            .GetPondOneData(_pondIndex).PondPlanZokusei = ComboBox1.SelectedIndex
            ' Runs after the three fields are written. A pond whose status is already non-zero
            ' keeps its status.
            If .GetPondStatus(_pondIndex) = 0 Then .SetStatus(_pondIndex, ClassBO2Data.BO2Status.修正, False)
        End With
        ' Setting DialogResult closes the modal dialog and returns OK to the caller.
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
