' Drives the tab control and shared input behaviour of the detail-input form. Changing tabs runs a
' refresh routine chosen by the tab's caption. A guard cancels moving to the second or third tab
' while _lastSheetIndex is 1. HookInputControls walks the whole control tree and attaches
' handlers: a focused text box gets its text selected, and any text, radio or check edit sets
' _hasChanges unless _hasHoryuData is True. The Enter key is swallowed as a character and turned
' into focus movement between controls.
Option Strict Off
Option Explicit On
Imports BO2main.mdlGlobal

Partial Public Class frm横越流式_詳細入力

    Inherits System.Windows.Forms.Form

#Region "タブの制御"

    '                                    タブの制御
    '*******************************************************************************
#End Region

    Private Sub OnTabSelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged


        ' sender is late-bound here (Option Strict Off), so SelectedTab and its Text are resolved
        ' at run time.
        Dim tname As String = sender.selectedtab.text
        Select Case sender.selectedindex
        End Select


        ' The branch is picked by the caption text, not the index, so a tab whose caption matches
        ' no Case gets no refresh and raises no error.
        Select Case tname

            Case "計算条件"

                Call Fs1_Change()

            Case "貯留処理区域"

                Call Fs2_Change(True)

            Case "降雨条件"

                Call Fs3_Change(True)

            Case "河道に入る流量"

                Call Fs4_Change(True)

            Case "横越流堰条件"

                Call Fs5_LeaveCell(False)

            Case "河道形状条件"

                Call Fs12_Change(True)

            Case "貯留池の形状"

                Fs7_Chnge(True)

            Case "浸透施設"

                Call セルの有無(False)

            Case "放流・洪水吐"

                Call フォーム初期化時処理(True)

        End Select

    End Sub

    Private Sub OnTabSelecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl1.Selecting

        '******************************************************************************************************************
        '   処理内容　：　クリックされたタブを表示させる（河道に流入する流量を手入力にしている場合のみの制御)
        '
        '******************************************************************************************************************

        If _lastSheetIndex = 1 And (e.TabPageIndex = 1 Or e.TabPageIndex = 2) Then

            MsgBox("河道に流入する流量入力を手入力にしているため、入力できません")
            ' Cancelling keeps the current tab selected, so SelectedIndexChanged does not fire and
            ' no refresh routine runs for the refused tab.
            e.Cancel = True

        End If

    End Sub
#Region "フォーム初期処理"

    '                            フォーム初期処理
    '*******************************************************************************

#End Region

    Private Sub HookInputControls(ByVal MyCntrlcol As Control.ControlCollection)

        '**********************************************************************************************************
        '   処理内容　：　フォーム内のコントロールのイベントの追加
        '
        '**********************************************************************************************************

        For Each ctl As Control In MyCntrlcol
            ' Text boxes get two handlers: GotFocus for select-all and TextChanged for the dirty
            ' flag. Radio buttons and check boxes share one CheckedChanged handler.
            If TypeOf ctl Is TextBox Then
                Dim txt As TextBox = CType(ctl, TextBox)
                AddHandler txt.GotFocus, AddressOf OnInputTextChanged
                AddHandler txt.TextChanged, AddressOf MarkDirtyOnTextEdit
            ElseIf TypeOf ctl Is RadioButton Then
                Dim rd As RadioButton = CType(ctl, RadioButton)
                AddHandler rd.CheckedChanged, AddressOf MarkDirtyOnChoiceChange

            ElseIf TypeOf ctl Is CheckBox Then
                Dim rd As CheckBox = CType(ctl, CheckBox)
                AddHandler rd.CheckedChanged, AddressOf MarkDirtyOnChoiceChange

            End If
            ' Recursing into child collections reaches inputs nested in tab pages and other
            ' containers. Each call adds handlers again, so hooking the same controls twice makes
            ' every handler run twice per event.
            If ctl.HasChildren Then HookInputControls(ctl.Controls)
        Next ctl


    End Sub

    ''' <summary>
    ''' Wired to GotFocus, not TextChanged, so it runs when the box is entered and only selects its
    ''' text.
    ''' </summary>
    Private Sub OnInputTextChanged(ByVal sender As Object, ByVal e As EventArgs)

        '**********************************************************************************************************
        '   処理内容　：　テキストボックスがフォーカスを受けた際の処理
        '
        '**********************************************************************************************************

        If TypeOf sender Is TextBox Then
            Tbx_全選択(CType(sender, TextBox))
        End If

    End Sub

    Private Sub MarkDirtyOnTextEdit(ByVal sender As Object, ByVal e As EventArgs)

        '**********************************************************************************************************
        '   処理内容　：　テキストボックが文字変化した際の処理
        '
        '**********************************************************************************************************

        If _hasHoryuData = True Then Exit Sub
        ' While _hasHoryuData is True the method returns before this point, so edits leave
        ' _hasChanges as it was.
        If TypeOf sender Is TextBox Then
            _hasChanges = True
        End If

    End Sub

    Private Sub MarkDirtyOnChoiceChange(ByVal sender As Object, ByVal e As EventArgs)

        '**********************************************************************************************************
        '   処理内容　：　ラジオボタン・チェックボックスの選択が変化した際の処理
        '
        '**********************************************************************************************************

        If _hasHoryuData = True Then Exit Sub
        ' Same rule as for text boxes: with _hasHoryuData True, a change of selection is not
        ' recorded.
        If TypeOf sender Is RadioButton OrElse TypeOf sender Is CheckBox Then
            _hasChanges = True
        End If

    End Sub


    Private Sub OnEnterKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        '*****************************************************************************
        '   処理内容　：　Enterキーの入力を処理済みにする
        '
        '******************************************************************************************************************

        If e.KeyChar = ChrW(13) Then
            ' Marking the carriage return handled keeps it from being passed on as a typed
            ' character, because KeyDown already moves focus for it.
            e.Handled = True
        End If

    End Sub

    Private Sub OnEnterKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        ' Shift+Enter is left alone. Ctrl+Enter moves backwards, because the forward argument is
        ' Not e.Control.
        If e.KeyCode = Keys.Enter AndAlso Not e.Shift Then
            ' The flags mean tab stops only, nested controls included and wrap-around, so Enter on
            ' the last control goes back to the first.
            Me.SelectNextControl(Me.ActiveControl, Not e.Control, True, True, True)
        End If

    End Sub


End Class
