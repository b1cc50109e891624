Partial Class frm横越流式
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SiteNameLabel = New System.Windows.Forms.Label()
        Me.PopupMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.池の属性設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.池の詳細データ入力ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.計算結果の出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ハイドロファイル出力 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.池のコピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.池の貼り付けToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.池の挿入貼り付けToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.池の追加ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.池の挿入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.池の削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.池の段を挿入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.池の段を削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportBOCHO2Ver5DataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CalOrificeSize = New System.Windows.Forms.Button()
        Me.CalEturyuSeki = New System.Windows.Forms.Button()
        Me.CalKozuiArrivalTime = New System.Windows.Forms.Button()
        Me.CalKozuiBakiSize = New System.Windows.Forms.Button()
        Me.CalKanben = New System.Windows.Forms.Button()
        Me.PondHeaderPicture = New System.Windows.Forms.PictureBox()
        Me.DanNum = New System.Windows.Forms.ComboBox()
        Me.DanNameLabel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PopupMenu.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PondHeaderPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "物 件 名"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("ＭＳ 明朝", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(70, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(690, 20)
        Me.TextBox1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "事業所名"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("ＭＳ 明朝", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(70, 35)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(691, 20)
        Me.TextBox2.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(39, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 15)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "計算書出力間隔"
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("ＭＳ 明朝", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(136, 67)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(55, 20)
        Me.TextBox3.TabIndex = 8
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(197, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 15)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "(分)"
        '
        'SiteNameLabel
        '
        Me.SiteNameLabel.BackColor = System.Drawing.Color.Transparent
        Me.SiteNameLabel.ContextMenuStrip = Me.PopupMenu
        Me.SiteNameLabel.Font = New System.Drawing.Font("ＭＳ 明朝", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SiteNameLabel.ForeColor = System.Drawing.Color.Red
        Me.SiteNameLabel.Location = New System.Drawing.Point(40, 298)
        Me.SiteNameLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.SiteNameLabel.Name = "sName_1"
        Me.SiteNameLabel.Size = New System.Drawing.Size(176, 155)
        Me.SiteNameLabel.TabIndex = 33
        Me.SiteNameLabel.Text = "あいうえおかきくけこ"
        Me.SiteNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PopupMenu
        '
        Me.PopupMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.池の属性設定ToolStripMenuItem, Me.池の詳細データ入力ToolStripMenuItem, Me.ToolStripMenuItem2, Me.計算結果の出力, Me.ハイドロファイル出力, Me.ToolStripMenuItem3, Me.池のコピーToolStripMenuItem, Me.池の貼り付けToolStripMenuItem, Me.池の挿入貼り付けToolStripMenuItem, Me.ToolStripMenuItem1, Me.池の追加ToolStripMenuItem, Me.池の挿入ToolStripMenuItem, Me.池の削除ToolStripMenuItem, Me.ToolStripMenuItem4, Me.池の段を挿入ToolStripMenuItem, Me.池の段を削除ToolStripMenuItem, Me.ToolStripMenuItem6, Me.ImportBOCHO2Ver5DataToolStripMenuItem})
        Me.PopupMenu.Name = "ContextMenuStrip1"
        Me.PopupMenu.Size = New System.Drawing.Size(207, 320)
        '
        '池の属性設定ToolStripMenuItem
        '
        Me.池の属性設定ToolStripMenuItem.Name = "池の属性設定ToolStripMenuItem"
        Me.池の属性設定ToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.池の属性設定ToolStripMenuItem.Text = "調節池の属性設定"
        '
        '池の詳細データ入力ToolStripMenuItem
        '
        Me.池の詳細データ入力ToolStripMenuItem.Name = "池の詳細データ入力ToolStripMenuItem"
        Me.池の詳細データ入力ToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.池の詳細データ入力ToolStripMenuItem.Text = "調節池の詳細データ入力"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(203, 6)
        '
        '計算結果の出力
        '
        Me.計算結果の出力.Name = "計算結果の出力"
        Me.計算結果の出力.Size = New System.Drawing.Size(206, 22)
        Me.計算結果の出力.Text = "計算結果出力"
        '
        'ハイドロファイル出力
        '
        Me.ハイドロファイル出力.Name = "ハイドロファイル出力"
        Me.ハイドロファイル出力.Size = New System.Drawing.Size(206, 22)
        Me.ハイドロファイル出力.Text = "ハイドロファイル出力"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(203, 6)
        '
        '池のコピーToolStripMenuItem
        '
        Me.池のコピーToolStripMenuItem.Name = "池のコピーToolStripMenuItem"
        Me.池のコピーToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.池のコピーToolStripMenuItem.Text = "調節池のコピー"
        '
        '池の貼り付けToolStripMenuItem
        '
        Me.池の貼り付けToolStripMenuItem.Name = "池の貼り付けToolStripMenuItem"
        Me.池の貼り付けToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.池の貼り付けToolStripMenuItem.Text = "調節池の貼り付け"
        '
        '池の挿入貼り付けToolStripMenuItem
        '
        Me.池の挿入貼り付けToolStripMenuItem.Name = "池の挿入貼り付けToolStripMenuItem"
        Me.池の挿入貼り付けToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.池の挿入貼り付けToolStripMenuItem.Text = "調節池の挿入貼り付け"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(203, 6)
        '
        '池の追加ToolStripMenuItem
        '
        Me.池の追加ToolStripMenuItem.Name = "池の追加ToolStripMenuItem"
        Me.池の追加ToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.池の追加ToolStripMenuItem.Text = "調節池の追加"
        '
        '池の挿入ToolStripMenuItem
        '
        Me.池の挿入ToolStripMenuItem.Name = "池の挿入ToolStripMenuItem"
        Me.池の挿入ToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.池の挿入ToolStripMenuItem.Text = "調節池の挿入"
        '
        '池の削除ToolStripMenuItem
        '
        Me.池の削除ToolStripMenuItem.Name = "池の削除ToolStripMenuItem"
        Me.池の削除ToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.池の削除ToolStripMenuItem.Text = "調節池の削除"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(203, 6)
        '
        '池の段を挿入ToolStripMenuItem
        '
        Me.池の段を挿入ToolStripMenuItem.Name = "池の段を挿入ToolStripMenuItem"
        Me.池の段を挿入ToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.池の段を挿入ToolStripMenuItem.Text = "池の段を挿入"
        Me.池の段を挿入ToolStripMenuItem.Visible = False
        '
        '池の段を削除ToolStripMenuItem
        '
        Me.池の段を削除ToolStripMenuItem.Name = "池の段を削除ToolStripMenuItem"
        Me.池の段を削除ToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.池の段を削除ToolStripMenuItem.Text = "池の段を削除"
        Me.池の段を削除ToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(203, 6)
        Me.ToolStripMenuItem6.Visible = False
        '
        'ImportBOCHO2Ver5DataToolStripMenuItem
        '
        Me.ImportBOCHO2Ver5DataToolStripMenuItem.Name = "ImportBOCHO2Ver5DataToolStripMenuItem"
        Me.ImportBOCHO2Ver5DataToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ImportBOCHO2Ver5DataToolStripMenuItem.Text = "インポート BOCHO-2(Ver5) "
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("ＭＳ 明朝", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Location = New System.Drawing.Point(917, 610)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 35)
        Me.Button2.TabIndex = 44
        Me.Button2.Text = "戻る"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("ＭＳ 明朝", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(828, 610)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 35)
        Me.Button1.TabIndex = 43
        Me.Button1.Text = "保存"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.ForeColor = System.Drawing.Color.Fuchsia
        Me.HeaderLabel.Location = New System.Drawing.Point(40, 100)
        Me.HeaderLabel.Name = "lbl_1"
        Me.HeaderLabel.Size = New System.Drawing.Size(75, 15)
        Me.HeaderLabel.TabIndex = 45
        Me.HeaderLabel.Text = "検討Case ①"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Gold
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("ＭＳ 明朝", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Blue
        Me.Button3.Location = New System.Drawing.Point(14, 610)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(116, 35)
        Me.Button3.TabIndex = 46
        Me.Button3.Text = "検討Case数確定"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.CalOrificeSize)
        Me.GroupBox1.Controls.Add(Me.CalEturyuSeki)
        Me.GroupBox1.Controls.Add(Me.CalKozuiArrivalTime)
        Me.GroupBox1.Location = New System.Drawing.Point(866, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(126, 161)
        Me.GroupBox1.TabIndex = 52
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "その他の計算"
        '
        'CalOrificeSize
        '
        Me.CalOrificeSize.Location = New System.Drawing.Point(13, 111)
        Me.CalOrificeSize.Name = "CalOrificeSize"
        Me.CalOrificeSize.Size = New System.Drawing.Size(100, 32)
        Me.CalOrificeSize.TabIndex = 57
        Me.CalOrificeSize.Text = "呑口断面"
        Me.CalOrificeSize.UseVisualStyleBackColor = True
        '
        'CalEturyuSeki
        '
        Me.CalEturyuSeki.Location = New System.Drawing.Point(13, 67)
        Me.CalEturyuSeki.Name = "CalEturyuSeki"
        Me.CalEturyuSeki.Size = New System.Drawing.Size(100, 32)
        Me.CalEturyuSeki.TabIndex = 56
        Me.CalEturyuSeki.Text = "洪水吐幅・水深"
        Me.CalEturyuSeki.UseVisualStyleBackColor = True
        '
        'CalKozuiArrivalTime
        '
        Me.CalKozuiArrivalTime.Location = New System.Drawing.Point(13, 22)
        Me.CalKozuiArrivalTime.Name = "CalKozuiArrivalTime"
        Me.CalKozuiArrivalTime.Size = New System.Drawing.Size(100, 32)
        Me.CalKozuiArrivalTime.TabIndex = 54
        Me.CalKozuiArrivalTime.Text = "洪水到達時間"
        Me.CalKozuiArrivalTime.UseVisualStyleBackColor = True
        '
        'CalKozuiBakiSize
        '
        Me.CalKozuiBakiSize.Location = New System.Drawing.Point(879, 323)
        Me.CalKozuiBakiSize.Name = "CalKozuiBakiSize"
        Me.CalKozuiBakiSize.Size = New System.Drawing.Size(100, 32)
        Me.CalKozuiBakiSize.TabIndex = 55
        Me.CalKozuiBakiSize.Text = "洪水吐"
        Me.CalKozuiBakiSize.UseVisualStyleBackColor = True
        Me.CalKozuiBakiSize.Visible = False
        '
        'CalKanben
        '
        Me.CalKanben.BackColor = System.Drawing.Color.Transparent
        Me.CalKanben.Location = New System.Drawing.Point(879, 285)
        Me.CalKanben.Name = "CalKanben"
        Me.CalKanben.Size = New System.Drawing.Size(100, 32)
        Me.CalKanben.TabIndex = 53
        Me.CalKanben.Text = "簡便法"
        Me.CalKanben.UseVisualStyleBackColor = False
        Me.CalKanben.Visible = False
        '
        'PondHeaderPicture
        '
        Me.PondHeaderPicture.Image = Global.BO2main.My.Resources.Resources.横越流池_未_
        Me.PondHeaderPicture.Location = New System.Drawing.Point(40, 130)
        Me.PondHeaderPicture.Name = "Pond_1"
        Me.PondHeaderPicture.Size = New System.Drawing.Size(176, 155)
        Me.PondHeaderPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PondHeaderPicture.TabIndex = 11
        Me.PondHeaderPicture.TabStop = False
        '
        'DanNum
        '
        Me.DanNum.Font = New System.Drawing.Font("ＭＳ 明朝", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DanNum.FormattingEnabled = True
        Me.DanNum.Location = New System.Drawing.Point(343, 66)
        Me.DanNum.Name = "DanNum"
        Me.DanNum.Size = New System.Drawing.Size(73, 21)
        Me.DanNum.TabIndex = 39
        '
        'DanNameLabel
        '
        Me.DanNameLabel.AutoSize = True
        Me.DanNameLabel.Location = New System.Drawing.Point(266, 69)
        Me.DanNameLabel.Name = "DanName_1"
        Me.DanNameLabel.Size = New System.Drawing.Size(71, 15)
        Me.DanNameLabel.TabIndex = 34
        Me.DanNameLabel.Text = "検討Case数"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(136, 618)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(396, 17)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "検討Case数は、確定してからでも、池のメニューから追加、削除が可能です"
        '
        'frm横越流式
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1004, 657)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CalKozuiBakiSize)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.CalKanben)
        Me.Controls.Add(Me.HeaderLabel)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DanNum)
        Me.Controls.Add(Me.DanNameLabel)
        Me.Controls.Add(Me.SiteNameLabel)
        Me.Controls.Add(Me.PondHeaderPicture)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frm横越流式"
        Me.Text = "横越流式計算"
        Me.PopupMenu.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PondHeaderPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PondHeaderPicture As System.Windows.Forms.PictureBox
End Class
