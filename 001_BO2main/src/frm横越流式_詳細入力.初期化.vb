' Sets up and guards an input form for the data entry chosen by _activePond. The Load handler
' stores the DeepCopy result for that entry in _pondData, calls the short-named helpers in a fixed
' order around filling drop-down lists with fixed choices, chooses which images show from
' _isCalculated2, and then resets the change flags. The Closing handler also runs when PopupMenu5
' opens, and it validates only when _hasChanges is True. A negative result from ra cancels the
' event and clicks Button1, so _hasChanges, settled at the end of Load, links the two handlers.
Imports BO2main.ClassBO2Data.ClsBo2Data

Partial Public Class frm横越流式_詳細入力
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that handlers can attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents Label181 As Label
    Friend WithEvents Label182 As Label
    Friend WithEvents Label183 As Label
    Friend WithEvents Label184 As Label
    Friend WithEvents Label185 As Label
    Friend WithEvents Label186 As Label
    Friend WithEvents Label187 As Label
    Friend WithEvents Label175 As Label
    Friend WithEvents Label177 As Label
    Friend WithEvents Label179 As Label
    Friend WithEvents Label188 As Label
    Friend WithEvents Label189 As Label
    Friend WithEvents Label190 As Label
    Friend WithEvents Label191 As Label
    Friend WithEvents Label192 As Label
    Friend WithEvents Label193 As Label
    Friend WithEvents Label194 As Label
    Friend WithEvents Label195 As Label
    Friend WithEvents Label196 As Label
    Friend WithEvents Label197 As Label
    Friend WithEvents Label198 As Label
    Friend WithEvents Label199 As Label
    Friend WithEvents Label200 As Label
    Friend WithEvents Label201 As Label
    Friend WithEvents Label202 As Label
    Friend WithEvents Label213 As Label
    Friend WithEvents Label212 As Label
    Friend WithEvents Label211 As Label
    Friend WithEvents Label210 As Label
    Friend WithEvents Label209 As Label
    Friend WithEvents Label207 As Label
    Friend WithEvents Label208 As Label
    Friend WithEvents Label206 As Label
    Friend WithEvents Label205 As Label
    Friend WithEvents Label204 As Label
    Friend WithEvents Label203 As Label
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents Label124 As Label
    Friend WithEvents TextBox38 As TextBox
    Friend WithEvents Label214 As Label
    Friend WithEvents Label215 As Label
    Friend WithEvents Label216 As Label
    Friend WithEvents Label217 As Label
    Friend WithEvents HoryuPL15 As Label
    Friend WithEvents HoryuPL14 As Label
    Friend WithEvents HoryuPT15 As TextBox
    Friend WithEvents HoryuPT14 As TextBox
    Friend WithEvents HoryuPT13 As TextBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label218 As Label
    Friend WithEvents HoryuPL12 As Label
    Friend WithEvents ComboBox12 As ComboBox
    Friend WithEvents HoryuPT12 As TextBox

    ''' <summary>
    ''' Working record for the form, filled once in the Load handler from Bo2data for the entry
    ''' selected by _activePond.
    ''' </summary>
    Private _pondData As ClsPondOneData

    Friend WithEvents RadioButton9 As RadioButton
    Friend WithEvents RadioButton8 As RadioButton
    Friend WithEvents RadioButton10 As RadioButton
    Friend WithEvents Button1 As Button
    Friend WithEvents CheckBox6 As CheckBox

    Private Sub InitializeForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.SuperBO2_32
        Me.Left = CInt(BochoApp.AppGlobals.FormPosX)
        Me.Top = CInt(BochoApp.AppGlobals.FormPosY)

        ' _hasHoryuData stays True from here until near the end of setup, so it brackets all of
        ' the control filling below.
        _hasHoryuData = True

        ' 背景を透過にする
        _graphModel.SetTransparentRadioButton(Me.RadioButton8)
        _graphModel.SetTransparentRadioButton(Me.RadioButton9)
        _graphModel.SetTransparentRadioButton(Me.RadioButton10)
        _graphModel.SetTransparentRadioButton(Me.RadioButton32)
        _graphModel.SetTransparentPictureBox(Me.PictureBox14)
        _graphModel.SetTransparentPictureBox(Me.PictureBox15)
        _graphModel.SetTransparentPictureBox(Me.PictureBox16)

        ' 表示対象となる貯留施設データを取得
        With BochoApp.AppGlobals.Bo2data
            ' _activePond must already be set before Load, because it selects the record, its Qc
            ' value and the sheet index read here. Qc is then overwritten, so the stored value
            ' comes from GetPondQc rather than from the fetched record.
            _pondData = .DeepCopy(Of ClsPondOneData)(.GetPondOneData(_activePond))
            _pondData.Qc = .GetPondQc(_activePond)
            _pageIndex = _pondData.PondPlanShoriKuiki
            _lastSheetIndex = .GetPondZokusei(_activePond)
        End With

        ' 画面上にデータを表示
        rf()

        ' 画面部品の使用可不可
        rj(True)

        '集水面積の計算方法
        Me.ComboBox2.Items.Clear()
        Me.ComboBox2.Items.Add("100")
        Me.ComboBox2.Items.Add("200")
        Me.ComboBox2.Items.Add("300")
        Me.ComboBox2.Items.Add("400")
        Me.ComboBox2.Items.Add("500")
        ' Index 1 of the five entries selects "200".
        Me.ComboBox2.SelectedIndex = 1
        Me.CheckBox6.Visible = False

        '流下量の計算方法
        Me.ComboBox3.Items.Clear()
        Me.ComboBox3.Items.Add("２式の併用")
        Me.ComboBox3.Items.Add("２式の平均")
        Me.ComboBox3.Items.Add("２式の合計")
        ' Index 1 selects "２式の平均", the second of the three methods.
        Me.ComboBox3.SelectedIndex = 1

        '流下量と設計流量（比流量）の計算方法
        Me.ComboBox10.Items.Clear()
        Me.ComboBox10.Items.Add("ハイドログラフ")
        Me.ComboBox10.Items.Add("ハイエトグラフ")
        ' Index 1 selects "ハイエトグラフ", and the list is then hidden, so this default stands unless
        ' other code shows the list again.
        Me.ComboBox10.SelectedIndex = 1
        Me.ComboBox10.Visible = False

        '集水面積1 A1
        Me.ComboBox1.Items.Clear()
        Me.ComboBox1.Items.Add("   0.1")
        Me.ComboBox1.Items.Add("   0.2")
        Me.ComboBox1.Items.Add("   0.3")
        Me.ComboBox1.Items.Add("   0.4")
        Me.ComboBox1.Items.Add("   0.5")
        Me.ComboBox1.Items.Add("   0.6")
        Me.ComboBox1.Items.Add("   0.7")
        Me.ComboBox1.Items.Add("   0.8")
        Me.ComboBox1.Items.Add("   0.9")
        Me.ComboBox1.Items.Add("   1.0")
        Me.ComboBox1.Items.Add("   1.1")
        Me.ComboBox1.Items.Add("   1.2")
        Me.ComboBox1.Items.Add("   1.3")
        Me.ComboBox1.Items.Add("   1.4")
        Me.ComboBox1.Items.Add("   1.5")
        Me.ComboBox1.Items.Add("   1.6")
        Me.ComboBox1.Items.Add("   1.7")
        Me.ComboBox1.Items.Add("   1.8")
        Me.ComboBox1.Items.Add("   1.9")
        Me.ComboBox1.Items.Add("   2.0")
        ' There are twenty entries from 0.1 to 2.0 in steps of 0.1, and index 9 is the tenth, "
        ' 1.0". The leading spaces are part of the item text, so any code that compares or parses
        ' the Text sees them.
        Me.ComboBox1.SelectedIndex = 9

        '堰の式 暫定式
        Me.ComboBox12.Items.Clear()
        Me.ComboBox12.Items.Add("樋門公式")
        ' No SelectedIndex is set, so after Clear this list starts with nothing selected
        ' (SelectedIndex -1).
        Me.ComboBox12.Items.Add("もぐりオリフィス公式")

        ' 入力可不可をセット
        re(True)
        tb(True)
        rd(True)

        ' When _isCalculated2 is True, PictureBox14, PictureBox15 and Label75 are shown and
        ' PictureBox16 is hidden. Otherwise the reverse applies, and Label74 is shown in both
        ' cases.
        If _isCalculated2 Then

            Me.PictureBox14.Visible = True
            Me.PictureBox15.Visible = True
            Me.PictureBox16.Visible = False
            Me.Label74.Visible = True
            Me.Label75.Visible = True

        Else

            Me.PictureBox14.Visible = False
            Me.PictureBox15.Visible = False
            Me.PictureBox16.Visible = True
            Me.Label74.Visible = True
            Me.Label75.Visible = False

        End If

        ' PictureBox16 is moved onto PictureBox14's position, so the two images alternate in the
        ' same place.
        Me.PictureBox16.Location = Me.PictureBox14.Location

        tj(True)
        tt(True)

        ' Controls are hooked only after every list has been filled and every helper has run.
        HookInputControls(Me.Controls)
        ' KeyPreview makes the form receive key events before the focused control does.
        Me.KeyPreview = True
        Me.Size = New System.Drawing.Size(1280, 720)

        ' Both flags are cleared last, so whatever setup did to _hasChanges is discarded and the
        ' form opens unchanged. The exception is BOCHO2_ImportFlag, which forces _hasChanges back
        ' to True so that closing still runs validation.
        _hasHoryuData = False
        _hasChanges = False

        ' 一括データ取込で作成された計算書を開いたか？
        If BochoApp.AppGlobals.BOCHO2_ImportFlag = True Then
            _hasChanges = True
        End If

    End Sub


    ''' <summary>
    ''' Shared by form Closing and PopupMenu5.Opening. Both pass CancelEventArgs, so setting Cancel
    ''' either keeps the form open or stops the menu from opening.
    ''' </summary>
    Private Sub ValidateOnClosing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing, PopupMenu5.Opening

        ' A Static local keeps its value across calls. It blocks re-entry while validation runs,
        ' for example if PerformClick or the helpers raise Closing or open the menu again before
        ' the first call finishes.
        Static _parseInitDone1 As Boolean = False

        Dim msg As String
        msg = ""

        If _hasChanges = True AndAlso _parseInitDone1 = False Then

            _parseInitDone1 = True

            C()

            ' A negative result from ra cancels the event and clicks Button1, while zero or a
            ' positive result calls re with the same _activePond.
            If ra(_activePond, msg) < 0 Then
                e.Cancel = True
                Me.Button1.PerformClick()
            Else
                re(_activePond)
            End If

            ' Cleared again so that the next close or menu opening validates anew.
            _parseInitDone1 = False

        End If

    End Sub

End Class
