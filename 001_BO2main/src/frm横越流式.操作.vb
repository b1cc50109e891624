Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports ClassBO2Data.ClsBo2Data
Imports BochoApp

Partial Public Class frm横越流式
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Control whose popup menu was opened most recently. Every menu handler below reads the pond
    ''' number from the seventh character of this control's Name, so it must be set before any menu
    ''' item is handled. When the menu reports no SourceControl, the previous value is kept.
    ''' </summary>
    Private _activeControl As Control
    ''' <summary>
    ''' True while one thumbnail shows the highlighted image. _highlightedPond holds that pond's
    ''' number, so the image can be put back when the menu opens again or closes.
    ''' </summary>
    Private _hasHighlight As Boolean
    Private _highlightedPond As Integer
    ''' <summary>
    ''' Deep copy of one pond's data, taken before a BOCHO-2(Ver5) import overwrites that pond.
    ''' </summary>
    Private _copiedPondData As ClsPondOneData

    ''' <summary>
    ''' Pond number that the import handler works on, kept in a field.
    ''' </summary>
    Private _currentPondIndex As Integer

    ''' <summary>
    ''' Runs on every activation, so the five calculation buttons show data that a sub-form may have
    ''' changed: SkyBlue when that calculation's EffectiveData is True, transparent otherwise. Focus
    ''' then goes to Button1, unless a text box is empty.
    ''' </summary>
    Private Sub InitializeCalcStates(sender As Object, e As EventArgs) Handles Me.Activated
        '- 簡便計算 [計算] -------------------------------------------------------------------------------------------------------------------------
        If (Bo2data.KanbenData.EffectiveData = True) Then
            CalKanben.BackColor = Color.SkyBlue
        Else
            CalKanben.BackColor = Color.Transparent
        End If
        If (Bo2data.KozuiBakiData.EffectiveData = True) Then
            CalKozuiBakiSize.BackColor = Color.SkyBlue
        Else
            CalKozuiBakiSize.BackColor = Color.Transparent
        End If
        If (Bo2data.EturyuSekiData.EffectiveData = True) Then
            CalEturyuSeki.BackColor = Color.SkyBlue
        Else
            CalEturyuSeki.BackColor = Color.Transparent
        End If
        If (Bo2data.KozuiTotatuData.EffectiveData = True) Then
            CalKozuiArrivalTime.BackColor = Color.SkyBlue
        Else
            CalKozuiArrivalTime.BackColor = Color.Transparent
        End If
        If (Bo2data.OrificeDanmenData.EffectiveData = True) Then
            CalOrificeSize.BackColor = Color.SkyBlue
        Else
            CalOrificeSize.BackColor = Color.Transparent
        End If
        'Button1のデフォルト設定
        Me.ActiveControl = Button1
        ' TextBox2 is checked after TextBox1. When both are empty, focus ends on TextBox2.
        If TextBox1.Text = "" Then Me.ActiveControl = TextBox1

        'TextBox2のデフォルト設定
        If (TextBox2.Text = "") Then Me.ActiveControl = TextBox2

        '流下能力フラグ再設定
        KasenHoryuKeisanFlag = modCommon.GetkasenHoryuKeisanFlag()
    End Sub
    ''' <summary>
    ''' Rebuilds the screen from Bo2data. DataStatusFlag 0 means the pattern count is not yet
    ''' confirmed: the confirm button and pond-count selector are shown, GroupBox1 is hidden and
    ''' _isDirty is cleared. Any other value does the reverse. _isDirty later gates detail input and
    ''' import.
    ''' </summary>
    Private Sub RefreshView()
        Dim i As Integer

        With Bo2data
            If (.DataStatusFlag = 0) Then
                Button3.Visible = True
                Label3.Visible = True
                Me.DanNameLabel.Visible = True
                DanNum.Visible = True
                Me._isDirty = False
                Me.GroupBox1.Visible = False
            Else
                Button3.Visible = False
                Label3.Visible = False
                Me.DanNameLabel.Visible = False
                DanNum.Visible = False
                Me._isDirty = True
                Me.GroupBox1.Visible = True
            End If
            '---------
            'Dan名設定
            TextBox1.Text = .JobName
            ' Setting these Text values raises TextChanged when the text differs, and
            ' MarkDataEdited then sets both change flags. A refresh can therefore mark the job as
            ' changed.
            TextBox2.Text = .CompanyName
            TextBox3.Text = CStr(.prnIntervalTime)
            '---------
            DanNum.SelectedIndex = .PondDanNum(1) - 1
            '---------
            '池の詳細テキストの表示
            For i = 1 To Me._maxPondCount
                ' Only ponds 1 to PondDanNum(1) get a fresh image and label. For example, with 3
                ' ponds and _maxPondCount 5, ponds 4 and 5 keep their old contents and are hidden
                ' by the next loop.
                If (i <= .PondDanNum(1)) Then
                    Me.SetPondStatusPicture(i, False)
                    ' Status 0 means no data has been entered, so the placeholder "未入力" is shown
                    ' instead of the pond's short name.
                    If (.GetPondStatus(i) > 0) Then
                        Me._nameLabels(i).Text = MakeShoetName(.GetPondShortName(i))
                    Else
                        Me._nameLabels(i).Text = MakeShoetName("未入力")
                    End If
                End If
            Next i
            '---------
            For i = 1 To Me._maxPondCount
                If (i <= .PondDanNum(1)) Then
                    Me._pondBoxes(i).Visible = True
                    Me._nameLabels(i).Visible = True
                    ' _newPondLabels is zero-based, so pond i uses entry i-1, while _pondBoxes and
                    ' _nameLabels are indexed by i.
                    Me._newPondLabels(i - 1).Visible = True
                Else
                    Me._pondBoxes(i).Visible = False
                    Me._nameLabels(i).Visible = False
                    Me._newPondLabels(i - 1).Visible = False
                End If
            Next i
        End With

    End Sub

    Private Sub OnDanNumChanged(sender As Object, e As EventArgs) Handles DanNum.SelectedIndexChanged
        ' The combo index is zero-based and the pond count is one-based: index 2 gives 3 ponds.
        ' RefreshView writes the same index back, so no second SelectedIndexChanged fires.
        Bo2data.PondDanNum(1) = DanNum.SelectedIndex + 1
        Call RefreshView()
        JobDataChangeFlag = True
    End Sub

    Private Sub OnStrictFormClosed(sender As Object, e As EventArgs) Handles Me.Closed
        ' Closing the form ends result-output mode and clears the global flag for this form.
        _isLoaded = False  '計算結果出力モードの終了
        厳密解法FrmFlag = False
    End Sub

    ''' <summary>
    ''' Confirms the job. A job name is required. Setting DataStatusFlag to 1 makes RefreshView hide
    ''' the confirm controls and set _isDirty, which unlocks detail input and import.
    ''' </summary>
    Private Sub OnCreateJobClick(sender As Object, e As EventArgs) Handles Button3.Click
        Dim i As Integer

        With Bo2data
            Dim str案件 As String = TextBox1.Text
            Dim str事業者 As String = TextBox2.Text
            ' Val reads leading digits and gives 0 for empty or non-numeric text. For example,
            ' "15分" becomes 15 and "" becomes 0.
            Dim i降雨間隔 As Integer = CInt(Val(TextBox3.Text))

            '入力データチェック
            If (str案件 = "") Then
                MsgBox("物件名を入力してください")
                TextBox1.Select()
                Exit Sub
            End If

            '--------------------------
            'パターン数、段数の確定
            .DataStatusFlag = 1 'パターン数、段数の確定をセット

            .JobName = str案件
            .CompanyName = str事業者
            .prnIntervalTime = i降雨間隔

            Call RefreshView()

            ' Runs from 0 to _maxPondCount inclusive, so _newPondNames must hold _maxPondCount + 1
            ' labels. All of them share the one PopupMenu.
            For i = 0 To Me._maxPondCount
                'ラベルの左クリックメニューの定義
                _newPondNames(i).ContextMenuStrip = PopupMenu
                _newPondNames(i).ContextMenuStrip.Enabled = True
            Next
            Me._isDirty = True
            Me._dataModified = True 'データが修正されたのでデータ保存フラグをセット
            JobDataChangeFlag = True

        End With
    End Sub

    ''' <summary>
    ''' Unlike the confirm button, the interval is stored only when TextBox3 is numeric; otherwise
    ''' the old value stays. After saving, both change flags are cleared.
    ''' </summary>
    Private Sub OnSaveClick(sender As Object, e As EventArgs) Handles Button1.Click
        With Bo2data
            .JobName = TextBox1.Text
            .CompanyName = TextBox2.Text
            If IsNumeric(TextBox3.Text) Then .prnIntervalTime = CInt(TextBox3.Text)

            'データ保存
            Call SaveBo2Data(False)

            Me._dataModified = False
            JobDataChangeFlag = False

        End With

    End Sub

    ''' <summary>
    ''' Yes saves with SaveBo2Data(True) and closes. No drops the change flags and closes. Cancel
    ''' matches neither branch, so the form stays open.
    ''' </summary>
    Private Sub ConfirmClose(sender As Object, e As EventArgs) Handles Button2.Click
        If (JobDataChangeFlag = True) Then
            Dim bln As Integer = MsgBox("横越流式調節池データが修正されています。" + vbCrLf + "保存しますか？", MsgBoxStyle.YesNoCancel)
            If (bln = MsgBoxResult.Yes) Then
                '修正データの上書き保存を行う
                Bo2data.JobName = TextBox1.Text
                Bo2data.CompanyName = TextBox2.Text
                If IsNumeric(TextBox3.Text) Then Bo2data.prnIntervalTime = CInt(TextBox3.Text)

                'データ保存
                Call SaveBo2Data(True)

                Me._dataModified = False
                JobDataChangeFlag = False
                Me.Close()
            ElseIf (bln = MsgBoxResult.No) Then
                Me._dataModified = False
                JobDataChangeFlag = False
                Me.Close()
            End If
        Else
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Prepares the menu for the pond under the pointer. Paste items are found by "貼り付け" in their
    ''' Name, and their text becomes the part before it. For example, in "池の挿入貼り付けToolStripMenuItem"
    ''' the match is at 5, so the text is "池の挿入". When a copy source exists, its short name is
    ''' appended in parentheses and the item is enabled; otherwise the item is disabled.
    ''' </summary>
    Private Sub OnPopupMenuOpening(sender As Object, e As EventArgs) Handles PopupMenu.Opened
        Dim i As Integer
        Dim j As Integer
        Dim str As String
        Dim menu As ContextMenuStrip
        Dim intPosition As Integer
        Dim val As String

        With Bo2data
            'マウスポインタの直下にあるThumbNailを取得する
            menu = CType(sender, ContextMenuStrip)
            ' 左クリック（OnPondNameClick）で開いたときは、Mono では SourceControl が空のため、そこで設定した池の名前を使う
            If menu.SourceControl IsNot Nothing Then _activeControl = menu.SourceControl

            ' Read after the SourceControl update above, so it names the control the menu was
            ' opened on.
            str = _activeControl.Name

            '----------------------------------------------------------------------------
            'メニュー：貼り付けの作成
            For i = 0 To menu.Items.Count - 1
                If (InStr(menu.Items(i).Name, "貼り付け", CompareMethod.Binary) > 0) Then
                    j = InStr(menu.Items(i).Name, "貼り付け", CompareMethod.Binary)
                    val = Mid(menu.Items(i).Name, 1, j - 1)

                    menu.Items(i).Text = val & ""

                    If (.CopyFromFlag = False) Then
                        'コピー元が設定されていないため、コピー貼り付けはセットしない
                        menu.Items(i).Enabled = False
                    Else
                        'コピー元が設定されているため、貼り付け指定が可能
                        menu.Items(i).Enabled = True

                        menu.Items(i).Text = menu.Items(i).Text & "(" & .CopyFromSname & ")"
                    End If
                End If
            Next i


        End With

        '----------------------------------------------------------------------------
        'ポインタがさすThumbNailに区別なく、前の選択を初期化する
        If (Me._hasHighlight = True) Then
            ' The previous highlight is cleared first, so only one thumbnail shows the highlighted
            ' image.
            Call SetPondStatusPicture(_highlightedPond, False)
            Me._hasHighlight = False
        End If

        '画面上でマウスクリックによって選択されているThumbnailを抽出し、Trueにする
        intPosition = CInt(Microsoft.VisualBasic.Val(str.Substring(6, 1)))
        SetPondStatusPicture(intPosition, True)
        Me._hasHighlight = True
        _highlightedPond = intPosition

    End Sub
    Private Sub OnPopupMenuClosed(sender As Object, e As EventArgs) Handles PopupMenu.Closed

        ' Closing the menu restores the normal image of the highlighted pond.
        If (Me._hasHighlight = True) Then
            Call SetPondStatusPicture(_highlightedPond, False)
            Me._hasHighlight = False
        End If

    End Sub

    ''' <summary>
    ''' Picks the image from the pond status. 0 gives the not-entered image. Below 5, which also
    ''' covers negative values since 0 is tested first, gives the in-progress image. 5 or more gives
    ''' the done image. highlighted selects the "_A" variants.
    ''' </summary>
    Private Sub SetPondStatusPicture(ByVal pondIndex As Integer, ByVal highlighted As Boolean)

        With Bo2data
            If (highlighted = True) Then
                Select Case .GetPondStatus(pondIndex)
                    Case 0
                        _pondBoxes(pondIndex).Image = My.Resources.横越流池_未__A
                    Case Is < 5
                        _pondBoxes(pondIndex).Image = My.Resources.横越流池_修正__A
                    Case Is >= 5
                        _pondBoxes(pondIndex).Image = My.Resources.横越流池_済__A
                End Select
            Else
                Select Case .GetPondStatus(pondIndex)
                    Case 0
                        _pondBoxes(pondIndex).Image = My.Resources.横越流池_未_
                    Case Is < 5
                        _pondBoxes(pondIndex).Image = My.Resources.横越流池_修正_
                    Case Is >= 5
                        _pondBoxes(pondIndex).Image = My.Resources.横越流池_済_
                End Select
            End If
        End With

    End Sub
    ''' <summary>
    ''' Records the copy source: pond number, display short name and GUID. An empty pond clears
    ''' CopyFromFlag, so an earlier source can no longer be pasted.
    ''' </summary>
    Private Sub OnCopyPondClick(sender As Object, e As EventArgs) Handles 池のコピーToolStripMenuItem.Click
        Dim intPosition As Integer

        With Bo2data
            '左クリックポップアップメニュー（ThumbNail）

            Dim str As String = CStr(Me._activeControl.Name) '左クリックなので、メニューがポップアップ表示された時のThumbnailが取得できる

            intPosition = CInt(Val(str.Substring(6, 1)))

            'チェック
            If (.GetPondStatus(intPosition) = 0) Then
                .CopyFromFlag = False 'データなしのため貼付はセットしない
                MsgBox("データが未入力の調節池は、コピーできません")
                Exit Sub
            End If

            .CopyFromJ = CInt(Val(str.Substring(6, 1)))
            .CopyFromSname = ReMakeShoetName(Me._activeControl.Text)
            ' The GUID is taken from the pond number stored in CopyFromJ on the line above.
            .CopyFromGuid = .GetGuidValue(.CopyFromJ)

            .CopyFromFlag = True

        End With


    End Sub
    ''' <summary>
    ''' Overwrites the pond under the menu with the copy source. CopyFromFlag stays set, so the same
    ''' source can be pasted again.
    ''' </summary>
    Private Sub OnPastePondClick(sender As Object, e As EventArgs) Handles 池の貼り付けToolStripMenuItem.Click
        Dim ta As Integer

        With Bo2data
            ta = CInt(Val(Me._activeControl.Name.Substring(6, 1)))
            If (.CopyFromFlag = True) Then
                Call Bo2data.PastePondData(ta)
                Call RefreshView()
                Me._dataModified = True 'データが修正されたのでデータ保存フラグをセット
                JobDataChangeFlag = True ' データが修正されたのでデータ保存フラグをセット

            Else
                MsgBox("貼付ける前に、コピー元の池を指定してください")
            End If
        End With

    End Sub
    ''' <summary>
    ''' Checks run in this order: pond 1 is refused, the pond count must be below _maxPondCount, and
    ''' a copy source must exist. Only then is an empty pond inserted at the clicked position and
    ''' filled by paste.
    ''' </summary>
    Private Sub OnInsertPondClick(sender As Object, e As EventArgs) Handles 池の挿入貼り付けToolStripMenuItem.Click
        Dim ta As Integer

        With Bo2data
            ta = CInt(Val(Me._activeControl.Name.Substring(6, 1)))
            If (ta = 1) Then
                MsgBox("一つ目の池に挿入することはできません")
                Exit Sub
            End If
            If (.PondDanNum(1) >= Me._maxPondCount) Then
                ' The message text assumes _maxPondCount is five.
                MsgBox("各段に設定可能な池は、５個までになります")
                Exit Sub
            End If

            If (.CopyFromFlag = False) Then
                MsgBox("貼付ける前に、コピー元の調節池を指定してください")
                Exit Sub
            End If

            '空のデータを挿入する
            Bo2data.InsPondData(ta)
            ' The inserted pond is marked as not entered before the paste fills it.
            Call .SetStatus(ta, 0, False) '挿入した池のステータスは、未入力である

            'コピー貼り付けする
            Bo2data.PastePondData(ta)

            Call RefreshView()
            Me._dataModified = True 'データが修正されたのでデータ保存フラグをセット
            JobDataChangeFlag = True ' データが修正されたのでデータ保存フラグをセット

        End With


    End Sub

    ''' <summary>
    ''' Pond 1 cannot be deleted. An empty pond is deleted without asking; any other pond asks for
    ''' OK or Cancel. Any deletion clears the copy source, so the next paste needs a new copy.
    ''' </summary>
    Private Sub OnDeletePondClick(sender As Object, e As EventArgs) Handles 池の削除ToolStripMenuItem.Click
        Dim Index As Integer
        Dim bln As Integer

        With Bo2data
            Index = CInt(Val(Me._activeControl.Name.Substring(6, 1)))
            If (Index = 1) Then
                MsgBox("１つ目の調節池は削除できません")
                Exit Sub
            End If

            If (Bo2data.GetPondStatus(Index) = 0) Then
                bln = vbOK
            Else
                bln = MsgBox("[" & MakePondLabelName(Index) & "] " & "『" & Bo2data.GetPondShortName(Index) & "』を削除して良いですか？", MsgBoxStyle.OkCancel)
            End If

            If (bln = vbOK) Then
                Bo2data.DelPondData(Index)

                Call RefreshView()
                Me._dataModified = True 'データが修正されたのでデータ保存フラグをセット
                JobDataChangeFlag = True ' データが修正されたのでデータ保存フラグをセット
                .CopyFromFlag = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' The insert-stage and delete-stage menu items have empty handlers, so clicking them changes
    ''' nothing.
    ''' </summary>
    Private Sub NoOpHandlerA(sender As Object, e As EventArgs) Handles 池の段を挿入ToolStripMenuItem.Click

    End Sub

    Private Sub NoOpHandlerB(sender As Object, e As EventArgs) Handles 池の段を削除ToolStripMenuItem.Click

    End Sub

