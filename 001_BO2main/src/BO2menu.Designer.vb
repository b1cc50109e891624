<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BO2menu
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.新規作成ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.上書き保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.名前を付けて保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.履歴のクリアToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.計算ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.横越流式計算ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.簡便計算ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.洪水吐計算ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.初期設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルToolStripMenuItem, Me.計算ToolStripMenuItem, Me.設定ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(624, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルToolStripMenuItem
        '
        Me.ファイルToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新規作成ToolStripMenuItem, Me.開くToolStripMenuItem, Me.上書き保存ToolStripMenuItem, Me.名前を付けて保存ToolStripMenuItem, Me.ToolStripSeparator1, Me.ToolStripSeparator2, Me.履歴のクリアToolStripMenuItem, Me.終了ToolStripMenuItem})
        Me.ファイルToolStripMenuItem.Name = "ファイルToolStripMenuItem"
        Me.ファイルToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.ファイルToolStripMenuItem.Text = "ファイル(&F)"
        '
        '新規作成ToolStripMenuItem
        '
        Me.新規作成ToolStripMenuItem.Name = "新規作成ToolStripMenuItem"
        Me.新規作成ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.新規作成ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.新規作成ToolStripMenuItem.Text = "新規作成(&N)"
        '
        '開くToolStripMenuItem
        '
        Me.開くToolStripMenuItem.Name = "開くToolStripMenuItem"
        Me.開くToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.開くToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.開くToolStripMenuItem.Text = "開く(&O)..."
        '
        '上書き保存ToolStripMenuItem
        '
        Me.上書き保存ToolStripMenuItem.Name = "上書き保存ToolStripMenuItem"
        Me.上書き保存ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.上書き保存ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.上書き保存ToolStripMenuItem.Text = "上書き保存(&S)"
        '
        '名前を付けて保存ToolStripMenuItem
        '
        Me.名前を付けて保存ToolStripMenuItem.Name = "名前を付けて保存ToolStripMenuItem"
        Me.名前を付けて保存ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.名前を付けて保存ToolStripMenuItem.Text = "名前を付けて保存(&A)..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(217, 6)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(217, 6)
        '
        '履歴のクリアToolStripMenuItem
        '
        Me.履歴のクリアToolStripMenuItem.Name = "履歴のクリアToolStripMenuItem"
        Me.履歴のクリアToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.履歴のクリアToolStripMenuItem.Text = "履歴のクリア"
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.終了ToolStripMenuItem.Text = "終了(&X)"
        '
        '計算ToolStripMenuItem
        '
        Me.計算ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.横越流式計算ToolStripMenuItem, Me.簡便計算ToolStripMenuItem, Me.洪水吐計算ToolStripMenuItem})
        Me.計算ToolStripMenuItem.Name = "計算ToolStripMenuItem"
        Me.計算ToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.計算ToolStripMenuItem.Text = "計算(&C)"
        '
        '横越流式計算ToolStripMenuItem
        '
        Me.横越流式計算ToolStripMenuItem.Name = "横越流式計算ToolStripMenuItem"
        Me.横越流式計算ToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.横越流式計算ToolStripMenuItem.Text = "横越流式計算(厳密解法)"
        '
        '簡便計算ToolStripMenuItem
        '
        Me.簡便計算ToolStripMenuItem.Name = "簡便計算ToolStripMenuItem"
        Me.簡便計算ToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.簡便計算ToolStripMenuItem.Text = "簡便法による貯留池の容量計算"
        '
        '洪水吐計算ToolStripMenuItem
        '
        Me.洪水吐計算ToolStripMenuItem.Name = "洪水吐計算ToolStripMenuItem"
        Me.洪水吐計算ToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.洪水吐計算ToolStripMenuItem.Text = "洪水吐計算"
        '
        '設定ToolStripMenuItem
        '
        Me.設定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.初期設定ToolStripMenuItem})
        Me.設定ToolStripMenuItem.Name = "設定ToolStripMenuItem"
        Me.設定ToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.設定ToolStripMenuItem.Text = "設定(&T)"
        '
        '初期設定ToolStripMenuItem
        '
        Me.初期設定ToolStripMenuItem.Name = "初期設定ToolStripMenuItem"
        Me.初期設定ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.初期設定ToolStripMenuItem.Text = "初期設定"
        '
        'BO2menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 81)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "BO2menu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Super BOCHO-2"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新規作成ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 開くToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 上書き保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 名前を付けて保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 履歴のクリアToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 計算ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 横越流式計算ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 簡便計算ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 洪水吐計算ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 初期設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
