Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.QSLMy_NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.P1_W_NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.QSLGL_CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.QSLGL_TextBox1 = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.QTH_RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.QTH_RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.QTH_TextBox2 = New System.Windows.Forms.TextBox()
        Me.QTH_TextBox1 = New System.Windows.Forms.TextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.QSL_Rem_RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.QSL_Rem_RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.QSLRem_TextBox3 = New System.Windows.Forms.TextBox()
        Me.QSLUr_TextBox1 = New System.Windows.Forms.TextBox()
        Me.QSLRem_TextBox2 = New System.Windows.Forms.TextBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.QSLRig_RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.QSLRig_RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.QSLRig_RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.QSLRIG_TextBox3 = New System.Windows.Forms.TextBox()
        Me.QSLRIG_TextBox2 = New System.Windows.Forms.TextBox()
        Me.QSLRIG_TextBox1 = New System.Windows.Forms.TextBox()
        Me.QSLUr_PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.QSL_PictureBoxM1 = New System.Windows.Forms.PictureBox()
        Me.QSLRIG_PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.QSL_PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.QSL_PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.QSL_PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.QSL_PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.QSL_PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.QSL_PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.QSL_PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.QSL_PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.QSL_PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.QSL_PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.QSLRem_PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.QTH_PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.QSLGL_PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.QSLMy_PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.QSLCof_PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.P1_W_TextBox1 = New System.Windows.Forms.TextBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.QSL_TextBox15 = New System.Windows.Forms.TextBox()
        Me.QSL_TextBox14 = New System.Windows.Forms.TextBox()
        Me.QSL_TextBox13 = New System.Windows.Forms.TextBox()
        Me.QSL_TextBox12 = New System.Windows.Forms.TextBox()
        Me.QSL_TextBox11 = New System.Windows.Forms.TextBox()
        Me.QSL_TextBox5 = New System.Windows.Forms.TextBox()
        Me.QSL_TextBox4 = New System.Windows.Forms.TextBox()
        Me.QSL_TextBox3 = New System.Windows.Forms.TextBox()
        Me.QSL_TextBox2 = New System.Windows.Forms.TextBox()
        Me.QSL_TextBox1 = New System.Windows.Forms.TextBox()
        Me.QSLCof_TextBox1 = New System.Windows.Forms.TextBox()
        Me.QSLMy_TextBox1 = New System.Windows.Forms.TextBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.QSL_M_TextBox9 = New System.Windows.Forms.TextBox()
        Me.QSL_M_TextBox10 = New System.Windows.Forms.TextBox()
        Me.QSL_M_TextBox7 = New System.Windows.Forms.TextBox()
        Me.QSL_M_TextBox6 = New System.Windows.Forms.TextBox()
        Me.QSL_M_TextBox5 = New System.Windows.Forms.TextBox()
        Me.QSL_M_TextBox4 = New System.Windows.Forms.TextBox()
        Me.QSL_M_TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.QSL_M_TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.QSL_M_TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.QSL_F_NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.QSL_F_TextBox9 = New System.Windows.Forms.TextBox()
        Me.QSL_F_TextBox10 = New System.Windows.Forms.TextBox()
        Me.QSL_F_TextBox7 = New System.Windows.Forms.TextBox()
        Me.QSL_F_TextBox6 = New System.Windows.Forms.TextBox()
        Me.QSL_F_TextBox5 = New System.Windows.Forms.TextBox()
        Me.QSL_F_TextBox4 = New System.Windows.Forms.TextBox()
        Me.QSL_F_TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.QSL_F_TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.QSL_F_TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Kisen_NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Kisen_TextBox1 = New System.Windows.Forms.TextBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.QSL_J_NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.QSL_J_TextBox9 = New System.Windows.Forms.TextBox()
        Me.QSL_J_TextBox10 = New System.Windows.Forms.TextBox()
        Me.QSL_J_TextBox7 = New System.Windows.Forms.TextBox()
        Me.QSL_J_TextBox6 = New System.Windows.Forms.TextBox()
        Me.QSL_J_TextBox5 = New System.Windows.Forms.TextBox()
        Me.QSL_J_TextBox4 = New System.Windows.Forms.TextBox()
        Me.QSL_J_TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.QSL_J_TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.QSL_J_TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.QSL_R_NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.QSL_R_TextBox9 = New System.Windows.Forms.TextBox()
        Me.QSL_R_TextBox10 = New System.Windows.Forms.TextBox()
        Me.QSL_R_TextBox7 = New System.Windows.Forms.TextBox()
        Me.QSL_R_TextBox6 = New System.Windows.Forms.TextBox()
        Me.QSL_R_TextBox5 = New System.Windows.Forms.TextBox()
        Me.QSL_R_TextBox4 = New System.Windows.Forms.TextBox()
        Me.QSL_R_TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.QSL_R_TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.QSL_R_TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Hamlog_TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox48 = New System.Windows.Forms.GroupBox()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.HamlogGet_Button1 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.EmailUP_Button1 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.JARL_Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.QRZ_Button1 = New System.Windows.Forms.Button()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Button66 = New System.Windows.Forms.Button()
        Me.CheckBox48 = New System.Windows.Forms.CheckBox()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.TextBox169 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox62 = New System.Windows.Forms.CheckBox()
        Me.CheckBox60 = New System.Windows.Forms.CheckBox()
        Me.CheckBox61 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.TextBox113 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox128 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox127 = New System.Windows.Forms.TextBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        CType(Me.QSLMy_NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P1_W_NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        CType(Me.QSLUr_PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QSL_PictureBoxM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QSLRIG_PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QSL_PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QSL_PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QSL_PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QSL_PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QSL_PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QSL_PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QSL_PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QSL_PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QSL_PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QSL_PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QSLRem_PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QTH_PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QSLGL_PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QSLMy_PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QSLCof_PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        CType(Me.QSL_F_NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Kisen_NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox20.SuspendLayout()
        CType(Me.QSL_J_NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox19.SuspendLayout()
        CType(Me.QSL_R_NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox48.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        'OpenFileDialog1
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        'Timer1
        Me.Timer1.Interval = 500
        'Button14
        Me.Button14.Location = New System.Drawing.Point(813, 338)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(118, 25)
        Me.Button14.TabIndex = 414
        Me.Button14.Text = "QSL 基本位置SET"
        Me.Button14.UseVisualStyleBackColor = True
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(133, 145)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(61, 15)
        Me.Label39.TabIndex = 411
        Me.Label39.Text = "My_Waku"
        'QSLMy_NumericUpDown1
        Me.QSLMy_NumericUpDown1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QSLMy_NumericUpDown1.Location = New System.Drawing.Point(140, 164)
        Me.QSLMy_NumericUpDown1.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.QSLMy_NumericUpDown1.Name = "QSLMy_NumericUpDown1"
        Me.QSLMy_NumericUpDown1.Size = New System.Drawing.Size(31, 21)
        Me.QSLMy_NumericUpDown1.TabIndex = 409
        Me.QSLMy_NumericUpDown1.Value = New Decimal(New Integer() {4, 0, 0, 0})
        'P1_W_NumericUpDown1
        Me.P1_W_NumericUpDown1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.P1_W_NumericUpDown1.Location = New System.Drawing.Point(17, 56)
        Me.P1_W_NumericUpDown1.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.P1_W_NumericUpDown1.Name = "P1_W_NumericUpDown1"
        Me.P1_W_NumericUpDown1.Size = New System.Drawing.Size(31, 21)
        Me.P1_W_NumericUpDown1.TabIndex = 410
        Me.P1_W_NumericUpDown1.Value = New Decimal(New Integer() {2, 0, 0, 0})
        'GroupBox8
        Me.GroupBox8.Controls.Add(Me.QSLGL_CheckBox1)
        Me.GroupBox8.Controls.Add(Me.QSLGL_TextBox1)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(410, 114)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(376, 43)
        Me.GroupBox8.TabIndex = 406
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "GL:"
        'QSLGL_CheckBox1
        Me.QSLGL_CheckBox1.AutoSize = True
        Me.QSLGL_CheckBox1.Checked = True
        Me.QSLGL_CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.QSLGL_CheckBox1.Location = New System.Drawing.Point(13, 20)
        Me.QSLGL_CheckBox1.Name = "QSLGL_CheckBox1"
        Me.QSLGL_CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.QSLGL_CheckBox1.TabIndex = 8
        Me.QSLGL_CheckBox1.UseVisualStyleBackColor = True
        'QSLGL_TextBox1
        Me.QSLGL_TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSLGL_TextBox1.Location = New System.Drawing.Point(34, 15)
        Me.QSLGL_TextBox1.Name = "QSLGL_TextBox1"
        Me.QSLGL_TextBox1.Size = New System.Drawing.Size(129, 21)
        Me.QSLGL_TextBox1.TabIndex = 4
        Me.QSLGL_TextBox1.Text = "GL:PM00AA"
        'GroupBox10
        Me.GroupBox10.Controls.Add(Me.QTH_RadioButton2)
        Me.GroupBox10.Controls.Add(Me.QTH_RadioButton1)
        Me.GroupBox10.Controls.Add(Me.QTH_TextBox2)
        Me.GroupBox10.Controls.Add(Me.QTH_TextBox1)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(410, 162)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(376, 80)
        Me.GroupBox10.TabIndex = 408
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "QTH / QRA / JCC / JCG"
        'QTH_RadioButton2
        Me.QTH_RadioButton2.AutoSize = True
        Me.QTH_RadioButton2.Location = New System.Drawing.Point(5, 48)
        Me.QTH_RadioButton2.Name = "QTH_RadioButton2"
        Me.QTH_RadioButton2.Size = New System.Drawing.Size(42, 19)
        Me.QTH_RadioButton2.TabIndex = 13
        Me.QTH_RadioButton2.Text = "DX"
        Me.QTH_RadioButton2.UseVisualStyleBackColor = True
        'QTH_RadioButton1
        Me.QTH_RadioButton1.AutoSize = True
        Me.QTH_RadioButton1.Checked = True
        Me.QTH_RadioButton1.Location = New System.Drawing.Point(5, 20)
        Me.QTH_RadioButton1.Name = "QTH_RadioButton1"
        Me.QTH_RadioButton1.Size = New System.Drawing.Size(38, 19)
        Me.QTH_RadioButton1.TabIndex = 12
        Me.QTH_RadioButton1.TabStop = True
        Me.QTH_RadioButton1.Text = "JA"
        Me.QTH_RadioButton1.UseVisualStyleBackColor = True
        'QTH_TextBox2
        Me.QTH_TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QTH_TextBox2.Location = New System.Drawing.Point(47, 47)
        Me.QTH_TextBox2.Name = "QTH_TextBox2"
        Me.QTH_TextBox2.Size = New System.Drawing.Size(324, 21)
        Me.QTH_TextBox2.TabIndex = 11
        Me.QTH_TextBox2.Text = "Sample City JAPAN　 OP Yamada"
        'QTH_TextBox1
        Me.QTH_TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QTH_TextBox1.Location = New System.Drawing.Point(47, 20)
        Me.QTH_TextBox1.Name = "QTH_TextBox1"
        Me.QTH_TextBox1.Size = New System.Drawing.Size(323, 21)
        Me.QTH_TextBox1.TabIndex = 8
        Me.QTH_TextBox1.Text = "サンプル市　 OP 山田　 JCC#000000"
        'GroupBox12
        Me.GroupBox12.Controls.Add(Me.QSL_Rem_RadioButton2)
        Me.GroupBox12.Controls.Add(Me.QSL_Rem_RadioButton1)
        Me.GroupBox12.Controls.Add(Me.QSLRem_TextBox3)
        Me.GroupBox12.Controls.Add(Me.QSLUr_TextBox1)
        Me.GroupBox12.Controls.Add(Me.QSLRem_TextBox2)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(410, 248)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(376, 117)
        Me.GroupBox12.TabIndex = 407
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Remerks"
        'QSL_Rem_RadioButton2
        Me.QSL_Rem_RadioButton2.AutoSize = True
        Me.QSL_Rem_RadioButton2.Location = New System.Drawing.Point(5, 86)
        Me.QSL_Rem_RadioButton2.Name = "QSL_Rem_RadioButton2"
        Me.QSL_Rem_RadioButton2.Size = New System.Drawing.Size(42, 19)
        Me.QSL_Rem_RadioButton2.TabIndex = 377
        Me.QSL_Rem_RadioButton2.Text = "DX"
        Me.QSL_Rem_RadioButton2.UseVisualStyleBackColor = True
        'QSL_Rem_RadioButton1
        Me.QSL_Rem_RadioButton1.AutoSize = True
        Me.QSL_Rem_RadioButton1.Checked = True
        Me.QSL_Rem_RadioButton1.Location = New System.Drawing.Point(5, 57)
        Me.QSL_Rem_RadioButton1.Name = "QSL_Rem_RadioButton1"
        Me.QSL_Rem_RadioButton1.Size = New System.Drawing.Size(38, 19)
        Me.QSL_Rem_RadioButton1.TabIndex = 376
        Me.QSL_Rem_RadioButton1.TabStop = True
        Me.QSL_Rem_RadioButton1.Text = "JA"
        Me.QSL_Rem_RadioButton1.UseVisualStyleBackColor = True
        'QSLRem_TextBox3
        Me.QSLRem_TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSLRem_TextBox3.Location = New System.Drawing.Point(53, 86)
        Me.QSLRem_TextBox3.Name = "QSLRem_TextBox3"
        Me.QSLRem_TextBox3.Size = New System.Drawing.Size(317, 21)
        Me.QSLRem_TextBox3.TabIndex = 378
        Me.QSLRem_TextBox3.Text = "Confirming Our QSO"
        'QSLUr_TextBox1
        Me.QSLUr_TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSLUr_TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QSLUr_TextBox1.Location = New System.Drawing.Point(6, 21)
        Me.QSLUr_TextBox1.Name = "QSLUr_TextBox1"
        Me.QSLUr_TextBox1.ReadOnly = True
        Me.QSLUr_TextBox1.Size = New System.Drawing.Size(104, 22)
        Me.QSLUr_TextBox1.TabIndex = 10
        Me.QSLUr_TextBox1.Text = "UrCALL"
        Me.QSLUr_TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'QSLRem_TextBox2
        Me.QSLRem_TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSLRem_TextBox2.Location = New System.Drawing.Point(53, 59)
        Me.QSLRem_TextBox2.Name = "QSLRem_TextBox2"
        Me.QSLRem_TextBox2.Size = New System.Drawing.Size(317, 21)
        Me.QSLRem_TextBox2.TabIndex = 4
        Me.QSLRem_TextBox2.Text = "局長様_交信ありがとうございました"
        'GroupBox14
        Me.GroupBox14.Controls.Add(Me.QSLRig_RadioButton3)
        Me.GroupBox14.Controls.Add(Me.QSLRig_RadioButton2)
        Me.GroupBox14.Controls.Add(Me.QSLRig_RadioButton1)
        Me.GroupBox14.Controls.Add(Me.QSLRIG_TextBox3)
        Me.GroupBox14.Controls.Add(Me.QSLRIG_TextBox2)
        Me.GroupBox14.Controls.Add(Me.QSLRIG_TextBox1)
        Me.GroupBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(410, 8)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(376, 100)
        Me.GroupBox14.TabIndex = 405
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "RIG/ANT"
        'QSLRig_RadioButton3
        Me.QSLRig_RadioButton3.AutoSize = True
        Me.QSLRig_RadioButton3.Location = New System.Drawing.Point(5, 75)
        Me.QSLRig_RadioButton3.Name = "QSLRig_RadioButton3"
        Me.QSLRig_RadioButton3.Size = New System.Drawing.Size(14, 13)
        Me.QSLRig_RadioButton3.TabIndex = 9
        Me.QSLRig_RadioButton3.UseVisualStyleBackColor = True
        'QSLRig_RadioButton2
        Me.QSLRig_RadioButton2.AutoSize = True
        Me.QSLRig_RadioButton2.Location = New System.Drawing.Point(5, 48)
        Me.QSLRig_RadioButton2.Name = "QSLRig_RadioButton2"
        Me.QSLRig_RadioButton2.Size = New System.Drawing.Size(14, 13)
        Me.QSLRig_RadioButton2.TabIndex = 8
        Me.QSLRig_RadioButton2.UseVisualStyleBackColor = True
        'QSLRig_RadioButton1
        Me.QSLRig_RadioButton1.AutoSize = True
        Me.QSLRig_RadioButton1.Checked = True
        Me.QSLRig_RadioButton1.Location = New System.Drawing.Point(5, 20)
        Me.QSLRig_RadioButton1.Name = "QSLRig_RadioButton1"
        Me.QSLRig_RadioButton1.Size = New System.Drawing.Size(14, 13)
        Me.QSLRig_RadioButton1.TabIndex = 7
        Me.QSLRig_RadioButton1.TabStop = True
        Me.QSLRig_RadioButton1.UseVisualStyleBackColor = True
        'QSLRIG_TextBox3
        Me.QSLRIG_TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSLRIG_TextBox3.Location = New System.Drawing.Point(23, 71)
        Me.QSLRIG_TextBox3.Name = "QSLRIG_TextBox3"
        Me.QSLRIG_TextBox3.Size = New System.Drawing.Size(343, 21)
        Me.QSLRIG_TextBox3.TabIndex = 6
        Me.QSLRIG_TextBox3.Text = "RIG_3"
        'QSLRIG_TextBox2
        Me.QSLRIG_TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSLRIG_TextBox2.Location = New System.Drawing.Point(23, 44)
        Me.QSLRIG_TextBox2.Name = "QSLRIG_TextBox2"
        Me.QSLRIG_TextBox2.Size = New System.Drawing.Size(343, 21)
        Me.QSLRIG_TextBox2.TabIndex = 5
        Me.QSLRIG_TextBox2.Text = "RIG_2"
        'QSLRIG_TextBox1
        Me.QSLRIG_TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSLRIG_TextBox1.Location = New System.Drawing.Point(23, 17)
        Me.QSLRIG_TextBox1.Name = "QSLRIG_TextBox1"
        Me.QSLRIG_TextBox1.Size = New System.Drawing.Size(343, 21)
        Me.QSLRIG_TextBox1.TabIndex = 4
        Me.QSLRIG_TextBox1.Text = "RIG / YAESU  FT-2000   ANT / 10mH G5RV"
        'QSLUr_PictureBox1
        Me.QSLUr_PictureBox1.Location = New System.Drawing.Point(57, 183)
        Me.QSLUr_PictureBox1.Name = "QSLUr_PictureBox1"
        Me.QSLUr_PictureBox1.Size = New System.Drawing.Size(170, 24)
        Me.QSLUr_PictureBox1.TabIndex = 404
        Me.QSLUr_PictureBox1.TabStop = False
        'QSL_PictureBoxM1
        Me.QSL_PictureBoxM1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_PictureBoxM1.Location = New System.Drawing.Point(245, 148)
        Me.QSL_PictureBoxM1.Margin = New System.Windows.Forms.Padding(4)
        Me.QSL_PictureBoxM1.Name = "QSL_PictureBoxM1"
        Me.QSL_PictureBoxM1.Size = New System.Drawing.Size(20, 20)
        Me.QSL_PictureBoxM1.TabIndex = 403
        Me.QSL_PictureBoxM1.TabStop = False
        'QSLRIG_PictureBox1
        Me.QSLRIG_PictureBox1.Location = New System.Drawing.Point(86, 299)
        Me.QSLRIG_PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.QSLRIG_PictureBox1.Name = "QSLRIG_PictureBox1"
        Me.QSLRIG_PictureBox1.Size = New System.Drawing.Size(348, 23)
        Me.QSLRIG_PictureBox1.TabIndex = 402
        Me.QSLRIG_PictureBox1.TabStop = False
        'QSL_PictureBox15
        Me.QSL_PictureBox15.Location = New System.Drawing.Point(346, 272)
        Me.QSL_PictureBox15.Margin = New System.Windows.Forms.Padding(4)
        Me.QSL_PictureBox15.Name = "QSL_PictureBox15"
        Me.QSL_PictureBox15.Size = New System.Drawing.Size(55, 20)
        Me.QSL_PictureBox15.TabIndex = 401
        Me.QSL_PictureBox15.TabStop = False
        'QSL_PictureBox14
        Me.QSL_PictureBox14.Location = New System.Drawing.Point(282, 272)
        Me.QSL_PictureBox14.Margin = New System.Windows.Forms.Padding(4)
        Me.QSL_PictureBox14.Name = "QSL_PictureBox14"
        Me.QSL_PictureBox14.Size = New System.Drawing.Size(55, 20)
        Me.QSL_PictureBox14.TabIndex = 400
        Me.QSL_PictureBox14.TabStop = False
        'QSL_PictureBox13
        Me.QSL_PictureBox13.Location = New System.Drawing.Point(211, 274)
        Me.QSL_PictureBox13.Margin = New System.Windows.Forms.Padding(4)
        Me.QSL_PictureBox13.Name = "QSL_PictureBox13"
        Me.QSL_PictureBox13.Size = New System.Drawing.Size(55, 20)
        Me.QSL_PictureBox13.TabIndex = 399
        Me.QSL_PictureBox13.TabStop = False
        'QSL_PictureBox12
        Me.QSL_PictureBox12.Location = New System.Drawing.Point(147, 272)
        Me.QSL_PictureBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.QSL_PictureBox12.Name = "QSL_PictureBox12"
        Me.QSL_PictureBox12.Size = New System.Drawing.Size(55, 20)
        Me.QSL_PictureBox12.TabIndex = 398
        Me.QSL_PictureBox12.TabStop = False
        'QSL_PictureBox11
        Me.QSL_PictureBox11.Location = New System.Drawing.Point(86, 272)
        Me.QSL_PictureBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.QSL_PictureBox11.Name = "QSL_PictureBox11"
        Me.QSL_PictureBox11.Size = New System.Drawing.Size(55, 20)
        Me.QSL_PictureBox11.TabIndex = 397
        Me.QSL_PictureBox11.TabStop = False
        'QSL_PictureBox5
        Me.QSL_PictureBox5.Location = New System.Drawing.Point(346, 247)
        Me.QSL_PictureBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.QSL_PictureBox5.Name = "QSL_PictureBox5"
        Me.QSL_PictureBox5.Size = New System.Drawing.Size(55, 20)
        Me.QSL_PictureBox5.TabIndex = 396
        Me.QSL_PictureBox5.TabStop = False
        'QSL_PictureBox4
        Me.QSL_PictureBox4.Location = New System.Drawing.Point(282, 247)
        Me.QSL_PictureBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.QSL_PictureBox4.Name = "QSL_PictureBox4"
        Me.QSL_PictureBox4.Size = New System.Drawing.Size(55, 20)
        Me.QSL_PictureBox4.TabIndex = 395
        Me.QSL_PictureBox4.TabStop = False
        'QSL_PictureBox3
        Me.QSL_PictureBox3.Location = New System.Drawing.Point(211, 247)
        Me.QSL_PictureBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.QSL_PictureBox3.Name = "QSL_PictureBox3"
        Me.QSL_PictureBox3.Size = New System.Drawing.Size(55, 20)
        Me.QSL_PictureBox3.TabIndex = 394
        Me.QSL_PictureBox3.TabStop = False
        'QSL_PictureBox2
        Me.QSL_PictureBox2.Location = New System.Drawing.Point(147, 245)
        Me.QSL_PictureBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.QSL_PictureBox2.Name = "QSL_PictureBox2"
        Me.QSL_PictureBox2.Size = New System.Drawing.Size(55, 20)
        Me.QSL_PictureBox2.TabIndex = 393
        Me.QSL_PictureBox2.TabStop = False
        'QSL_PictureBox1
        Me.QSL_PictureBox1.Location = New System.Drawing.Point(86, 245)
        Me.QSL_PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.QSL_PictureBox1.Name = "QSL_PictureBox1"
        Me.QSL_PictureBox1.Size = New System.Drawing.Size(55, 20)
        Me.QSL_PictureBox1.TabIndex = 392
        Me.QSL_PictureBox1.TabStop = False
        'QSLRem_PictureBox1
        Me.QSLRem_PictureBox1.Location = New System.Drawing.Point(258, 20)
        Me.QSLRem_PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.QSLRem_PictureBox1.Name = "QSLRem_PictureBox1"
        Me.QSLRem_PictureBox1.Size = New System.Drawing.Size(213, 23)
        Me.QSLRem_PictureBox1.TabIndex = 391
        Me.QSLRem_PictureBox1.TabStop = False
        'QTH_PictureBox1
        Me.QTH_PictureBox1.Location = New System.Drawing.Point(110, 336)
        Me.QTH_PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.QTH_PictureBox1.Name = "QTH_PictureBox1"
        Me.QTH_PictureBox1.Size = New System.Drawing.Size(347, 22)
        Me.QTH_PictureBox1.TabIndex = 390
        Me.QTH_PictureBox1.TabStop = False
        'QSLGL_PictureBox1
        Me.QSLGL_PictureBox1.Location = New System.Drawing.Point(370, 200)
        Me.QSLGL_PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.QSLGL_PictureBox1.Name = "QSLGL_PictureBox1"
        Me.QSLGL_PictureBox1.Size = New System.Drawing.Size(95, 27)
        Me.QSLGL_PictureBox1.TabIndex = 389
        Me.QSLGL_PictureBox1.TabStop = False
        'QSLMy_PictureBox1
        Me.QSLMy_PictureBox1.Location = New System.Drawing.Point(314, 70)
        Me.QSLMy_PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.QSLMy_PictureBox1.Name = "QSLMy_PictureBox1"
        Me.QSLMy_PictureBox1.Size = New System.Drawing.Size(170, 36)
        Me.QSLMy_PictureBox1.TabIndex = 388
        Me.QSLMy_PictureBox1.TabStop = False
        'QSLCof_PictureBox1
        Me.QSLCof_PictureBox1.Location = New System.Drawing.Point(57, 213)
        Me.QSLCof_PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.QSLCof_PictureBox1.Name = "QSLCof_PictureBox1"
        Me.QSLCof_PictureBox1.Size = New System.Drawing.Size(170, 23)
        Me.QSLCof_PictureBox1.TabIndex = 387
        Me.QSLCof_PictureBox1.TabStop = False
        'PictureBox1
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(640, 422)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        'GroupBox15
        Me.GroupBox15.Controls.Add(Me.Label18)
        Me.GroupBox15.Controls.Add(Me.P1_W_NumericUpDown1)
        Me.GroupBox15.Controls.Add(Me.P1_W_TextBox1)
        Me.GroupBox15.Location = New System.Drawing.Point(344, 464)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(124, 94)
        Me.GroupBox15.TabIndex = 382
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Pic1_Waku"
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(54, 58)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 15)
        Me.Label18.TabIndex = 411
        Me.Label18.Text = "枠線 W"
        Me.Label18.UseWaitCursor = True
        'P1_W_TextBox1
        Me.P1_W_TextBox1.BackColor = System.Drawing.Color.Yellow
        Me.P1_W_TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P1_W_TextBox1.Location = New System.Drawing.Point(11, 25)
        Me.P1_W_TextBox1.Name = "P1_W_TextBox1"
        Me.P1_W_TextBox1.Size = New System.Drawing.Size(97, 21)
        Me.P1_W_TextBox1.TabIndex = 378
        Me.P1_W_TextBox1.Text = "255,255,0"
        'GroupBox16
        Me.GroupBox16.Controls.Add(Me.TextBox10)
        Me.GroupBox16.Controls.Add(Me.TextBox11)
        Me.GroupBox16.Controls.Add(Me.RadioButton2)
        Me.GroupBox16.Controls.Add(Me.RadioButton1)
        Me.GroupBox16.Controls.Add(Me.QSL_TextBox15)
        Me.GroupBox16.Controls.Add(Me.QSL_TextBox14)
        Me.GroupBox16.Controls.Add(Me.QSL_TextBox13)
        Me.GroupBox16.Controls.Add(Me.QSL_TextBox12)
        Me.GroupBox16.Controls.Add(Me.QSL_TextBox11)
        Me.GroupBox16.Controls.Add(Me.QSL_TextBox5)
        Me.GroupBox16.Controls.Add(Me.QSL_TextBox4)
        Me.GroupBox16.Controls.Add(Me.QSL_TextBox3)
        Me.GroupBox16.Controls.Add(Me.QSL_TextBox2)
        Me.GroupBox16.Controls.Add(Me.QSL_TextBox1)
        Me.GroupBox16.Controls.Add(Me.QSLCof_TextBox1)
        Me.GroupBox16.Location = New System.Drawing.Point(6, 464)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(332, 169)
        Me.GroupBox16.TabIndex = 381
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "GroupBox16"
        'TextBox10
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.Location = New System.Drawing.Point(88, 127)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(71, 21)
        Me.TextBox10.TabIndex = 385
        Me.TextBox10.Text = "C:\"
        'TextBox11
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Location = New System.Drawing.Point(11, 129)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(71, 21)
        Me.TextBox11.TabIndex = 384
        Me.TextBox11.Text = "C:\"
        'RadioButton2
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(12, 105)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(60, 19)
        Me.RadioButton2.TabIndex = 383
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Image"
        Me.RadioButton2.UseVisualStyleBackColor = True
        'RadioButton1
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(12, 85)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(81, 19)
        Me.RadioButton1.TabIndex = 382
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "BackColor"
        Me.RadioButton1.UseVisualStyleBackColor = True
        'QSL_TextBox15
        Me.QSL_TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_TextBox15.Location = New System.Drawing.Point(250, 129)
        Me.QSL_TextBox15.Name = "QSL_TextBox15"
        Me.QSL_TextBox15.Size = New System.Drawing.Size(71, 21)
        Me.QSL_TextBox15.TabIndex = 12
        Me.QSL_TextBox15.Text = "FT8"
        'QSL_TextBox14
        Me.QSL_TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_TextBox14.Location = New System.Drawing.Point(250, 101)
        Me.QSL_TextBox14.Name = "QSL_TextBox14"
        Me.QSL_TextBox14.Size = New System.Drawing.Size(71, 21)
        Me.QSL_TextBox14.TabIndex = 11
        Me.QSL_TextBox14.Text = "7.041MHz"
        'QSL_TextBox13
        Me.QSL_TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_TextBox13.Location = New System.Drawing.Point(251, 73)
        Me.QSL_TextBox13.Name = "QSL_TextBox13"
        Me.QSL_TextBox13.Size = New System.Drawing.Size(71, 21)
        Me.QSL_TextBox13.TabIndex = 10
        Me.QSL_TextBox13.Text = "-15dB"
        'QSL_TextBox12
        Me.QSL_TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_TextBox12.Location = New System.Drawing.Point(251, 45)
        Me.QSL_TextBox12.Name = "QSL_TextBox12"
        Me.QSL_TextBox12.Size = New System.Drawing.Size(71, 21)
        Me.QSL_TextBox12.TabIndex = 9
        Me.QSL_TextBox12.Text = "12:12"
        'QSL_TextBox11
        Me.QSL_TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_TextBox11.Location = New System.Drawing.Point(250, 17)
        Me.QSL_TextBox11.Name = "QSL_TextBox11"
        Me.QSL_TextBox11.Size = New System.Drawing.Size(84, 21)
        Me.QSL_TextBox11.TabIndex = 8
        Me.QSL_TextBox11.Text = "2024/12/23"
        'QSL_TextBox5
        Me.QSL_TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_TextBox5.Location = New System.Drawing.Point(173, 129)
        Me.QSL_TextBox5.Name = "QSL_TextBox5"
        Me.QSL_TextBox5.Size = New System.Drawing.Size(71, 21)
        Me.QSL_TextBox5.TabIndex = 7
        Me.QSL_TextBox5.Text = "MODE"
        'QSL_TextBox4
        Me.QSL_TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_TextBox4.Location = New System.Drawing.Point(173, 101)
        Me.QSL_TextBox4.Name = "QSL_TextBox4"
        Me.QSL_TextBox4.Size = New System.Drawing.Size(71, 21)
        Me.QSL_TextBox4.TabIndex = 6
        Me.QSL_TextBox4.Text = "BAND"
        'QSL_TextBox3
        Me.QSL_TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_TextBox3.Location = New System.Drawing.Point(173, 73)
        Me.QSL_TextBox3.Name = "QSL_TextBox3"
        Me.QSL_TextBox3.Size = New System.Drawing.Size(71, 21)
        Me.QSL_TextBox3.TabIndex = 5
        Me.QSL_TextBox3.Text = "UrSigs"
        'QSL_TextBox2
        Me.QSL_TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_TextBox2.Location = New System.Drawing.Point(173, 45)
        Me.QSL_TextBox2.Name = "QSL_TextBox2"
        Me.QSL_TextBox2.Size = New System.Drawing.Size(71, 21)
        Me.QSL_TextBox2.TabIndex = 4
        Me.QSL_TextBox2.Text = "TIME"
        'QSL_TextBox1
        Me.QSL_TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_TextBox1.Location = New System.Drawing.Point(173, 17)
        Me.QSL_TextBox1.Name = "QSL_TextBox1"
        Me.QSL_TextBox1.Size = New System.Drawing.Size(71, 21)
        Me.QSL_TextBox1.TabIndex = 3
        Me.QSL_TextBox1.Text = "DATE"
        'QSLCof_TextBox1
        Me.QSLCof_TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSLCof_TextBox1.Location = New System.Drawing.Point(6, 21)
        Me.QSLCof_TextBox1.Name = "QSLCof_TextBox1"
        Me.QSLCof_TextBox1.Size = New System.Drawing.Size(149, 21)
        Me.QSLCof_TextBox1.TabIndex = 0
        Me.QSLCof_TextBox1.Text = "Confirming Our QSO"
        'QSLMy_TextBox1
        Me.QSLMy_TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.QSLMy_TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSLMy_TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QSLMy_TextBox1.Location = New System.Drawing.Point(254, 261)
        Me.QSLMy_TextBox1.Name = "QSLMy_TextBox1"
        Me.QSLMy_TextBox1.Size = New System.Drawing.Size(136, 26)
        Me.QSLMy_TextBox1.TabIndex = 2
        Me.QSLMy_TextBox1.Text = "MyCALL"
        Me.QSLMy_TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'GroupBox18
        Me.GroupBox18.Controls.Add(Me.Label51)
        Me.GroupBox18.Controls.Add(Me.QSL_M_TextBox9)
        Me.GroupBox18.Controls.Add(Me.QSL_M_TextBox10)
        Me.GroupBox18.Controls.Add(Me.QSL_M_TextBox7)
        Me.GroupBox18.Controls.Add(Me.QSL_M_TextBox6)
        Me.GroupBox18.Controls.Add(Me.QSL_M_TextBox5)
        Me.GroupBox18.Controls.Add(Me.QSL_M_TextBox4)
        Me.GroupBox18.Controls.Add(Me.QSL_M_TextBox3)
        Me.GroupBox18.Controls.Add(Me.Label39)
        Me.GroupBox18.Controls.Add(Me.QSLMy_NumericUpDown1)
        Me.GroupBox18.Controls.Add(Me.Label53)
        Me.GroupBox18.Controls.Add(Me.Label55)
        Me.GroupBox18.Controls.Add(Me.QSL_M_TextBox2)
        Me.GroupBox18.Controls.Add(Me.Label63)
        Me.GroupBox18.Controls.Add(Me.QSL_M_TextBox1)
        Me.GroupBox18.Controls.Add(Me.Label65)
        Me.GroupBox18.Controls.Add(Me.Label67)
        Me.GroupBox18.Controls.Add(Me.Label69)
        Me.GroupBox18.Location = New System.Drawing.Point(3, 239)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(200, 219)
        Me.GroupBox18.TabIndex = 202
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "My"
        'Label51
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(126, 118)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(50, 15)
        Me.Label51.TabIndex = 366
        Me.Label51.Text = "W Color"
        Me.Label51.UseWaitCursor = True
        'QSL_M_TextBox9
        Me.QSL_M_TextBox9.BackColor = System.Drawing.Color.Blue
        Me.QSL_M_TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_M_TextBox9.Location = New System.Drawing.Point(95, 95)
        Me.QSL_M_TextBox9.Name = "QSL_M_TextBox9"
        Me.QSL_M_TextBox9.Size = New System.Drawing.Size(84, 21)
        Me.QSL_M_TextBox9.TabIndex = 373
        Me.QSL_M_TextBox9.Text = "0,0,255"
        'QSL_M_TextBox10
        Me.QSL_M_TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_M_TextBox10.Location = New System.Drawing.Point(6, 190)
        Me.QSL_M_TextBox10.Name = "QSL_M_TextBox10"
        Me.QSL_M_TextBox10.Size = New System.Drawing.Size(150, 21)
        Me.QSL_M_TextBox10.TabIndex = 371
        Me.QSL_M_TextBox10.Text = "Microsoft Sans Serif,8.25,Red"
        'QSL_M_TextBox7
        Me.QSL_M_TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_M_TextBox7.Location = New System.Drawing.Point(6, 164)
        Me.QSL_M_TextBox7.Name = "QSL_M_TextBox7"
        Me.QSL_M_TextBox7.Size = New System.Drawing.Size(79, 21)
        Me.QSL_M_TextBox7.TabIndex = 370
        Me.QSL_M_TextBox7.Text = "Regular"
        'QSL_M_TextBox6
        Me.QSL_M_TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_M_TextBox6.Location = New System.Drawing.Point(6, 140)
        Me.QSL_M_TextBox6.Name = "QSL_M_TextBox6"
        Me.QSL_M_TextBox6.Size = New System.Drawing.Size(46, 21)
        Me.QSL_M_TextBox6.TabIndex = 369
        Me.QSL_M_TextBox6.Text = "False"
        'QSL_M_TextBox5
        Me.QSL_M_TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_M_TextBox5.Location = New System.Drawing.Point(6, 116)
        Me.QSL_M_TextBox5.Name = "QSL_M_TextBox5"
        Me.QSL_M_TextBox5.Size = New System.Drawing.Size(46, 21)
        Me.QSL_M_TextBox5.TabIndex = 368
        Me.QSL_M_TextBox5.Text = "False"
        'QSL_M_TextBox4
        Me.QSL_M_TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_M_TextBox4.Location = New System.Drawing.Point(6, 92)
        Me.QSL_M_TextBox4.Name = "QSL_M_TextBox4"
        Me.QSL_M_TextBox4.Size = New System.Drawing.Size(46, 21)
        Me.QSL_M_TextBox4.TabIndex = 367
        Me.QSL_M_TextBox4.Text = "False"
        'QSL_M_TextBox3
        Me.QSL_M_TextBox3.BackColor = System.Drawing.Color.White
        Me.QSL_M_TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_M_TextBox3.Location = New System.Drawing.Point(6, 66)
        Me.QSL_M_TextBox3.Name = "QSL_M_TextBox3"
        Me.QSL_M_TextBox3.Size = New System.Drawing.Size(104, 21)
        Me.QSL_M_TextBox3.TabIndex = 366
        Me.QSL_M_TextBox3.Text = "255,255,255"
        'Label53
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(58, 43)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(31, 15)
        Me.Label53.TabIndex = 365
        Me.Label53.Text = "Size"
        Me.Label53.UseWaitCursor = True
        'Label55
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(58, 145)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(49, 15)
        Me.Label55.TabIndex = 362
        Me.Label55.Text = "UnderB"
        Me.Label55.UseWaitCursor = True
        'QSL_M_TextBox2
        Me.QSL_M_TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_M_TextBox2.Location = New System.Drawing.Point(6, 41)
        Me.QSL_M_TextBox2.Name = "QSL_M_TextBox2"
        Me.QSL_M_TextBox2.Size = New System.Drawing.Size(46, 21)
        Me.QSL_M_TextBox2.TabIndex = 1
        Me.QSL_M_TextBox2.Text = "48"
        'Label63
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(56, 123)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(32, 15)
        Me.Label63.TabIndex = 361
        Me.Label63.Text = "Italic"
        Me.Label63.UseWaitCursor = True
        'QSL_M_TextBox1
        Me.QSL_M_TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_M_TextBox1.Location = New System.Drawing.Point(6, 15)
        Me.QSL_M_TextBox1.Name = "QSL_M_TextBox1"
        Me.QSL_M_TextBox1.Size = New System.Drawing.Size(165, 21)
        Me.QSL_M_TextBox1.TabIndex = 0
        Me.QSL_M_TextBox1.Text = "Microsoft Sans Serif"
        'Label65
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(57, 97)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(32, 15)
        Me.Label65.TabIndex = 359
        Me.Label65.Text = "Bold"
        Me.Label65.UseWaitCursor = True
        'Label67
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(143, 41)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(31, 15)
        Me.Label67.TabIndex = 363
        Me.Label67.Text = "Font"
        Me.Label67.UseWaitCursor = True
        'Label69
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(122, 68)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(46, 15)
        Me.Label69.TabIndex = 365
        Me.Label69.Text = "F Color"
        Me.Label69.UseWaitCursor = True
        'GroupBox17
        Me.GroupBox17.Controls.Add(Me.Label50)
        Me.GroupBox17.Controls.Add(Me.Label155)
        Me.GroupBox17.Controls.Add(Me.QSL_F_NumericUpDown1)
        Me.GroupBox17.Controls.Add(Me.QSL_F_TextBox9)
        Me.GroupBox17.Controls.Add(Me.QSL_F_TextBox10)
        Me.GroupBox17.Controls.Add(Me.QSL_F_TextBox7)
        Me.GroupBox17.Controls.Add(Me.QSL_F_TextBox6)
        Me.GroupBox17.Controls.Add(Me.QSL_F_TextBox5)
        Me.GroupBox17.Controls.Add(Me.QSL_F_TextBox4)
        Me.GroupBox17.Controls.Add(Me.QSL_F_TextBox3)
        Me.GroupBox17.Controls.Add(Me.Label152)
        Me.GroupBox17.Controls.Add(Me.Label150)
        Me.GroupBox17.Controls.Add(Me.QSL_F_TextBox2)
        Me.GroupBox17.Controls.Add(Me.Label149)
        Me.GroupBox17.Controls.Add(Me.QSL_F_TextBox1)
        Me.GroupBox17.Controls.Add(Me.Label77)
        Me.GroupBox17.Controls.Add(Me.Label151)
        Me.GroupBox17.Controls.Add(Me.Label154)
        Me.GroupBox17.Location = New System.Drawing.Point(215, 228)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(253, 225)
        Me.GroupBox17.TabIndex = 200
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "QSL　共有"
        'Label50
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(156, 156)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(80, 15)
        Me.Label50.TabIndex = 386
        Me.Label50.Text = "QSL_Font_W"
        'Label155
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(187, 126)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(50, 15)
        Me.Label155.TabIndex = 366
        Me.Label155.Text = "W Color"
        Me.Label155.UseWaitCursor = True
        'QSL_F_NumericUpDown1
        Me.QSL_F_NumericUpDown1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QSL_F_NumericUpDown1.Location = New System.Drawing.Point(188, 175)
        Me.QSL_F_NumericUpDown1.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.QSL_F_NumericUpDown1.Name = "QSL_F_NumericUpDown1"
        Me.QSL_F_NumericUpDown1.Size = New System.Drawing.Size(31, 21)
        Me.QSL_F_NumericUpDown1.TabIndex = 376
        Me.QSL_F_NumericUpDown1.Value = New Decimal(New Integer() {2, 0, 0, 0})
        'QSL_F_TextBox9
        Me.QSL_F_TextBox9.BackColor = System.Drawing.Color.White
        Me.QSL_F_TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_F_TextBox9.Location = New System.Drawing.Point(146, 102)
        Me.QSL_F_TextBox9.Name = "QSL_F_TextBox9"
        Me.QSL_F_TextBox9.Size = New System.Drawing.Size(90, 21)
        Me.QSL_F_TextBox9.TabIndex = 373
        Me.QSL_F_TextBox9.Text = "255,255,255"
        'QSL_F_TextBox10
        Me.QSL_F_TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_F_TextBox10.Location = New System.Drawing.Point(6, 195)
        Me.QSL_F_TextBox10.Name = "QSL_F_TextBox10"
        Me.QSL_F_TextBox10.Size = New System.Drawing.Size(150, 21)
        Me.QSL_F_TextBox10.TabIndex = 371
        Me.QSL_F_TextBox10.Text = "Microsoft Sans Serif,11,Red"
        'QSL_F_TextBox7
        Me.QSL_F_TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_F_TextBox7.Location = New System.Drawing.Point(6, 167)
        Me.QSL_F_TextBox7.Name = "QSL_F_TextBox7"
        Me.QSL_F_TextBox7.Size = New System.Drawing.Size(79, 21)
        Me.QSL_F_TextBox7.TabIndex = 370
        Me.QSL_F_TextBox7.Text = "Regular"
        'QSL_F_TextBox6
        Me.QSL_F_TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_F_TextBox6.Location = New System.Drawing.Point(6, 140)
        Me.QSL_F_TextBox6.Name = "QSL_F_TextBox6"
        Me.QSL_F_TextBox6.Size = New System.Drawing.Size(46, 21)
        Me.QSL_F_TextBox6.TabIndex = 369
        Me.QSL_F_TextBox6.Text = "False"
        'QSL_F_TextBox5
        Me.QSL_F_TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_F_TextBox5.Location = New System.Drawing.Point(6, 116)
        Me.QSL_F_TextBox5.Name = "QSL_F_TextBox5"
        Me.QSL_F_TextBox5.Size = New System.Drawing.Size(46, 21)
        Me.QSL_F_TextBox5.TabIndex = 368
        Me.QSL_F_TextBox5.Text = "False"
        'QSL_F_TextBox4
        Me.QSL_F_TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_F_TextBox4.Location = New System.Drawing.Point(6, 92)
        Me.QSL_F_TextBox4.Name = "QSL_F_TextBox4"
        Me.QSL_F_TextBox4.Size = New System.Drawing.Size(46, 21)
        Me.QSL_F_TextBox4.TabIndex = 367
        Me.QSL_F_TextBox4.Text = "False"
        'QSL_F_TextBox3
        Me.QSL_F_TextBox3.BackColor = System.Drawing.Color.Blue
        Me.QSL_F_TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_F_TextBox3.Location = New System.Drawing.Point(6, 66)
        Me.QSL_F_TextBox3.Name = "QSL_F_TextBox3"
        Me.QSL_F_TextBox3.Size = New System.Drawing.Size(112, 21)
        Me.QSL_F_TextBox3.TabIndex = 366
        Me.QSL_F_TextBox3.Text = "0,0,255"
        'Label152
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(58, 43)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(31, 15)
        Me.Label152.TabIndex = 365
        Me.Label152.Text = "Size"
        Me.Label152.UseWaitCursor = True
        'Label150
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(58, 145)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(49, 15)
        Me.Label150.TabIndex = 362
        Me.Label150.Text = "UnderB"
        Me.Label150.UseWaitCursor = True
        'QSL_F_TextBox2
        Me.QSL_F_TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_F_TextBox2.Location = New System.Drawing.Point(6, 41)
        Me.QSL_F_TextBox2.Name = "QSL_F_TextBox2"
        Me.QSL_F_TextBox2.Size = New System.Drawing.Size(46, 21)
        Me.QSL_F_TextBox2.TabIndex = 1
        Me.QSL_F_TextBox2.Text = "11"
        'Label149
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(56, 123)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(32, 15)
        Me.Label149.TabIndex = 361
        Me.Label149.Text = "Italic"
        Me.Label149.UseWaitCursor = True
        'QSL_F_TextBox1
        Me.QSL_F_TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_F_TextBox1.Location = New System.Drawing.Point(6, 15)
        Me.QSL_F_TextBox1.Name = "QSL_F_TextBox1"
        Me.QSL_F_TextBox1.Size = New System.Drawing.Size(165, 21)
        Me.QSL_F_TextBox1.TabIndex = 0
        Me.QSL_F_TextBox1.Text = "Microsoft Sans Serif"
        'Label77
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(57, 97)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(32, 15)
        Me.Label77.TabIndex = 359
        Me.Label77.Text = "Bold"
        Me.Label77.UseWaitCursor = True
        'Label151
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(177, 17)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(31, 15)
        Me.Label151.TabIndex = 363
        Me.Label151.Text = "Font"
        Me.Label151.UseWaitCursor = True
        'Label154
        Me.Label154.AutoSize = True
        Me.Label154.Location = New System.Drawing.Point(124, 68)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(46, 15)
        Me.Label154.TabIndex = 365
        Me.Label154.Text = "F Color"
        Me.Label154.UseWaitCursor = True
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(60, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 15)
        Me.Label11.TabIndex = 390
        Me.Label11.Text = "罫線 W"
        Me.Label11.UseWaitCursor = True
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(16, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 15)
        Me.Label10.TabIndex = 389
        Me.Label10.Text = "罫線 Color"
        Me.Label10.UseWaitCursor = True
        'Kisen_NumericUpDown1
        Me.Kisen_NumericUpDown1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Kisen_NumericUpDown1.Location = New System.Drawing.Point(23, 70)
        Me.Kisen_NumericUpDown1.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.Kisen_NumericUpDown1.Name = "Kisen_NumericUpDown1"
        Me.Kisen_NumericUpDown1.Size = New System.Drawing.Size(31, 21)
        Me.Kisen_NumericUpDown1.TabIndex = 388
        Me.Kisen_NumericUpDown1.Value = New Decimal(New Integer() {2, 0, 0, 0})
        'Kisen_TextBox1
        Me.Kisen_TextBox1.BackColor = System.Drawing.Color.Blue
        Me.Kisen_TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Kisen_TextBox1.Location = New System.Drawing.Point(19, 43)
        Me.Kisen_TextBox1.Name = "Kisen_TextBox1"
        Me.Kisen_TextBox1.Size = New System.Drawing.Size(70, 21)
        Me.Kisen_TextBox1.TabIndex = 387
        Me.Kisen_TextBox1.Text = "0,0,255"
        'GroupBox20
        Me.GroupBox20.Controls.Add(Me.Label107)
        Me.GroupBox20.Controls.Add(Me.QSL_J_NumericUpDown1)
        Me.GroupBox20.Controls.Add(Me.Label109)
        Me.GroupBox20.Controls.Add(Me.QSL_J_TextBox9)
        Me.GroupBox20.Controls.Add(Me.QSL_J_TextBox10)
        Me.GroupBox20.Controls.Add(Me.QSL_J_TextBox7)
        Me.GroupBox20.Controls.Add(Me.QSL_J_TextBox6)
        Me.GroupBox20.Controls.Add(Me.QSL_J_TextBox5)
        Me.GroupBox20.Controls.Add(Me.QSL_J_TextBox4)
        Me.GroupBox20.Controls.Add(Me.QSL_J_TextBox3)
        Me.GroupBox20.Controls.Add(Me.Label111)
        Me.GroupBox20.Controls.Add(Me.Label113)
        Me.GroupBox20.Controls.Add(Me.QSL_J_TextBox2)
        Me.GroupBox20.Controls.Add(Me.Label115)
        Me.GroupBox20.Controls.Add(Me.QSL_J_TextBox1)
        Me.GroupBox20.Controls.Add(Me.Label122)
        Me.GroupBox20.Controls.Add(Me.Label123)
        Me.GroupBox20.Controls.Add(Me.Label124)
        Me.GroupBox20.Location = New System.Drawing.Point(209, 7)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(200, 221)
        Me.GroupBox20.TabIndex = 382
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "QTH/JCC"
        'Label107
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(122, 142)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(38, 15)
        Me.Label107.TabIndex = 387
        Me.Label107.Text = "Waku"
        'QSL_J_NumericUpDown1
        Me.QSL_J_NumericUpDown1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QSL_J_NumericUpDown1.Location = New System.Drawing.Point(125, 158)
        Me.QSL_J_NumericUpDown1.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.QSL_J_NumericUpDown1.Name = "QSL_J_NumericUpDown1"
        Me.QSL_J_NumericUpDown1.Size = New System.Drawing.Size(31, 21)
        Me.QSL_J_NumericUpDown1.TabIndex = 377
        Me.QSL_J_NumericUpDown1.Value = New Decimal(New Integer() {2, 0, 0, 0})
        'Label109
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(126, 118)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(50, 15)
        Me.Label109.TabIndex = 366
        Me.Label109.Text = "W Color"
        Me.Label109.UseWaitCursor = True
        'QSL_J_TextBox9
        Me.QSL_J_TextBox9.BackColor = System.Drawing.Color.Red
        Me.QSL_J_TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_J_TextBox9.Location = New System.Drawing.Point(109, 95)
        Me.QSL_J_TextBox9.Name = "QSL_J_TextBox9"
        Me.QSL_J_TextBox9.Size = New System.Drawing.Size(68, 21)
        Me.QSL_J_TextBox9.TabIndex = 373
        Me.QSL_J_TextBox9.Text = "255,0,0"
        'QSL_J_TextBox10
        Me.QSL_J_TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_J_TextBox10.Location = New System.Drawing.Point(5, 189)
        Me.QSL_J_TextBox10.Name = "QSL_J_TextBox10"
        Me.QSL_J_TextBox10.Size = New System.Drawing.Size(150, 21)
        Me.QSL_J_TextBox10.TabIndex = 371
        Me.QSL_J_TextBox10.Text = "Microsoft Sans Serif,11,Red"
        'QSL_J_TextBox7
        Me.QSL_J_TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_J_TextBox7.Location = New System.Drawing.Point(6, 164)
        Me.QSL_J_TextBox7.Name = "QSL_J_TextBox7"
        Me.QSL_J_TextBox7.Size = New System.Drawing.Size(79, 21)
        Me.QSL_J_TextBox7.TabIndex = 370
        Me.QSL_J_TextBox7.Text = "Regular"
        'QSL_J_TextBox6
        Me.QSL_J_TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_J_TextBox6.Location = New System.Drawing.Point(6, 140)
        Me.QSL_J_TextBox6.Name = "QSL_J_TextBox6"
        Me.QSL_J_TextBox6.Size = New System.Drawing.Size(46, 21)
        Me.QSL_J_TextBox6.TabIndex = 369
        Me.QSL_J_TextBox6.Text = "False"
        'QSL_J_TextBox5
        Me.QSL_J_TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_J_TextBox5.Location = New System.Drawing.Point(6, 116)
        Me.QSL_J_TextBox5.Name = "QSL_J_TextBox5"
        Me.QSL_J_TextBox5.Size = New System.Drawing.Size(46, 21)
        Me.QSL_J_TextBox5.TabIndex = 368
        Me.QSL_J_TextBox5.Text = "False"
        'QSL_J_TextBox4
        Me.QSL_J_TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_J_TextBox4.Location = New System.Drawing.Point(6, 92)
        Me.QSL_J_TextBox4.Name = "QSL_J_TextBox4"
        Me.QSL_J_TextBox4.Size = New System.Drawing.Size(46, 21)
        Me.QSL_J_TextBox4.TabIndex = 367
        Me.QSL_J_TextBox4.Text = "False"
        'QSL_J_TextBox3
        Me.QSL_J_TextBox3.BackColor = System.Drawing.Color.Yellow
        Me.QSL_J_TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_J_TextBox3.Location = New System.Drawing.Point(6, 66)
        Me.QSL_J_TextBox3.Name = "QSL_J_TextBox3"
        Me.QSL_J_TextBox3.Size = New System.Drawing.Size(85, 21)
        Me.QSL_J_TextBox3.TabIndex = 366
        Me.QSL_J_TextBox3.Text = "255,255,0"
        'Label111
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(58, 43)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(31, 15)
        Me.Label111.TabIndex = 365
        Me.Label111.Text = "Size"
        Me.Label111.UseWaitCursor = True
        'Label113
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(58, 145)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(49, 15)
        Me.Label113.TabIndex = 362
        Me.Label113.Text = "UnderB"
        Me.Label113.UseWaitCursor = True
        'QSL_J_TextBox2
        Me.QSL_J_TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_J_TextBox2.Location = New System.Drawing.Point(6, 41)
        Me.QSL_J_TextBox2.Name = "QSL_J_TextBox2"
        Me.QSL_J_TextBox2.Size = New System.Drawing.Size(46, 21)
        Me.QSL_J_TextBox2.TabIndex = 1
        Me.QSL_J_TextBox2.Text = "11"
        'Label115
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(56, 123)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(32, 15)
        Me.Label115.TabIndex = 361
        Me.Label115.Text = "Italic"
        Me.Label115.UseWaitCursor = True
        'QSL_J_TextBox1
        Me.QSL_J_TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_J_TextBox1.Location = New System.Drawing.Point(6, 15)
        Me.QSL_J_TextBox1.Name = "QSL_J_TextBox1"
        Me.QSL_J_TextBox1.Size = New System.Drawing.Size(165, 21)
        Me.QSL_J_TextBox1.TabIndex = 0
        Me.QSL_J_TextBox1.Text = "Microsoft Sans Serif"
        'Label122
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(57, 97)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(32, 15)
        Me.Label122.TabIndex = 359
        Me.Label122.Text = "Bold"
        Me.Label122.UseWaitCursor = True
        'Label123
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(143, 41)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(31, 15)
        Me.Label123.TabIndex = 363
        Me.Label123.Text = "Font"
        Me.Label123.UseWaitCursor = True
        'Label124
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(97, 68)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(46, 15)
        Me.Label124.TabIndex = 365
        Me.Label124.Text = "F Color"
        Me.Label124.UseWaitCursor = True
        'GroupBox19
        Me.GroupBox19.Controls.Add(Me.Label9)
        Me.GroupBox19.Controls.Add(Me.QSL_R_NumericUpDown1)
        Me.GroupBox19.Controls.Add(Me.Label71)
        Me.GroupBox19.Controls.Add(Me.QSL_R_TextBox9)
        Me.GroupBox19.Controls.Add(Me.QSL_R_TextBox10)
        Me.GroupBox19.Controls.Add(Me.QSL_R_TextBox7)
        Me.GroupBox19.Controls.Add(Me.QSL_R_TextBox6)
        Me.GroupBox19.Controls.Add(Me.QSL_R_TextBox5)
        Me.GroupBox19.Controls.Add(Me.QSL_R_TextBox4)
        Me.GroupBox19.Controls.Add(Me.QSL_R_TextBox3)
        Me.GroupBox19.Controls.Add(Me.Label73)
        Me.GroupBox19.Controls.Add(Me.Label75)
        Me.GroupBox19.Controls.Add(Me.QSL_R_TextBox2)
        Me.GroupBox19.Controls.Add(Me.Label79)
        Me.GroupBox19.Controls.Add(Me.QSL_R_TextBox1)
        Me.GroupBox19.Controls.Add(Me.Label81)
        Me.GroupBox19.Controls.Add(Me.Label83)
        Me.GroupBox19.Controls.Add(Me.Label105)
        Me.GroupBox19.Location = New System.Drawing.Point(6, 9)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(200, 233)
        Me.GroupBox19.TabIndex = 201
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Remaks"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(137, 146)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 15)
        Me.Label9.TabIndex = 389
        Me.Label9.Text = "Waku"
        'QSL_R_NumericUpDown1
        Me.QSL_R_NumericUpDown1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QSL_R_NumericUpDown1.Location = New System.Drawing.Point(140, 162)
        Me.QSL_R_NumericUpDown1.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.QSL_R_NumericUpDown1.Name = "QSL_R_NumericUpDown1"
        Me.QSL_R_NumericUpDown1.Size = New System.Drawing.Size(31, 21)
        Me.QSL_R_NumericUpDown1.TabIndex = 388
        Me.QSL_R_NumericUpDown1.Value = New Decimal(New Integer() {2, 0, 0, 0})
        'Label71
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(126, 118)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(50, 15)
        Me.Label71.TabIndex = 366
        Me.Label71.Text = "W Color"
        Me.Label71.UseWaitCursor = True
        'QSL_R_TextBox9
        Me.QSL_R_TextBox9.BackColor = System.Drawing.Color.Red
        Me.QSL_R_TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_R_TextBox9.Location = New System.Drawing.Point(107, 95)
        Me.QSL_R_TextBox9.Name = "QSL_R_TextBox9"
        Me.QSL_R_TextBox9.Size = New System.Drawing.Size(69, 21)
        Me.QSL_R_TextBox9.TabIndex = 373
        Me.QSL_R_TextBox9.Text = "255,0,0"
        'QSL_R_TextBox10
        Me.QSL_R_TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_R_TextBox10.Location = New System.Drawing.Point(6, 196)
        Me.QSL_R_TextBox10.Name = "QSL_R_TextBox10"
        Me.QSL_R_TextBox10.Size = New System.Drawing.Size(150, 21)
        Me.QSL_R_TextBox10.TabIndex = 371
        Me.QSL_R_TextBox10.Text = "Microsoft Sans Serif,8.25,Red"
        'QSL_R_TextBox7
        Me.QSL_R_TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_R_TextBox7.Location = New System.Drawing.Point(6, 168)
        Me.QSL_R_TextBox7.Name = "QSL_R_TextBox7"
        Me.QSL_R_TextBox7.Size = New System.Drawing.Size(79, 21)
        Me.QSL_R_TextBox7.TabIndex = 370
        Me.QSL_R_TextBox7.Text = "Regular"
        'QSL_R_TextBox6
        Me.QSL_R_TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_R_TextBox6.Location = New System.Drawing.Point(6, 140)
        Me.QSL_R_TextBox6.Name = "QSL_R_TextBox6"
        Me.QSL_R_TextBox6.Size = New System.Drawing.Size(46, 21)
        Me.QSL_R_TextBox6.TabIndex = 369
        Me.QSL_R_TextBox6.Text = "False"
        'QSL_R_TextBox5
        Me.QSL_R_TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_R_TextBox5.Location = New System.Drawing.Point(6, 116)
        Me.QSL_R_TextBox5.Name = "QSL_R_TextBox5"
        Me.QSL_R_TextBox5.Size = New System.Drawing.Size(46, 21)
        Me.QSL_R_TextBox5.TabIndex = 368
        Me.QSL_R_TextBox5.Text = "False"
        'QSL_R_TextBox4
        Me.QSL_R_TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_R_TextBox4.Location = New System.Drawing.Point(6, 92)
        Me.QSL_R_TextBox4.Name = "QSL_R_TextBox4"
        Me.QSL_R_TextBox4.Size = New System.Drawing.Size(46, 21)
        Me.QSL_R_TextBox4.TabIndex = 367
        Me.QSL_R_TextBox4.Text = "False"
        'QSL_R_TextBox3
        Me.QSL_R_TextBox3.BackColor = System.Drawing.Color.Yellow
        Me.QSL_R_TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_R_TextBox3.Location = New System.Drawing.Point(6, 66)
        Me.QSL_R_TextBox3.Name = "QSL_R_TextBox3"
        Me.QSL_R_TextBox3.Size = New System.Drawing.Size(101, 21)
        Me.QSL_R_TextBox3.TabIndex = 366
        Me.QSL_R_TextBox3.Text = "255,255,0"
        'Label73
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(58, 43)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(31, 15)
        Me.Label73.TabIndex = 365
        Me.Label73.Text = "Size"
        Me.Label73.UseWaitCursor = True
        'Label75
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(58, 145)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(49, 15)
        Me.Label75.TabIndex = 362
        Me.Label75.Text = "UnderB"
        Me.Label75.UseWaitCursor = True
        'QSL_R_TextBox2
        Me.QSL_R_TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_R_TextBox2.Location = New System.Drawing.Point(6, 41)
        Me.QSL_R_TextBox2.Name = "QSL_R_TextBox2"
        Me.QSL_R_TextBox2.Size = New System.Drawing.Size(46, 21)
        Me.QSL_R_TextBox2.TabIndex = 1
        Me.QSL_R_TextBox2.Text = "16"
        'Label79
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(56, 123)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(32, 15)
        Me.Label79.TabIndex = 361
        Me.Label79.Text = "Italic"
        Me.Label79.UseWaitCursor = True
        'QSL_R_TextBox1
        Me.QSL_R_TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QSL_R_TextBox1.Location = New System.Drawing.Point(6, 15)
        Me.QSL_R_TextBox1.Name = "QSL_R_TextBox1"
        Me.QSL_R_TextBox1.Size = New System.Drawing.Size(165, 21)
        Me.QSL_R_TextBox1.TabIndex = 0
        Me.QSL_R_TextBox1.Text = "Microsoft Sans Serif"
        'Label81
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(57, 97)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(32, 15)
        Me.Label81.TabIndex = 359
        Me.Label81.Text = "Bold"
        Me.Label81.UseWaitCursor = True
        'Label83
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(143, 41)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(31, 15)
        Me.Label83.TabIndex = 363
        Me.Label83.Text = "Font"
        Me.Label83.UseWaitCursor = True
        'Label105
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(113, 68)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(46, 15)
        Me.Label105.TabIndex = 365
        Me.Label105.Text = "F Color"
        Me.Label105.UseWaitCursor = True
        'ContextMenuStrip1
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        'Panel1
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox16)
        Me.Panel1.Controls.Add(Me.GroupBox15)
        Me.Panel1.Controls.Add(Me.GroupBox17)
        Me.Panel1.Controls.Add(Me.GroupBox18)
        Me.Panel1.Controls.Add(Me.GroupBox20)
        Me.Panel1.Controls.Add(Me.GroupBox19)
        Me.Panel1.Location = New System.Drawing.Point(956, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(485, 739)
        Me.Panel1.TabIndex = 277
        Me.Panel1.Visible = False
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Kisen_NumericUpDown1)
        Me.GroupBox3.Controls.Add(Me.Kisen_TextBox1)
        Me.GroupBox3.Location = New System.Drawing.Point(355, 569)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 100)
        Me.GroupBox3.TabIndex = 383
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GroupBox3"
        'TextBox1
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(289, 17)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(225, 21)
        Me.TextBox1.TabIndex = 418
        Me.TextBox1.Text = "C:\"
        'TextBox2
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Location = New System.Drawing.Point(289, 44)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(225, 21)
        Me.TextBox2.TabIndex = 417
        Me.TextBox2.Text = "C:\RALTETO\Q513_QSL.jpg"
        'Hamlog_TextBox1
        Me.Hamlog_TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Hamlog_TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hamlog_TextBox1.Location = New System.Drawing.Point(12, 343)
        Me.Hamlog_TextBox1.Name = "Hamlog_TextBox1"
        Me.Hamlog_TextBox1.Size = New System.Drawing.Size(354, 22)
        Me.Hamlog_TextBox1.TabIndex = 415
        Me.Hamlog_TextBox1.Text = "C:\Hamlog\Hamlogw.exe"
        'Button1
        Me.Button1.Location = New System.Drawing.Point(12, 314)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(89, 23)
        Me.Button1.TabIndex = 416
        Me.Button1.Text = "Hamlog_SET"
        Me.Button1.UseVisualStyleBackColor = True
        'TabControl1
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(950, 453)
        Me.TabControl1.TabIndex = 419
        'TabPage1
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Controls.Add(Me.QTH_PictureBox1)
        Me.TabPage1.Controls.Add(Me.QSLRIG_PictureBox1)
        Me.TabPage1.Controls.Add(Me.QSL_PictureBox15)
        Me.TabPage1.Controls.Add(Me.QSL_PictureBox14)
        Me.TabPage1.Controls.Add(Me.Button14)
        Me.TabPage1.Controls.Add(Me.QSL_PictureBox13)
        Me.TabPage1.Controls.Add(Me.QSL_PictureBox12)
        Me.TabPage1.Controls.Add(Me.QSL_PictureBox11)
        Me.TabPage1.Controls.Add(Me.QSL_PictureBox5)
        Me.TabPage1.Controls.Add(Me.QSL_PictureBox4)
        Me.TabPage1.Controls.Add(Me.QSL_PictureBox3)
        Me.TabPage1.Controls.Add(Me.QSL_PictureBox2)
        Me.TabPage1.Controls.Add(Me.QSL_PictureBox1)
        Me.TabPage1.Controls.Add(Me.QSLCof_PictureBox1)
        Me.TabPage1.Controls.Add(Me.QSLUr_PictureBox1)
        Me.TabPage1.Controls.Add(Me.QSL_PictureBoxM1)
        Me.TabPage1.Controls.Add(Me.QSLGL_PictureBox1)
        Me.TabPage1.Controls.Add(Me.QSLMy_PictureBox1)
        Me.TabPage1.Controls.Add(Me.QSLRem_PictureBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox48)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(942, 425)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "  QSL  "
        Me.TabPage1.UseVisualStyleBackColor = True
        'Panel3
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.RadioButton4)
        Me.Panel3.Controls.Add(Me.RadioButton3)
        Me.Panel3.Location = New System.Drawing.Point(647, 334)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(109, 33)
        Me.Panel3.TabIndex = 415
        'RadioButton4
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(56, 7)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(42, 19)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.Text = "DX"
        Me.RadioButton4.UseVisualStyleBackColor = True
        'RadioButton3
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Location = New System.Drawing.Point(12, 7)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(38, 19)
        Me.RadioButton3.TabIndex = 0
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "JA"
        Me.RadioButton3.UseVisualStyleBackColor = True
        'GroupBox48
        Me.GroupBox48.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox48.Controls.Add(Me.Button37)
        Me.GroupBox48.Controls.Add(Me.ComboBox1)
        Me.GroupBox48.Controls.Add(Me.HamlogGet_Button1)
        Me.GroupBox48.Controls.Add(Me.ProgressBar1)
        Me.GroupBox48.Controls.Add(Me.EmailUP_Button1)
        Me.GroupBox48.Controls.Add(Me.Button25)
        Me.GroupBox48.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox48.Location = New System.Drawing.Point(647, 167)
        Me.GroupBox48.Name = "GroupBox48"
        Me.GroupBox48.Size = New System.Drawing.Size(284, 162)
        Me.GroupBox48.TabIndex = 407
        Me.GroupBox48.TabStop = False
        Me.GroupBox48.Text = "Hamlog_GET / Email_UP"
        'Button37
        Me.Button37.BackColor = System.Drawing.Color.Black
        Me.Button37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button37.ForeColor = System.Drawing.Color.White
        Me.Button37.Location = New System.Drawing.Point(222, 19)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(52, 39)
        Me.Button37.TabIndex = 279
        Me.Button37.Text = "Reset"
        Me.Button37.UseVisualStyleBackColor = False
        'ComboBox1
        Me.ComboBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.ForeColor = System.Drawing.Color.Black
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(236, 88)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBox1.Size = New System.Drawing.Size(36, 24)
        Me.ComboBox1.TabIndex = 150
        Me.ComboBox1.Text = "P"
        'HamlogGet_Button1
        Me.HamlogGet_Button1.BackColor = System.Drawing.Color.Yellow
        Me.HamlogGet_Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HamlogGet_Button1.ForeColor = System.Drawing.Color.Black
        Me.HamlogGet_Button1.Location = New System.Drawing.Point(6, 24)
        Me.HamlogGet_Button1.Name = "HamlogGet_Button1"
        Me.HamlogGet_Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HamlogGet_Button1.Size = New System.Drawing.Size(208, 39)
        Me.HamlogGet_Button1.TabIndex = 277
        Me.HamlogGet_Button1.Text = "Hamlog Click Get"
        Me.HamlogGet_Button1.UseVisualStyleBackColor = False
        'ProgressBar1
        Me.ProgressBar1.Location = New System.Drawing.Point(6, 128)
        Me.ProgressBar1.Maximum = 15
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(266, 21)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 292
        'EmailUP_Button1
        Me.EmailUP_Button1.BackColor = System.Drawing.SystemColors.Control
        Me.EmailUP_Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailUP_Button1.ForeColor = System.Drawing.Color.Black
        Me.EmailUP_Button1.Location = New System.Drawing.Point(4, 75)
        Me.EmailUP_Button1.Name = "EmailUP_Button1"
        Me.EmailUP_Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EmailUP_Button1.Size = New System.Drawing.Size(119, 37)
        Me.EmailUP_Button1.TabIndex = 144
        Me.EmailUP_Button1.Text = "Email_UP"
        Me.EmailUP_Button1.UseVisualStyleBackColor = False
        'Button25
        Me.Button25.BackColor = System.Drawing.Color.Lime
        Me.Button25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.Location = New System.Drawing.Point(131, 85)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(99, 27)
        Me.Button25.TabIndex = 153
        Me.Button25.Text = "Hamlog QSL IN"
        Me.Button25.UseVisualStyleBackColor = False
        'GroupBox1
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.JARL_Button1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.QRZ_Button1)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox9)
        Me.GroupBox1.Controls.Add(Me.TextBox17)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(647, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(284, 158)
        Me.GroupBox1.TabIndex = 405
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "File Name"
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(90, 120)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(42, 14)
        Me.Label17.TabIndex = 435
        Me.Label17.Text = "Mail AD"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(97, 133)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 14)
        Me.Label1.TabIndex = 434
        Me.Label1.Text = "Search"
        'JARL_Button1
        Me.JARL_Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.JARL_Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JARL_Button1.Location = New System.Drawing.Point(213, 122)
        Me.JARL_Button1.Name = "JARL_Button1"
        Me.JARL_Button1.Size = New System.Drawing.Size(65, 25)
        Me.JARL_Button1.TabIndex = 54
        Me.JARL_Button1.Text = "JARL.com"
        Me.JARL_Button1.UseVisualStyleBackColor = False
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(213, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 15)
        Me.Label3.TabIndex = 364
        Me.Label3.Text = "_QSLp.jpg"
        Me.Label3.UseWaitCursor = True
        'QRZ_Button1
        Me.QRZ_Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.QRZ_Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QRZ_Button1.Location = New System.Drawing.Point(142, 121)
        Me.QRZ_Button1.Name = "QRZ_Button1"
        Me.QRZ_Button1.Size = New System.Drawing.Size(65, 25)
        Me.QRZ_Button1.TabIndex = 53
        Me.QRZ_Button1.Text = "QRZ.com"
        Me.QRZ_Button1.UseVisualStyleBackColor = False
        'TextBox3
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(8, 121)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(80, 22)
        Me.TextBox3.TabIndex = 433
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'GroupBox9
        Me.GroupBox9.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox9.Controls.Add(Me.Button66)
        Me.GroupBox9.Controls.Add(Me.CheckBox48)
        Me.GroupBox9.Controls.Add(Me.Button33)
        Me.GroupBox9.Controls.Add(Me.Button22)
        Me.GroupBox9.Controls.Add(Me.TextBox16)
        Me.GroupBox9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox9.Location = New System.Drawing.Point(8, 45)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(270, 71)
        Me.GroupBox9.TabIndex = 141
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "E-Mail Address"
        'Button66
        Me.Button66.BackColor = System.Drawing.Color.Black
        Me.Button66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button66.ForeColor = System.Drawing.Color.White
        Me.Button66.Location = New System.Drawing.Point(73, 41)
        Me.Button66.Name = "Button66"
        Me.Button66.Size = New System.Drawing.Size(55, 24)
        Me.Button66.TabIndex = 52
        Me.Button66.Text = "Save"
        Me.Button66.UseVisualStyleBackColor = False
        'CheckBox48
        Me.CheckBox48.AutoSize = True
        Me.CheckBox48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox48.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox48.Location = New System.Drawing.Point(179, 44)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Size = New System.Drawing.Size(85, 17)
        Me.CheckBox48.TabIndex = 51
        Me.CheckBox48.Text = "Test MyQSL"
        Me.CheckBox48.UseVisualStyleBackColor = True
        'Button33
        Me.Button33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.Location = New System.Drawing.Point(10, 41)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(57, 24)
        Me.Button33.TabIndex = 50
        Me.Button33.Text = "Paste"
        Me.Button33.UseVisualStyleBackColor = True
        'Button22
        Me.Button22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.Location = New System.Drawing.Point(233, 16)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(31, 24)
        Me.Button22.TabIndex = 49
        Me.Button22.Text = "X"
        Me.Button22.UseVisualStyleBackColor = True
        'TextBox16
        Me.TextBox16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.ForeColor = System.Drawing.Color.Black
        Me.TextBox16.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox16.Location = New System.Drawing.Point(5, 17)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(222, 21)
        Me.TextBox16.TabIndex = 45
        Me.TextBox16.WordWrap = False
        'TextBox17
        Me.TextBox17.BackColor = System.Drawing.Color.White
        Me.TextBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.ForeColor = System.Drawing.Color.Black
        Me.TextBox17.Location = New System.Drawing.Point(6, 21)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.ReadOnly = True
        Me.TextBox17.Size = New System.Drawing.Size(201, 21)
        Me.TextBox17.TabIndex = 45
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox17.WordWrap = False
        'TabPage2
        Me.TabPage2.Controls.Add(Me.GroupBox25)
        Me.TabPage2.Controls.Add(Me.GroupBox14)
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox10)
        Me.TabPage2.Controls.Add(Me.Hamlog_TextBox1)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.GroupBox12)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(942, 425)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "  SET  "
        Me.TabPage2.UseVisualStyleBackColor = True
        'GroupBox25
        Me.GroupBox25.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox25.Controls.Add(Me.Label13)
        Me.GroupBox25.Controls.Add(Me.ComboBox3)
        Me.GroupBox25.Controls.Add(Me.ComboBox9)
        Me.GroupBox25.Controls.Add(Me.TextBox169)
        Me.GroupBox25.Controls.Add(Me.GroupBox2)
        Me.GroupBox25.Controls.Add(Me.QSLMy_TextBox1)
        Me.GroupBox25.Controls.Add(Me.Label2)
        Me.GroupBox25.Controls.Add(Me.Label7)
        Me.GroupBox25.Controls.Add(Me.Button2)
        Me.GroupBox25.Controls.Add(Me.CheckBox31)
        Me.GroupBox25.Controls.Add(Me.ComboBox2)
        Me.GroupBox25.Controls.Add(Me.Label31)
        Me.GroupBox25.Controls.Add(Me.TextBox28)
        Me.GroupBox25.Controls.Add(Me.Label68)
        Me.GroupBox25.Controls.Add(Me.TextBox21)
        Me.GroupBox25.Controls.Add(Me.TextBox22)
        Me.GroupBox25.Controls.Add(Me.TextBox23)
        Me.GroupBox25.Controls.Add(Me.CheckBox5)
        Me.GroupBox25.Controls.Add(Me.Label33)
        Me.GroupBox25.Controls.Add(Me.Label34)
        Me.GroupBox25.Controls.Add(Me.Label56)
        Me.GroupBox25.Controls.Add(Me.Label57)
        Me.GroupBox25.Controls.Add(Me.Label58)
        Me.GroupBox25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox25.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(396, 300)
        Me.GroupBox25.TabIndex = 201
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Email Set"
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(292, 204)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 13)
        Me.Label13.TabIndex = 338
        Me.Label13.Text = "SSL  ON/OFF"
        'ComboBox3
        Me.ComboBox3.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox3.ForeColor = System.Drawing.Color.Black
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.ComboBox3.Location = New System.Drawing.Point(295, 221)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(68, 24)
        Me.ComboBox3.TabIndex = 337
        Me.ComboBox3.Text = "OFF"
        'ComboBox9
        Me.ComboBox9.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox9.ForeColor = System.Drawing.Color.Black
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.ComboBox9.Location = New System.Drawing.Point(211, 131)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(68, 24)
        Me.ComboBox9.TabIndex = 336
        Me.ComboBox9.Text = "110"
        'TextBox169
        Me.TextBox169.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox169.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox169.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox169.ForeColor = System.Drawing.Color.Black
        Me.TextBox169.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox169.Location = New System.Drawing.Point(4, 133)
        Me.TextBox169.Name = "TextBox169"
        Me.TextBox169.Size = New System.Drawing.Size(200, 22)
        Me.TextBox169.TabIndex = 335
        Me.TextBox169.WordWrap = False
        'GroupBox2
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox2.Controls.Add(Me.CheckBox62)
        Me.GroupBox2.Controls.Add(Me.CheckBox60)
        Me.GroupBox2.Controls.Add(Me.CheckBox61)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(295, 75)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(86, 114)
        Me.GroupBox2.TabIndex = 273
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Priority"
        'CheckBox62
        Me.CheckBox62.AutoSize = True
        Me.CheckBox62.Location = New System.Drawing.Point(10, 78)
        Me.CheckBox62.Name = "CheckBox62"
        Me.CheckBox62.Size = New System.Drawing.Size(49, 19)
        Me.CheckBox62.TabIndex = 204
        Me.CheckBox62.Text = "Low"
        Me.CheckBox62.UseVisualStyleBackColor = True
        'CheckBox60
        Me.CheckBox60.AutoSize = True
        Me.CheckBox60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox60.Location = New System.Drawing.Point(10, 28)
        Me.CheckBox60.Name = "CheckBox60"
        Me.CheckBox60.Size = New System.Drawing.Size(52, 19)
        Me.CheckBox60.TabIndex = 202
        Me.CheckBox60.Text = "High"
        Me.CheckBox60.UseVisualStyleBackColor = True
        'CheckBox61
        Me.CheckBox61.AutoSize = True
        Me.CheckBox61.Checked = True
        Me.CheckBox61.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox61.Location = New System.Drawing.Point(10, 53)
        Me.CheckBox61.Name = "CheckBox61"
        Me.CheckBox61.Size = New System.Drawing.Size(63, 19)
        Me.CheckBox61.TabIndex = 203
        Me.CheckBox61.Text = "Nomal"
        Me.CheckBox61.UseVisualStyleBackColor = True
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(5, 202)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 16)
        Me.Label2.TabIndex = 213
        Me.Label2.Text = "Password ( xxXxX )"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(210, 114)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 212
        Me.Label7.Text = "POP3/Port"
        'Button2
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(4, 265)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(68, 28)
        Me.Button2.TabIndex = 189
        Me.Button2.Text = "Save SET"
        Me.Button2.UseVisualStyleBackColor = False
        'CheckBox31
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.Checked = True
        Me.CheckBox31.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox31.ForeColor = System.Drawing.Color.Black
        Me.CheckBox31.Location = New System.Drawing.Point(5, 111)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(61, 20)
        Me.CheckBox31.TabIndex = 210
        Me.CheckBox31.Text = "POP3"
        Me.CheckBox31.UseVisualStyleBackColor = True
        'ComboBox2
        Me.ComboBox2.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.ForeColor = System.Drawing.Color.Black
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.ComboBox2.Location = New System.Drawing.Point(211, 81)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(68, 24)
        Me.ComboBox2.TabIndex = 201
        Me.ComboBox2.Text = "25"
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(5, 158)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(39, 16)
        Me.Label31.TabIndex = 166
        Me.Label31.Text = "User "
        'TextBox28
        Me.TextBox28.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox28.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox28.ForeColor = System.Drawing.Color.Black
        Me.TextBox28.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox28.Location = New System.Drawing.Point(4, 177)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(200, 22)
        Me.TextBox28.TabIndex = 155
        Me.TextBox28.WordWrap = False
        'Label68
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Black
        Me.Label68.Location = New System.Drawing.Point(208, 66)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(61, 13)
        Me.Label68.TabIndex = 200
        Me.Label68.Text = "SMTP/Port"
        'TextBox21
        Me.TextBox21.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox21.ForeColor = System.Drawing.Color.Black
        Me.TextBox21.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox21.Location = New System.Drawing.Point(4, 83)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(200, 22)
        Me.TextBox21.TabIndex = 167
        Me.TextBox21.WordWrap = False
        'TextBox22
        Me.TextBox22.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.ForeColor = System.Drawing.Color.Black
        Me.TextBox22.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox22.Location = New System.Drawing.Point(4, 39)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(200, 22)
        Me.TextBox22.TabIndex = 168
        Me.TextBox22.WordWrap = False
        'TextBox23
        Me.TextBox23.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox23.ForeColor = System.Drawing.Color.Black
        Me.TextBox23.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox23.Location = New System.Drawing.Point(4, 221)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(200, 22)
        Me.TextBox23.TabIndex = 169
        Me.TextBox23.WordWrap = False
        'CheckBox5
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.ForeColor = System.Drawing.Color.Black
        Me.CheckBox5.Location = New System.Drawing.Point(146, 202)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(58, 20)
        Me.CheckBox5.TabIndex = 191
        Me.CheckBox5.Text = "XXXX"
        Me.CheckBox5.UseVisualStyleBackColor = True
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(5, 64)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(45, 16)
        Me.Label33.TabIndex = 172
        Me.Label33.Text = "SMTP"
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(5, 20)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(53, 16)
        Me.Label34.TabIndex = 173
        Me.Label34.Text = "My Mail"
        'Label56
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(25, 190)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(0, 15)
        Me.Label56.TabIndex = 179
        'Label57
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(25, 36)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(0, 15)
        Me.Label57.TabIndex = 180
        'Label58
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(25, 137)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(0, 15)
        Me.Label58.TabIndex = 181
        'Panel2
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.TextBox14)
        Me.Panel2.Controls.Add(Me.PictureBox7)
        Me.Panel2.Controls.Add(Me.TextBox113)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.TextBox19)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.TextBox128)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.TextBox127)
        Me.Panel2.Location = New System.Drawing.Point(6, 7)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(277, 224)
        Me.Panel2.TabIndex = 420
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 15)
        Me.Label4.TabIndex = 434
        Me.Label4.Text = "/3 無しのコール"
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(132, 101)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 15)
        Me.Label16.TabIndex = 432
        Me.Label16.Text = "QSL画像退避"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 171)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(109, 15)
        Me.Label15.TabIndex = 431
        Me.Label15.Text = "Hamlog_QSLマーク"
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(10, 9)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(250, 15)
        Me.Label32.TabIndex = 423
        Me.Label32.Text = "JA1XYZ_RALTETO_20121231231212_QSLp"
        'TextBox14
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox14.Location = New System.Drawing.Point(12, 29)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(100, 21)
        Me.TextBox14.TabIndex = 422
        'PictureBox7
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox7.Location = New System.Drawing.Point(135, 37)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(56, 57)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 421
        Me.PictureBox7.TabStop = False
        'TextBox113
        Me.TextBox113.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox113.Location = New System.Drawing.Point(135, 193)
        Me.TextBox113.Name = "TextBox113"
        Me.TextBox113.Size = New System.Drawing.Size(40, 21)
        Me.TextBox113.TabIndex = 393
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(132, 153)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 15)
        Me.Label8.TabIndex = 392
        Me.Label8.Text = "DX-8JA-0"
        'TextBox19
        Me.TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox19.Location = New System.Drawing.Point(12, 187)
        Me.TextBox19.Multiline = True
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(87, 27)
        Me.TextBox19.TabIndex = 382
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 129)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 15)
        Me.Label6.TabIndex = 210
        Me.Label6.Text = "Hamlogデータ長さ"
        'TextBox128
        Me.TextBox128.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox128.Location = New System.Drawing.Point(12, 147)
        Me.TextBox128.Name = "TextBox128"
        Me.TextBox128.Size = New System.Drawing.Size(100, 21)
        Me.TextBox128.TabIndex = 209
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 147)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(114, 15)
        Me.Label5.TabIndex = 208
        Me.Label5.Text = "Hamlogデータコマンド"
        'TextBox127
        Me.TextBox127.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox127.Location = New System.Drawing.Point(15, 105)
        Me.TextBox127.Name = "TextBox127"
        Me.TextBox127.Size = New System.Drawing.Size(100, 21)
        Me.TextBox127.TabIndex = 207
        'TabControl2
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Location = New System.Drawing.Point(101, 456)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(765, 416)
        Me.TabControl2.TabIndex = 421
        Me.TabControl2.Visible = False
        'TabPage4
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Controls.Add(Me.Panel2)
        Me.TabPage4.Controls.Add(Me.TextBox2)
        Me.TabPage4.Controls.Add(Me.TextBox1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(757, 388)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(520, 44)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(107, 15)
        Me.Label14.TabIndex = 422
        Me.Label14.Text = "C:\Pic\PM003.jpg"
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(520, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 15)
        Me.Label12.TabIndex = 421
        Me.Label12.Text = "C:\"
        'Form1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1513, 716)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = "Q513_1010p   Ver2025.05.25"
        CType(Me.QSLMy_NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P1_W_NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        CType(Me.QSLUr_PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QSL_PictureBoxM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QSLRIG_PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QSL_PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QSL_PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QSL_PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QSL_PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QSL_PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QSL_PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QSL_PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QSL_PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QSL_PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QSL_PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QSLRem_PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QTH_PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QSLGL_PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QSLMy_PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QSLCof_PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        CType(Me.QSL_F_NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Kisen_NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        CType(Me.QSL_J_NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        CType(Me.QSL_R_NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox48.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
