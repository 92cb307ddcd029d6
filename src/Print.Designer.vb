Partial Class Print
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Print))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.CK_r4 = New System.Windows.Forms.CheckBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.R_231 = New System.Windows.Forms.RadioButton
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.CK_inmix = New System.Windows.Forms.CheckBox
        Me.Ck_r2 = New System.Windows.Forms.CheckBox
        Me.Ck_t2 = New System.Windows.Forms.CheckBox
        Me.R_232 = New System.Windows.Forms.RadioButton
        Me.R_131 = New System.Windows.Forms.RadioButton
        Me.R_212 = New System.Windows.Forms.RadioButton
        Me.R_121 = New System.Windows.Forms.RadioButton
        Me.Ck_r3 = New System.Windows.Forms.CheckBox
        Me.R_211 = New System.Windows.Forms.RadioButton
        Me.Ck_r1 = New System.Windows.Forms.CheckBox
        Me.R_112 = New System.Windows.Forms.RadioButton
        Me.R_111 = New System.Windows.Forms.RadioButton
        Me.Ck_t3 = New System.Windows.Forms.CheckBox
        Me.Ck_T1 = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.CK_check = New System.Windows.Forms.CheckBox
        Me.Ck_sign = New System.Windows.Forms.CheckBox
        Me.Ck_box = New System.Windows.Forms.CheckBox
        Me.T_Fontsize = New System.Windows.Forms.TextBox
        Me.T_Fontname = New System.Windows.Forms.TextBox
        Me.T_linespace = New System.Windows.Forms.TextBox
        Me.T_qs = New System.Windows.Forms.TextBox
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.T_mtl = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.L_totalquan = New System.Windows.Forms.Label
        Me.B_print = New System.Windows.Forms.Button
        Me.B_PreView = New System.Windows.Forms.Button
        Me.T_va = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.B_save = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.B_Printend = New System.Windows.Forms.Button
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.Tab_Print = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.TabPage14 = New System.Windows.Forms.TabPage
        Me.TabPage15 = New System.Windows.Forms.TabPage
        Me.TabPage16 = New System.Windows.Forms.TabPage
        Me.TabPage17 = New System.Windows.Forms.TabPage
        Me.TabPage18 = New System.Windows.Forms.TabPage
        Me.TabPage19 = New System.Windows.Forms.TabPage
        Me.TabPage20 = New System.Windows.Forms.TabPage
        Me.B_printPspec = New System.Windows.Forms.Button
        Me.B_printHuga = New System.Windows.Forms.Button
        Me.B_PrintBrief = New System.Windows.Forms.Button
        Me.B_printEspec = New System.Windows.Forms.Button
        Me.B_label_fac = New System.Windows.Forms.Button
        Me.B_Label_Lab = New System.Windows.Forms.Button
        Me.T_linePg = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Tab_Print.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.PictureBox5)
        Me.Panel1.Controls.Add(Me.CK_r4)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.R_231)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.CK_inmix)
        Me.Panel1.Controls.Add(Me.Ck_r2)
        Me.Panel1.Controls.Add(Me.Ck_t2)
        Me.Panel1.Controls.Add(Me.R_232)
        Me.Panel1.Controls.Add(Me.R_131)
        Me.Panel1.Controls.Add(Me.R_212)
        Me.Panel1.Controls.Add(Me.R_121)
        Me.Panel1.Controls.Add(Me.Ck_r3)
        Me.Panel1.Controls.Add(Me.R_211)
        Me.Panel1.Controls.Add(Me.Ck_r1)
        Me.Panel1.Controls.Add(Me.R_112)
        Me.Panel1.Controls.Add(Me.R_111)
        Me.Panel1.Controls.Add(Me.Ck_t3)
        Me.Panel1.Controls.Add(Me.Ck_T1)
        Me.Panel1.Location = New System.Drawing.Point(12, 46)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(354, 275)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox5.Location = New System.Drawing.Point(250, 6)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(4, 257)
        Me.PictureBox5.TabIndex = 29
        Me.PictureBox5.TabStop = False
        '
        'CK_r4
        '
        Me.CK_r4.AutoSize = True
        Me.CK_r4.Location = New System.Drawing.Point(258, 10)
        Me.CK_r4.Name = "CK_r4"
        Me.CK_r4.Size = New System.Drawing.Size(88, 16)
        Me.CK_r4.TabIndex = 28
        Me.CK_r4.Text = "제품 구성비"
        Me.CK_r4.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox4.Location = New System.Drawing.Point(0, 198)
        Me.PictureBox4.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(250, 4)
        Me.PictureBox4.TabIndex = 27
        Me.PictureBox4.TabStop = False
        '
        'R_231
        '
        Me.R_231.AutoSize = True
        Me.R_231.Location = New System.Drawing.Point(17, 215)
        Me.R_231.Name = "R_231"
        Me.R_231.Size = New System.Drawing.Size(67, 16)
        Me.R_231.TabIndex = 26
        Me.R_231.Text = "R_231 : "
        Me.R_231.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox3.Location = New System.Drawing.Point(0, 262)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(603, 4)
        Me.PictureBox3.TabIndex = 24
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox2.Location = New System.Drawing.Point(-11, 2)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(603, 4)
        Me.PictureBox2.TabIndex = 23
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(2, 123)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(250, 4)
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'CK_inmix
        '
        Me.CK_inmix.AutoSize = True
        Me.CK_inmix.Location = New System.Drawing.Point(258, 38)
        Me.CK_inmix.Name = "CK_inmix"
        Me.CK_inmix.Size = New System.Drawing.Size(88, 16)
        Me.CK_inmix.TabIndex = 7
        Me.CK_inmix.Text = "배합표 전부"
        Me.CK_inmix.UseVisualStyleBackColor = True
        '
        'Ck_r2
        '
        Me.Ck_r2.AutoSize = True
        Me.Ck_r2.Location = New System.Drawing.Point(188, 134)
        Me.Ck_r2.Name = "Ck_r2"
        Me.Ck_r2.Size = New System.Drawing.Size(60, 16)
        Me.Ck_r2.TabIndex = 21
        Me.Ck_r2.Text = "분석치"
        Me.Ck_r2.UseVisualStyleBackColor = True
        '
        'Ck_t2
        '
        Me.Ck_t2.AutoSize = True
        Me.Ck_t2.Checked = True
        Me.Ck_t2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_t2.Location = New System.Drawing.Point(188, 10)
        Me.Ck_t2.Name = "Ck_t2"
        Me.Ck_t2.Size = New System.Drawing.Size(60, 16)
        Me.Ck_t2.TabIndex = 20
        Me.Ck_t2.Text = "분석치"
        Me.Ck_t2.UseVisualStyleBackColor = True
        '
        'R_232
        '
        Me.R_232.AutoSize = True
        Me.R_232.Location = New System.Drawing.Point(17, 237)
        Me.R_232.Name = "R_232"
        Me.R_232.Size = New System.Drawing.Size(147, 16)
        Me.R_232.TabIndex = 18
        Me.R_232.Text = "R_232 : 원가 및 사용량"
        Me.R_232.UseVisualStyleBackColor = True
        '
        'R_131
        '
        Me.R_131.AutoSize = True
        Me.R_131.Location = New System.Drawing.Point(17, 103)
        Me.R_131.Name = "R_131"
        Me.R_131.Size = New System.Drawing.Size(188, 16)
        Me.R_131.TabIndex = 19
        Me.R_131.Text = "R_131 : 원료명, 실험1 ~ 실험6"
        Me.R_131.UseVisualStyleBackColor = True
        '
        'R_212
        '
        Me.R_212.AutoSize = True
        Me.R_212.Location = New System.Drawing.Point(17, 178)
        Me.R_212.Name = "R_212"
        Me.R_212.Size = New System.Drawing.Size(214, 16)
        Me.R_212.TabIndex = 17
        Me.R_212.Text = "R_212 : 현장배합표 (배합비,SPEC)"
        Me.R_212.UseVisualStyleBackColor = True
        '
        'R_121
        '
        Me.R_121.AutoSize = True
        Me.R_121.Checked = True
        Me.R_121.Location = New System.Drawing.Point(17, 81)
        Me.R_121.Name = "R_121"
        Me.R_121.Size = New System.Drawing.Size(209, 16)
        Me.R_121.TabIndex = 18
        Me.R_121.TabStop = True
        Me.R_121.Text = "R_121 : 원료명, 실험1,실험2,실험3"
        Me.R_121.UseVisualStyleBackColor = True
        '
        'Ck_r3
        '
        Me.Ck_r3.AutoSize = True
        Me.Ck_r3.Location = New System.Drawing.Point(92, 134)
        Me.Ck_r3.Name = "Ck_r3"
        Me.Ck_r3.Size = New System.Drawing.Size(72, 16)
        Me.Ck_r3.TabIndex = 14
        Me.Ck_r3.Text = "실험자료"
        Me.Ck_r3.UseVisualStyleBackColor = True
        '
        'R_211
        '
        Me.R_211.AutoSize = True
        Me.R_211.Location = New System.Drawing.Point(17, 156)
        Me.R_211.Name = "R_211"
        Me.R_211.Size = New System.Drawing.Size(217, 16)
        Me.R_211.TabIndex = 16
        Me.R_211.Text = "R_211 : 표준배합표 (배합비,원료비)"
        Me.R_211.UseVisualStyleBackColor = True
        '
        'Ck_r1
        '
        Me.Ck_r1.AutoSize = True
        Me.Ck_r1.Checked = True
        Me.Ck_r1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_r1.Location = New System.Drawing.Point(17, 134)
        Me.Ck_r1.Name = "Ck_r1"
        Me.Ck_r1.Size = New System.Drawing.Size(72, 16)
        Me.Ck_r1.TabIndex = 13
        Me.Ck_r1.Text = "제조공정"
        Me.Ck_r1.UseVisualStyleBackColor = True
        '
        'R_112
        '
        Me.R_112.AutoSize = True
        Me.R_112.Location = New System.Drawing.Point(17, 59)
        Me.R_112.Name = "R_112"
        Me.R_112.Size = New System.Drawing.Size(229, 16)
        Me.R_112.TabIndex = 17
        Me.R_112.Text = "R_112 : 원료명, 배합비,TS,감미,분석2"
        Me.R_112.UseVisualStyleBackColor = True
        '
        'R_111
        '
        Me.R_111.AutoSize = True
        Me.R_111.Location = New System.Drawing.Point(17, 37)
        Me.R_111.Name = "R_111"
        Me.R_111.Size = New System.Drawing.Size(184, 16)
        Me.R_111.TabIndex = 15
        Me.R_111.Text = "R_111 : 원료명, 배합비,SPEC"
        Me.R_111.UseVisualStyleBackColor = True
        '
        'Ck_t3
        '
        Me.Ck_t3.AutoSize = True
        Me.Ck_t3.Checked = True
        Me.Ck_t3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_t3.Location = New System.Drawing.Point(92, 10)
        Me.Ck_t3.Name = "Ck_t3"
        Me.Ck_t3.Size = New System.Drawing.Size(72, 16)
        Me.Ck_t3.TabIndex = 16
        Me.Ck_t3.Text = "실험자료"
        Me.Ck_t3.UseVisualStyleBackColor = True
        '
        'Ck_T1
        '
        Me.Ck_T1.AutoSize = True
        Me.Ck_T1.Checked = True
        Me.Ck_T1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_T1.Location = New System.Drawing.Point(17, 10)
        Me.Ck_T1.Name = "Ck_T1"
        Me.Ck_T1.Size = New System.Drawing.Size(72, 16)
        Me.Ck_T1.TabIndex = 15
        Me.Ck_T1.Text = "제조공정"
        Me.Ck_T1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(95, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 12)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "* 간격"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "글꼴"
        '
        'CK_check
        '
        Me.CK_check.AutoSize = True
        Me.CK_check.Checked = True
        Me.CK_check.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_check.Location = New System.Drawing.Point(9, 110)
        Me.CK_check.Name = "CK_check"
        Me.CK_check.Size = New System.Drawing.Size(38, 16)
        Me.CK_check.TabIndex = 6
        Me.CK_check.Text = " / "
        Me.CK_check.UseVisualStyleBackColor = True
        '
        'Ck_sign
        '
        Me.Ck_sign.AutoSize = True
        Me.Ck_sign.Checked = True
        Me.Ck_sign.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_sign.Location = New System.Drawing.Point(9, 88)
        Me.Ck_sign.Name = "Ck_sign"
        Me.Ck_sign.Size = New System.Drawing.Size(60, 16)
        Me.Ck_sign.TabIndex = 5
        Me.Ck_sign.Text = "결재칸"
        Me.Ck_sign.UseVisualStyleBackColor = True
        '
        'Ck_box
        '
        Me.Ck_box.AutoSize = True
        Me.Ck_box.Checked = True
        Me.Ck_box.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_box.Location = New System.Drawing.Point(9, 132)
        Me.Ck_box.Name = "Ck_box"
        Me.Ck_box.Size = New System.Drawing.Size(86, 16)
        Me.Ck_box.TabIndex = 4
        Me.Ck_box.Text = "테두리 Box"
        Me.Ck_box.UseVisualStyleBackColor = True
        '
        'T_Fontsize
        '
        Me.T_Fontsize.Location = New System.Drawing.Point(54, 31)
        Me.T_Fontsize.Name = "T_Fontsize"
        Me.T_Fontsize.Size = New System.Drawing.Size(35, 21)
        Me.T_Fontsize.TabIndex = 3
        Me.T_Fontsize.Text = "10"
        '
        'T_Fontname
        '
        Me.T_Fontname.Location = New System.Drawing.Point(54, 5)
        Me.T_Fontname.Name = "T_Fontname"
        Me.T_Fontname.Size = New System.Drawing.Size(70, 21)
        Me.T_Fontname.TabIndex = 2
        Me.T_Fontname.Text = "맑은고딕"
        '
        'T_linespace
        '
        Me.T_linespace.Location = New System.Drawing.Point(140, 32)
        Me.T_linespace.Name = "T_linespace"
        Me.T_linespace.Size = New System.Drawing.Size(28, 21)
        Me.T_linespace.TabIndex = 1
        Me.T_linespace.Text = "2"
        '
        'T_qs
        '
        Me.T_qs.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.T_qs.Location = New System.Drawing.Point(250, 10)
        Me.T_qs.Name = "T_qs"
        Me.T_qs.Size = New System.Drawing.Size(101, 21)
        Me.T_qs.TabIndex = 2
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.T_mtl)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.L_totalquan)
        Me.Panel5.Controls.Add(Me.Panel1)
        Me.Panel5.Controls.Add(Me.B_print)
        Me.Panel5.Controls.Add(Me.B_PreView)
        Me.Panel5.Controls.Add(Me.T_va)
        Me.Panel5.Controls.Add(Me.T_qs)
        Me.Panel5.Controls.Add(Me.B_Printend)
        Me.Panel5.Location = New System.Drawing.Point(12, 39)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(394, 386)
        Me.Panel5.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(169, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 12)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "X"
        '
        'T_mtl
        '
        Me.T_mtl.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.T_mtl.Location = New System.Drawing.Point(104, 10)
        Me.T_mtl.Name = "T_mtl"
        Me.T_mtl.Size = New System.Drawing.Size(61, 21)
        Me.T_mtl.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(233, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 12)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "="
        '
        'L_totalquan
        '
        Me.L_totalquan.AutoSize = True
        Me.L_totalquan.Location = New System.Drawing.Point(12, 13)
        Me.L_totalquan.Name = "L_totalquan"
        Me.L_totalquan.Size = New System.Drawing.Size(75, 12)
        Me.L_totalquan.TabIndex = 11
        Me.L_totalquan.Text = "배합 총량 =  "
        '
        'B_print
        '
        Me.B_print.Image = CType(resources.GetObject("B_print.Image"), System.Drawing.Image)
        Me.B_print.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_print.Location = New System.Drawing.Point(235, 340)
        Me.B_print.Name = "B_print"
        Me.B_print.Size = New System.Drawing.Size(89, 25)
        Me.B_print.TabIndex = 6
        Me.B_print.Text = "Print"
        Me.B_print.UseVisualStyleBackColor = True
        '
        'B_PreView
        '
        Me.B_PreView.Image = CType(resources.GetObject("B_PreView.Image"), System.Drawing.Image)
        Me.B_PreView.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_PreView.Location = New System.Drawing.Point(115, 340)
        Me.B_PreView.Name = "B_PreView"
        Me.B_PreView.Size = New System.Drawing.Size(98, 25)
        Me.B_PreView.TabIndex = 5
        Me.B_PreView.Text = "Preview"
        Me.B_PreView.UseVisualStyleBackColor = True
        '
        'T_va
        '
        Me.T_va.Location = New System.Drawing.Point(188, 10)
        Me.T_va.Name = "T_va"
        Me.T_va.Size = New System.Drawing.Size(42, 21)
        Me.T_va.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.T_linePg)
        Me.Panel2.Controls.Add(Me.B_save)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.T_Fontname)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.T_Fontsize)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.T_linespace)
        Me.Panel2.Controls.Add(Me.Ck_sign)
        Me.Panel2.Controls.Add(Me.CK_check)
        Me.Panel2.Controls.Add(Me.Ck_box)
        Me.Panel2.Location = New System.Drawing.Point(416, 18)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(175, 166)
        Me.Panel2.TabIndex = 15
        '
        'B_save
        '
        Me.B_save.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.B_save.Image = My.Resources.Resources.Save
        Me.B_save.Location = New System.Drawing.Point(115, 88)
        Me.B_save.Name = "B_save"
        Me.B_save.Size = New System.Drawing.Size(45, 33)
        Me.B_save.TabIndex = 17
        Me.B_save.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "칸수"
        '
        'B_Printend
        '
        Me.B_Printend.BackColor = System.Drawing.SystemColors.Control
        Me.B_Printend.Image = CType(resources.GetObject("B_Printend.Image"), System.Drawing.Image)
        Me.B_Printend.Location = New System.Drawing.Point(330, 340)
        Me.B_Printend.Name = "B_Printend"
        Me.B_Printend.Size = New System.Drawing.Size(44, 25)
        Me.B_Printend.TabIndex = 14
        Me.B_Printend.UseVisualStyleBackColor = False
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'Tab_Print
        '
        Me.Tab_Print.Controls.Add(Me.TabPage1)
        Me.Tab_Print.Controls.Add(Me.TabPage2)
        Me.Tab_Print.Controls.Add(Me.TabPage3)
        Me.Tab_Print.Controls.Add(Me.TabPage4)
        Me.Tab_Print.Controls.Add(Me.TabPage5)
        Me.Tab_Print.Controls.Add(Me.TabPage6)
        Me.Tab_Print.Controls.Add(Me.TabPage7)
        Me.Tab_Print.Controls.Add(Me.TabPage8)
        Me.Tab_Print.Controls.Add(Me.TabPage9)
        Me.Tab_Print.Controls.Add(Me.TabPage10)
        Me.Tab_Print.Controls.Add(Me.TabPage11)
        Me.Tab_Print.Controls.Add(Me.TabPage12)
        Me.Tab_Print.Controls.Add(Me.TabPage13)
        Me.Tab_Print.Controls.Add(Me.TabPage14)
        Me.Tab_Print.Controls.Add(Me.TabPage15)
        Me.Tab_Print.Controls.Add(Me.TabPage16)
        Me.Tab_Print.Controls.Add(Me.TabPage17)
        Me.Tab_Print.Controls.Add(Me.TabPage18)
        Me.Tab_Print.Controls.Add(Me.TabPage19)
        Me.Tab_Print.Controls.Add(Me.TabPage20)
        Me.Tab_Print.ItemSize = New System.Drawing.Size(20, 17)
        Me.Tab_Print.Location = New System.Drawing.Point(12, 18)
        Me.Tab_Print.Name = "Tab_Print"
        Me.Tab_Print.SelectedIndex = 0
        Me.Tab_Print.Size = New System.Drawing.Size(386, 21)
        Me.Tab_Print.TabIndex = 7
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(378, 0)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "전체"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(378, 0)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "M1"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(378, 0)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "M2"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 21)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(378, 0)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "M3"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Location = New System.Drawing.Point(4, 21)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(378, 0)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "M4"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage6.Location = New System.Drawing.Point(4, 21)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(378, 0)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "M5"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Location = New System.Drawing.Point(4, 21)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(378, 0)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "M6"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Location = New System.Drawing.Point(4, 21)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(378, 0)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "M7"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Location = New System.Drawing.Point(4, 21)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(378, 0)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "M8"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.Location = New System.Drawing.Point(4, 21)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(378, 0)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "M9"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        Me.TabPage11.Location = New System.Drawing.Point(4, 21)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(378, 0)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "TabPage11"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'TabPage12
        '
        Me.TabPage12.Location = New System.Drawing.Point(4, 21)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(378, 0)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "TabPage12"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'TabPage13
        '
        Me.TabPage13.Location = New System.Drawing.Point(4, 21)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(378, 0)
        Me.TabPage13.TabIndex = 12
        Me.TabPage13.Text = "TabPage13"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'TabPage14
        '
        Me.TabPage14.Location = New System.Drawing.Point(4, 21)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(378, 0)
        Me.TabPage14.TabIndex = 13
        Me.TabPage14.Text = "TabPage14"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'TabPage15
        '
        Me.TabPage15.Location = New System.Drawing.Point(4, 21)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(378, 0)
        Me.TabPage15.TabIndex = 14
        Me.TabPage15.Text = "TabPage15"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'TabPage16
        '
        Me.TabPage16.Location = New System.Drawing.Point(4, 21)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(378, 0)
        Me.TabPage16.TabIndex = 15
        Me.TabPage16.Text = "TabPage16"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'TabPage17
        '
        Me.TabPage17.Location = New System.Drawing.Point(4, 21)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Size = New System.Drawing.Size(378, 0)
        Me.TabPage17.TabIndex = 16
        Me.TabPage17.Text = "TabPage17"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'TabPage18
        '
        Me.TabPage18.Location = New System.Drawing.Point(4, 21)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Size = New System.Drawing.Size(378, 0)
        Me.TabPage18.TabIndex = 17
        Me.TabPage18.Text = "TabPage18"
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'TabPage19
        '
        Me.TabPage19.Location = New System.Drawing.Point(4, 21)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Size = New System.Drawing.Size(378, 0)
        Me.TabPage19.TabIndex = 18
        Me.TabPage19.Text = "TabPage19"
        Me.TabPage19.UseVisualStyleBackColor = True
        '
        'TabPage20
        '
        Me.TabPage20.Location = New System.Drawing.Point(4, 21)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.Size = New System.Drawing.Size(378, 0)
        Me.TabPage20.TabIndex = 19
        Me.TabPage20.Text = "TabPage20"
        Me.TabPage20.UseVisualStyleBackColor = True
        '
        'B_printPspec
        '
        Me.B_printPspec.BackColor = System.Drawing.SystemColors.Control
        Me.B_printPspec.Image = CType(resources.GetObject("B_printPspec.Image"), System.Drawing.Image)
        Me.B_printPspec.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_printPspec.Location = New System.Drawing.Point(416, 267)
        Me.B_printPspec.Name = "B_printPspec"
        Me.B_printPspec.Size = New System.Drawing.Size(138, 30)
        Me.B_printPspec.TabIndex = 16
        Me.B_printPspec.Text = "제품규격서"
        Me.B_printPspec.UseVisualStyleBackColor = False
        '
        'B_printHuga
        '
        Me.B_printHuga.BackColor = System.Drawing.SystemColors.Control
        Me.B_printHuga.Image = CType(resources.GetObject("B_printHuga.Image"), System.Drawing.Image)
        Me.B_printHuga.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_printHuga.Location = New System.Drawing.Point(416, 237)
        Me.B_printHuga.Name = "B_printHuga"
        Me.B_printHuga.Size = New System.Drawing.Size(138, 30)
        Me.B_printHuga.TabIndex = 9
        Me.B_printHuga.Text = "품목 신고"
        Me.B_printHuga.UseVisualStyleBackColor = False
        '
        'B_PrintBrief
        '
        Me.B_PrintBrief.BackColor = System.Drawing.SystemColors.Control
        Me.B_PrintBrief.Image = CType(resources.GetObject("B_PrintBrief.Image"), System.Drawing.Image)
        Me.B_PrintBrief.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_PrintBrief.Location = New System.Drawing.Point(416, 205)
        Me.B_PrintBrief.Name = "B_PrintBrief"
        Me.B_PrintBrief.Size = New System.Drawing.Size(138, 30)
        Me.B_PrintBrief.TabIndex = 8
        Me.B_PrintBrief.Text = "제품 개요"
        Me.B_PrintBrief.UseVisualStyleBackColor = False
        '
        'B_printEspec
        '
        Me.B_printEspec.BackColor = System.Drawing.SystemColors.Control
        Me.B_printEspec.Image = CType(resources.GetObject("B_printEspec.Image"), System.Drawing.Image)
        Me.B_printEspec.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_printEspec.Location = New System.Drawing.Point(416, 302)
        Me.B_printEspec.Name = "B_printEspec"
        Me.B_printEspec.Size = New System.Drawing.Size(138, 30)
        Me.B_printEspec.TabIndex = 17
        Me.B_printEspec.Text = "영문 SPEC"
        Me.B_printEspec.UseVisualStyleBackColor = False
        '
        'B_label_fac
        '
        Me.B_label_fac.BackColor = System.Drawing.SystemColors.Control
        Me.B_label_fac.Image = CType(resources.GetObject("B_label_fac.Image"), System.Drawing.Image)
        Me.B_label_fac.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_label_fac.Location = New System.Drawing.Point(416, 391)
        Me.B_label_fac.Name = "B_label_fac"
        Me.B_label_fac.Size = New System.Drawing.Size(138, 30)
        Me.B_label_fac.TabIndex = 18
        Me.B_label_fac.Text = "공장 Label"
        Me.B_label_fac.UseVisualStyleBackColor = False
        '
        'B_Label_Lab
        '
        Me.B_Label_Lab.BackColor = System.Drawing.SystemColors.Control
        Me.B_Label_Lab.Image = CType(resources.GetObject("B_Label_Lab.Image"), System.Drawing.Image)
        Me.B_Label_Lab.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_Label_Lab.Location = New System.Drawing.Point(416, 357)
        Me.B_Label_Lab.Name = "B_Label_Lab"
        Me.B_Label_Lab.Size = New System.Drawing.Size(138, 30)
        Me.B_Label_Lab.TabIndex = 19
        Me.B_Label_Lab.Text = "연구소 Label"
        Me.B_Label_Lab.UseVisualStyleBackColor = False
        '
        'T_linePg
        '
        Me.T_linePg.Location = New System.Drawing.Point(54, 55)
        Me.T_linePg.Name = "T_linePg"
        Me.T_linePg.Size = New System.Drawing.Size(35, 21)
        Me.T_linePg.TabIndex = 18
        Me.T_linePg.Text = "40"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "크기"
        '
        'Print
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(592, 466)
        Me.Controls.Add(Me.B_Label_Lab)
        Me.Controls.Add(Me.B_label_fac)
        Me.Controls.Add(Me.B_printEspec)
        Me.Controls.Add(Me.B_printPspec)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Tab_Print)
        Me.Controls.Add(Me.B_printHuga)
        Me.Controls.Add(Me.B_PrintBrief)
        Me.Controls.Add(Me.Panel5)
        Me.Name = "Print"
        Me.Text = " Print"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Tab_Print.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
