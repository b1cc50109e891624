Partial Class frm横越流式_詳細入力
    Inherits System.Windows.Forms.Form

    'フォーム デザイナーで必要です。
    Private _components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.RadioButton33 = New System.Windows.Forms.RadioButton()
        Me.RadioButton34 = New System.Windows.Forms.RadioButton()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.RadioButton35 = New System.Windows.Forms.RadioButton()
        Me.RadioButton36 = New System.Windows.Forms.RadioButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Fs1 = New FarPoint.Win.Spread.FpSpread()
        Me.PopupMenu1 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.行挿入ToolStripMenuItemFs1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.行削除ToolStripMenuItemFs1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.Label205 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Fs2 = New FarPoint.Win.Spread.FpSpread()
        Me.PopupMenu9 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sheet2 = New FarPoint.Win.Spread.SheetView()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.RadioButton23 = New System.Windows.Forms.RadioButton()
        Me.RadioButton24 = New System.Windows.Forms.RadioButton()
        Me.RadioButton38 = New System.Windows.Forms.RadioButton()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Label206 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.RadioButton20 = New System.Windows.Forms.RadioButton()
        Me.RadioButton21 = New System.Windows.Forms.RadioButton()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Fs3 = New FarPoint.Win.Spread.FpSpread()
        Me.PopupMenu2 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.コピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ペーストToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sheet3 = New FarPoint.Win.Spread.SheetView()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.Label208 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Fs4 = New FarPoint.Win.Spread.FpSpread()
        Me.PopupMenu3 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.コピーToolStripMenuItemFs4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.貼付けToolStripMenuItemFs4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.行削除ToolStripMenuItemFs4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.行挿入ToolStripMenuItemFs4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sheet4 = New FarPoint.Win.Spread.SheetView()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Label209 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton32 = New System.Windows.Forms.RadioButton()
        Me.Fs8 = New FarPoint.Win.Spread.FpSpread()
        Me.Sheet8 = New FarPoint.Win.Spread.SheetView()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Fs5 = New FarPoint.Win.Spread.FpSpread()
        Me.PopupMenu4 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.コピーToolStripMenuItemFs5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.貼付けToolStripMenuItemFs5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.行削除ToolStripMenuItemFs5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.行挿入ToolStripMenuItemFs5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sheet5 = New FarPoint.Win.Spread.SheetView()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Label210 = New System.Windows.Forms.Label()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.RadioButton31 = New System.Windows.Forms.RadioButton()
        Me.RadioButton37 = New System.Windows.Forms.RadioButton()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.RadioButton22 = New System.Windows.Forms.RadioButton()
        Me.RadioButton30 = New System.Windows.Forms.RadioButton()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.RadioButton39 = New System.Windows.Forms.RadioButton()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Fs12 = New FarPoint.Win.Spread.FpSpread()
        Me.PopupMenu10 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sheet12 = New FarPoint.Win.Spread.SheetView()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.PictureBox20 = New System.Windows.Forms.PictureBox()
        Me.PictureBox21 = New System.Windows.Forms.PictureBox()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Label212 = New System.Windows.Forms.Label()
        Me.Label213 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.Fs7 = New FarPoint.Win.Spread.FpSpread()
        Me.PopupMenu5 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.コピーToolStripMenuItemFs67 = New System.Windows.Forms.ToolStripMenuItem()
        Me.貼付けToolStripMenuItemFs67 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.行削除ToolStripMenuItemFs67 = New System.Windows.Forms.ToolStripMenuItem()
        Me.行挿入ToolStripMenuItemFs67 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sheet7 = New FarPoint.Win.Spread.SheetView()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.SpreadTen = New FarPoint.Win.Spread.FpSpread()
        Me.Sheet10 = New FarPoint.Win.Spread.SheetView()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.PictureBox25 = New System.Windows.Forms.PictureBox()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.SpreadSheet6 = New FarPoint.Win.Spread.FpSpread()
        Me.Sheet6 = New FarPoint.Win.Spread.SheetView()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.SintouPL17 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.SintouPL01 = New System.Windows.Forms.Label()
        Me.SintouPT01 = New System.Windows.Forms.TextBox()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.SintouPL02 = New System.Windows.Forms.Label()
        Me.SintouPT02 = New System.Windows.Forms.TextBox()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.SintouPL03 = New System.Windows.Forms.Label()
        Me.SintouPT03 = New System.Windows.Forms.TextBox()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.SintouPL04 = New System.Windows.Forms.Label()
        Me.SintouPT04 = New System.Windows.Forms.TextBox()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.SintouPL05 = New System.Windows.Forms.Label()
        Me.SintouPT05 = New System.Windows.Forms.TextBox()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.SintouPL06 = New System.Windows.Forms.Label()
        Me.SintouPT06 = New System.Windows.Forms.TextBox()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.SintouPL07 = New System.Windows.Forms.Label()
        Me.SintouPT07 = New System.Windows.Forms.TextBox()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.SintouPL08 = New System.Windows.Forms.Label()
        Me.SintouPT08 = New System.Windows.Forms.TextBox()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.SintouPL09 = New System.Windows.Forms.Label()
        Me.SintouPT09 = New System.Windows.Forms.TextBox()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.SintouPL10 = New System.Windows.Forms.Label()
        Me.SintouPT10 = New System.Windows.Forms.TextBox()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.SintouPL11 = New System.Windows.Forms.Label()
        Me.SintouPT11 = New System.Windows.Forms.TextBox()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.SintouPL12 = New System.Windows.Forms.Label()
        Me.SintouPT12 = New System.Windows.Forms.TextBox()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.SintouPL13 = New System.Windows.Forms.Label()
        Me.SintouPT13 = New System.Windows.Forms.TextBox()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.SintouPL14 = New System.Windows.Forms.Label()
        Me.SintouPT14 = New System.Windows.Forms.TextBox()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.SintouPL15 = New System.Windows.Forms.Label()
        Me.SintouPT15 = New System.Windows.Forms.TextBox()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.SintouPL16 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.DimensionLabelB = New System.Windows.Forms.Label()
        Me.DimensionLabelH = New System.Windows.Forms.Label()
        Me.PictureBox23 = New System.Windows.Forms.PictureBox()
        Me.PictureBox24 = New System.Windows.Forms.PictureBox()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.SintouBWL = New System.Windows.Forms.Label()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.SintouHWL = New System.Windows.Forms.Label()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Label214 = New System.Windows.Forms.Label()
        Me.Label215 = New System.Windows.Forms.Label()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Fs9 = New FarPoint.Win.Spread.FpSpread()
        Me.Sheet9 = New FarPoint.Win.Spread.SheetView()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.HoryuPL01 = New System.Windows.Forms.Label()
        Me.HoryuPT01 = New System.Windows.Forms.TextBox()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.HoryuPL02 = New System.Windows.Forms.Label()
        Me.HoryuPT02 = New System.Windows.Forms.TextBox()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.HoryuPL03 = New System.Windows.Forms.Label()
        Me.HoryuPT03 = New System.Windows.Forms.TextBox()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.HoryuPL04 = New System.Windows.Forms.Label()
        Me.HoryuPT04 = New System.Windows.Forms.TextBox()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.HoryuPL05 = New System.Windows.Forms.Label()
        Me.HoryuPT05 = New System.Windows.Forms.TextBox()
        Me.Label193 = New System.Windows.Forms.Label()
        Me.HoryuPL06 = New System.Windows.Forms.Label()
        Me.HoryuPT06 = New System.Windows.Forms.TextBox()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.HoryuPL07 = New System.Windows.Forms.Label()
        Me.HoryuPT07 = New System.Windows.Forms.TextBox()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.HoryuPL08 = New System.Windows.Forms.Label()
        Me.HoryuPT08 = New System.Windows.Forms.TextBox()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.HoryuPL09 = New System.Windows.Forms.Label()
        Me.HoryuPT09 = New System.Windows.Forms.TextBox()
        Me.Label197 = New System.Windows.Forms.Label()
        Me.HoryuPL10 = New System.Windows.Forms.Label()
        Me.HoryuPT10 = New System.Windows.Forms.TextBox()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.HoryuPL11 = New System.Windows.Forms.Label()
        Me.HoryuPT11 = New System.Windows.Forms.TextBox()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.HoryuPL12 = New System.Windows.Forms.Label()
        Me.HoryuPT12 = New System.Windows.Forms.TextBox()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.HoryuPL13 = New System.Windows.Forms.Label()
        Me.HoryuPT13 = New System.Windows.Forms.TextBox()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.HoryuPL14 = New System.Windows.Forms.Label()
        Me.HoryuPT14 = New System.Windows.Forms.TextBox()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.HoryuPL15 = New System.Windows.Forms.Label()
        Me.HoryuPT15 = New System.Windows.Forms.TextBox()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.PictureBox26 = New System.Windows.Forms.PictureBox()
        Me.PictureBox27 = New System.Windows.Forms.PictureBox()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Label216 = New System.Windows.Forms.Label()
        Me.Label217 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Label218 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        CType(Me.Fs1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupMenu1.SuspendLayout()
        CType(Me.Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        CType(Me.Fs2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupMenu9.SuspendLayout()
        CType(Me.Sheet2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox15.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        CType(Me.Fs3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupMenu2.SuspendLayout()
        CType(Me.Sheet3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.Fs4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupMenu3.SuspendLayout()
        CType(Me.Sheet4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.Fs8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sheet8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fs5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupMenu4.SuspendLayout()
        CType(Me.Sheet5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        CType(Me.Fs12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupMenu10.SuspendLayout()
        CType(Me.Sheet12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        CType(Me.Fs7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupMenu5.SuspendLayout()
        CType(Me.Sheet7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpreadTen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sheet10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.SpreadSheet6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sheet6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox26.SuspendLayout()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        CType(Me.Fs9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sheet9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox27.SuspendLayout()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1248, 616)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.GroupBox17)
        Me.TabPage1.Controls.Add(Me.GroupBox18)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label124)
        Me.TabPage1.Controls.Add(Me.TextBox38)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.CheckBox4)
        Me.TabPage1.Controls.Add(Me.Fs1)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.ComboBox10)
        Me.TabPage1.Controls.Add(Me.CheckBox6)
        Me.TabPage1.Controls.Add(Me.Button18)
        Me.TabPage1.Controls.Add(Me.Label204)
        Me.TabPage1.Controls.Add(Me.Label205)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1240, 590)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "計算条件"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 12)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "調節池の型式"
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(120, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(300, 19)
        Me.Label9.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 43)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 12)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "池の属性（流入量）"
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Location = New System.Drawing.Point(120, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(300, 19)
        Me.Label13.TabIndex = 3
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(430, 15)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(282, 12)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "※ 型式と属性は「調節池の属性設定」で変更します"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.RadioButton33)
        Me.GroupBox17.Controls.Add(Me.RadioButton34)
        Me.GroupBox17.Location = New System.Drawing.Point(12, 74)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(520, 50)
        Me.GroupBox17.TabIndex = 5
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "調節池の計算方式"
        '
        'RadioButton33
        '
        Me.RadioButton33.AutoSize = True
        Me.RadioButton33.Location = New System.Drawing.Point(16, 22)
        Me.RadioButton33.Name = "RadioButton33"
        Me.RadioButton33.Size = New System.Drawing.Size(66, 16)
        Me.RadioButton33.TabIndex = 0
        Me.RadioButton33.TabStop = True
        Me.RadioButton33.Text = "モデル式"
        Me.RadioButton33.UseVisualStyleBackColor = True
        '
        'RadioButton34
        '
        Me.RadioButton34.AutoSize = True
        Me.RadioButton34.Location = New System.Drawing.Point(200, 22)
        Me.RadioButton34.Name = "RadioButton34"
        Me.RadioButton34.Size = New System.Drawing.Size(114, 16)
        Me.RadioButton34.TabIndex = 1
        Me.RadioButton34.TabStop = True
        Me.RadioButton34.Text = "県方式（堤塘型）"
        Me.RadioButton34.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.RadioButton35)
        Me.GroupBox18.Controls.Add(Me.RadioButton36)
        Me.GroupBox18.Location = New System.Drawing.Point(12, 134)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(520, 50)
        Me.GroupBox18.TabIndex = 6
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "流出量の計算方法"
        '
        'RadioButton35
        '
        Me.RadioButton35.AutoSize = True
        Me.RadioButton35.Location = New System.Drawing.Point(16, 22)
        Me.RadioButton35.Name = "RadioButton35"
        Me.RadioButton35.Size = New System.Drawing.Size(138, 16)
        Me.RadioButton35.TabIndex = 0
        Me.RadioButton35.TabStop = True
        Me.RadioButton35.Text = "降雨波形から計算する"
        Me.RadioButton35.UseVisualStyleBackColor = True
        '
        'RadioButton36
        '
        Me.RadioButton36.AutoSize = True
        Me.RadioButton36.Location = New System.Drawing.Point(200, 22)
        Me.RadioButton36.Name = "RadioButton36"
        Me.RadioButton36.Size = New System.Drawing.Size(198, 16)
        Me.RadioButton36.TabIndex = 1
        Me.RadioButton36.TabStop = True
        Me.RadioButton36.Text = "三角形ハイドログラフで計算する"
        Me.RadioButton36.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 207)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(168, 12)
        Me.Label17.TabIndex = 7
        Me.Label17.Text = "洪水到達時間（計算時間間隔）"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(212, 204)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(80, 19)
        Me.TextBox3.TabIndex = 8
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(296, 207)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(12, 12)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "分"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(12, 237)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(78, 12)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "許容放流量 Qc"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(212, 234)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(80, 19)
        Me.TextBox4.TabIndex = 11
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(296, 237)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 12)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "m3/s"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(12, 290)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(90, 12)
        Me.Label23.TabIndex = 13
        Me.Label23.Text = "■ 降雨継続時間"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(12, 317)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(72, 12)
        Me.Label124.TabIndex = 14
        Me.Label124.Text = "降雨継続時間"
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(212, 314)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(80, 19)
        Me.TextBox38.TabIndex = 15
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(296, 317)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(24, 12)
        Me.Label24.TabIndex = 16
        Me.Label24.Text = "時間"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(12, 344)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(342, 16)
        Me.CheckBox4.TabIndex = 17
        Me.CheckBox4.Text = "24時間を超える連続降雨として計算する（累加雨量を入力）"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'Fs1
        '
        Me.Fs1.AccessibleDescription = "Fs1, Sheet1, Row 0, Column 0"
        Me.Fs1.ContextMenuStrip = Me.PopupMenu1
        Me.Fs1.EditModeReplace = True
        Me.Fs1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fs1.Location = New System.Drawing.Point(12, 412)
        Me.Fs1.Name = "Fs1"
        Me.Fs1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Sheet1})
        Me.Fs1.Size = New System.Drawing.Size(300, 130)
        Me.Fs1.TabIndex = 18
        Me.Fs1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'PopupMenu1
        '
        Me.PopupMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.行挿入ToolStripMenuItemFs1, Me.ToolStripMenuItem2, Me.行削除ToolStripMenuItemFs1})
        Me.PopupMenu1.Name = "PopupMenu1"
        Me.PopupMenu1.Size = New System.Drawing.Size(111, 54)
        '
        '行挿入ToolStripMenuItemFs1
        '
        Me.行挿入ToolStripMenuItemFs1.Name = "行挿入ToolStripMenuItemFs1"
        Me.行挿入ToolStripMenuItemFs1.Size = New System.Drawing.Size(110, 22)
        Me.行挿入ToolStripMenuItemFs1.Text = "行挿入"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(107, 6)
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
        Me.Sheet1.SheetName = "Sheet1"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(54, 396)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(84, 12)
        Me.Label25.TabIndex = 19
        Me.Label25.Text = "継続時間(時間)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(164, 396)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 12)
        Me.Label26.TabIndex = 20
        Me.Label26.Text = "累加雨量(mm)"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = My.Resources.Resources.貯留施設
        Me.PictureBox1.Location = New System.Drawing.Point(700, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(520, 300)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Location = New System.Drawing.Point(700, 330)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(160, 20)
        Me.ComboBox10.TabIndex = 22
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(700, 360)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(114, 16)
        Me.CheckBox6.TabIndex = 23
        Me.CheckBox6.Text = "比流量で計算する"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button18.Image = My.Resources.Resources.次画面
        Me.Button18.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button18.Location = New System.Drawing.Point(1155, 530)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(69, 46)
        Me.Button18.TabIndex = 24
        Me.Button18.Text = "次画面"
        Me.Button18.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.Location = New System.Drawing.Point(12, 366)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(414, 12)
        Me.Label204.TabIndex = 25
        Me.Label204.Text = "※ 連続降雨では24時間までを降雨強度式で、その後を累加雨量で計算します"
        '
        'Label205
        '
        Me.Label205.AutoSize = True
        Me.Label205.Location = New System.Drawing.Point(330, 237)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(234, 12)
        Me.Label205.TabIndex = 26
        Me.Label205.Text = "※ 許容放流量は放流施設の検討に使います"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox16)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.Fs2)
        Me.TabPage2.Controls.Add(Me.Label44)
        Me.TabPage2.Controls.Add(Me.Label50)
        Me.TabPage2.Controls.Add(Me.Label51)
        Me.TabPage2.Controls.Add(Me.Label52)
        Me.TabPage2.Controls.Add(Me.Label53)
        Me.TabPage2.Controls.Add(Me.Label54)
        Me.TabPage2.Controls.Add(Me.Label55)
        Me.TabPage2.Controls.Add(Me.Label56)
        Me.TabPage2.Controls.Add(Me.Label57)
        Me.TabPage2.Controls.Add(Me.GroupBox15)
        Me.TabPage2.Controls.Add(Me.Label58)
        Me.TabPage2.Controls.Add(Me.TextBox14)
        Me.TabPage2.Controls.Add(Me.Label59)
        Me.TabPage2.Controls.Add(Me.Label60)
        Me.TabPage2.Controls.Add(Me.TextBox15)
        Me.TabPage2.Controls.Add(Me.Label61)
        Me.TabPage2.Controls.Add(Me.Label62)
        Me.TabPage2.Controls.Add(Me.TextBox16)
        Me.TabPage2.Controls.Add(Me.Label63)
        Me.TabPage2.Controls.Add(Me.Button19)
        Me.TabPage2.Controls.Add(Me.Button12)
        Me.TabPage2.Controls.Add(Me.Label206)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1240, 590)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "貯留処理区域"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.RadioButton11)
        Me.GroupBox16.Controls.Add(Me.RadioButton12)
        Me.GroupBox16.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(520, 50)
        Me.GroupBox16.TabIndex = 0
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "貯留処理区域"
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(16, 22)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(186, 16)
        Me.RadioButton11.TabIndex = 0
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "処理区域からの流出を計算する"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(280, 22)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(90, 16)
        Me.RadioButton12.TabIndex = 1
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "処理区域なし"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(12, 76)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(210, 12)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "■ 処理区域の内訳（面積と流出係数）"
        '
        'Fs2
        '
        Me.Fs2.AccessibleDescription = "Fs2, Sheet2, Row 0, Column 0"
        Me.Fs2.ContextMenuStrip = Me.PopupMenu9
        Me.Fs2.EditModeReplace = True
        Me.Fs2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fs2.Location = New System.Drawing.Point(12, 116)
        Me.Fs2.Name = "Fs2"
        Me.Fs2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Sheet2})
        Me.Fs2.Size = New System.Drawing.Size(460, 300)
        Me.Fs2.TabIndex = 2
        Me.Fs2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'PopupMenu9
        '
        Me.PopupMenu9.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.PopupMenu9.Name = "PopupMenu9"
        Me.PopupMenu9.Size = New System.Drawing.Size(111, 48)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItem3.Text = "行挿入"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItem4.Text = "行削除"
        '
        'Sheet2
        '
        Me.Sheet2.Reset()
        Me.Sheet2.SheetName = "Sheet1"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(54, 100)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(48, 12)
        Me.Label44.TabIndex = 3
        Me.Label44.Text = "土地利用"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(254, 100)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(48, 12)
        Me.Label50.TabIndex = 4
        Me.Label50.Text = "面積(ha)"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(354, 100)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(48, 12)
        Me.Label51.TabIndex = 5
        Me.Label51.Text = "流出係数"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(12, 424)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(366, 12)
        Me.Label52.TabIndex = 6
        Me.Label52.Text = "※ 処理区域面積は内訳の合計、流出係数は面積による加重平均です"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(500, 119)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(84, 12)
        Me.Label53.TabIndex = 7
        Me.Label53.Text = "処理区域面積 A"
        '
        'Label54
        '
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label54.Location = New System.Drawing.Point(670, 116)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(80, 19)
        Me.Label54.TabIndex = 8
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(754, 119)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(12, 12)
        Me.Label55.TabIndex = 9
        Me.Label55.Text = "ha"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(500, 149)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(84, 12)
        Me.Label56.TabIndex = 10
        Me.Label56.Text = "平均流出係数 f"
        '
        'Label57
        '
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label57.Location = New System.Drawing.Point(670, 146)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(80, 19)
        Me.Label57.TabIndex = 11
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.RadioButton23)
        Me.GroupBox15.Controls.Add(Me.RadioButton24)
        Me.GroupBox15.Controls.Add(Me.RadioButton38)
        Me.GroupBox15.Location = New System.Drawing.Point(500, 190)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(520, 96)
        Me.GroupBox15.TabIndex = 12
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "浸透のモデル（水路貯留型）"
        '
        'RadioButton23
        '
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.Location = New System.Drawing.Point(16, 22)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(114, 16)
        Me.RadioButton23.TabIndex = 0
        Me.RadioButton23.TabStop = True
        Me.RadioButton23.Text = "盛土部からの浸透"
        Me.RadioButton23.UseVisualStyleBackColor = True
        '
        'RadioButton24
        '
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.Location = New System.Drawing.Point(16, 46)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(102, 16)
        Me.RadioButton24.TabIndex = 1
        Me.RadioButton24.TabStop = True
        Me.RadioButton24.Text = "池底からの浸透"
        Me.RadioButton24.UseVisualStyleBackColor = True
        '
        'RadioButton38
        '
        Me.RadioButton38.AutoSize = True
        Me.RadioButton38.Location = New System.Drawing.Point(16, 70)
        Me.RadioButton38.Name = "RadioButton38"
        Me.RadioButton38.Size = New System.Drawing.Size(174, 16)
        Me.RadioButton38.TabIndex = 2
        Me.RadioButton38.TabStop = True
        Me.RadioButton38.Text = "目地からの浸透（空隙貯留）"
        Me.RadioButton38.UseVisualStyleBackColor = True
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(500, 303)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(48, 12)
        Me.Label58.TabIndex = 13
        Me.Label58.Text = "浸透能力"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(670, 300)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(80, 19)
        Me.TextBox14.TabIndex = 14
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(754, 303)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(30, 12)
        Me.Label59.TabIndex = 15
        Me.Label59.Text = "m3/hr"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(500, 333)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(60, 12)
        Me.Label60.TabIndex = 16
        Me.Label60.Text = "空隙貯留量"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(670, 330)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(80, 19)
        Me.TextBox15.TabIndex = 17
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(754, 333)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(12, 12)
        Me.Label61.TabIndex = 18
        Me.Label61.Text = "m3"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(500, 363)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(48, 12)
        Me.Label62.TabIndex = 19
        Me.Label62.Text = "水路延長"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(670, 360)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(80, 19)
        Me.TextBox16.TabIndex = 20
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(754, 363)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(6, 12)
        Me.Label63.TabIndex = 21
        Me.Label63.Text = "m"
        '
        'Button19
        '
        Me.Button19.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button19.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button19.Image = My.Resources.Resources.前画面
        Me.Button19.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button19.Location = New System.Drawing.Point(1080, 530)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(69, 46)
        Me.Button19.TabIndex = 22
        Me.Button19.Text = "前画面"
        Me.Button19.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button12.Image = My.Resources.Resources.次画面
        Me.Button12.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button12.Location = New System.Drawing.Point(1155, 530)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(69, 46)
        Me.Button12.TabIndex = 23
        Me.Button12.Text = "次画面"
        Me.Button12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Label206
        '
        Me.Label206.AutoSize = True
        Me.Label206.Location = New System.Drawing.Point(500, 394)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(246, 12)
        Me.Label206.TabIndex = 24
        Me.Label206.Text = "※ 浸透のモデルは水路貯留型の池で使います"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.GroupBox20)
        Me.TabPage3.Controls.Add(Me.GroupBox21)
        Me.TabPage3.Controls.Add(Me.Button14)
        Me.TabPage3.Controls.Add(Me.Button29)
        Me.TabPage3.Controls.Add(Me.Label207)
        Me.TabPage3.Controls.Add(Me.Label208)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1240, 590)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "降雨条件"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label64)
        Me.GroupBox7.Controls.Add(Me.ComboBox2)
        Me.GroupBox7.Controls.Add(Me.Label65)
        Me.GroupBox7.Controls.Add(Me.Label66)
        Me.GroupBox7.Controls.Add(Me.ComboBox9)
        Me.GroupBox7.Controls.Add(Me.GroupBox19)
        Me.GroupBox7.Controls.Add(Me.Label67)
        Me.GroupBox7.Controls.Add(Me.Label68)
        Me.GroupBox7.Controls.Add(Me.Label69)
        Me.GroupBox7.Controls.Add(Me.Label70)
        Me.GroupBox7.Controls.Add(Me.Label71)
        Me.GroupBox7.Controls.Add(Me.TextBox19)
        Me.GroupBox7.Controls.Add(Me.TextBox20)
        Me.GroupBox7.Controls.Add(Me.TextBox22)
        Me.GroupBox7.Controls.Add(Me.TextBox24)
        Me.GroupBox7.Controls.Add(Me.CheckBox9)
        Me.GroupBox7.Controls.Add(Me.Label72)
        Me.GroupBox7.Controls.Add(Me.TextBox25)
        Me.GroupBox7.Controls.Add(Me.TextBox26)
        Me.GroupBox7.Controls.Add(Me.TextBox27)
        Me.GroupBox7.Controls.Add(Me.TextBox28)
        Me.GroupBox7.Controls.Add(Me.Label73)
        Me.GroupBox7.Controls.Add(Me.ComboBox3)
        Me.GroupBox7.Controls.Add(Me.Label76)
        Me.GroupBox7.Controls.Add(Me.TextBox29)
        Me.GroupBox7.Controls.Add(Me.Label77)
        Me.GroupBox7.Controls.Add(Me.Label78)
        Me.GroupBox7.Controls.Add(Me.Label79)
        Me.GroupBox7.Controls.Add(Me.PictureBox12)
        Me.GroupBox7.Controls.Add(Me.PictureBox13)
        Me.GroupBox7.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(600, 330)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "降雨強度式"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(12, 25)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(60, 12)
        Me.Label64.TabIndex = 0
        Me.Label64.Text = "確率年　1/"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(182, 22)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(80, 20)
        Me.ComboBox2.TabIndex = 1
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(266, 25)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(12, 12)
        Me.Label65.TabIndex = 2
        Me.Label65.Text = "年"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(12, 53)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(36, 12)
        Me.Label66.TabIndex = 3
        Me.Label66.Text = "式の型"
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Items.AddRange(New Object() {"タルボット型　I＝a／(t^(n/m)＋b)", "シャーマン型　I＝a／(t＋b)^(n/m)", "久野・石黒型　I＝a／(√t＋b)^(n/m)", "山梨型　I＝a・(b／t)^(n/m)"})
        Me.ComboBox9.Location = New System.Drawing.Point(182, 50)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(260, 20)
        Me.ComboBox9.TabIndex = 4
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.RadioButton20)
        Me.GroupBox19.Controls.Add(Me.RadioButton21)
        Me.GroupBox19.Location = New System.Drawing.Point(12, 78)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(250, 44)
        Me.GroupBox19.TabIndex = 5
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "t の単位"
        '
        'RadioButton20
        '
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.Location = New System.Drawing.Point(16, 18)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(30, 16)
        Me.RadioButton20.TabIndex = 0
        Me.RadioButton20.TabStop = True
        Me.RadioButton20.Text = "分"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'RadioButton21
        '
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.Location = New System.Drawing.Point(120, 18)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(42, 16)
        Me.RadioButton21.TabIndex = 1
        Me.RadioButton21.TabStop = True
        Me.RadioButton21.Text = "時間"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(126, 132)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(6, 12)
        Me.Label67.TabIndex = 6
        Me.Label67.Text = "a"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(216, 132)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(6, 12)
        Me.Label68.TabIndex = 7
        Me.Label68.Text = "b"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(306, 132)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(6, 12)
        Me.Label69.TabIndex = 8
        Me.Label69.Text = "n"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(396, 132)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(6, 12)
        Me.Label70.TabIndex = 9
        Me.Label70.Text = "m"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(12, 151)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(24, 12)
        Me.Label71.TabIndex = 10
        Me.Label71.Text = "式１"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(90, 148)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(80, 19)
        Me.TextBox19.TabIndex = 11
        Me.TextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(180, 148)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(80, 19)
        Me.TextBox20.TabIndex = 12
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(270, 148)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(80, 19)
        Me.TextBox22.TabIndex = 13
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(360, 148)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(80, 19)
        Me.TextBox24.TabIndex = 14
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(12, 178)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(102, 16)
        Me.CheckBox9.TabIndex = 15
        Me.CheckBox9.Text = "２式を使用する"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(12, 203)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(24, 12)
        Me.Label72.TabIndex = 16
        Me.Label72.Text = "式２"
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(90, 200)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(80, 19)
        Me.TextBox25.TabIndex = 17
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(180, 200)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(80, 19)
        Me.TextBox26.TabIndex = 18
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(270, 200)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(80, 19)
        Me.TextBox27.TabIndex = 19
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(360, 200)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(80, 19)
        Me.TextBox28.TabIndex = 20
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(12, 233)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(84, 12)
        Me.Label73.TabIndex = 21
        Me.Label73.Text = "２式の合成方法"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(182, 230)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(140, 20)
        Me.ComboBox3.TabIndex = 22
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(12, 261)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(72, 12)
        Me.Label76.TabIndex = 23
        Me.Label76.Text = "式の切替時間"
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(182, 258)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(80, 19)
        Me.TextBox29.TabIndex = 24
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(266, 261)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(12, 12)
        Me.Label77.TabIndex = 25
        Me.Label77.Text = "分"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(12, 292)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(0, 12)
        Me.Label78.TabIndex = 26
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(12, 310)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(270, 12)
        Me.Label79.TabIndex = 27
        Me.Label79.Text = "※ 式２は切替時間の後に使います（２式の併用）"
        '
        'PictureBox12
        '
        Me.PictureBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox12.Image = My.Resources.Resources.降雨式_一般_
        Me.PictureBox12.Location = New System.Drawing.Point(450, 20)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(140, 100)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox12.TabIndex = 28
        Me.PictureBox12.TabStop = False
        '
        'PictureBox13
        '
        Me.PictureBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox13.Image = My.Resources.Resources.中央集中
        Me.PictureBox13.Location = New System.Drawing.Point(450, 128)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(140, 100)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox13.TabIndex = 29
        Me.PictureBox13.TabStop = False
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.Label80)
        Me.GroupBox20.Controls.Add(Me.ComboBox6)
        Me.GroupBox20.Controls.Add(Me.Label81)
        Me.GroupBox20.Controls.Add(Me.TextBox17)
        Me.GroupBox20.Controls.Add(Me.Label82)
        Me.GroupBox20.Controls.Add(Me.Label83)
        Me.GroupBox20.Controls.Add(Me.TextBox18)
        Me.GroupBox20.Controls.Add(Me.Label84)
        Me.GroupBox20.Location = New System.Drawing.Point(12, 346)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(600, 120)
        Me.GroupBox20.TabIndex = 1
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "降雨波形"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(12, 25)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(48, 12)
        Me.Label80.TabIndex = 0
        Me.Label80.Text = "波形の型"
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"前方集中", "中央集中（後方から並べる）", "中央集中（前方から並べる）", "後方集中", "ピーク位置を指定", "実績降雨"})
        Me.ComboBox6.Location = New System.Drawing.Point(182, 22)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(260, 20)
        Me.ComboBox6.TabIndex = 1
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(12, 55)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(96, 12)
        Me.Label81.TabIndex = 2
        Me.Label81.Text = "ピーク位置の比率"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(182, 52)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(80, 19)
        Me.TextBox17.TabIndex = 3
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(266, 55)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(48, 12)
        Me.Label82.TabIndex = 4
        Me.Label82.Text = "（0～1）"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(12, 85)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(60, 12)
        Me.Label83.TabIndex = 5
        Me.Label83.Text = "降雨の倍率"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(182, 82)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(80, 19)
        Me.TextBox18.TabIndex = 6
        Me.TextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(266, 85)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(12, 12)
        Me.Label84.TabIndex = 7
        Me.Label84.Text = "倍"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Label85)
        Me.GroupBox21.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox21.Controls.Add(Me.Label86)
        Me.GroupBox21.Controls.Add(Me.TextBox13)
        Me.GroupBox21.Controls.Add(Me.Label87)
        Me.GroupBox21.Controls.Add(Me.Fs3)
        Me.GroupBox21.Controls.Add(Me.Label88)
        Me.GroupBox21.Controls.Add(Me.Label89)
        Me.GroupBox21.Controls.Add(Me.Label90)
        Me.GroupBox21.Controls.Add(Me.Label91)
        Me.GroupBox21.Controls.Add(Me.Label92)
        Me.GroupBox21.Controls.Add(Me.Label93)
        Me.GroupBox21.Controls.Add(Me.ListBox2)
        Me.GroupBox21.Controls.Add(Me.Button13)
        Me.GroupBox21.Controls.Add(Me.Button15)
        Me.GroupBox21.Controls.Add(Me.Button16)
        Me.GroupBox21.Location = New System.Drawing.Point(624, 8)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(600, 458)
        Me.GroupBox21.TabIndex = 2
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "実績降雨"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(12, 25)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(48, 12)
        Me.Label85.TabIndex = 0
        Me.Label85.Text = "開始日時"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "yyyy/MM/dd HH:mm"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(120, 22)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(160, 19)
        Me.DateTimePicker1.TabIndex = 1
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(12, 53)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(48, 12)
        Me.Label86.TabIndex = 2
        Me.Label86.Text = "時間間隔"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(120, 50)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(60, 19)
        Me.TextBox13.TabIndex = 3
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(184, 53)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(12, 12)
        Me.Label87.TabIndex = 4
        Me.Label87.Text = "分"
        '
        'Fs3
        '
        Me.Fs3.AccessibleDescription = "Fs3, Sheet3, Row 0, Column 0"
        Me.Fs3.ContextMenuStrip = Me.PopupMenu2
        Me.Fs3.EditModeReplace = True
        Me.Fs3.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fs3.Location = New System.Drawing.Point(12, 100)
        Me.Fs3.Name = "Fs3"
        Me.Fs3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Sheet3})
        Me.Fs3.Size = New System.Drawing.Size(300, 300)
        Me.Fs3.TabIndex = 5
        Me.Fs3.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'PopupMenu2
        '
        Me.PopupMenu2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.コピーToolStripMenuItem, Me.ペーストToolStripMenuItem})
        Me.PopupMenu2.Name = "PopupMenu2"
        Me.PopupMenu2.Size = New System.Drawing.Size(111, 48)
        '
        'コピーToolStripMenuItem
        '
        Me.コピーToolStripMenuItem.Name = "コピーToolStripMenuItem"
        Me.コピーToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.コピーToolStripMenuItem.Text = "コピー"
        '
        'ペーストToolStripMenuItem
        '
        Me.ペーストToolStripMenuItem.Name = "ペーストToolStripMenuItem"
        Me.ペーストToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.ペーストToolStripMenuItem.Text = "ペースト"
        '
        'Sheet3
        '
        Me.Sheet3.Reset()
        Me.Sheet3.SheetName = "Sheet1"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(54, 84)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(24, 12)
        Me.Label88.TabIndex = 6
        Me.Label88.Text = "時刻"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(184, 84)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(48, 12)
        Me.Label89.TabIndex = 7
        Me.Label89.Text = "雨量(mm)"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(12, 413)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(36, 12)
        Me.Label90.TabIndex = 8
        Me.Label90.Text = "総雨量"
        '
        'Label91
        '
        Me.Label91.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label91.Location = New System.Drawing.Point(120, 410)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(80, 19)
        Me.Label91.TabIndex = 9
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(204, 413)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(12, 12)
        Me.Label92.TabIndex = 10
        Me.Label92.Text = "mm"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(330, 84)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(144, 12)
        Me.Label93.TabIndex = 11
        Me.Label93.Text = "実績降雨ファイル（.ARF）"
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 12
        Me.ListBox2.Location = New System.Drawing.Point(330, 100)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(250, 244)
        Me.ListBox2.TabIndex = 12
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(330, 354)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(78, 30)
        Me.Button13.TabIndex = 13
        Me.Button13.Text = "読込"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(416, 354)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(78, 30)
        Me.Button15.TabIndex = 14
        Me.Button15.Text = "保存"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(502, 354)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(78, 30)
        Me.Button16.TabIndex = 15
        Me.Button16.Text = "削除"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button14.Image = My.Resources.Resources.前画面
        Me.Button14.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button14.Location = New System.Drawing.Point(1080, 530)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(69, 46)
        Me.Button14.TabIndex = 3
        Me.Button14.Text = "前画面"
        Me.Button14.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button29
        '
        Me.Button29.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button29.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button29.Image = My.Resources.Resources.次画面
        Me.Button29.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button29.Location = New System.Drawing.Point(1155, 530)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(69, 46)
        Me.Button29.TabIndex = 4
        Me.Button29.Text = "次画面"
        Me.Button29.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button29.UseVisualStyleBackColor = False
        '
        'Label207
        '
        Me.Label207.AutoSize = True
        Me.Label207.Location = New System.Drawing.Point(12, 476)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(282, 12)
        Me.Label207.TabIndex = 5
        Me.Label207.Text = "※ 実績降雨は時間間隔ごとの雨量(mm)を入力します"
        '
        'Label208
        '
        Me.Label208.AutoSize = True
        Me.Label208.Location = New System.Drawing.Point(12, 496)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(342, 12)
        Me.Label208.TabIndex = 6
        Me.Label208.Text = "※ ファイルを選んで［読込］を押すと実績降雨を取り込みます"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label94)
        Me.TabPage4.Controls.Add(Me.Label95)
        Me.TabPage4.Controls.Add(Me.TextBox12)
        Me.TabPage4.Controls.Add(Me.Label96)
        Me.TabPage4.Controls.Add(Me.Label97)
        Me.TabPage4.Controls.Add(Me.Label98)
        Me.TabPage4.Controls.Add(Me.Label99)
        Me.TabPage4.Controls.Add(Me.Label100)
        Me.TabPage4.Controls.Add(Me.Label101)
        Me.TabPage4.Controls.Add(Me.Label102)
        Me.TabPage4.Controls.Add(Me.Fs4)
        Me.TabPage4.Controls.Add(Me.Label103)
        Me.TabPage4.Controls.Add(Me.Label104)
        Me.TabPage4.Controls.Add(Me.Button30)
        Me.TabPage4.Controls.Add(Me.Button31)
        Me.TabPage4.Controls.Add(Me.PictureBox2)
        Me.TabPage4.Controls.Add(Me.Button32)
        Me.TabPage4.Controls.Add(Me.Button33)
        Me.TabPage4.Controls.Add(Me.Label209)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1240, 590)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "河道に入る流量"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(12, 12)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(654, 12)
        Me.Label94.TabIndex = 0
        Me.Label94.Text = "※ 池の属性が「ハイドロファイル」の池で入力します。降雨から計算する池では入力できません（流入量はハイドロファイル出力で確かめます）。"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(12, 43)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(48, 12)
        Me.Label95.TabIndex = 1
        Me.Label95.Text = "時間間隔"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(132, 40)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(80, 19)
        Me.TextBox12.TabIndex = 2
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(216, 43)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(12, 12)
        Me.Label96.TabIndex = 3
        Me.Label96.Text = "分"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(12, 73)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(48, 12)
        Me.Label97.TabIndex = 4
        Me.Label97.Text = "継続時間"
        '
        'Label98
        '
        Me.Label98.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label98.Location = New System.Drawing.Point(132, 70)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(80, 19)
        Me.Label98.TabIndex = 5
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(216, 73)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(24, 12)
        Me.Label99.TabIndex = 6
        Me.Label99.Text = "時間"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(12, 103)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(60, 12)
        Me.Label100.TabIndex = 7
        Me.Label100.Text = "ピーク流量"
        '
        'Label101
        '
        Me.Label101.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label101.Location = New System.Drawing.Point(132, 100)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(80, 19)
        Me.Label101.TabIndex = 8
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(216, 103)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(24, 12)
        Me.Label102.TabIndex = 9
        Me.Label102.Text = "m3/s"
        '
        'Fs4
        '
        Me.Fs4.AccessibleDescription = "Fs4, Sheet4, Row 0, Column 0"
        Me.Fs4.ContextMenuStrip = Me.PopupMenu3
        Me.Fs4.EditModeReplace = True
        Me.Fs4.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fs4.Location = New System.Drawing.Point(12, 150)
        Me.Fs4.Name = "Fs4"
        Me.Fs4.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Sheet4})
        Me.Fs4.Size = New System.Drawing.Size(320, 400)
        Me.Fs4.TabIndex = 10
        Me.Fs4.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'PopupMenu3
        '
        Me.PopupMenu3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.コピーToolStripMenuItemFs4, Me.貼付けToolStripMenuItemFs4, Me.ToolStripMenuItem1, Me.行削除ToolStripMenuItemFs4, Me.行挿入ToolStripMenuItemFs4})
        Me.PopupMenu3.Name = "PopupMenu3"
        Me.PopupMenu3.Size = New System.Drawing.Size(111, 98)
        '
        'コピーToolStripMenuItemFs4
        '
        Me.コピーToolStripMenuItemFs4.Name = "コピーToolStripMenuItemFs4"
        Me.コピーToolStripMenuItemFs4.Size = New System.Drawing.Size(110, 22)
        Me.コピーToolStripMenuItemFs4.Text = "コピー"
        '
        '貼付けToolStripMenuItemFs4
        '
        Me.貼付けToolStripMenuItemFs4.Name = "貼付けToolStripMenuItemFs4"
        Me.貼付けToolStripMenuItemFs4.Size = New System.Drawing.Size(110, 22)
        Me.貼付けToolStripMenuItemFs4.Text = "貼付け"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(107, 6)
        '
        '行削除ToolStripMenuItemFs4
        '
        Me.行削除ToolStripMenuItemFs4.Name = "行削除ToolStripMenuItemFs4"
        Me.行削除ToolStripMenuItemFs4.Size = New System.Drawing.Size(110, 22)
        Me.行削除ToolStripMenuItemFs4.Text = "行削除"
        '
        '行挿入ToolStripMenuItemFs4
        '
        Me.行挿入ToolStripMenuItemFs4.Name = "行挿入ToolStripMenuItemFs4"
        Me.行挿入ToolStripMenuItemFs4.Size = New System.Drawing.Size(110, 22)
        Me.行挿入ToolStripMenuItemFs4.Text = "行挿入"
        '
        'Sheet4
        '
        Me.Sheet4.Reset()
        Me.Sheet4.SheetName = "Sheet1"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(54, 134)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(48, 12)
        Me.Label103.TabIndex = 11
        Me.Label103.Text = "時間(分)"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(164, 134)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(60, 12)
        Me.Label104.TabIndex = 12
        Me.Label104.Text = "流量(m3/s)"
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(360, 150)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(160, 30)
        Me.Button30.TabIndex = 13
        Me.Button30.Text = "ハイドロファイル読込"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(360, 190)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(160, 30)
        Me.Button31.TabIndex = 14
        Me.Button31.Text = "ハイドロファイル保存"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = My.Resources.Resources.計算開始河道_流量入力
        Me.PictureBox2.Location = New System.Drawing.Point(640, 40)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(500, 300)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 15
        Me.PictureBox2.TabStop = False
        '
        'Button32
        '
        Me.Button32.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button32.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button32.Image = My.Resources.Resources.前画面
        Me.Button32.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button32.Location = New System.Drawing.Point(1080, 530)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(69, 46)
        Me.Button32.TabIndex = 16
        Me.Button32.Text = "前画面"
        Me.Button32.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button32.UseVisualStyleBackColor = False
        '
        'Button33
        '
        Me.Button33.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button33.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button33.Image = My.Resources.Resources.次画面
        Me.Button33.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button33.Location = New System.Drawing.Point(1155, 530)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(69, 46)
        Me.Button33.TabIndex = 17
        Me.Button33.Text = "次画面"
        Me.Button33.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button33.UseVisualStyleBackColor = False
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.Location = New System.Drawing.Point(360, 240)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(252, 12)
        Me.Label209.TabIndex = 18
        Me.Label209.Text = "※ 流量は 0 分から時間間隔ごとに入力します"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox22)
        Me.TabPage5.Controls.Add(Me.Label115)
        Me.TabPage5.Controls.Add(Me.ComboBox4)
        Me.TabPage5.Controls.Add(Me.CheckBox7)
        Me.TabPage5.Controls.Add(Me.GroupBox5)
        Me.TabPage5.Controls.Add(Me.Fs8)
        Me.TabPage5.Controls.Add(Me.Label116)
        Me.TabPage5.Controls.Add(Me.Label117)
        Me.TabPage5.Controls.Add(Me.PictureBox3)
        Me.TabPage5.Controls.Add(Me.PictureBox4)
        Me.TabPage5.Controls.Add(Me.Label74)
        Me.TabPage5.Controls.Add(Me.Label75)
        Me.TabPage5.Controls.Add(Me.PictureBox14)
        Me.TabPage5.Controls.Add(Me.PictureBox15)
        Me.TabPage5.Controls.Add(Me.PictureBox16)
        Me.TabPage5.Controls.Add(Me.Label118)
        Me.TabPage5.Controls.Add(Me.Label119)
        Me.TabPage5.Controls.Add(Me.ComboBox1)
        Me.TabPage5.Controls.Add(Me.Label120)
        Me.TabPage5.Controls.Add(Me.Fs5)
        Me.TabPage5.Controls.Add(Me.Label121)
        Me.TabPage5.Controls.Add(Me.Label122)
        Me.TabPage5.Controls.Add(Me.Button34)
        Me.TabPage5.Controls.Add(Me.Button35)
        Me.TabPage5.Controls.Add(Me.Label210)
        Me.TabPage5.Controls.Add(Me.Label211)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1240, 590)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "横越流堰条件"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.Label105)
        Me.GroupBox22.Controls.Add(Me.TextBox21)
        Me.GroupBox22.Controls.Add(Me.Label106)
        Me.GroupBox22.Controls.Add(Me.Label107)
        Me.GroupBox22.Controls.Add(Me.TextBox23)
        Me.GroupBox22.Controls.Add(Me.Label108)
        Me.GroupBox22.Controls.Add(Me.Label109)
        Me.GroupBox22.Controls.Add(Me.TextBox30)
        Me.GroupBox22.Controls.Add(Me.Label110)
        Me.GroupBox22.Controls.Add(Me.Label111)
        Me.GroupBox22.Controls.Add(Me.TextBox31)
        Me.GroupBox22.Controls.Add(Me.Label112)
        Me.GroupBox22.Controls.Add(Me.Label113)
        Me.GroupBox22.Controls.Add(Me.TextBox2)
        Me.GroupBox22.Controls.Add(Me.Label114)
        Me.GroupBox22.Controls.Add(Me.TextBox34)
        Me.GroupBox22.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(520, 216)
        Me.GroupBox22.TabIndex = 0
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "横越流堰"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(12, 27)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(132, 12)
        Me.Label105.TabIndex = 0
        Me.Label105.Text = "河床高（越流堰下流端）"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(212, 24)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(80, 19)
        Me.TextBox21.TabIndex = 1
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(296, 27)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(6, 12)
        Me.Label106.TabIndex = 2
        Me.Label106.Text = "m"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(12, 57)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(72, 12)
        Me.Label107.TabIndex = 3
        Me.Label107.Text = "越流堰天端高"
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(212, 54)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(80, 19)
        Me.TextBox23.TabIndex = 4
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(296, 57)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(6, 12)
        Me.Label108.TabIndex = 5
        Me.Label108.Text = "m"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(12, 87)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(96, 12)
        Me.Label109.TabIndex = 6
        Me.Label109.Text = "河川の計画高水位"
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(212, 84)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(80, 19)
        Me.TextBox30.TabIndex = 7
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(296, 87)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(6, 12)
        Me.Label110.TabIndex = 8
        Me.Label110.Text = "m"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(12, 117)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(48, 12)
        Me.Label111.TabIndex = 9
        Me.Label111.Text = "越流堰長"
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(212, 114)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(80, 19)
        Me.TextBox31.TabIndex = 10
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(296, 117)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(6, 12)
        Me.Label112.TabIndex = 11
        Me.Label112.Text = "m"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(12, 147)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(84, 12)
        Me.Label113.TabIndex = 12
        Me.Label113.Text = "限界フルード数"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(212, 144)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(80, 19)
        Me.TextBox2.TabIndex = 13
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(12, 177)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(108, 12)
        Me.Label114.TabIndex = 14
        Me.Label114.Text = "流速水頭の補正係数"
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(212, 174)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(80, 19)
        Me.TextBox34.TabIndex = 15
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(12, 243)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(48, 12)
        Me.Label115.TabIndex = 1
        Me.Label115.Text = "越流係数"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"No.1", "No.2", "No.3", "No.4", "No.5"})
        Me.ComboBox4.Location = New System.Drawing.Point(212, 240)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(100, 20)
        Me.ComboBox4.TabIndex = 2
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(330, 242)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(138, 16)
        Me.CheckBox7.TabIndex = 3
        Me.CheckBox7.Text = "本間公式の補正を行う"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RadioButton8)
        Me.GroupBox5.Controls.Add(Me.RadioButton9)
        Me.GroupBox5.Controls.Add(Me.RadioButton10)
        Me.GroupBox5.Controls.Add(Me.RadioButton32)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 270)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(520, 110)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "越流公式"
        '
        'RadioButton8
        '
        Me.RadioButton8.Image = My.Resources.Resources.完全越流公式
        Me.RadioButton8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButton8.Location = New System.Drawing.Point(16, 22)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(126, 24)
        Me.RadioButton8.TabIndex = 0
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "完全越流"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.Image = My.Resources.Resources.不完全越流公式
        Me.RadioButton9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButton9.Location = New System.Drawing.Point(16, 48)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(138, 24)
        Me.RadioButton9.TabIndex = 1
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "不完全越流"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.Image = My.Resources.Resources.潜り越流公式
        Me.RadioButton10.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButton10.Location = New System.Drawing.Point(16, 74)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(138, 24)
        Me.RadioButton10.TabIndex = 2
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "もぐり越流"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton32
        '
        Me.RadioButton32.Image = My.Resources.Resources.堰の流量係数の選択
        Me.RadioButton32.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButton32.Location = New System.Drawing.Point(260, 22)
        Me.RadioButton32.Name = "RadioButton32"
        Me.RadioButton32.Size = New System.Drawing.Size(186, 24)
        Me.RadioButton32.TabIndex = 3
        Me.RadioButton32.TabStop = True
        Me.RadioButton32.Text = "水位により判定する"
        Me.RadioButton32.UseVisualStyleBackColor = True
        '
        'Fs8
        '
        Me.Fs8.AccessibleDescription = "Fs8, Sheet8, Row 0, Column 0"
        Me.Fs8.EditModeReplace = True
        Me.Fs8.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fs8.Location = New System.Drawing.Point(12, 410)
        Me.Fs8.Name = "Fs8"
        Me.Fs8.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Sheet8})
        Me.Fs8.Size = New System.Drawing.Size(420, 150)
        Me.Fs8.TabIndex = 5
        Me.Fs8.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'Sheet8
        '
        Me.Sheet8.Reset()
        Me.Sheet8.SheetName = "Sheet1"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(54, 394)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(24, 12)
        Me.Label116.TabIndex = 6
        Me.Label116.Text = "項目"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(294, 394)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(12, 12)
        Me.Label117.TabIndex = 7
        Me.Label117.Text = "値"
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Image = My.Resources.Resources.横越流堰_平面
        Me.PictureBox3.Location = New System.Drawing.Point(550, 8)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(300, 150)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 8
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Image = My.Resources.Resources.越流堰横断面図
        Me.PictureBox4.Location = New System.Drawing.Point(550, 166)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(300, 150)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 9
        Me.PictureBox4.TabStop = False
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(550, 330)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(66, 12)
        Me.Label74.TabIndex = 10
        Me.Label74.Text = "■ 横越流堰"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(706, 330)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(84, 12)
        Me.Label75.TabIndex = 11
        Me.Label75.Text = "計算結果の断面"
        '
        'PictureBox14
        '
        Me.PictureBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox14.Image = My.Resources.Resources.横越流堰_AA断面
        Me.PictureBox14.Location = New System.Drawing.Point(550, 348)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(150, 110)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox14.TabIndex = 12
        Me.PictureBox14.TabStop = False
        '
        'PictureBox15
        '
        Me.PictureBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox15.Image = My.Resources.Resources.横越流堰_BB断面
        Me.PictureBox15.Location = New System.Drawing.Point(706, 348)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(150, 110)
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox15.TabIndex = 13
        Me.PictureBox15.TabStop = False
        '
        'PictureBox16
        '
        Me.PictureBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox16.Image = My.Resources.Resources.越流堰式QLH
        Me.PictureBox16.Location = New System.Drawing.Point(550, 466)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(150, 90)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox16.TabIndex = 14
        Me.PictureBox16.TabStop = False
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(870, 8)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(390, 12)
        Me.Label118.TabIndex = 15
        Me.Label118.Text = "■ 下流端の水位流量関係（入力しないときは河道形状から計算します）"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(870, 35)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(72, 12)
        Me.Label119.TabIndex = 16
        Me.Label119.Text = "水位のピッチ"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(970, 32)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(80, 20)
        Me.ComboBox1.TabIndex = 17
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(1054, 35)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(6, 12)
        Me.Label120.TabIndex = 18
        Me.Label120.Text = "m"
        '
        'Fs5
        '
        Me.Fs5.AccessibleDescription = "Fs5, Sheet5, Row 0, Column 0"
        Me.Fs5.ContextMenuStrip = Me.PopupMenu4
        Me.Fs5.EditModeReplace = True
        Me.Fs5.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fs5.Location = New System.Drawing.Point(870, 80)
        Me.Fs5.Name = "Fs5"
        Me.Fs5.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Sheet5})
        Me.Fs5.Size = New System.Drawing.Size(300, 420)
        Me.Fs5.TabIndex = 19
        Me.Fs5.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'PopupMenu4
        '
        Me.PopupMenu4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.コピーToolStripMenuItemFs5, Me.貼付けToolStripMenuItemFs5, Me.ToolStripSeparator1, Me.行削除ToolStripMenuItemFs5, Me.行挿入ToolStripMenuItemFs5})
        Me.PopupMenu4.Name = "PopupMenu4"
        Me.PopupMenu4.Size = New System.Drawing.Size(111, 98)
        '
        'コピーToolStripMenuItemFs5
        '
        Me.コピーToolStripMenuItemFs5.Name = "コピーToolStripMenuItemFs5"
        Me.コピーToolStripMenuItemFs5.Size = New System.Drawing.Size(110, 22)
        Me.コピーToolStripMenuItemFs5.Text = "コピー"
        '
        '貼付けToolStripMenuItemFs5
        '
        Me.貼付けToolStripMenuItemFs5.Name = "貼付けToolStripMenuItemFs5"
        Me.貼付けToolStripMenuItemFs5.Size = New System.Drawing.Size(110, 22)
        Me.貼付けToolStripMenuItemFs5.Text = "貼付け"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(107, 6)
        '
        '行削除ToolStripMenuItemFs5
        '
        Me.行削除ToolStripMenuItemFs5.Name = "行削除ToolStripMenuItemFs5"
        Me.行削除ToolStripMenuItemFs5.Size = New System.Drawing.Size(110, 22)
        Me.行削除ToolStripMenuItemFs5.Text = "行削除"
        '
        '行挿入ToolStripMenuItemFs5
        '
        Me.行挿入ToolStripMenuItemFs5.Name = "行挿入ToolStripMenuItemFs5"
        Me.行挿入ToolStripMenuItemFs5.Size = New System.Drawing.Size(110, 22)
        Me.行挿入ToolStripMenuItemFs5.Text = "行挿入"
        '
        'Sheet5
        '
        Me.Sheet5.Reset()
        Me.Sheet5.SheetName = "Sheet1"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(912, 64)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(42, 12)
        Me.Label121.TabIndex = 20
        Me.Label121.Text = "水位(m)"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(1022, 64)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(60, 12)
        Me.Label122.TabIndex = 21
        Me.Label122.Text = "流量(m3/s)"
        '
        'Button34
        '
        Me.Button34.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button34.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button34.Image = My.Resources.Resources.前画面
        Me.Button34.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button34.Location = New System.Drawing.Point(1080, 530)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(69, 46)
        Me.Button34.TabIndex = 22
        Me.Button34.Text = "前画面"
        Me.Button34.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button34.UseVisualStyleBackColor = False
        '
        'Button35
        '
        Me.Button35.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button35.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button35.Image = My.Resources.Resources.次画面
        Me.Button35.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button35.Location = New System.Drawing.Point(1155, 530)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(69, 46)
        Me.Button35.TabIndex = 23
        Me.Button35.Text = "次画面"
        Me.Button35.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button35.UseVisualStyleBackColor = False
        '
        'Label210
        '
        Me.Label210.AutoSize = True
        Me.Label210.Location = New System.Drawing.Point(12, 568)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(246, 12)
        Me.Label210.TabIndex = 24
        Me.Label210.Text = "※ 河床高と天端高は越流堰下流端の高さです"
        '
        'Label211
        '
        Me.Label211.AutoSize = True
        Me.Label211.Location = New System.Drawing.Point(870, 508)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(210, 12)
        Me.Label211.TabIndex = 25
        Me.Label211.Text = "※ 水位の低い順に並べ替えて使います"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox23)
        Me.TabPage6.Controls.Add(Me.Label123)
        Me.TabPage6.Controls.Add(Me.TextBox33)
        Me.TabPage6.Controls.Add(Me.Label125)
        Me.TabPage6.Controls.Add(Me.GroupBox24)
        Me.TabPage6.Controls.Add(Me.Label126)
        Me.TabPage6.Controls.Add(Me.Fs12)
        Me.TabPage6.Controls.Add(Me.Label127)
        Me.TabPage6.Controls.Add(Me.Label128)
        Me.TabPage6.Controls.Add(Me.Label129)
        Me.TabPage6.Controls.Add(Me.Label130)
        Me.TabPage6.Controls.Add(Me.Label131)
        Me.TabPage6.Controls.Add(Me.Label132)
        Me.TabPage6.Controls.Add(Me.Label133)
        Me.TabPage6.Controls.Add(Me.Label134)
        Me.TabPage6.Controls.Add(Me.Label135)
        Me.TabPage6.Controls.Add(Me.Label136)
        Me.TabPage6.Controls.Add(Me.Label137)
        Me.TabPage6.Controls.Add(Me.Label138)
        Me.TabPage6.Controls.Add(Me.Label139)
        Me.TabPage6.Controls.Add(Me.Label140)
        Me.TabPage6.Controls.Add(Me.Label141)
        Me.TabPage6.Controls.Add(Me.Label142)
        Me.TabPage6.Controls.Add(Me.PictureBox17)
        Me.TabPage6.Controls.Add(Me.PictureBox20)
        Me.TabPage6.Controls.Add(Me.PictureBox21)
        Me.TabPage6.Controls.Add(Me.Button36)
        Me.TabPage6.Controls.Add(Me.Button17)
        Me.TabPage6.Controls.Add(Me.Label212)
        Me.TabPage6.Controls.Add(Me.Label213)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(1240, 590)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "河道形状条件"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.RadioButton31)
        Me.GroupBox23.Controls.Add(Me.RadioButton37)
        Me.GroupBox23.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(420, 76)
        Me.GroupBox23.TabIndex = 0
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "計算に使う断面"
        '
        'RadioButton31
        '
        Me.RadioButton31.AutoSize = True
        Me.RadioButton31.Location = New System.Drawing.Point(16, 22)
        Me.RadioButton31.Name = "RadioButton31"
        Me.RadioButton31.Size = New System.Drawing.Size(174, 16)
        Me.RadioButton31.TabIndex = 0
        Me.RadioButton31.TabStop = True
        Me.RadioButton31.Text = "上下流端の断面から補間する"
        Me.RadioButton31.UseVisualStyleBackColor = True
        '
        'RadioButton37
        '
        Me.RadioButton37.AutoSize = True
        Me.RadioButton37.Location = New System.Drawing.Point(16, 48)
        Me.RadioButton37.Name = "RadioButton37"
        Me.RadioButton37.Size = New System.Drawing.Size(126, 16)
        Me.RadioButton37.TabIndex = 1
        Me.RadioButton37.TabStop = True
        Me.RadioButton37.Text = "入力した断面を使う"
        Me.RadioButton37.UseVisualStyleBackColor = True
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(450, 33)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(72, 12)
        Me.Label123.TabIndex = 1
        Me.Label123.Text = "補間のピッチ"
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(550, 30)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(80, 19)
        Me.TextBox33.TabIndex = 2
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(634, 33)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(6, 12)
        Me.Label125.TabIndex = 3
        Me.Label125.Text = "m"
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.RadioButton22)
        Me.GroupBox24.Controls.Add(Me.RadioButton30)
        Me.GroupBox24.Controls.Add(Me.TextBox32)
        Me.GroupBox24.Controls.Add(Me.RadioButton39)
        Me.GroupBox24.Location = New System.Drawing.Point(12, 92)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(420, 100)
        Me.GroupBox24.TabIndex = 4
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "越流堰天端の勾配"
        '
        'RadioButton22
        '
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.Location = New System.Drawing.Point(16, 22)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(126, 16)
        Me.RadioButton22.TabIndex = 0
        Me.RadioButton22.TabStop = True
        Me.RadioButton22.Text = "河床勾配に合わせる"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'RadioButton30
        '
        Me.RadioButton30.AutoSize = True
        Me.RadioButton30.Location = New System.Drawing.Point(16, 48)
        Me.RadioButton30.Name = "RadioButton30"
        Me.RadioButton30.Size = New System.Drawing.Size(126, 16)
        Me.RadioButton30.TabIndex = 1
        Me.RadioButton30.TabStop = True
        Me.RadioButton30.Text = "勾配を入力する　1/"
        Me.RadioButton30.UseVisualStyleBackColor = True
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(170, 46)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(80, 19)
        Me.TextBox32.TabIndex = 2
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadioButton39
        '
        Me.RadioButton39.AutoSize = True
        Me.RadioButton39.Location = New System.Drawing.Point(16, 74)
        Me.RadioButton39.Name = "RadioButton39"
        Me.RadioButton39.Size = New System.Drawing.Size(42, 16)
        Me.RadioButton39.TabIndex = 3
        Me.RadioButton39.TabStop = True
        Me.RadioButton39.Text = "水平"
        Me.RadioButton39.UseVisualStyleBackColor = True
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(12, 206)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(390, 12)
        Me.Label126.TabIndex = 5
        Me.Label126.Text = "■ 河道の断面（下流端から上流端へ。距離は越流堰下流端からの距離）"
        '
        'Fs12
        '
        Me.Fs12.AccessibleDescription = "Fs12, Sheet12, Row 0, Column 0"
        Me.Fs12.ContextMenuStrip = Me.PopupMenu10
        Me.Fs12.EditModeReplace = True
        Me.Fs12.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fs12.Location = New System.Drawing.Point(12, 244)
        Me.Fs12.Name = "Fs12"
        Me.Fs12.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Sheet12})
        Me.Fs12.Size = New System.Drawing.Size(1210, 270)
        Me.Fs12.TabIndex = 6
        Me.Fs12.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'PopupMenu10
        '
        Me.PopupMenu10.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripSeparator3, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8})
        Me.PopupMenu10.Name = "PopupMenu10"
        Me.PopupMenu10.Size = New System.Drawing.Size(111, 98)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItem5.Text = "コピー"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItem6.Text = "貼付け"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(107, 6)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItem7.Text = "行削除"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItem8.Text = "行挿入"
        '
        'Sheet12
        '
        Me.Sheet12.Reset()
        Me.Sheet12.SheetName = "Sheet1"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(54, 228)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(42, 12)
        Me.Label127.TabIndex = 7
        Me.Label127.Text = "距離(m)"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(134, 228)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(42, 12)
        Me.Label128.TabIndex = 8
        Me.Label128.Text = "勾配1/N"
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(214, 228)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(48, 12)
        Me.Label129.TabIndex = 9
        Me.Label129.Text = "粗度係数"
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(294, 228)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(24, 12)
        Me.Label130.TabIndex = 10
        Me.Label130.Text = "底幅"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(374, 228)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(48, 12)
        Me.Label131.TabIndex = 11
        Me.Label131.Text = "法勾配左"
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(454, 228)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(48, 12)
        Me.Label132.TabIndex = 12
        Me.Label132.Text = "法勾配右"
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(534, 228)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(36, 12)
        Me.Label133.TabIndex = 13
        Me.Label133.Text = "岸高左"
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(614, 228)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(36, 12)
        Me.Label134.TabIndex = 14
        Me.Label134.Text = "岸高右"
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(694, 228)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(48, 12)
        Me.Label135.TabIndex = 15
        Me.Label135.Text = "小段幅左"
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(774, 228)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(48, 12)
        Me.Label136.TabIndex = 16
        Me.Label136.Text = "小段幅右"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(854, 228)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(60, 12)
        Me.Label137.TabIndex = 17
        Me.Label137.Text = "上法勾配左"
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(934, 228)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(60, 12)
        Me.Label138.TabIndex = 18
        Me.Label138.Text = "上法勾配右"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(1014, 228)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(48, 12)
        Me.Label139.TabIndex = 19
        Me.Label139.Text = "上岸高左"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(1094, 228)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(48, 12)
        Me.Label140.TabIndex = 20
        Me.Label140.Text = "上岸高右"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(12, 527)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(36, 12)
        Me.Label141.TabIndex = 21
        Me.Label141.Text = "断面数"
        '
        'Label142
        '
        Me.Label142.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label142.Location = New System.Drawing.Point(72, 524)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(50, 19)
        Me.Label142.TabIndex = 22
        Me.Label142.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox17
        '
        Me.PictureBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox17.Image = My.Resources.Resources.河道単断面
        Me.PictureBox17.Location = New System.Drawing.Point(780, 8)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(140, 180)
        Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox17.TabIndex = 23
        Me.PictureBox17.TabStop = False
        '
        'PictureBox20
        '
        Me.PictureBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox20.Image = My.Resources.Resources.河道複断面
        Me.PictureBox20.Location = New System.Drawing.Point(930, 8)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(140, 180)
        Me.PictureBox20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox20.TabIndex = 24
        Me.PictureBox20.TabStop = False
        '
        'PictureBox21
        '
        Me.PictureBox21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox21.Image = My.Resources.Resources.河川
        Me.PictureBox21.Location = New System.Drawing.Point(1080, 8)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(140, 180)
        Me.PictureBox21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox21.TabIndex = 25
        Me.PictureBox21.TabStop = False
        '
        'Button36
        '
        Me.Button36.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button36.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button36.Image = My.Resources.Resources.前画面
        Me.Button36.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button36.Location = New System.Drawing.Point(1080, 530)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(69, 46)
        Me.Button36.TabIndex = 26
        Me.Button36.Text = "前画面"
        Me.Button36.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button36.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button17.Image = My.Resources.Resources.次画面
        Me.Button17.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button17.Location = New System.Drawing.Point(1155, 530)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(69, 46)
        Me.Button17.TabIndex = 27
        Me.Button17.Text = "次画面"
        Me.Button17.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.Location = New System.Drawing.Point(450, 70)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(186, 12)
        Me.Label212.TabIndex = 28
        Me.Label212.Text = "※ 勾配は 1/N の N を入力します"
        '
        'Label213
        '
        Me.Label213.AutoSize = True
        Me.Label213.Location = New System.Drawing.Point(450, 114)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(306, 12)
        Me.Label213.TabIndex = 29
        Me.Label213.Text = "※ 河床高と堰天端高は下流端の高さから勾配で求めます"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.GroupBox25)
        Me.TabPage7.Controls.Add(Me.Label149)
        Me.TabPage7.Controls.Add(Me.Fs7)
        Me.TabPage7.Controls.Add(Me.Label150)
        Me.TabPage7.Controls.Add(Me.Label151)
        Me.TabPage7.Controls.Add(Me.Label152)
        Me.TabPage7.Controls.Add(Me.Label153)
        Me.TabPage7.Controls.Add(Me.SpreadTen)
        Me.TabPage7.Controls.Add(Me.Label154)
        Me.TabPage7.Controls.Add(Me.Label155)
        Me.TabPage7.Controls.Add(Me.Label156)
        Me.TabPage7.Controls.Add(Me.PictureBox25)
        Me.TabPage7.Controls.Add(Me.Button37)
        Me.TabPage7.Controls.Add(Me.Button20)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(1240, 590)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "貯留池の形状"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.Label143)
        Me.GroupBox25.Controls.Add(Me.TextBox35)
        Me.GroupBox25.Controls.Add(Me.Label144)
        Me.GroupBox25.Controls.Add(Me.Label145)
        Me.GroupBox25.Controls.Add(Me.TextBox36)
        Me.GroupBox25.Controls.Add(Me.Label146)
        Me.GroupBox25.Controls.Add(Me.Label147)
        Me.GroupBox25.Controls.Add(Me.TextBox37)
        Me.GroupBox25.Controls.Add(Me.Label148)
        Me.GroupBox25.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(420, 110)
        Me.GroupBox25.TabIndex = 0
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "貯留池の水位"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(12, 23)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(84, 12)
        Me.Label143.TabIndex = 0
        Me.Label143.Text = "計画高水位 HWL"
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(182, 20)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(80, 19)
        Me.TextBox35.TabIndex = 1
        Me.TextBox35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(266, 23)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(6, 12)
        Me.Label144.TabIndex = 2
        Me.Label144.Text = "m"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(12, 53)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(60, 12)
        Me.Label145.TabIndex = 3
        Me.Label145.Text = "池底高 BWL"
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(182, 50)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(80, 19)
        Me.TextBox36.TabIndex = 4
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(266, 53)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(6, 12)
        Me.Label146.TabIndex = 5
        Me.Label146.Text = "m"
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(12, 83)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(126, 12)
        Me.Label147.TabIndex = 6
        Me.Label147.Text = "越流堤の設計水位 HHWL"
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(182, 80)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(80, 19)
        Me.TextBox37.TabIndex = 7
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(266, 83)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(6, 12)
        Me.Label148.TabIndex = 8
        Me.Label148.Text = "m"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(12, 130)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(222, 12)
        Me.Label149.TabIndex = 1
        Me.Label149.Text = "■ 水位と面積（面積がなければ貯留量）"
        '
        'Fs7
        '
        Me.Fs7.AccessibleDescription = "Fs7, Sheet7, Row 0, Column 0"
        Me.Fs7.ContextMenuStrip = Me.PopupMenu5
        Me.Fs7.EditModeReplace = True
        Me.Fs7.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fs7.Location = New System.Drawing.Point(12, 170)
        Me.Fs7.Name = "Fs7"
        Me.Fs7.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Sheet7})
        Me.Fs7.Size = New System.Drawing.Size(400, 350)
        Me.Fs7.TabIndex = 2
        Me.Fs7.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'PopupMenu5
        '
        Me.PopupMenu5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.コピーToolStripMenuItemFs67, Me.貼付けToolStripMenuItemFs67, Me.ToolStripSeparator2, Me.行削除ToolStripMenuItemFs67, Me.行挿入ToolStripMenuItemFs67})
        Me.PopupMenu5.Name = "PopupMenu5"
        Me.PopupMenu5.Size = New System.Drawing.Size(111, 98)
        '
        'コピーToolStripMenuItemFs67
        '
        Me.コピーToolStripMenuItemFs67.Name = "コピーToolStripMenuItemFs67"
        Me.コピーToolStripMenuItemFs67.Size = New System.Drawing.Size(110, 22)
        Me.コピーToolStripMenuItemFs67.Text = "コピー"
        '
        '貼付けToolStripMenuItemFs67
        '
        Me.貼付けToolStripMenuItemFs67.Name = "貼付けToolStripMenuItemFs67"
        Me.貼付けToolStripMenuItemFs67.Size = New System.Drawing.Size(110, 22)
        Me.貼付けToolStripMenuItemFs67.Text = "貼付け"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(107, 6)
        '
        '行削除ToolStripMenuItemFs67
        '
        Me.行削除ToolStripMenuItemFs67.Name = "行削除ToolStripMenuItemFs67"
        Me.行削除ToolStripMenuItemFs67.Size = New System.Drawing.Size(110, 22)
        Me.行削除ToolStripMenuItemFs67.Text = "行削除"
        '
        '行挿入ToolStripMenuItemFs67
        '
        Me.行挿入ToolStripMenuItemFs67.Name = "行挿入ToolStripMenuItemFs67"
        Me.行挿入ToolStripMenuItemFs67.Size = New System.Drawing.Size(110, 22)
        Me.行挿入ToolStripMenuItemFs67.Text = "行挿入"
        '
        'Sheet7
        '
        Me.Sheet7.Reset()
        Me.Sheet7.SheetName = "Sheet1"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(54, 154)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(42, 12)
        Me.Label150.TabIndex = 3
        Me.Label150.Text = "水位(m)"
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(164, 154)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(48, 12)
        Me.Label151.TabIndex = 4
        Me.Label151.Text = "面積(m2)"
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(274, 154)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(60, 12)
        Me.Label152.TabIndex = 5
        Me.Label152.Text = "貯留量(m3)"
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Location = New System.Drawing.Point(424, 130)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(186, 12)
        Me.Label153.TabIndex = 6
        Me.Label153.Text = "■ 浸透施設の空隙を含めた貯留量"
        '
        'SpreadTen
        '
        Me.SpreadTen.AccessibleDescription = "SpreadTen, Sheet10, Row 0, Column 0"
        Me.SpreadTen.EditModeReplace = True
        Me.SpreadTen.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SpreadTen.Location = New System.Drawing.Point(424, 170)
        Me.SpreadTen.Name = "SpreadTen"
        Me.SpreadTen.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Sheet10})
        Me.SpreadTen.Size = New System.Drawing.Size(400, 350)
        Me.SpreadTen.TabIndex = 7
        Me.SpreadTen.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'Sheet10
        '
        Me.Sheet10.Reset()
        Me.Sheet10.SheetName = "Sheet1"
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Location = New System.Drawing.Point(466, 154)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(42, 12)
        Me.Label154.TabIndex = 8
        Me.Label154.Text = "水位(m)"
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(576, 154)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(48, 12)
        Me.Label155.TabIndex = 9
        Me.Label155.Text = "面積(m2)"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(686, 154)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(60, 12)
        Me.Label156.TabIndex = 10
        Me.Label156.Text = "貯留量(m3)"
        '
        'PictureBox25
        '
        Me.PictureBox25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox25.Image = My.Resources.Resources.一般池断面図
        Me.PictureBox25.Location = New System.Drawing.Point(840, 8)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(380, 300)
        Me.PictureBox25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox25.TabIndex = 11
        Me.PictureBox25.TabStop = False
        '
        'Button37
        '
        Me.Button37.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button37.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button37.Image = My.Resources.Resources.前画面
        Me.Button37.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button37.Location = New System.Drawing.Point(1080, 530)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(69, 46)
        Me.Button37.TabIndex = 12
        Me.Button37.Text = "前画面"
        Me.Button37.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button37.UseVisualStyleBackColor = False
        '
        'Button20
        '
        Me.Button20.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button20.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button20.Image = My.Resources.Resources.次画面
        Me.Button20.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button20.Location = New System.Drawing.Point(1155, 530)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(69, 46)
        Me.Button20.TabIndex = 13
        Me.Button20.Text = "次画面"
        Me.Button20.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button20.UseVisualStyleBackColor = False
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Label157)
        Me.TabPage8.Controls.Add(Me.SpreadSheet6)
        Me.TabPage8.Controls.Add(Me.Label158)
        Me.TabPage8.Controls.Add(Me.Label159)
        Me.TabPage8.Controls.Add(Me.Label160)
        Me.TabPage8.Controls.Add(Me.Label161)
        Me.TabPage8.Controls.Add(Me.Label162)
        Me.TabPage8.Controls.Add(Me.Button21)
        Me.TabPage8.Controls.Add(Me.Button22)
        Me.TabPage8.Controls.Add(Me.SintouPL17)
        Me.TabPage8.Controls.Add(Me.ComboBox5)
        Me.TabPage8.Controls.Add(Me.GroupBox26)
        Me.TabPage8.Controls.Add(Me.PictureBox22)
        Me.TabPage8.Controls.Add(Me.DimensionLabelB)
        Me.TabPage8.Controls.Add(Me.DimensionLabelH)
        Me.TabPage8.Controls.Add(Me.PictureBox23)
        Me.TabPage8.Controls.Add(Me.PictureBox24)
        Me.TabPage8.Controls.Add(Me.Label178)
        Me.TabPage8.Controls.Add(Me.SintouBWL)
        Me.TabPage8.Controls.Add(Me.Label179)
        Me.TabPage8.Controls.Add(Me.Label180)
        Me.TabPage8.Controls.Add(Me.SintouHWL)
        Me.TabPage8.Controls.Add(Me.Label181)
        Me.TabPage8.Controls.Add(Me.Button23)
        Me.TabPage8.Controls.Add(Me.Button24)
        Me.TabPage8.Controls.Add(Me.Label214)
        Me.TabPage8.Controls.Add(Me.Label215)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(1240, 590)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "浸透施設"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Location = New System.Drawing.Point(12, 12)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(102, 12)
        Me.Label157.TabIndex = 0
        Me.Label157.Text = "■ 浸透施設の一覧"
        '
        'SpreadSheet6
        '
        Me.SpreadSheet6.AccessibleDescription = "SpreadSheet6, Sheet6, Row 0, Column 0"
        Me.SpreadSheet6.ContextMenuStrip = Me.PopupMenu5
        Me.SpreadSheet6.EditModeReplace = True
        Me.SpreadSheet6.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SpreadSheet6.Location = New System.Drawing.Point(12, 48)
        Me.SpreadSheet6.Name = "SpreadSheet6"
        Me.SpreadSheet6.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Sheet6})
        Me.SpreadSheet6.Size = New System.Drawing.Size(560, 180)
        Me.SpreadSheet6.TabIndex = 1
        Me.SpreadSheet6.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'Sheet6
        '
        Me.Sheet6.Reset()
        Me.Sheet6.SheetName = "Sheet1"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Location = New System.Drawing.Point(54, 32)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(12, 12)
        Me.Label158.TabIndex = 2
        Me.Label158.Text = "No"
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(94, 32)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(60, 12)
        Me.Label159.TabIndex = 3
        Me.Label159.Text = "施設の種類"
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Location = New System.Drawing.Point(264, 32)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(54, 12)
        Me.Label160.TabIndex = 4
        Me.Label160.Text = "天端高(m)"
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Location = New System.Drawing.Point(354, 32)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(42, 12)
        Me.Label161.TabIndex = 5
        Me.Label161.Text = "深さ(m)"
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(444, 32)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(24, 12)
        Me.Label162.TabIndex = 6
        Me.Label162.Text = "個数"
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(590, 48)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(100, 30)
        Me.Button21.TabIndex = 7
        Me.Button21.Text = "施設の追加"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(590, 88)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(100, 30)
        Me.Button22.TabIndex = 8
        Me.Button22.Text = "施設の削除"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'SintouPL17
        '
        Me.SintouPL17.AutoSize = True
        Me.SintouPL17.Location = New System.Drawing.Point(12, 243)
        Me.SintouPL17.Name = "SintouPL17"
        Me.SintouPL17.Size = New System.Drawing.Size(60, 12)
        Me.SintouPL17.TabIndex = 9
        Me.SintouPL17.Text = "施設の種類"
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"1:一定量差引モデル", "2:砕石空隙貯留（底面浸透）", "3:砕石空隙貯留（トレンチ）", "4:砕石空隙貯留（円筒ます）", "5:砕石空隙貯留（正方形ます）", "6:大型貯留槽（矩形）", "7:浸透側溝"})
        Me.ComboBox5.Location = New System.Drawing.Point(120, 240)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(200, 20)
        Me.ComboBox5.TabIndex = 10
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.SintouPL01)
        Me.GroupBox26.Controls.Add(Me.SintouPT01)
        Me.GroupBox26.Controls.Add(Me.Label163)
        Me.GroupBox26.Controls.Add(Me.SintouPL02)
        Me.GroupBox26.Controls.Add(Me.SintouPT02)
        Me.GroupBox26.Controls.Add(Me.Label164)
        Me.GroupBox26.Controls.Add(Me.SintouPL03)
        Me.GroupBox26.Controls.Add(Me.SintouPT03)
        Me.GroupBox26.Controls.Add(Me.Label165)
        Me.GroupBox26.Controls.Add(Me.SintouPL04)
        Me.GroupBox26.Controls.Add(Me.SintouPT04)
        Me.GroupBox26.Controls.Add(Me.Label166)
        Me.GroupBox26.Controls.Add(Me.SintouPL05)
        Me.GroupBox26.Controls.Add(Me.SintouPT05)
        Me.GroupBox26.Controls.Add(Me.Label167)
        Me.GroupBox26.Controls.Add(Me.SintouPL06)
        Me.GroupBox26.Controls.Add(Me.SintouPT06)
        Me.GroupBox26.Controls.Add(Me.Label168)
        Me.GroupBox26.Controls.Add(Me.SintouPL07)
        Me.GroupBox26.Controls.Add(Me.SintouPT07)
        Me.GroupBox26.Controls.Add(Me.Label169)
        Me.GroupBox26.Controls.Add(Me.SintouPL08)
        Me.GroupBox26.Controls.Add(Me.SintouPT08)
        Me.GroupBox26.Controls.Add(Me.Label170)
        Me.GroupBox26.Controls.Add(Me.SintouPL09)
        Me.GroupBox26.Controls.Add(Me.SintouPT09)
        Me.GroupBox26.Controls.Add(Me.Label171)
        Me.GroupBox26.Controls.Add(Me.SintouPL10)
        Me.GroupBox26.Controls.Add(Me.SintouPT10)
        Me.GroupBox26.Controls.Add(Me.Label172)
        Me.GroupBox26.Controls.Add(Me.SintouPL11)
        Me.GroupBox26.Controls.Add(Me.SintouPT11)
        Me.GroupBox26.Controls.Add(Me.Label173)
        Me.GroupBox26.Controls.Add(Me.SintouPL12)
        Me.GroupBox26.Controls.Add(Me.SintouPT12)
        Me.GroupBox26.Controls.Add(Me.Label174)
        Me.GroupBox26.Controls.Add(Me.SintouPL13)
        Me.GroupBox26.Controls.Add(Me.SintouPT13)
        Me.GroupBox26.Controls.Add(Me.Label175)
        Me.GroupBox26.Controls.Add(Me.SintouPL14)
        Me.GroupBox26.Controls.Add(Me.SintouPT14)
        Me.GroupBox26.Controls.Add(Me.Label176)
        Me.GroupBox26.Controls.Add(Me.SintouPL15)
        Me.GroupBox26.Controls.Add(Me.SintouPT15)
        Me.GroupBox26.Controls.Add(Me.Label177)
        Me.GroupBox26.Controls.Add(Me.SintouPL16)
        Me.GroupBox26.Controls.Add(Me.ComboBox7)
        Me.GroupBox26.Controls.Add(Me.CheckBox12)
        Me.GroupBox26.Location = New System.Drawing.Point(12, 270)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(780, 250)
        Me.GroupBox26.TabIndex = 11
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "施設の諸元"
        '
        'SintouPL01
        '
        Me.SintouPL01.AutoSize = True
        Me.SintouPL01.Location = New System.Drawing.Point(12, 27)
        Me.SintouPL01.Name = "SintouPL01"
        Me.SintouPL01.Size = New System.Drawing.Size(36, 12)
        Me.SintouPL01.TabIndex = 0
        Me.SintouPL01.Text = "天端高"
        '
        'SintouPT01
        '
        Me.SintouPT01.Location = New System.Drawing.Point(162, 24)
        Me.SintouPT01.Name = "SintouPT01"
        Me.SintouPT01.Size = New System.Drawing.Size(60, 19)
        Me.SintouPT01.TabIndex = 1
        Me.SintouPT01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Location = New System.Drawing.Point(226, 27)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(6, 12)
        Me.Label163.TabIndex = 2
        Me.Label163.Text = "m"
        '
        'SintouPL02
        '
        Me.SintouPL02.AutoSize = True
        Me.SintouPL02.Location = New System.Drawing.Point(12, 57)
        Me.SintouPL02.Name = "SintouPL02"
        Me.SintouPL02.Size = New System.Drawing.Size(24, 12)
        Me.SintouPL02.TabIndex = 3
        Me.SintouPL02.Text = "深さ"
        '
        'SintouPT02
        '
        Me.SintouPT02.Location = New System.Drawing.Point(162, 54)
        Me.SintouPT02.Name = "SintouPT02"
        Me.SintouPT02.Size = New System.Drawing.Size(60, 19)
        Me.SintouPT02.TabIndex = 4
        Me.SintouPT02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(226, 57)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(6, 12)
        Me.Label164.TabIndex = 5
        Me.Label164.Text = "m"
        '
        'SintouPL03
        '
        Me.SintouPL03.AutoSize = True
        Me.SintouPL03.Location = New System.Drawing.Point(12, 87)
        Me.SintouPL03.Name = "SintouPL03"
        Me.SintouPL03.Size = New System.Drawing.Size(60, 12)
        Me.SintouPL03.TabIndex = 6
        Me.SintouPL03.Text = "幅（直径）"
        '
        'SintouPT03
        '
        Me.SintouPT03.Location = New System.Drawing.Point(162, 84)
        Me.SintouPT03.Name = "SintouPT03"
        Me.SintouPT03.Size = New System.Drawing.Size(60, 19)
        Me.SintouPT03.TabIndex = 7
        Me.SintouPT03.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(226, 87)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(6, 12)
        Me.Label165.TabIndex = 8
        Me.Label165.Text = "m"
        '
        'SintouPL04
        '
        Me.SintouPL04.AutoSize = True
        Me.SintouPL04.Location = New System.Drawing.Point(12, 117)
        Me.SintouPL04.Name = "SintouPL04"
        Me.SintouPL04.Size = New System.Drawing.Size(24, 12)
        Me.SintouPL04.TabIndex = 9
        Me.SintouPL04.Text = "長さ"
        '
        'SintouPT04
        '
        Me.SintouPT04.Location = New System.Drawing.Point(162, 114)
        Me.SintouPT04.Name = "SintouPT04"
        Me.SintouPT04.Size = New System.Drawing.Size(60, 19)
        Me.SintouPT04.TabIndex = 10
        Me.SintouPT04.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(226, 117)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(6, 12)
        Me.Label166.TabIndex = 11
        Me.Label166.Text = "m"
        '
        'SintouPL05
        '
        Me.SintouPL05.AutoSize = True
        Me.SintouPL05.Location = New System.Drawing.Point(12, 147)
        Me.SintouPL05.Name = "SintouPL05"
        Me.SintouPL05.Size = New System.Drawing.Size(24, 12)
        Me.SintouPL05.TabIndex = 12
        Me.SintouPL05.Text = "個数"
        '
        'SintouPT05
        '
        Me.SintouPT05.Location = New System.Drawing.Point(162, 144)
        Me.SintouPT05.Name = "SintouPT05"
        Me.SintouPT05.Size = New System.Drawing.Size(60, 19)
        Me.SintouPT05.TabIndex = 13
        Me.SintouPT05.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(226, 147)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(12, 12)
        Me.Label167.TabIndex = 14
        Me.Label167.Text = "個"
        '
        'SintouPL06
        '
        Me.SintouPL06.AutoSize = True
        Me.SintouPL06.Location = New System.Drawing.Point(268, 27)
        Me.SintouPL06.Name = "SintouPL06"
        Me.SintouPL06.Size = New System.Drawing.Size(144, 12)
        Me.SintouPL06.TabIndex = 15
        Me.SintouPL06.Text = "単位長さ当たりの浸透能力"
        '
        'SintouPT06
        '
        Me.SintouPT06.Location = New System.Drawing.Point(418, 24)
        Me.SintouPT06.Name = "SintouPT06"
        Me.SintouPT06.Size = New System.Drawing.Size(60, 19)
        Me.SintouPT06.TabIndex = 16
        Me.SintouPT06.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(482, 27)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(36, 12)
        Me.Label168.TabIndex = 17
        Me.Label168.Text = "m3/s/m"
        '
        'SintouPL07
        '
        Me.SintouPL07.AutoSize = True
        Me.SintouPL07.Location = New System.Drawing.Point(268, 57)
        Me.SintouPL07.Name = "SintouPL07"
        Me.SintouPL07.Size = New System.Drawing.Size(120, 12)
        Me.SintouPL07.TabIndex = 18
        Me.SintouPL07.Text = "水位－浸透量の傾き a"
        '
        'SintouPT07
        '
        Me.SintouPT07.Location = New System.Drawing.Point(418, 54)
        Me.SintouPT07.Name = "SintouPT07"
        Me.SintouPT07.Size = New System.Drawing.Size(60, 19)
        Me.SintouPT07.TabIndex = 19
        Me.SintouPT07.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Location = New System.Drawing.Point(482, 57)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(0, 12)
        Me.Label169.TabIndex = 20
        '
        'SintouPL08
        '
        Me.SintouPL08.AutoSize = True
        Me.SintouPL08.Location = New System.Drawing.Point(268, 87)
        Me.SintouPL08.Name = "SintouPL08"
        Me.SintouPL08.Size = New System.Drawing.Size(144, 12)
        Me.SintouPL08.TabIndex = 21
        Me.SintouPL08.Text = "浸透量を頭打ちにする水位"
        '
        'SintouPT08
        '
        Me.SintouPT08.Location = New System.Drawing.Point(418, 84)
        Me.SintouPT08.Name = "SintouPT08"
        Me.SintouPT08.Size = New System.Drawing.Size(60, 19)
        Me.SintouPT08.TabIndex = 22
        Me.SintouPT08.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Location = New System.Drawing.Point(482, 87)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(6, 12)
        Me.Label170.TabIndex = 23
        Me.Label170.Text = "m"
        '
        'SintouPL09
        '
        Me.SintouPL09.AutoSize = True
        Me.SintouPL09.Location = New System.Drawing.Point(268, 117)
        Me.SintouPL09.Name = "SintouPL09"
        Me.SintouPL09.Size = New System.Drawing.Size(54, 12)
        Me.SintouPL09.TabIndex = 24
        Me.SintouPL09.Text = "底面積 S1"
        '
        'SintouPT09
        '
        Me.SintouPT09.Location = New System.Drawing.Point(418, 114)
        Me.SintouPT09.Name = "SintouPT09"
        Me.SintouPT09.Size = New System.Drawing.Size(60, 19)
        Me.SintouPT09.TabIndex = 25
        Me.SintouPT09.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Location = New System.Drawing.Point(482, 117)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(12, 12)
        Me.Label171.TabIndex = 26
        Me.Label171.Text = "m2"
        '
        'SintouPL10
        '
        Me.SintouPL10.AutoSize = True
        Me.SintouPL10.Location = New System.Drawing.Point(268, 147)
        Me.SintouPL10.Name = "SintouPL10"
        Me.SintouPL10.Size = New System.Drawing.Size(54, 12)
        Me.SintouPL10.TabIndex = 27
        Me.SintouPL10.Text = "上面積 S2"
        '
        'SintouPT10
        '
        Me.SintouPT10.Location = New System.Drawing.Point(418, 144)
        Me.SintouPT10.Name = "SintouPT10"
        Me.SintouPT10.Size = New System.Drawing.Size(60, 19)
        Me.SintouPT10.TabIndex = 28
        Me.SintouPT10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(482, 147)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(12, 12)
        Me.Label172.TabIndex = 29
        Me.Label172.Text = "m2"
        '
        'SintouPL11
        '
        Me.SintouPL11.AutoSize = True
        Me.SintouPL11.Location = New System.Drawing.Point(524, 27)
        Me.SintouPL11.Name = "SintouPL11"
        Me.SintouPL11.Size = New System.Drawing.Size(126, 12)
        Me.SintouPL11.TabIndex = 30
        Me.SintouPL11.Text = "土壌の飽和透水係数 ko"
        '
        'SintouPT11
        '
        Me.SintouPT11.Location = New System.Drawing.Point(674, 24)
        Me.SintouPT11.Name = "SintouPT11"
        Me.SintouPT11.Size = New System.Drawing.Size(60, 19)
        Me.SintouPT11.TabIndex = 31
        Me.SintouPT11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(738, 27)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(24, 12)
        Me.Label173.TabIndex = 32
        Me.Label173.Text = "m/hr"
        '
        'SintouPL12
        '
        Me.SintouPL12.AutoSize = True
        Me.SintouPL12.Location = New System.Drawing.Point(524, 57)
        Me.SintouPL12.Name = "SintouPL12"
        Me.SintouPL12.Size = New System.Drawing.Size(66, 12)
        Me.SintouPL12.TabIndex = 33
        Me.SintouPL12.Text = "影響係数 Cw"
        '
        'SintouPT12
        '
        Me.SintouPT12.Location = New System.Drawing.Point(674, 54)
        Me.SintouPT12.Name = "SintouPT12"
        Me.SintouPT12.Size = New System.Drawing.Size(60, 19)
        Me.SintouPT12.TabIndex = 34
        Me.SintouPT12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(738, 57)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(0, 12)
        Me.Label174.TabIndex = 35
        '
        'SintouPL13
        '
        Me.SintouPL13.AutoSize = True
        Me.SintouPL13.Location = New System.Drawing.Point(524, 87)
        Me.SintouPL13.Name = "SintouPL13"
        Me.SintouPL13.Size = New System.Drawing.Size(66, 12)
        Me.SintouPL13.TabIndex = 36
        Me.SintouPL13.Text = "影響係数 Cm"
        '
        'SintouPT13
        '
        Me.SintouPT13.Location = New System.Drawing.Point(674, 84)
        Me.SintouPT13.Name = "SintouPT13"
        Me.SintouPT13.Size = New System.Drawing.Size(60, 19)
        Me.SintouPT13.TabIndex = 37
        Me.SintouPT13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(738, 87)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(0, 12)
        Me.Label175.TabIndex = 38
        '
        'SintouPL14
        '
        Me.SintouPL14.AutoSize = True
        Me.SintouPL14.Location = New System.Drawing.Point(524, 117)
        Me.SintouPL14.Name = "SintouPL14"
        Me.SintouPL14.Size = New System.Drawing.Size(36, 12)
        Me.SintouPL14.TabIndex = 39
        Me.SintouPL14.Text = "空隙率"
        '
        'SintouPT14
        '
        Me.SintouPT14.Location = New System.Drawing.Point(674, 114)
        Me.SintouPT14.Name = "SintouPT14"
        Me.SintouPT14.Size = New System.Drawing.Size(60, 19)
        Me.SintouPT14.TabIndex = 40
        Me.SintouPT14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(738, 117)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(6, 12)
        Me.Label176.TabIndex = 41
        Me.Label176.Text = "%"
        '
        'SintouPL15
        '
        Me.SintouPL15.AutoSize = True
        Me.SintouPL15.Location = New System.Drawing.Point(524, 147)
        Me.SintouPL15.Name = "SintouPL15"
        Me.SintouPL15.Size = New System.Drawing.Size(60, 12)
        Me.SintouPL15.TabIndex = 42
        Me.SintouPL15.Text = "設計水頭 H"
        '
        'SintouPT15
        '
        Me.SintouPT15.Location = New System.Drawing.Point(674, 144)
        Me.SintouPT15.Name = "SintouPT15"
        Me.SintouPT15.ReadOnly = True
        Me.SintouPT15.Size = New System.Drawing.Size(60, 19)
        Me.SintouPT15.TabIndex = 43
        Me.SintouPT15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Location = New System.Drawing.Point(738, 147)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(6, 12)
        Me.Label177.TabIndex = 44
        Me.Label177.Text = "m"
        '
        'SintouPL16
        '
        Me.SintouPL16.AutoSize = True
        Me.SintouPL16.Location = New System.Drawing.Point(12, 183)
        Me.SintouPL16.Name = "SintouPL16"
        Me.SintouPL16.Size = New System.Drawing.Size(36, 12)
        Me.SintouPL16.TabIndex = 45
        Me.SintouPL16.Text = "浸透面"
        '
        'ComboBox7
        '
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {"1:側面および底面", "2:底面", "3:側面（底面なし）", "4:側面のみ"})
        Me.ComboBox7.Location = New System.Drawing.Point(162, 180)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(200, 20)
        Me.ComboBox7.TabIndex = 46
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(400, 182)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(162, 16)
        Me.CheckBox12.TabIndex = 47
        Me.CheckBox12.Text = "水平方向の水圧を考慮する"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'PictureBox22
        '
        Me.PictureBox22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox22.Image = My.Resources.Resources._1_一定量差引モデル入力ガイド図
        Me.PictureBox22.Location = New System.Drawing.Point(820, 48)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(400, 240)
        Me.PictureBox22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox22.TabIndex = 12
        Me.PictureBox22.TabStop = False
        '
        'DimensionLabelB
        '
        Me.DimensionLabelB.AutoSize = True
        Me.DimensionLabelB.Location = New System.Drawing.Point(1010, 292)
        Me.DimensionLabelB.Name = "DimensionLabelB"
        Me.DimensionLabelB.Size = New System.Drawing.Size(6, 12)
        Me.DimensionLabelB.TabIndex = 13
        Me.DimensionLabelB.Text = "B"
        '
        'DimensionLabelH
        '
        Me.DimensionLabelH.AutoSize = True
        Me.DimensionLabelH.Location = New System.Drawing.Point(1224, 160)
        Me.DimensionLabelH.Name = "DimensionLabelH"
        Me.DimensionLabelH.Size = New System.Drawing.Size(6, 12)
        Me.DimensionLabelH.TabIndex = 14
        Me.DimensionLabelH.Text = "H"
        '
        'PictureBox23
        '
        Me.PictureBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox23.Image = My.Resources.Resources.浸透施設
        Me.PictureBox23.Location = New System.Drawing.Point(820, 310)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(195, 150)
        Me.PictureBox23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox23.TabIndex = 15
        Me.PictureBox23.TabStop = False
        '
        'PictureBox24
        '
        Me.PictureBox24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox24.Image = My.Resources.Resources.施設なし
        Me.PictureBox24.Location = New System.Drawing.Point(1025, 310)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(195, 150)
        Me.PictureBox24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox24.TabIndex = 16
        Me.PictureBox24.TabStop = False
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Location = New System.Drawing.Point(820, 473)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(60, 12)
        Me.Label178.TabIndex = 17
        Me.Label178.Text = "池底高 BWL"
        '
        'SintouBWL
        '
        Me.SintouBWL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SintouBWL.Location = New System.Drawing.Point(920, 470)
        Me.SintouBWL.Name = "SintouBWL"
        Me.SintouBWL.Size = New System.Drawing.Size(80, 19)
        Me.SintouBWL.TabIndex = 18
        Me.SintouBWL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Location = New System.Drawing.Point(1004, 473)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(6, 12)
        Me.Label179.TabIndex = 19
        Me.Label179.Text = "m"
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(820, 503)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(84, 12)
        Me.Label180.TabIndex = 20
        Me.Label180.Text = "計画高水位 HWL"
        '
        'SintouHWL
        '
        Me.SintouHWL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SintouHWL.Location = New System.Drawing.Point(920, 500)
        Me.SintouHWL.Name = "SintouHWL"
        Me.SintouHWL.Size = New System.Drawing.Size(80, 19)
        Me.SintouHWL.TabIndex = 21
        Me.SintouHWL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(1004, 503)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(6, 12)
        Me.Label181.TabIndex = 22
        Me.Label181.Text = "m"
        '
        'Button23
        '
        Me.Button23.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button23.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button23.Image = My.Resources.Resources.前画面
        Me.Button23.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button23.Location = New System.Drawing.Point(1080, 530)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(69, 46)
        Me.Button23.TabIndex = 23
        Me.Button23.Text = "前画面"
        Me.Button23.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button23.UseVisualStyleBackColor = False
        '
        'Button24
        '
        Me.Button24.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button24.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button24.Image = My.Resources.Resources.次画面
        Me.Button24.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button24.Location = New System.Drawing.Point(1155, 530)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(69, 46)
        Me.Button24.TabIndex = 24
        Me.Button24.Text = "次画面"
        Me.Button24.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button24.UseVisualStyleBackColor = False
        '
        'Label214
        '
        Me.Label214.AutoSize = True
        Me.Label214.Location = New System.Drawing.Point(200, 12)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(258, 12)
        Me.Label214.TabIndex = 25
        Me.Label214.Text = "※ 一覧で施設を選ぶと、下に諸元を表示します"
        '
        'Label215
        '
        Me.Label215.AutoSize = True
        Me.Label215.Location = New System.Drawing.Point(330, 243)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(234, 12)
        Me.Label215.TabIndex = 26
        Me.Label215.Text = "※ 天端高が空欄の施設は計算に入りません"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.CheckBox3)
        Me.TabPage9.Controls.Add(Me.Fs9)
        Me.TabPage9.Controls.Add(Me.Label182)
        Me.TabPage9.Controls.Add(Me.Label183)
        Me.TabPage9.Controls.Add(Me.Label184)
        Me.TabPage9.Controls.Add(Me.Label185)
        Me.TabPage9.Controls.Add(Me.Label186)
        Me.TabPage9.Controls.Add(Me.Button25)
        Me.TabPage9.Controls.Add(Me.Button26)
        Me.TabPage9.Controls.Add(Me.Label187)
        Me.TabPage9.Controls.Add(Me.ComboBox8)
        Me.TabPage9.Controls.Add(Me.Label188)
        Me.TabPage9.Controls.Add(Me.ComboBox12)
        Me.TabPage9.Controls.Add(Me.GroupBox27)
        Me.TabPage9.Controls.Add(Me.PictureBox26)
        Me.TabPage9.Controls.Add(Me.PictureBox27)
        Me.TabPage9.Controls.Add(Me.Button27)
        Me.TabPage9.Controls.Add(Me.Label216)
        Me.TabPage9.Controls.Add(Me.Label217)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(1240, 590)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "放流・洪水吐"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(12, 14)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(174, 16)
        Me.CheckBox3.TabIndex = 0
        Me.CheckBox3.Text = "放流先河川の水位を考慮する"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Fs9
        '
        Me.Fs9.AccessibleDescription = "Fs9, Sheet9, Row 0, Column 0"
        Me.Fs9.EditModeReplace = True
        Me.Fs9.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fs9.Location = New System.Drawing.Point(12, 56)
        Me.Fs9.Name = "Fs9"
        Me.Fs9.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Sheet9})
        Me.Fs9.Size = New System.Drawing.Size(560, 170)
        Me.Fs9.TabIndex = 1
        Me.Fs9.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'Sheet9
        '
        Me.Sheet9.Reset()
        Me.Sheet9.SheetName = "Sheet1"
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(54, 40)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(12, 12)
        Me.Label182.TabIndex = 2
        Me.Label182.Text = "No"
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Location = New System.Drawing.Point(94, 40)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(24, 12)
        Me.Label183.TabIndex = 3
        Me.Label183.Text = "種類"
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.Location = New System.Drawing.Point(264, 40)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(42, 12)
        Me.Label184.TabIndex = 4
        Me.Label184.Text = "敷高(m)"
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.Location = New System.Drawing.Point(354, 40)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(54, 12)
        Me.Label185.TabIndex = 5
        Me.Label185.Text = "幅・径(m)"
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Location = New System.Drawing.Point(444, 40)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(42, 12)
        Me.Label186.TabIndex = 6
        Me.Label186.Text = "高さ(m)"
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(590, 56)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(100, 30)
        Me.Button25.TabIndex = 7
        Me.Button25.Text = "施設の追加"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(590, 96)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(100, 30)
        Me.Button26.TabIndex = 8
        Me.Button26.Text = "施設の削除"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Location = New System.Drawing.Point(12, 243)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(84, 12)
        Me.Label187.TabIndex = 9
        Me.Label187.Text = "放流施設の種類"
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"1:矩形オリフィス", "2:円形オリフィス", "3:ポンプ", "6:矩形洪水吐", "7:台形洪水吐"})
        Me.ComboBox8.Location = New System.Drawing.Point(120, 240)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(200, 20)
        Me.ComboBox8.TabIndex = 10
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.Location = New System.Drawing.Point(340, 243)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(36, 12)
        Me.Label188.TabIndex = 11
        Me.Label188.Text = "計算式"
        '
        'ComboBox12
        '
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Location = New System.Drawing.Point(400, 240)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(180, 20)
        Me.ComboBox12.TabIndex = 12
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.HoryuPL01)
        Me.GroupBox27.Controls.Add(Me.HoryuPT01)
        Me.GroupBox27.Controls.Add(Me.Label189)
        Me.GroupBox27.Controls.Add(Me.HoryuPL02)
        Me.GroupBox27.Controls.Add(Me.HoryuPT02)
        Me.GroupBox27.Controls.Add(Me.Label190)
        Me.GroupBox27.Controls.Add(Me.HoryuPL03)
        Me.GroupBox27.Controls.Add(Me.HoryuPT03)
        Me.GroupBox27.Controls.Add(Me.Label191)
        Me.GroupBox27.Controls.Add(Me.HoryuPL04)
        Me.GroupBox27.Controls.Add(Me.HoryuPT04)
        Me.GroupBox27.Controls.Add(Me.Label192)
        Me.GroupBox27.Controls.Add(Me.HoryuPL05)
        Me.GroupBox27.Controls.Add(Me.HoryuPT05)
        Me.GroupBox27.Controls.Add(Me.Label193)
        Me.GroupBox27.Controls.Add(Me.HoryuPL06)
        Me.GroupBox27.Controls.Add(Me.HoryuPT06)
        Me.GroupBox27.Controls.Add(Me.Label194)
        Me.GroupBox27.Controls.Add(Me.HoryuPL07)
        Me.GroupBox27.Controls.Add(Me.HoryuPT07)
        Me.GroupBox27.Controls.Add(Me.Label195)
        Me.GroupBox27.Controls.Add(Me.HoryuPL08)
        Me.GroupBox27.Controls.Add(Me.HoryuPT08)
        Me.GroupBox27.Controls.Add(Me.Label196)
        Me.GroupBox27.Controls.Add(Me.HoryuPL09)
        Me.GroupBox27.Controls.Add(Me.HoryuPT09)
        Me.GroupBox27.Controls.Add(Me.Label197)
        Me.GroupBox27.Controls.Add(Me.HoryuPL10)
        Me.GroupBox27.Controls.Add(Me.HoryuPT10)
        Me.GroupBox27.Controls.Add(Me.Label198)
        Me.GroupBox27.Controls.Add(Me.HoryuPL11)
        Me.GroupBox27.Controls.Add(Me.HoryuPT11)
        Me.GroupBox27.Controls.Add(Me.Label199)
        Me.GroupBox27.Controls.Add(Me.HoryuPL12)
        Me.GroupBox27.Controls.Add(Me.HoryuPT12)
        Me.GroupBox27.Controls.Add(Me.Label200)
        Me.GroupBox27.Controls.Add(Me.HoryuPL13)
        Me.GroupBox27.Controls.Add(Me.HoryuPT13)
        Me.GroupBox27.Controls.Add(Me.Label201)
        Me.GroupBox27.Controls.Add(Me.HoryuPL14)
        Me.GroupBox27.Controls.Add(Me.HoryuPT14)
        Me.GroupBox27.Controls.Add(Me.Label202)
        Me.GroupBox27.Controls.Add(Me.HoryuPL15)
        Me.GroupBox27.Controls.Add(Me.HoryuPT15)
        Me.GroupBox27.Controls.Add(Me.Label203)
        Me.GroupBox27.Controls.Add(Me.CheckBox11)
        Me.GroupBox27.Controls.Add(Me.CheckBox8)
        Me.GroupBox27.Location = New System.Drawing.Point(12, 270)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(780, 250)
        Me.GroupBox27.TabIndex = 13
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "施設の諸元"
        '
        'HoryuPL01
        '
        Me.HoryuPL01.AutoSize = True
        Me.HoryuPL01.Location = New System.Drawing.Point(12, 27)
        Me.HoryuPL01.Name = "HoryuPL01"
        Me.HoryuPL01.Size = New System.Drawing.Size(24, 12)
        Me.HoryuPL01.TabIndex = 0
        Me.HoryuPL01.Text = "敷高"
        '
        'HoryuPT01
        '
        Me.HoryuPT01.Location = New System.Drawing.Point(162, 24)
        Me.HoryuPT01.Name = "HoryuPT01"
        Me.HoryuPT01.Size = New System.Drawing.Size(60, 19)
        Me.HoryuPT01.TabIndex = 1
        Me.HoryuPT01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Location = New System.Drawing.Point(226, 27)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(6, 12)
        Me.Label189.TabIndex = 2
        Me.Label189.Text = "m"
        '
        'HoryuPL02
        '
        Me.HoryuPL02.AutoSize = True
        Me.HoryuPL02.Location = New System.Drawing.Point(12, 57)
        Me.HoryuPL02.Name = "HoryuPL02"
        Me.HoryuPL02.Size = New System.Drawing.Size(60, 12)
        Me.HoryuPL02.TabIndex = 3
        Me.HoryuPL02.Text = "幅（直径）"
        '
        'HoryuPT02
        '
        Me.HoryuPT02.Location = New System.Drawing.Point(162, 54)
        Me.HoryuPT02.Name = "HoryuPT02"
        Me.HoryuPT02.Size = New System.Drawing.Size(60, 19)
        Me.HoryuPT02.TabIndex = 4
        Me.HoryuPT02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Location = New System.Drawing.Point(226, 57)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(6, 12)
        Me.Label190.TabIndex = 5
        Me.Label190.Text = "m"
        '
        'HoryuPL03
        '
        Me.HoryuPL03.AutoSize = True
        Me.HoryuPL03.Location = New System.Drawing.Point(12, 87)
        Me.HoryuPL03.Name = "HoryuPL03"
        Me.HoryuPL03.Size = New System.Drawing.Size(24, 12)
        Me.HoryuPL03.TabIndex = 6
        Me.HoryuPL03.Text = "高さ"
        '
        'HoryuPT03
        '
        Me.HoryuPT03.Location = New System.Drawing.Point(162, 84)
        Me.HoryuPT03.Name = "HoryuPT03"
        Me.HoryuPT03.Size = New System.Drawing.Size(60, 19)
        Me.HoryuPT03.TabIndex = 7
        Me.HoryuPT03.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Location = New System.Drawing.Point(226, 87)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(6, 12)
        Me.Label191.TabIndex = 8
        Me.Label191.Text = "m"
        '
        'HoryuPL04
        '
        Me.HoryuPL04.AutoSize = True
        Me.HoryuPL04.Location = New System.Drawing.Point(12, 117)
        Me.HoryuPL04.Name = "HoryuPL04"
        Me.HoryuPL04.Size = New System.Drawing.Size(66, 12)
        Me.HoryuPL04.TabIndex = 9
        Me.HoryuPL04.Text = "流量係数 C1"
        '
        'HoryuPT04
        '
        Me.HoryuPT04.Location = New System.Drawing.Point(162, 114)
        Me.HoryuPT04.Name = "HoryuPT04"
        Me.HoryuPT04.Size = New System.Drawing.Size(60, 19)
        Me.HoryuPT04.TabIndex = 10
        Me.HoryuPT04.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Location = New System.Drawing.Point(226, 117)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(0, 12)
        Me.Label192.TabIndex = 11
        '
        'HoryuPL05
        '
        Me.HoryuPL05.AutoSize = True
        Me.HoryuPL05.Location = New System.Drawing.Point(12, 147)
        Me.HoryuPL05.Name = "HoryuPL05"
        Me.HoryuPL05.Size = New System.Drawing.Size(66, 12)
        Me.HoryuPL05.TabIndex = 12
        Me.HoryuPL05.Text = "流量係数 C2"
        '
        'HoryuPT05
        '
        Me.HoryuPT05.Location = New System.Drawing.Point(162, 144)
        Me.HoryuPT05.Name = "HoryuPT05"
        Me.HoryuPT05.Size = New System.Drawing.Size(60, 19)
        Me.HoryuPT05.TabIndex = 13
        Me.HoryuPT05.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label193
        '
        Me.Label193.AutoSize = True
        Me.Label193.Location = New System.Drawing.Point(226, 147)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(0, 12)
        Me.Label193.TabIndex = 14
        '
        'HoryuPL06
        '
        Me.HoryuPL06.AutoSize = True
        Me.HoryuPL06.Location = New System.Drawing.Point(268, 27)
        Me.HoryuPL06.Name = "HoryuPL06"
        Me.HoryuPL06.Size = New System.Drawing.Size(66, 12)
        Me.HoryuPL06.TabIndex = 15
        Me.HoryuPL06.Text = "流量係数 C3"
        '
        'HoryuPT06
        '
        Me.HoryuPT06.Location = New System.Drawing.Point(418, 24)
        Me.HoryuPT06.Name = "HoryuPT06"
        Me.HoryuPT06.Size = New System.Drawing.Size(60, 19)
        Me.HoryuPT06.TabIndex = 16
        Me.HoryuPT06.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Location = New System.Drawing.Point(482, 27)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(0, 12)
        Me.Label194.TabIndex = 17
        '
        'HoryuPL07
        '
        Me.HoryuPL07.AutoSize = True
        Me.HoryuPL07.Location = New System.Drawing.Point(268, 57)
        Me.HoryuPL07.Name = "HoryuPL07"
        Me.HoryuPL07.Size = New System.Drawing.Size(72, 12)
        Me.HoryuPL07.TabIndex = 18
        Me.HoryuPL07.Text = "側壁の勾配 m"
        '
        'HoryuPT07
        '
        Me.HoryuPT07.Location = New System.Drawing.Point(418, 54)
        Me.HoryuPT07.Name = "HoryuPT07"
        Me.HoryuPT07.Size = New System.Drawing.Size(60, 19)
        Me.HoryuPT07.TabIndex = 19
        Me.HoryuPT07.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label195
        '
        Me.Label195.AutoSize = True
        Me.Label195.Location = New System.Drawing.Point(482, 57)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(0, 12)
        Me.Label195.TabIndex = 20
        '
        'HoryuPL08
        '
        Me.HoryuPL08.AutoSize = True
        Me.HoryuPL08.Location = New System.Drawing.Point(268, 87)
        Me.HoryuPL08.Name = "HoryuPL08"
        Me.HoryuPL08.Size = New System.Drawing.Size(72, 12)
        Me.HoryuPL08.TabIndex = 21
        Me.HoryuPL08.Text = "放流管の長さ"
        '
        'HoryuPT08
        '
        Me.HoryuPT08.Location = New System.Drawing.Point(418, 84)
        Me.HoryuPT08.Name = "HoryuPT08"
        Me.HoryuPT08.Size = New System.Drawing.Size(60, 19)
        Me.HoryuPT08.TabIndex = 22
        Me.HoryuPT08.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.Location = New System.Drawing.Point(482, 87)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(6, 12)
        Me.Label196.TabIndex = 23
        Me.Label196.Text = "m"
        '
        'HoryuPL09
        '
        Me.HoryuPL09.AutoSize = True
        Me.HoryuPL09.Location = New System.Drawing.Point(268, 117)
        Me.HoryuPL09.Name = "HoryuPL09"
        Me.HoryuPL09.Size = New System.Drawing.Size(60, 12)
        Me.HoryuPL09.TabIndex = 24
        Me.HoryuPL09.Text = "損失係数 λ"
        '
        'HoryuPT09
        '
        Me.HoryuPT09.Location = New System.Drawing.Point(418, 114)
        Me.HoryuPT09.Name = "HoryuPT09"
        Me.HoryuPT09.Size = New System.Drawing.Size(60, 19)
        Me.HoryuPT09.TabIndex = 25
        Me.HoryuPT09.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.Location = New System.Drawing.Point(482, 117)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(0, 12)
        Me.Label197.TabIndex = 26
        '
        'HoryuPL10
        '
        Me.HoryuPL10.AutoSize = True
        Me.HoryuPL10.Location = New System.Drawing.Point(268, 147)
        Me.HoryuPL10.Name = "HoryuPL10"
        Me.HoryuPL10.Size = New System.Drawing.Size(60, 12)
        Me.HoryuPL10.TabIndex = 27
        Me.HoryuPL10.Text = "粗度係数 n"
        '
        'HoryuPT10
        '
        Me.HoryuPT10.Location = New System.Drawing.Point(418, 144)
        Me.HoryuPT10.Name = "HoryuPT10"
        Me.HoryuPT10.Size = New System.Drawing.Size(60, 19)
        Me.HoryuPT10.TabIndex = 28
        Me.HoryuPT10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Location = New System.Drawing.Point(482, 147)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(0, 12)
        Me.Label198.TabIndex = 29
        '
        'HoryuPL11
        '
        Me.HoryuPL11.AutoSize = True
        Me.HoryuPL11.Location = New System.Drawing.Point(524, 27)
        Me.HoryuPL11.Name = "HoryuPL11"
        Me.HoryuPL11.Size = New System.Drawing.Size(84, 12)
        Me.HoryuPL11.TabIndex = 30
        Me.HoryuPL11.Text = "ポンプの排水量"
        '
        'HoryuPT11
        '
        Me.HoryuPT11.Location = New System.Drawing.Point(674, 24)
        Me.HoryuPT11.Name = "HoryuPT11"
        Me.HoryuPT11.Size = New System.Drawing.Size(60, 19)
        Me.HoryuPT11.TabIndex = 31
        Me.HoryuPT11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Location = New System.Drawing.Point(738, 27)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(24, 12)
        Me.Label199.TabIndex = 32
        Me.Label199.Text = "m3/s"
        '
        'HoryuPL12
        '
        Me.HoryuPL12.AutoSize = True
        Me.HoryuPL12.Location = New System.Drawing.Point(524, 57)
        Me.HoryuPL12.Name = "HoryuPL12"
        Me.HoryuPL12.Size = New System.Drawing.Size(96, 12)
        Me.HoryuPL12.TabIndex = 33
        Me.HoryuPL12.Text = "ポンプの起動水位"
        '
        'HoryuPT12
        '
        Me.HoryuPT12.Location = New System.Drawing.Point(674, 54)
        Me.HoryuPT12.Name = "HoryuPT12"
        Me.HoryuPT12.Size = New System.Drawing.Size(60, 19)
        Me.HoryuPT12.TabIndex = 34
        Me.HoryuPT12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Location = New System.Drawing.Point(738, 57)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(6, 12)
        Me.Label200.TabIndex = 35
        Me.Label200.Text = "m"
        '
        'HoryuPL13
        '
        Me.HoryuPL13.AutoSize = True
        Me.HoryuPL13.Location = New System.Drawing.Point(524, 87)
        Me.HoryuPL13.Name = "HoryuPL13"
        Me.HoryuPL13.Size = New System.Drawing.Size(96, 12)
        Me.HoryuPL13.TabIndex = 36
        Me.HoryuPL13.Text = "ポンプの停止水位"
        '
        'HoryuPT13
        '
        Me.HoryuPT13.Location = New System.Drawing.Point(674, 84)
        Me.HoryuPT13.Name = "HoryuPT13"
        Me.HoryuPT13.Size = New System.Drawing.Size(60, 19)
        Me.HoryuPT13.TabIndex = 37
        Me.HoryuPT13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Location = New System.Drawing.Point(738, 87)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(6, 12)
        Me.Label201.TabIndex = 38
        Me.Label201.Text = "m"
        '
        'HoryuPL14
        '
        Me.HoryuPL14.AutoSize = True
        Me.HoryuPL14.Location = New System.Drawing.Point(524, 117)
        Me.HoryuPL14.Name = "HoryuPL14"
        Me.HoryuPL14.Size = New System.Drawing.Size(36, 12)
        Me.HoryuPL14.TabIndex = 39
        Me.HoryuPL14.Text = "断面積"
        '
        'HoryuPT14
        '
        Me.HoryuPT14.Location = New System.Drawing.Point(674, 114)
        Me.HoryuPT14.Name = "HoryuPT14"
        Me.HoryuPT14.ReadOnly = True
        Me.HoryuPT14.Size = New System.Drawing.Size(60, 19)
        Me.HoryuPT14.TabIndex = 40
        Me.HoryuPT14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.Location = New System.Drawing.Point(738, 117)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(12, 12)
        Me.Label202.TabIndex = 41
        Me.Label202.Text = "m2"
        '
        'HoryuPL15
        '
        Me.HoryuPL15.AutoSize = True
        Me.HoryuPL15.Location = New System.Drawing.Point(524, 147)
        Me.HoryuPL15.Name = "HoryuPL15"
        Me.HoryuPL15.Size = New System.Drawing.Size(48, 12)
        Me.HoryuPL15.TabIndex = 42
        Me.HoryuPL15.Text = "設計水深"
        '
        'HoryuPT15
        '
        Me.HoryuPT15.Location = New System.Drawing.Point(674, 144)
        Me.HoryuPT15.Name = "HoryuPT15"
        Me.HoryuPT15.ReadOnly = True
        Me.HoryuPT15.Size = New System.Drawing.Size(60, 19)
        Me.HoryuPT15.TabIndex = 43
        Me.HoryuPT15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.Location = New System.Drawing.Point(738, 147)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(6, 12)
        Me.Label203.TabIndex = 44
        Me.Label203.Text = "m"
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(12, 182)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(186, 16)
        Me.CheckBox11.TabIndex = 45
        Me.CheckBox11.Text = "見掛けの流量係数 C1 を用いる"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(280, 182)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(102, 16)
        Me.CheckBox8.TabIndex = 46
        Me.CheckBox8.Text = "本川へ放流する"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'PictureBox26
        '
        Me.PictureBox26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox26.Image = My.Resources.Resources._1_矩形オリフィス
        Me.PictureBox26.Location = New System.Drawing.Point(820, 56)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(400, 240)
        Me.PictureBox26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox26.TabIndex = 14
        Me.PictureBox26.TabStop = False
        '
        'PictureBox27
        '
        Me.PictureBox27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox27.Image = My.Resources.Resources.台形堰の流量係数
        Me.PictureBox27.Location = New System.Drawing.Point(820, 310)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(400, 200)
        Me.PictureBox27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox27.TabIndex = 15
        Me.PictureBox27.TabStop = False
        '
        'Button27
        '
        Me.Button27.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button27.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button27.Image = My.Resources.Resources.前画面
        Me.Button27.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button27.Location = New System.Drawing.Point(1080, 530)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(69, 46)
        Me.Button27.TabIndex = 16
        Me.Button27.Text = "前画面"
        Me.Button27.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button27.UseVisualStyleBackColor = False
        '
        'Label216
        '
        Me.Label216.AutoSize = True
        Me.Label216.Location = New System.Drawing.Point(330, 16)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(258, 12)
        Me.Label216.TabIndex = 17
        Me.Label216.Text = "※ 一覧で施設を選ぶと、下に諸元を表示します"
        '
        'Label217
        '
        Me.Label217.AutoSize = True
        Me.Label217.Location = New System.Drawing.Point(600, 243)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(198, 12)
        Me.Label217.TabIndex = 18
        Me.Label217.Text = "※ 放流施設は６つまで入力できます"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1064, 632)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 36)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "設定"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(1166, 632)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(90, 36)
        Me.Button28.TabIndex = 1
        Me.Button28.Text = "中止"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Label218
        '
        Me.Label218.AutoSize = True
        Me.Label218.Location = New System.Drawing.Point(12, 644)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(294, 12)
        Me.Label218.TabIndex = 2
        Me.Label218.Text = "※ すべての条件を入力すると、池が「済」になります"
        '
        'frm横越流式_詳細入力
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1264, 681)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button28)
        Me.Controls.Add(Me.Label218)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frm横越流式_詳細入力"
        Me.Text = "池の詳細データ入力"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        CType(Me.Fs1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupMenu1.ResumeLayout(False)
        CType(Me.Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        CType(Me.Fs2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupMenu9.ResumeLayout(False)
        CType(Me.Sheet2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        CType(Me.Fs3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupMenu2.ResumeLayout(False)
        CType(Me.Sheet3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.Fs4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupMenu3.ResumeLayout(False)
        CType(Me.Sheet4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.Fs8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sheet8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fs5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupMenu4.ResumeLayout(False)
        CType(Me.Sheet5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        CType(Me.Fs12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupMenu10.ResumeLayout(False)
        CType(Me.Sheet12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        CType(Me.Fs7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupMenu5.ResumeLayout(False)
        CType(Me.Sheet7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpreadTen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sheet10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.SpreadSheet6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sheet6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        CType(Me.Fs9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sheet9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PopupMenu1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Fs1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fs2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Sheet2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fs3 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Sheet3 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fs12 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Sheet12 As FarPoint.Win.Spread.SheetView
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents PopupMenu2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents コピーToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ペーストToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Fs4 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Sheet4 As FarPoint.Win.Spread.SheetView
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton24 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton23 As System.Windows.Forms.RadioButton
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents PopupMenu3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents コピーToolStripMenuItemFs4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 貼付けToolStripMenuItemFs4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 行削除ToolStripMenuItemFs4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 行挿入ToolStripMenuItemFs4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents PopupMenu4 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents コピーToolStripMenuItemFs5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 貼付けToolStripMenuItemFs5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 行削除ToolStripMenuItemFs5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 行挿入ToolStripMenuItemFs5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents SintouPT01 As System.Windows.Forms.TextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents SpreadSheet6 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Sheet6 As FarPoint.Win.Spread.SheetView
    Friend WithEvents SintouPL02 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents SintouBWL As System.Windows.Forms.Label
    Friend WithEvents DimensionLabelB As System.Windows.Forms.Label
    Friend WithEvents DimensionLabelH As System.Windows.Forms.Label
    Friend WithEvents SintouPL11 As System.Windows.Forms.Label
    Friend WithEvents SintouPL10 As System.Windows.Forms.Label
    Friend WithEvents SintouPL09 As System.Windows.Forms.Label
    Friend WithEvents SintouPL08 As System.Windows.Forms.Label
    Friend WithEvents SintouPL07 As System.Windows.Forms.Label
    Friend WithEvents SintouPL06 As System.Windows.Forms.Label
    Friend WithEvents SintouPL05 As System.Windows.Forms.Label
    Friend WithEvents SintouPL04 As System.Windows.Forms.Label
    Friend WithEvents SintouPL03 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents SintouPL01 As System.Windows.Forms.Label
    Friend WithEvents SintouPT02 As System.Windows.Forms.TextBox
    Friend WithEvents SintouPL17 As System.Windows.Forms.Label
    Friend WithEvents SintouPL16 As System.Windows.Forms.Label
    Friend WithEvents SintouPL15 As System.Windows.Forms.Label
    Friend WithEvents SintouPL14 As System.Windows.Forms.Label
    Friend WithEvents SintouPL13 As System.Windows.Forms.Label
    Friend WithEvents SintouPL12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox24 As System.Windows.Forms.PictureBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents SintouPT15 As System.Windows.Forms.TextBox
    Friend WithEvents SintouPT14 As System.Windows.Forms.TextBox
    Friend WithEvents SintouPT13 As System.Windows.Forms.TextBox
    Friend WithEvents SintouPT12 As System.Windows.Forms.TextBox
    Friend WithEvents SintouPT11 As System.Windows.Forms.TextBox
    Friend WithEvents SintouPT10 As System.Windows.Forms.TextBox
    Friend WithEvents SintouPT09 As System.Windows.Forms.TextBox
    Friend WithEvents SintouPT08 As System.Windows.Forms.TextBox
    Friend WithEvents SintouPT07 As System.Windows.Forms.TextBox
    Friend WithEvents SintouPT06 As System.Windows.Forms.TextBox
    Friend WithEvents SintouPT05 As System.Windows.Forms.TextBox
    Friend WithEvents SintouPT04 As System.Windows.Forms.TextBox
    Friend WithEvents SintouPT03 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents SintouHWL As System.Windows.Forms.Label
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Fs7 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Sheet7 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents HoryuPL03 As System.Windows.Forms.Label
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents HoryuPT02 As System.Windows.Forms.TextBox
    Friend WithEvents HoryuPL01 As System.Windows.Forms.Label
    Friend WithEvents HoryuPL02 As System.Windows.Forms.Label
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents HoryuPT01 As System.Windows.Forms.TextBox
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents PictureBox27 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox26 As System.Windows.Forms.PictureBox
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents HoryuPL13 As System.Windows.Forms.Label
    Friend WithEvents HoryuPT10 As System.Windows.Forms.TextBox
    Friend WithEvents HoryuPL10 As System.Windows.Forms.Label
    Friend WithEvents HoryuPT09 As System.Windows.Forms.TextBox
    Friend WithEvents HoryuPL09 As System.Windows.Forms.Label
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents HoryuPT08 As System.Windows.Forms.TextBox
    Friend WithEvents HoryuPL08 As System.Windows.Forms.Label
    Friend WithEvents HoryuPT06 As System.Windows.Forms.TextBox
    Friend WithEvents HoryuPL06 As System.Windows.Forms.Label
    Friend WithEvents HoryuPT05 As System.Windows.Forms.TextBox
    Friend WithEvents HoryuPL05 As System.Windows.Forms.Label
    Friend WithEvents HoryuPT04 As System.Windows.Forms.TextBox
    Friend WithEvents HoryuPT03 As System.Windows.Forms.TextBox
    Friend WithEvents HoryuPL04 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents HoryuPT07 As System.Windows.Forms.TextBox
    Friend WithEvents HoryuPL07 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents PopupMenu5 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents コピーToolStripMenuItemFs67 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 貼付けToolStripMenuItemFs67 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 行削除ToolStripMenuItemFs67 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 行挿入ToolStripMenuItemFs67 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Private WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 行挿入ToolStripMenuItemFs1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 行削除ToolStripMenuItemFs1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadioButton32 As System.Windows.Forms.RadioButton
    Friend WithEvents HoryuPT11 As System.Windows.Forms.TextBox
    Friend WithEvents HoryuPL11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton33 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton34 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents RadioButton36 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton35 As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Fs9 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Sheet9 As FarPoint.Win.Spread.SheetView
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Fs8 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Sheet8 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents PopupMenu9 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Fs5 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Sheet5 As FarPoint.Win.Spread.SheetView
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton20 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton21 As System.Windows.Forms.RadioButton
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label142 As Label
    Friend WithEvents Label143 As Label
    Friend WithEvents Label145 As Label
    Friend WithEvents Label146 As Label
    Friend WithEvents PictureBox17 As PictureBox
    Friend WithEvents SpreadTen As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Sheet10 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label154 As Label
    Friend WithEvents Label153 As Label
    Friend WithEvents GroupBox23 As GroupBox
    Friend WithEvents RadioButton37 As RadioButton
    Friend WithEvents RadioButton31 As RadioButton
    Friend WithEvents Label152 As Label
    Friend WithEvents Label151 As Label
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents Label150 As Label
    Friend WithEvents GroupBox24 As GroupBox
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents Label149 As Label
    Friend WithEvents Label148 As Label
    Friend WithEvents Label147 As Label
    Friend WithEvents RadioButton30 As RadioButton
    Friend WithEvents RadioButton22 As RadioButton
    Friend WithEvents PictureBox20 As PictureBox
    Friend WithEvents PictureBox21 As PictureBox
    Friend WithEvents Label155 As Label
    Friend WithEvents PopupMenu10 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem7 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents Label156 As Label
    Friend WithEvents Button17 As Button
    Friend WithEvents PictureBox25 As PictureBox
    Friend WithEvents Label58 As Label
    Friend WithEvents GroupBox25 As GroupBox
    Friend WithEvents Label157 As Label
    Friend WithEvents RadioButton38 As RadioButton
    Friend WithEvents RadioButton39 As RadioButton
    Friend WithEvents Label158 As Label
    Friend WithEvents TextBox34 As TextBox
    Friend WithEvents Label159 As Label
    Friend WithEvents Label160 As Label
    Friend WithEvents TextBox35 As TextBox
    Friend WithEvents Label161 As Label
    Friend WithEvents TextBox36 As TextBox
    Friend WithEvents Label162 As Label
    Friend WithEvents Label163 As Label
    Friend WithEvents TextBox37 As TextBox
    Friend WithEvents Label164 As Label
    Friend WithEvents Button37 As Button
    Friend WithEvents GroupBox26 As GroupBox
    Friend WithEvents GroupBox27 As GroupBox
    Friend WithEvents Label135 As Label
    Friend WithEvents Label136 As Label
    Friend WithEvents Label165 As Label
    Friend WithEvents Label166 As Label
    Friend WithEvents Label167 As Label
    Friend WithEvents Label168 As Label
    Friend WithEvents Label169 As Label
    Friend WithEvents Label170 As Label
    Friend WithEvents Label171 As Label
    Friend WithEvents Label172 As Label
    Friend WithEvents Label173 As Label
    Friend WithEvents Label174 As Label
    Friend WithEvents Label176 As Label
    Friend WithEvents Label178 As Label
    Friend WithEvents Label180 As Label
End Class
