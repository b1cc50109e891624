' Builds a row of pond controls at runtime when the form loads, and on closing asks whether to
' save changed job data. The load handler clones the designer's template picture, name label and
' header label into one picture box, name label and level label per pond. It places them left to
' right from a fixed origin and records them in two sets of arrays that share the same control
' objects. After building the row it sets load flags and interval defaults in AppGlobals. The
' closing handler reads AppGlobals.JobDataChangeFlag, and on Yes copies the job text boxes into
' AppGlobals.Bo2data and saves.
Option Strict Off
Option Explicit On

Imports BochoApp

Partial Public Class frm横越流式
    Inherits System.Windows.Forms.Form

    Friend WithEvents SiteNameLabel As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PopupMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 池の属性設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 池の詳細データ入力ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 池のコピーToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 池の貼り付けToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 池の挿入貼り付けToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 池の追加ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 池の挿入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 池の削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 計算結果の出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ハイドロファイル出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CalKozuiArrivalTime As System.Windows.Forms.Button
    Friend WithEvents CalKanben As System.Windows.Forms.Button
    Friend WithEvents CalEturyuSeki As System.Windows.Forms.Button
    Friend WithEvents CalKozuiBakiSize As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 池の段を挿入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 池の段を削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalOrificeSize As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem6 As ToolStripSeparator
    Friend WithEvents ImportBOCHO2Ver5DataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DanNum As ComboBox
    Friend WithEvents DanNameLabel As Label
    Friend WithEvents Label3 As Label

    ''' <summary>
    ''' Indexed by pond number 1.._maxPondCount; slot 0 stays Nothing because the build loop starts
    ''' at 1.
    ''' </summary>
    Private _pondBoxes() As PictureBox                                                 '池
    Private _nameLabels() As Label                                                     '池の名前
    Private _infoLabels() As Label                                                     'レベル(以下の名称付きEL)の名称

    ''' <summary>
    ''' Zero-based working arrays: slot k-1 holds the controls shown for pond k, and these arrays
    ''' are what get added to the form's Controls.
    ''' </summary>
    Private _newPondBoxes() As PictureBox
    Private _newPondNames() As Label
    Private _newPondLabels() As Label

    Private Sub frm_LateralDischarge_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim iDan As Integer
        Dim kPond As Integer

        Dim ポンド左コード As Integer
        Dim ポンド上コード As Integer

        Me.Icon = My.Resources.SuperBO2_32

        ' Positions below 120 are raised to 120, so a stored X of 50 opens the form at X = 120.
        If AppGlobals.FormPosX < 120 Then
            AppGlobals.FormPosX = 120
        End If

        If AppGlobals.FormPosY < 120 Then
            AppGlobals.FormPosY = 120
        End If

        Me.Left = CInt(AppGlobals.FormPosX)
        Me.Top = CInt(AppGlobals.FormPosY)

        Me.DanNum.Items.Clear()

        ' Items are successive characters from full-width "１", so iDan = 1 gives "１" and iDan = 2
        ' gives "２".
        For iDan = 1 To _maxPondCount
            Me.DanNum.Items.Add(Chr(Asc("１") + iDan - 1))
        Next iDan

        ' ReDim (n) gives n+1 slots, 0..n, so each array holds one more control than the loop
        ' below places.
        ReDim _newPondBoxes(_maxPondCount)
        ReDim _newPondNames(_maxPondCount)
        ReDim _newPondLabels(_maxPondCount)

        For iDan = 0 To _maxPondCount
            _newPondBoxes(iDan) = New PictureBox()
            _newPondNames(iDan) = New Label()
            _newPondLabels(iDan) = New Label()
        Next iDan

        ' Suspends layout so that positioning and adding many controls does not trigger a layout
        ' pass for each one.
        Me.SuspendLayout()

        ReDim _pondBoxes(_maxPondCount)
        ReDim _nameLabels(_maxPondCount)
        ReDim _infoLabels(_maxPondCount)

        ポンド左コード = _originX
        ポンド上コード = _originY

        PondHeaderPicture.Location = New Point(ポンド左コード, ポンド上コード)

        Me.SiteNameLabel.Location = New Point(0, 0)
        Me.SiteNameLabel.ForeColor = Color.Red

        Me.HeaderLabel.Location = New Point(ポンド左コード, ポンド上コード - _labelOffsetY)

        ' Slot 0's new label is replaced by the designer's HeaderLabel. Pond 1's level label is
        ' therefore HeaderLabel itself, and its size and colour become the template for the other
        ' ponds.
        _newPondLabels(0) = HeaderLabel
        Me._newPondLabels(0).ForeColor = Me.HeaderLabel.ForeColor

        _newPondNames(0).Text = "未入力"

        Dim iPond = 0

        ' iPond always trails kPond by one. With _maxPondCount = 3, ponds 1, 2 and 3 use slots 0,
        ' 1 and 2, at X = _originX, _originX + _pondHeight and _originX + 2·_pondHeight.
        For kPond = 1 To _maxPondCount

            ' The name label becomes a child of its picture box, so (0,0) is the box's top-left
            ' corner, not the form's. Clicks on it go to OnPondNameClick.
            _newPondBoxes(iPond).Controls.Add(_newPondNames(iPond))
            _newPondNames(iPond).Location = New Point(0, 0)
            AddHandler _newPondNames(iPond).Click, AddressOf OnPondNameClick

            _newPondBoxes(iPond).Image = Me.PondHeaderPicture.Image
            _newPondBoxes(iPond).Size = PondHeaderPicture.Size
            _newPondBoxes(iPond).Location = New Point(ポンド左コード, ポンド上コード)
            _newPondLabels(iPond).Location = New Point(ポンド左コード, ポンド上コード - _labelOffsetY)

            ' Copies the look, text and menu of the hidden SiteNameLabel template, so changing
            ' that label in the designer restyles every pond name.
            _newPondNames(iPond).Size = SiteNameLabel.Size
            _newPondNames(iPond).Text = SiteNameLabel.Text
            _newPondNames(iPond).Font = SiteNameLabel.Font
            _newPondNames(iPond).TextAlign = SiteNameLabel.TextAlign
            _newPondNames(iPond).ForeColor = SiteNameLabel.ForeColor
            _newPondNames(iPond).BackColor = SiteNameLabel.BackColor
            _newPondNames(iPond).ContextMenuStrip = SiteNameLabel.ContextMenuStrip

            _newPondLabels(iPond).Size = _newPondLabels(0).Size
            _newPondLabels(iPond).ForeColor = _newPondLabels(0).ForeColor
            _newPondLabels(iPond).Text = AppGlobals.MakePondLabelName(kPond)

            _pondBoxes(kPond) = _newPondBoxes(iPond)
            _nameLabels(kPond) = _newPondNames(iPond)
            _infoLabels(kPond) = _newPondLabels(iPond)

            ' Gives names such as "Pond_1" and "sName_1", keyed by pond number rather than array
            ' slot.
            _pondBoxes(kPond).Name = "Pond_" & Format(kPond)
            _nameLabels(kPond).Name = "sName_" & Format(kPond)
            iPond = iPond + 1

            ポンド左コード = ポンド左コード + _pondHeight

        Next kPond

        ' The templates are hidden once copied; only the clones stay visible.
        PondHeaderPicture.Visible = False
        SiteNameLabel.Visible = False
        Me.Controls.AddRange(_newPondBoxes)
        Me.Controls.AddRange(_newPondLabels)

        ' False resumes layout logic without forcing an immediate layout pass.
        Me.ResumeLayout(False)


        ' The flag is cleared before RefreshView, and _isLoaded is set only after it, so code that
        ' checks these flags during the refresh sees a form that is not yet loaded.
        _isDirty = False

        RefreshView()

        ' Only when data is already present does every name label get PopupMenu, enabled, and the
        ' BO2menu caption show the data file path.
        If AppGlobals.Bo2data.DataStatusFlag > 0 Then

            For iDan = 0 To _maxPondCount
                Me._newPondNames(iDan).ContextMenuStrip = Me.PopupMenu

                Me._newPondNames(iDan).ContextMenuStrip.Enabled = True

            Next iDan

            BO2menu.Text = "Super BOCHO-2 : " & AppGlobals.Bo2data.DataFilePath

        End If

        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        _dataModified = False
        _isLoaded = True

        AppGlobals.JobDataChangeFlag = False

        ' With no data, focus goes to TextBox1 so that entry can start there.
        If AppGlobals.Bo2data.DataStatusFlag = 0 Then
            Me.TextBox1.Select()

        End If

        ' calIntervalTime is always forced to 1, while prnIntervalTime is replaced by 10 only when
        ' it is zero or negative.
        AppGlobals.Bo2data.calIntervalTime = 1

        If AppGlobals.Bo2data.prnIntervalTime <= 0 Then
            AppGlobals.Bo2data.prnIntervalTime = 10
        End If

        AppGlobals.modCommon.GetIniDataFromReg()

        Button3.FlatAppearance.BorderSize = 1
        Button3.FlatAppearance.BorderColor = Color.Red

        Me.MaximizeBox = False
        Me.MinimizeBox = False

    End Sub
    ''' <summary>
    ''' Runs only when JobDataChangeFlag is set, so an unchanged job closes without a prompt.
    ''' </summary>
    Private Sub frm_LateralDischarge_FormClosing(ByVal eventSender As Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Me.Closing


        If AppGlobals.JobDataChangeFlag Then

            Dim DialogResult As Integer = MsgBox("厳密解法データが修正されています。" & Chr(13) & Chr(10) & "保存しますか？", MsgBoxStyle.YesNoCancel)

            If DialogResult = MsgBoxResult.Yes Then
                AppGlobals.Bo2data.JobName = Me.TextBox1.Text
                AppGlobals.Bo2data.CompanyName = Me.TextBox2.Text

                ' A non-numeric TextBox3 leaves prnIntervalTime as it was instead of failing in
                ' CDbl.
                If IsNumeric(Me.TextBox3.Text) Then AppGlobals.Bo2data.prnIntervalTime = CDbl(Me.TextBox3.Text)
                AppGlobals.SaveBo2Data(True)
                _dataModified = False
                AppGlobals.JobDataChangeFlag = False


            ElseIf DialogResult = MsgBoxResult.No Then

                ' No discards the edits: the flags are cleared and nothing is written.
                _dataModified = False

                AppGlobals.JobDataChangeFlag = False


            Else
                ' Cancel, or dismissing the box, keeps the form open with the flags still set, so
                ' the prompt appears again on the next close.
                eventArgs.Cancel = True

            End If

        End If

    End Sub
End Class