#Region "表示データ手入力チェック部分"

    ''' <summary>
    ''' Typing in any of the three boxes marks the data as modified. So does a programmatic change
    ''' from RefreshView.
    ''' </summary>
    Private Sub MarkDataEdited(sender As Object, e As EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged
        Me._dataModified = True 'データが修正されたのでデータ保存フラグをセット
        JobDataChangeFlag = True ' データが修正されたのでデータ保存フラグをセット
    End Sub

#End Region

    ''' <summary>
    ''' Opens the detail input dialog for stage 1 and the clicked pond. It requires three things: a
    ''' confirmed pattern count (_isDirty), a passing KakuninCheck, and a pond status above 0.
    ''' Afterwards the view is refreshed so a changed status shows in the thumbnail.
    ''' </summary>
    Private Sub OnDetailInputClick(sender As Object, e As EventArgs) Handles 池の詳細データ入力ToolStripMenuItem.Click
        Dim intPosition As Integer
        Dim bln As Boolean = False

        With Bo2data
            If (Me._isDirty = False) Then
                MsgBox("「パターン数確定」をクリックしてから入力してください")
                Exit Sub
            End If
            If (Me.KakuninCheck() = False) Then
                Exit Sub
            End If

            '左クリックポップアップメニュー（ThumbNail）
            Dim str As String = CStr(Me._activeControl.Name) '左クリックなので、メニューがポップアップ表示された時のThumbnailが取得できる
            intPosition = CInt(Val(str.Substring(6, 1)))

            bln = False
            If (.GetPondStatus(intPosition) = 0) Then
                MsgBox("調節池の属性設定をしてから詳細データの入力を行ってください")
            Else
                bln = True
            End If
            If (bln = True) Then
                .ActivePond_I = 1
                .ActivePond_J = intPosition

                Dim frm As New frm横越流式_詳細入力
                ' Each nested dialog opens 30 pixels further right and down. ShowDialog blocks, so
                ' the offset is undone only after the dialog closes, which keeps FormPosX and
                ' FormPosY balanced.
                FormPosX += 30
                FormPosY += 30
                frm.StartPosition = FormStartPosition.Manual
                frm.FormBorderStyle = FormBorderStyle.FixedDialog
                frm.ShowDialog(Me)
                frm.Dispose()
                FormPosX -= 30
                FormPosY -= 30

                Call RefreshView()
                ' Only _dataModified is set here; JobDataChangeFlag is left as it was.
                Me._dataModified = True
            End If
        End With

    End Sub

    ''' <summary>
    ''' Takes the print interval from TextBox3 first and marks the job changed only when the value
    ''' differs. Output needs status 5 or more, the same threshold that selects the done image.
    ''' </summary>
    Private Sub OnResultOutputClick(sender As Object, e As EventArgs) Handles 計算結果の出力.Click
        Dim intPosition As Integer

        With Bo2data
            'プリントインターバル
            Dim prnIntervalTime As Integer = CInt(Val(TextBox3.Text))
            If (.prnIntervalTime <> prnIntervalTime) Then
                .prnIntervalTime = prnIntervalTime
                JobDataChangeFlag = True
            End If

            '左クリックポップアップメニュー（ThumbNail）
            Dim str As String = CStr(Me._activeControl.Name) '左クリックなので、メニューがポップアップ表示された時のThumbnailが取得できる
            intPosition = CInt(Val(str.Substring(6, 1)))

            If (.GetPondStatus(intPosition) < 5) Then
                MsgBox("詳細データの入力を行ってから「計算・結果出力」を行ってください")
                Exit Sub
            End If
            .ActivePond_I = 1
            .ActivePond_J = intPosition

            Dim frm As New frm横越流式_結果印刷
            FormPosX += 30
            FormPosY += 30
            frm.StartPosition = FormStartPosition.Manual
            frm.FormBorderStyle = FormBorderStyle.FixedDialog
            frm.ShowDialog(Me)
            frm.Dispose()
            FormPosX -= 30
            FormPosY -= 30

        End With
    End Sub

    ''' <summary>
    ''' Same flow as result output, but opens the hydro-file output dialog. The pond number is read
    ''' before the interval; the order does not affect the result.
    ''' </summary>
    Private Sub OnHydroOutputClick(sender As Object, e As EventArgs) Handles ハイドロファイル出力.Click
        Dim intPosition As Integer

        With Bo2data
            '左クリックポップアップメニュー（ThumbNail）
            Dim str As String = CStr(Me._activeControl.Name) '左クリックなので、メニューがポップアップ表示された時のThumbnailが取得できる
            intPosition = CInt(Val(str.Substring(6, 1)))

            'プリントインターバル
            Dim prnIntervalTime As Integer = CInt(Val(TextBox3.Text))
            If (.prnIntervalTime <> prnIntervalTime) Then
                .prnIntervalTime = prnIntervalTime
                JobDataChangeFlag = True
            End If

            If (.GetPondStatus(intPosition) < 5) Then
                MsgBox("詳細データの入力を行ってから「ハイドロファイル出力」が可能です")
                Exit Sub
            Else
                .ActivePond_I = 1
                .ActivePond_J = intPosition

                Dim frmhydro As New frm横越流式_ハイドロ出力
                FormPosX += 30
                FormPosY += 30
                frmhydro.StartPosition = FormStartPosition.Manual
                frmhydro.FormBorderStyle = FormBorderStyle.FixedDialog
                frmhydro.ShowDialog(Me)
                frmhydro.Dispose()
                FormPosX -= 30
                FormPosY -= 30
            End If
        End With

    End Sub

    ''' <summary>
    ''' PrnCalculationKanbenFlag is raised only while the modal dialog is open. When this form is
    ''' activated again, the button colour is refreshed from KanbenData.
    ''' </summary>
    Private Sub OnSimpleCalcClick(sender As Object, e As EventArgs) Handles CalKanben.Click
        Dim frm As New frmその他_簡便計算

        FormPosX += 30
        FormPosY += 30
        frm.StartPosition = FormStartPosition.Manual
        frm.FormBorderStyle = FormBorderStyle.FixedDialog


        PrnCalculationKanbenFlag = True
        frm.ShowDialog(Me)
        frm.Dispose()
        PrnCalculationKanbenFlag = False
        FormPosX -= 30
        FormPosY -= 30
        Return


    End Sub

    ''' <summary>
    ''' Opens the same form class as the overflow-weir button below; only the global flag raised
    ''' around ShowDialog differs.
    ''' </summary>
    Private Sub OnKozuiBakiCalcClick(sender As Object, e As EventArgs) Handles CalKozuiBakiSize.Click
        Dim frm As New frmその他_洪水吐計算

        FormPosX += 30
        FormPosY += 30

        PrnCalculationKozuiBakiFlag = True

        frm.StartPosition = FormStartPosition.Manual
        frm.FormBorderStyle = FormBorderStyle.FixedDialog

        frm.ShowDialog(Me)
        frm.Dispose()
        PrnCalculationKozuiBakiFlag = False
        FormPosX -= 30
        FormPosY -= 30
        Return


    End Sub

    ''' <summary>
    ''' Flood arrival time dialog. Its flag is set only for the dialog's lifetime.
    ''' </summary>
    Private Sub OnArrivalTimeCalcClick(sender As Object, e As EventArgs) Handles CalKozuiArrivalTime.Click
        Dim frm As New frmその他_洪水到達時間計算

        FormPosX += 30
        FormPosY += 30
        frm.StartPosition = FormStartPosition.Manual
        frm.FormBorderStyle = FormBorderStyle.FixedDialog


        PrnCalculationKozuiArrivalFlag = True
        frm.ShowDialog(Me)
        frm.Dispose()
        PrnCalculationKozuiArrivalFlag = False
        FormPosX -= 30
        FormPosY -= 30
        Return


    End Sub

    ''' <summary>
    ''' Same form class as the spillway button, shown with PrnCalculationEturyuSekiFlag raised
    ''' instead.
    ''' </summary>
    Private Sub OnEturyuSekiCalcClick(sender As Object, e As EventArgs) Handles CalEturyuSeki.Click
        Dim frm As New frmその他_洪水吐計算

        FormPosX += 30
        FormPosY += 30
        frm.StartPosition = FormStartPosition.Manual
        frm.FormBorderStyle = FormBorderStyle.FixedDialog

        PrnCalculationEturyuSekiFlag = True
        frm.ShowDialog(Me)
        frm.Dispose()
        PrnCalculationEturyuSekiFlag = False
        FormPosX -= 30
        FormPosY -= 30
        Return


    End Sub

    ''' <summary>
    ''' Orifice section dialog. Its flag is set only for the dialog's lifetime.
    ''' </summary>
    Private Sub OnOrificeSizeCalcClick(sender As Object, e As EventArgs) Handles CalOrificeSize.Click
        Dim frm As New frmその他_呑口断面計算

        FormPosX += 30
        FormPosY += 30

        PrnCalculationOrificeSizeFlag = True

        frm.StartPosition = FormStartPosition.Manual
        frm.FormBorderStyle = FormBorderStyle.FixedDialog

        frm.ShowDialog(Me)
        frm.Dispose()
        PrnCalculationOrificeSizeFlag = False
        FormPosX -= 30
        FormPosY -= 30
        Return


    End Sub

    ''' <summary>
    ''' Imports a BOCHO-2(Ver5) file into the clicked pond. It requires a confirmed pattern count, a
    ''' pond status above 0, and a pond attribute other than 1, which means hydro file. A deep copy
    ''' of the pond is taken before the file dialog opens.
    ''' </summary>
    Private Sub OnImportBochoClick(sender As Object, e As EventArgs) Handles ImportBOCHO2Ver5DataToolStripMenuItem.Click
        Dim strInputFile As String = ""
        Dim strInputFname As String = ""
        Dim gVarOFD As System.Windows.Forms.OpenFileDialog
        Dim str現在形状 As String

        gVarOFD = New OpenFileDialog

        str現在形状 = _activeControl.Name

        If (Me._isDirty = False) Then
            MsgBox("「パターン数確定」をクリックしてから入力してください")
            Exit Sub
        End If

        '再利用せず
        str現在形状 = _activeControl.Name

        With Bo2data

            '左クリックポップアップメニュー（ThumbNail）
            _currentPondIndex = CInt(Val(str現在形状.Substring(6, 1)))

            If (.GetPondStatus(_currentPondIndex) = 0) Then
                MsgBox("池の属性設定をしてから詳細データの入力を行ってください")
                Exit Sub
            Else
                'BOCHO-2(Ver5)データ読込み  
                Dim strPointName As String = ""
                Dim I_Zokusei As Integer
                Dim dblDepth As Double
                .GetPondZokuseiData(_currentPondIndex, strPointName, I_Zokusei, dblDepth) 'dblDepth ダミー

                If (I_Zokusei = 1) Then
                    MsgBox("池の属性がハイドロファイルのため、「BOCHO-2(Ver5)」のデータを読込むことができません")
                    Exit Sub
                End If

                'BOCHO-2(Ver5)データを読込む場合は、事前にBO2データをバックアップしておく
                _copiedPondData = .DeepCopy(Of ClsPondOneData)(.GetPondOneData(_currentPondIndex))

                'BOCHO-2(Ver5)データ読込み  
                gVarOFD.Filter = "BOCHO-2(Ver5)ファイル(*.dat)|*.dat|すべてのファイル(*.*)|*.*"
                gVarOFD.FilterIndex = 1
                gVarOFD.Title = "BOCHO-2(Ver5)ファイルを選択してください"
                gVarOFD.CheckFileExists = True
                gVarOFD.CheckPathExists = True
                gVarOFD.ShowReadOnly = True

                '対話式ダイヤログ表示開始（ ダイヤログ－>読込み－＞ファイル読込みルーチン ）
                If (gVarOFD.ShowDialog() = DialogResult.OK) Then
                    strInputFname = gVarOFD.FileName
                    ' A return of -1 means the read failed, and strInputFile then holds the
                    ' message to show. The handler exits with the change flags untouched.
                    If (ReadBocho2File(strInputFname, strInputFile) = -1) Then
                        strInputFile = strInputFile & ""
                        MsgBox(strInputFile)
                        Exit Sub
                    End If

                    Call RefreshView()

                    Me._dataModified = True 'データが修正されたのでデータ保存フラグをセット
                    JobDataChangeFlag = True ' データが修正されたのでデータ保存フラグをセット

                    BOCHO2_ImportFlag = True

                    ' With BOCHO2_ImportFlag raised, the detail input dialog opens right after the
                    ' import. OnDetailInputClick repeats its own checks and may return without
                    ' opening it.
                    Call OnDetailInputClick(sender, e)

                    ' The flag is cleared only after the modal detail dialog returns.
                    BOCHO2_ImportFlag = False

                End If
            End If
        End With


    End Sub
End Class
