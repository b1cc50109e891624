<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmその他_洪水到達時間計算
    Inherits System.Windows.Forms.Form

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

    End Sub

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
        Me.components = New System.ComponentModel.Container()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Fs1 = New FarPoint.Win.Spread.FpSpread()
        Me.PopupMenu1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.コピーToolStripMenuItemFs1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.貼付けToolStripMenuItemFs1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.行挿入ToolStripMenuItemFs1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.行削除ToolStripMenuItemFs1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Fs2 = New FarPoint.Win.Spread.FpSpread()
        Me.PopupMenu2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.コピーToolStripMenuItemFs2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.貼付けToolStripMenuItemFs2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.行挿入ToolStripMenuItemFs2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.行削除ToolStripMenuItemFs2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sheet2 = New FarPoint.Win.Spread.SheetView()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Fs3 = New FarPoint.Win.Spread.FpSpread()
        Me.PopupMenu3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.コピーToolStripMenuItemFs3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.貼付けToolStripMenuItemFs3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.行挿入ToolStripMenuItemFs3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.行削除ToolStripMenuItemFs3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sheet3 = New FarPoint.Win.Spread.SheetView()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.Fs1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupMenu1.SuspendLayout()
        CType(Me.Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fs2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupMenu2.SuspendLayout()
        CType(Me.Sheet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fs3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupMenu3.SuspendLayout()
        CType(Me.Sheet3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "流域名"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(100, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(260, 22)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Tag = "流域名"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(380, 15)
        Me.Label62.Name = "Label62"
        Me.Label62.TabIndex = 2
        Me.Label62.Text = "地点名"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(440, 12)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(260, 22)
        Me.TextBox9.TabIndex = 3
        Me.TextBox9.Tag = "地点名"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "流入時間 t1"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(100, 44)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(70, 22)
        Me.TextBox8.TabIndex = 5
        Me.TextBox8.Tag = "流入時間 t1"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(176, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "(分)"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.RadioButton4)
        Me.GroupBox8.Controls.Add(Me.RadioButton3)
        Me.GroupBox8.Location = New System.Drawing.Point(12, 74)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(690, 50)
        Me.GroupBox8.TabIndex = 7
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "流下区間の流速"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(16, 21)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Checked = True
        Me.RadioButton3.TabIndex = 0
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "流速を入力する"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(180, 21)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "マニング式で計算する　V = 1/n・R^(2/3)・I^(1/2)"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 134)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "■ 流下区間（流速を入力）"
        '
        'Fs1
        '
        Me.Fs1.AccessibleDescription = "Fs1, Sheet1, Row 0, Column 0"
        Me.Fs1.ContextMenuStrip = Me.PopupMenu1
        Me.Fs1.EditModePermanent = True
        Me.Fs1.EditModeReplace = True
        Me.Fs1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fs1.Location = New System.Drawing.Point(12, 152)
        Me.Fs1.Name = "Fs1"
        Me.Fs1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Sheet1})
        Me.Fs1.Size = New System.Drawing.Size(380, 180)
        Me.Fs1.TabIndex = 9
        Me.Fs1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'PopupMenu1
        '
        Me.PopupMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.コピーToolStripMenuItemFs1, Me.貼付けToolStripMenuItemFs1, Me.ToolStripMenuItem2, Me.行挿入ToolStripMenuItemFs1, Me.行削除ToolStripMenuItemFs1})
        Me.PopupMenu1.Name = "PopupMenu1"
        Me.PopupMenu1.Size = New System.Drawing.Size(111, 98)
        '
        'コピーToolStripMenuItemFs1
        '
        Me.コピーToolStripMenuItemFs1.Name = "コピーToolStripMenuItemFs1"
        Me.コピーToolStripMenuItemFs1.Size = New System.Drawing.Size(110, 22)
        Me.コピーToolStripMenuItemFs1.Text = "コピー"
        '
        '貼付けToolStripMenuItemFs1
        '
        Me.貼付けToolStripMenuItemFs1.Name = "貼付けToolStripMenuItemFs1"
        Me.貼付けToolStripMenuItemFs1.Size = New System.Drawing.Size(110, 22)
        Me.貼付けToolStripMenuItemFs1.Text = "貼付け"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(107, 6)
        '
        '行挿入ToolStripMenuItemFs1
        '
        Me.行挿入ToolStripMenuItemFs1.Name = "行挿入ToolStripMenuItemFs1"
        Me.行挿入ToolStripMenuItemFs1.Size = New System.Drawing.Size(110, 22)
        Me.行挿入ToolStripMenuItemFs1.Text = "行挿入"
        '
        '行削除ToolStripMenuItemFs1
        '
        Me.行削除ToolStripMenuItemFs1.Name = "行削除ToolStripMenuItemFs1"
        Me.行削除ToolStripMenuItemFs1.Size = New System.Drawing.Size(110, 22)
        Me.行削除ToolStripMenuItemFs1.Text = "行削除"
        '
        'Sheet1
        '
        Me.Sheet1.Reset()
        Me.Sheet1.ColumnCount = 4
        Me.Sheet1.RowCount = 21
        Me.Sheet1.SheetName = "Sheet1"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(404, 134)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "■ 流下区間（マニング式）"
        '
        'Fs2
        '
        Me.Fs2.AccessibleDescription = "Fs2, Sheet2, Row 0, Column 0"
        Me.Fs2.ContextMenuStrip = Me.PopupMenu2
        Me.Fs2.EditModePermanent = True
        Me.Fs2.EditModeReplace = True
        Me.Fs2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fs2.Location = New System.Drawing.Point(404, 152)
        Me.Fs2.Name = "Fs2"
        Me.Fs2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Sheet2})
        Me.Fs2.Size = New System.Drawing.Size(604, 180)
        Me.Fs2.TabIndex = 11
        Me.Fs2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'PopupMenu2
        '
        Me.PopupMenu2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.コピーToolStripMenuItemFs2, Me.貼付けToolStripMenuItemFs2, Me.ToolStripSeparator1, Me.行挿入ToolStripMenuItemFs2, Me.行削除ToolStripMenuItemFs2})
        Me.PopupMenu2.Name = "PopupMenu2"
        Me.PopupMenu2.Size = New System.Drawing.Size(111, 98)
        '
        'コピーToolStripMenuItemFs2
        '
        Me.コピーToolStripMenuItemFs2.Name = "コピーToolStripMenuItemFs2"
        Me.コピーToolStripMenuItemFs2.Size = New System.Drawing.Size(110, 22)
        Me.コピーToolStripMenuItemFs2.Text = "コピー"
        '
        '貼付けToolStripMenuItemFs2
        '
        Me.貼付けToolStripMenuItemFs2.Name = "貼付けToolStripMenuItemFs2"
        Me.貼付けToolStripMenuItemFs2.Size = New System.Drawing.Size(110, 22)
        Me.貼付けToolStripMenuItemFs2.Text = "貼付け"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(107, 6)
        '
        '行挿入ToolStripMenuItemFs2
        '
        Me.行挿入ToolStripMenuItemFs2.Name = "行挿入ToolStripMenuItemFs2"
        Me.行挿入ToolStripMenuItemFs2.Size = New System.Drawing.Size(110, 22)
        Me.行挿入ToolStripMenuItemFs2.Text = "行挿入"
        '
        '行削除ToolStripMenuItemFs2
        '
        Me.行削除ToolStripMenuItemFs2.Name = "行削除ToolStripMenuItemFs2"
        Me.行削除ToolStripMenuItemFs2.Size = New System.Drawing.Size(110, 22)
        Me.行削除ToolStripMenuItemFs2.Text = "行削除"
        '
        'Sheet2
        '
        Me.Sheet2.Reset()
        Me.Sheet2.ColumnCount = 7
        Me.Sheet2.RowCount = 21
        Me.Sheet2.SheetName = "Sheet1"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(12, 344)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.TabIndex = 12
        Me.CheckBox3.Text = "自然河道区間を加える（クラーヘン式）"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(12, 370)
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 13
        Me.Label34.Text = "■ 自然河道区間　勾配 I = H / L、流速 W はクラーヘン式"
        '
        'Fs3
        '
        Me.Fs3.AccessibleDescription = "Fs3, Sheet3, Row 0, Column 0"
        Me.Fs3.ContextMenuStrip = Me.PopupMenu3
        Me.Fs3.EditModePermanent = True
        Me.Fs3.EditModeReplace = True
        Me.Fs3.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fs3.Location = New System.Drawing.Point(12, 388)
        Me.Fs3.Name = "Fs3"
        Me.Fs3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Sheet3})
        Me.Fs3.Size = New System.Drawing.Size(530, 180)
        Me.Fs3.TabIndex = 14
        Me.Fs3.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'PopupMenu3
        '
        Me.PopupMenu3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.コピーToolStripMenuItemFs3, Me.貼付けToolStripMenuItemFs3, Me.ToolStripSeparator2, Me.行挿入ToolStripMenuItemFs3, Me.行削除ToolStripMenuItemFs3})
        Me.PopupMenu3.Name = "PopupMenu3"
        Me.PopupMenu3.Size = New System.Drawing.Size(111, 98)
        '
        'コピーToolStripMenuItemFs3
        '
        Me.コピーToolStripMenuItemFs3.Name = "コピーToolStripMenuItemFs3"
        Me.コピーToolStripMenuItemFs3.Size = New System.Drawing.Size(110, 22)
        Me.コピーToolStripMenuItemFs3.Text = "コピー"
        '
        '貼付けToolStripMenuItemFs3
        '
        Me.貼付けToolStripMenuItemFs3.Name = "貼付けToolStripMenuItemFs3"
        Me.貼付けToolStripMenuItemFs3.Size = New System.Drawing.Size(110, 22)
        Me.貼付けToolStripMenuItemFs3.Text = "貼付け"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(107, 6)
        '
        '行挿入ToolStripMenuItemFs3
        '
        Me.行挿入ToolStripMenuItemFs3.Name = "行挿入ToolStripMenuItemFs3"
        Me.行挿入ToolStripMenuItemFs3.Size = New System.Drawing.Size(110, 22)
        Me.行挿入ToolStripMenuItemFs3.Text = "行挿入"
        '
        '行削除ToolStripMenuItemFs3
        '
        Me.行削除ToolStripMenuItemFs3.Name = "行削除ToolStripMenuItemFs3"
        Me.行削除ToolStripMenuItemFs3.Size = New System.Drawing.Size(110, 22)
        Me.行削除ToolStripMenuItemFs3.Text = "行削除"
        '
        'Sheet3
        '
        Me.Sheet3.Reset()
        Me.Sheet3.ColumnCount = 6
        Me.Sheet3.RowCount = 21
        Me.Sheet3.SheetName = "Sheet1"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(560, 370)
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 15
        Me.Label29.Text = "クラーヘン式の流速 W (m/s)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(574, 397)
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 16
        Me.Label30.Text = "I ≧ 1/100"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(710, 394)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(70, 22)
        Me.TextBox14.TabIndex = 17
        Me.TextBox14.Tag = "I ≧ 1/100 の流速 W"
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(574, 425)
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 18
        Me.Label31.Text = "1/100 > I ≧ 1/200"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(710, 422)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(70, 22)
        Me.TextBox15.TabIndex = 19
        Me.TextBox15.Tag = "1/100 > I ≧ 1/200 の流速 W"
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(574, 453)
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 20
        Me.Label32.Text = "I < 1/200"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(710, 450)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(70, 22)
        Me.TextBox16.TabIndex = 21
        Me.TextBox16.Tag = "I < 1/200 の流速 W"
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(560, 490)
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 22
        Me.Label33.Text = "総延長 ΣL (m)"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(710, 487)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(90, 22)
        Me.TextBox21.TabIndex = 23
        Me.TextBox21.ReadOnly = True
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(560, 518)
        Me.Label47.Name = "Label47"
        Me.Label47.TabIndex = 24
        Me.Label47.Text = "流下時間 Σt (秒)"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(710, 515)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(90, 22)
        Me.TextBox22.TabIndex = 25
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(560, 546)
        Me.Label48.Name = "Label48"
        Me.Label48.TabIndex = 26
        Me.Label48.Text = "平均流速 ΣL / Σt (m/s)"
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(710, 543)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(90, 22)
        Me.TextBox23.TabIndex = 27
        Me.TextBox23.ReadOnly = True
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label44)
        Me.GroupBox9.Controls.Add(Me.TextBox20)
        Me.GroupBox9.Controls.Add(Me.Label46)
        Me.GroupBox9.Controls.Add(Me.Label43)
        Me.GroupBox9.Controls.Add(Me.TextBox19)
        Me.GroupBox9.Controls.Add(Me.Label45)
        Me.GroupBox9.Location = New System.Drawing.Point(12, 580)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(480, 80)
        Me.GroupBox9.TabIndex = 28
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "洪水到達時間"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(16, 23)
        Me.Label45.Name = "Label45"
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "流下時間 t2 = Σt / 60"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(220, 20)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(90, 22)
        Me.TextBox19.TabIndex = 1
        Me.TextBox19.ReadOnly = True
        Me.TextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(316, 23)
        Me.Label43.Name = "Label43"
        Me.Label43.TabIndex = 2
        Me.Label43.Text = "(分)"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(16, 51)
        Me.Label46.Name = "Label46"
        Me.Label46.TabIndex = 3
        Me.Label46.Text = "洪水到達時間 T = t1 + t2"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(220, 48)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(90, 22)
        Me.TextBox20.TabIndex = 4
        Me.TextBox20.ReadOnly = True
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(316, 51)
        Me.Label44.Name = "Label44"
        Me.Label44.TabIndex = 5
        Me.Label44.Text = "(分)"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(858, 620)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(150, 40)
        Me.Button5.TabIndex = 29
        Me.Button5.Text = "計算書出力"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'frmその他_洪水到達時間計算
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1020, 672)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.TextBox23)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.TextBox22)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.TextBox21)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Fs3)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.Fs2)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Fs1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmその他_洪水到達時間計算"
        Me.Text = "洪水到達時間の計算"
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.Fs1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupMenu1.ResumeLayout(False)
        CType(Me.Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fs2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupMenu2.ResumeLayout(False)
        CType(Me.Sheet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fs3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupMenu3.ResumeLayout(False)
        CType(Me.Sheet3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Fs2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Sheet2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fs3 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Sheet3 As FarPoint.Win.Spread.SheetView
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Fs1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents PopupMenu1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents コピーToolStripMenuItemFs1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 貼付けToolStripMenuItemFs1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 行挿入ToolStripMenuItemFs1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 行削除ToolStripMenuItemFs1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopupMenu2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents コピーToolStripMenuItemFs2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 貼付けToolStripMenuItemFs2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 行挿入ToolStripMenuItemFs2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 行削除ToolStripMenuItemFs2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopupMenu3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents コピーToolStripMenuItemFs3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 貼付けToolStripMenuItemFs3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 行挿入ToolStripMenuItemFs3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 行削除ToolStripMenuItemFs3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
End Class
