Partial Class label_fac
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(label_fac))
        Me.ss_main = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TL_plist = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.T_searchHuga = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.T_search = New System.Windows.Forms.TextBox
        Me.L_product = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.T_ERP = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.T_sn = New System.Windows.Forms.TextBox
        Me.T_name2 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.B_save_p = New System.Windows.Forms.Button
        Me.T_name3 = New System.Windows.Forms.TextBox
        Me.T_name8 = New System.Windows.Forms.TextBox
        Me.T_name1 = New System.Windows.Forms.TextBox
        Me.T_name4 = New System.Windows.Forms.TextBox
        Me.T_name0 = New System.Windows.Forms.TextBox
        Me.T_won2 = New System.Windows.Forms.TextBox
        Me.T_won0 = New System.Windows.Forms.TextBox
        Me.T_won1 = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.T_Hid = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.B_save_H = New System.Windows.Forms.Button
        Me.T_name7 = New System.Windows.Forms.TextBox
        Me.T_name6 = New System.Windows.Forms.TextBox
        Me.T_name5 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.Label11 = New System.Windows.Forms.Label
        Me.T_won5 = New System.Windows.Forms.TextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.T_code3 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.T_code1 = New System.Windows.Forms.TextBox
        Me.T_code0 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.B_preview = New System.Windows.Forms.Button
        Me.B_print = New System.Windows.Forms.Button
        Me.T_ncopy = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer
        Me.g_kfda = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.T_use1 = New System.Windows.Forms.TextBox
        Me.T_use0 = New System.Windows.Forms.TextBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.B_saveKFDA = New System.Windows.Forms.Button
        Me.T_Idkfda = New System.Windows.Forms.TextBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Label33 = New System.Windows.Forms.Label
        Me.T_newHuga5 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.T_newHuga4 = New System.Windows.Forms.TextBox
        Me.T_newHuga3 = New System.Windows.Forms.TextBox
        Me.T_newHuga2 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.T_newhuga1 = New System.Windows.Forms.TextBox
        Me.B_RegistPro = New System.Windows.Forms.Button
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.대표명 = New System.Windows.Forms.Label
        Me.T_rhuga3 = New System.Windows.Forms.TextBox
        Me.T_rHuga2 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.B_registHuga = New System.Windows.Forms.Button
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.B_Preview2 = New System.Windows.Forms.Button
        Me.Label32 = New System.Windows.Forms.Label
        Me.T_bmy = New System.Windows.Forms.TextBox
        Me.B_saveSet = New System.Windows.Forms.Button
        Me.T_common = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.T_plusleft = New System.Windows.Forms.TextBox
        Me.T_left = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.T_top0 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.ck_bold1 = New System.Windows.Forms.CheckBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.T_top1 = New System.Windows.Forms.TextBox
        Me.t_top2 = New System.Windows.Forms.TextBox
        Me.T_top3 = New System.Windows.Forms.TextBox
        Me.T_top4 = New System.Windows.Forms.TextBox
        Me.T_top5 = New System.Windows.Forms.TextBox
        Me.T_fontsize1 = New System.Windows.Forms.TextBox
        Me.T_fontsize2 = New System.Windows.Forms.TextBox
        Me.T_fontsize3 = New System.Windows.Forms.TextBox
        Me.T_fontsize4 = New System.Windows.Forms.TextBox
        Me.T_fontsize5 = New System.Windows.Forms.TextBox
        Me.T_fontname1 = New System.Windows.Forms.TextBox
        Me.T_fontname2 = New System.Windows.Forms.TextBox
        Me.T_fontname3 = New System.Windows.Forms.TextBox
        Me.T_fontname4 = New System.Windows.Forms.TextBox
        Me.T_fontname5 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.T_maxT = New System.Windows.Forms.TextBox
        Me.T_maxT2 = New System.Windows.Forms.TextBox
        Me.Ck_bold3 = New System.Windows.Forms.CheckBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.T_top6 = New System.Windows.Forms.TextBox
        Me.T_fontsize6 = New System.Windows.Forms.TextBox
        Me.T_fontname6 = New System.Windows.Forms.TextBox
        Me.Ck_bold2 = New System.Windows.Forms.CheckBox
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.ss_main.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TL_plist.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.g_kfda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ss_main
        '
        Me.ss_main.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.ss_main.Controls.Add(Me.TabPage1)
        Me.ss_main.Controls.Add(Me.TabPage3)
        Me.ss_main.Controls.Add(Me.TabPage4)
        Me.ss_main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ss_main.Location = New System.Drawing.Point(0, 0)
        Me.ss_main.Name = "ss_main"
        Me.ss_main.SelectedIndex = 0
        Me.ss_main.Size = New System.Drawing.Size(849, 615)
        Me.ss_main.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.SplitContainer1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(841, 586)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "제품 List"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TL_plist)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(835, 580)
        Me.SplitContainer1.SplitterDistance = 328
        Me.SplitContainer1.TabIndex = 0
        '
        'TL_plist
        '
        Me.TL_plist.BackColor = System.Drawing.Color.Transparent
        Me.TL_plist.ColumnCount = 1
        Me.TL_plist.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TL_plist.Controls.Add(Me.Panel1, 0, 0)
        Me.TL_plist.Controls.Add(Me.L_product, 0, 1)
        Me.TL_plist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TL_plist.Location = New System.Drawing.Point(0, 0)
        Me.TL_plist.Name = "TL_plist"
        Me.TL_plist.RowCount = 3
        Me.TL_plist.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.TL_plist.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 94.6593!))
        Me.TL_plist.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.3407!))
        Me.TL_plist.Size = New System.Drawing.Size(324, 576)
        Me.TL_plist.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.T_searchHuga)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.T_search)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(318, 31)
        Me.Panel1.TabIndex = 2
        '
        'T_searchHuga
        '
        Me.T_searchHuga.Location = New System.Drawing.Point(202, 3)
        Me.T_searchHuga.Name = "T_searchHuga"
        Me.T_searchHuga.Size = New System.Drawing.Size(95, 21)
        Me.T_searchHuga.TabIndex = 12
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(167, 7)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(29, 12)
        Me.Label31.TabIndex = 11
        Me.Label31.Text = "허가"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "제품 찾기"
        '
        'T_search
        '
        Me.T_search.Location = New System.Drawing.Point(66, 3)
        Me.T_search.Name = "T_search"
        Me.T_search.Size = New System.Drawing.Size(95, 21)
        Me.T_search.TabIndex = 0
        '
        'L_product
        '
        Me.L_product.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.L_product.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_product.FullRowSelect = True
        Me.L_product.Location = New System.Drawing.Point(3, 40)
        Me.L_product.Name = "L_product"
        Me.L_product.Size = New System.Drawing.Size(318, 504)
        Me.L_product.TabIndex = 3
        Me.L_product.UseCompatibleStateImageBehavior = False
        Me.L_product.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 5
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "제품명"
        Me.ColumnHeader2.Width = 80
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "CODE"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 75
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "허가"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 40
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "대표코드"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 75
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "업체"
        Me.ColumnHeader6.Width = 160
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.TableLayoutPanel1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.TableLayoutPanel4)
        Me.SplitContainer2.Size = New System.Drawing.Size(499, 576)
        Me.SplitContainer2.SplitterDistance = 380
        Me.SplitContainer2.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.T_won2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.T_won0, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.T_won1, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(497, 378)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Controls.Add(Me.T_ERP)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.T_sn)
        Me.Panel2.Controls.Add(Me.T_name2)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.B_save_p)
        Me.Panel2.Controls.Add(Me.T_name3)
        Me.Panel2.Controls.Add(Me.T_name8)
        Me.Panel2.Controls.Add(Me.T_name1)
        Me.Panel2.Controls.Add(Me.T_name4)
        Me.Panel2.Controls.Add(Me.T_name0)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(38, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(456, 55)
        Me.Panel2.TabIndex = 0
        '
        'T_ERP
        '
        Me.T_ERP.Location = New System.Drawing.Point(375, 27)
        Me.T_ERP.Name = "T_ERP"
        Me.T_ERP.Size = New System.Drawing.Size(76, 21)
        Me.T_ERP.TabIndex = 14
        Me.T_ERP.Text = "ERP"
        '
        'Label35
        '
        Me.Label35.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(165, 30)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(29, 12)
        Me.Label35.TabIndex = 13
        Me.Label35.Text = "대표"
        '
        'Label34
        '
        Me.Label34.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(165, 6)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(29, 12)
        Me.Label34.TabIndex = 12
        Me.Label34.Text = "코드"
        '
        'T_sn
        '
        Me.T_sn.Location = New System.Drawing.Point(381, 27)
        Me.T_sn.Name = "T_sn"
        Me.T_sn.Size = New System.Drawing.Size(54, 21)
        Me.T_sn.TabIndex = 11
        Me.T_sn.Text = "t_sn"
        Me.T_sn.Visible = False
        '
        'T_name2
        '
        Me.T_name2.Location = New System.Drawing.Point(196, 27)
        Me.T_name2.Name = "T_name2"
        Me.T_name2.Size = New System.Drawing.Size(80, 21)
        Me.T_name2.TabIndex = 10
        Me.T_name2.Text = "n2-code_m"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(291, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 12)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Net"
        '
        'B_save_p
        '
        Me.B_save_p.Location = New System.Drawing.Point(375, 2)
        Me.B_save_p.Name = "B_save_p"
        Me.B_save_p.Size = New System.Drawing.Size(82, 21)
        Me.B_save_p.TabIndex = 8
        Me.B_save_p.Text = "변경저장"
        Me.B_save_p.UseVisualStyleBackColor = True
        '
        'T_name3
        '
        Me.T_name3.Location = New System.Drawing.Point(315, 27)
        Me.T_name3.Name = "T_name3"
        Me.T_name3.Size = New System.Drawing.Size(54, 21)
        Me.T_name3.TabIndex = 7
        Me.T_name3.Text = "10"
        '
        'T_name8
        '
        Me.T_name8.Location = New System.Drawing.Point(293, 3)
        Me.T_name8.Name = "T_name8"
        Me.T_name8.Size = New System.Drawing.Size(76, 21)
        Me.T_name8.TabIndex = 6
        Me.T_name8.Text = "n8-begin"
        '
        'T_name1
        '
        Me.T_name1.Location = New System.Drawing.Point(196, 3)
        Me.T_name1.Name = "T_name1"
        Me.T_name1.Size = New System.Drawing.Size(80, 21)
        Me.T_name1.TabIndex = 3
        Me.T_name1.Text = "n1-code_s"
        '
        'T_name4
        '
        Me.T_name4.Location = New System.Drawing.Point(3, 27)
        Me.T_name4.Name = "T_name4"
        Me.T_name4.Size = New System.Drawing.Size(156, 21)
        Me.T_name4.TabIndex = 2
        Me.T_name4.Text = "n4-company"
        '
        'T_name0
        '
        Me.T_name0.Location = New System.Drawing.Point(3, 3)
        Me.T_name0.Name = "T_name0"
        Me.T_name0.Size = New System.Drawing.Size(156, 21)
        Me.T_name0.TabIndex = 0
        Me.T_name0.Text = "n0-kname"
        '
        'T_won2
        '
        Me.T_won2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_won2.Location = New System.Drawing.Point(38, 64)
        Me.T_won2.Multiline = True
        Me.T_won2.Name = "T_won2"
        Me.T_won2.Size = New System.Drawing.Size(456, 51)
        Me.T_won2.TabIndex = 3
        Me.T_won2.Text = "w2-caution"
        '
        'T_won0
        '
        Me.T_won0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_won0.Location = New System.Drawing.Point(38, 153)
        Me.T_won0.Multiline = True
        Me.T_won0.Name = "T_won0"
        Me.T_won0.Size = New System.Drawing.Size(456, 79)
        Me.T_won0.TabIndex = 4
        Me.T_won0.Text = "w0-ingre"
        '
        'T_won1
        '
        Me.T_won1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_won1.Location = New System.Drawing.Point(38, 238)
        Me.T_won1.Multiline = True
        Me.T_won1.Name = "T_won1"
        Me.T_won1.Size = New System.Drawing.Size(456, 137)
        Me.T_won1.TabIndex = 5
        Me.T_won1.Text = "w1"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.Controls.Add(Me.T_Hid)
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Controls.Add(Me.B_save_H)
        Me.Panel3.Controls.Add(Me.T_name7)
        Me.Panel3.Controls.Add(Me.T_name6)
        Me.Panel3.Controls.Add(Me.T_name5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(38, 121)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(456, 26)
        Me.Panel3.TabIndex = 6
        '
        'T_Hid
        '
        Me.T_Hid.Location = New System.Drawing.Point(167, 2)
        Me.T_Hid.Name = "T_Hid"
        Me.T_Hid.Size = New System.Drawing.Size(53, 21)
        Me.T_Hid.TabIndex = 15
        Me.T_Hid.Text = "T_hid"
        Me.T_Hid.Visible = False
        '
        'Label36
        '
        Me.Label36.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(266, 5)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(29, 12)
        Me.Label36.TabIndex = 14
        Me.Label36.Text = "대표"
        '
        'B_save_H
        '
        Me.B_save_H.Location = New System.Drawing.Point(375, 3)
        Me.B_save_H.Name = "B_save_H"
        Me.B_save_H.Size = New System.Drawing.Size(82, 21)
        Me.B_save_H.TabIndex = 10
        Me.B_save_H.Text = "변경저장"
        Me.B_save_H.UseVisualStyleBackColor = True
        '
        'T_name7
        '
        Me.T_name7.Location = New System.Drawing.Point(297, 2)
        Me.T_name7.Name = "T_name7"
        Me.T_name7.Size = New System.Drawing.Size(70, 21)
        Me.T_name7.TabIndex = 9
        Me.T_name7.Text = "n7-codem"
        '
        'T_name6
        '
        Me.T_name6.Location = New System.Drawing.Point(62, 3)
        Me.T_name6.Name = "T_name6"
        Me.T_name6.Size = New System.Drawing.Size(198, 21)
        Me.T_name6.TabIndex = 8
        Me.T_name6.Text = "n6-huganame"
        '
        'T_name5
        '
        Me.T_name5.Location = New System.Drawing.Point(3, 2)
        Me.T_name5.Name = "T_name5"
        Me.T_name5.Size = New System.Drawing.Size(53, 21)
        Me.T_name5.TabIndex = 7
        Me.T_name5.Text = "n5-hno"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "허가"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 186)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "원료"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 300)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "제한"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "제품"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label11, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.T_won5, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Panel4, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Panel5, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label10, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(497, 190)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 69)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 12)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "이력"
        '
        'T_won5
        '
        Me.T_won5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.T_won5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_won5.Location = New System.Drawing.Point(38, 72)
        Me.T_won5.Multiline = True
        Me.T_won5.Name = "T_won5"
        Me.T_won5.Size = New System.Drawing.Size(456, 115)
        Me.T_won5.TabIndex = 4
        Me.T_won5.Text = "w5-history"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Silver
        Me.Panel4.Controls.Add(Me.B_preview)
        Me.Panel4.Controls.Add(Me.T_code3)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.T_code1)
        Me.Panel4.Controls.Add(Me.T_code0)
        Me.Panel4.Location = New System.Drawing.Point(38, 38)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(456, 28)
        Me.Panel4.TabIndex = 5
        '
        'T_code3
        '
        Me.T_code3.Location = New System.Drawing.Point(222, 3)
        Me.T_code3.Name = "T_code3"
        Me.T_code3.Size = New System.Drawing.Size(54, 21)
        Me.T_code3.TabIndex = 11
        Me.T_code3.Text = "10"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(85, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "제조일"
        '
        'T_code1
        '
        Me.T_code1.Location = New System.Drawing.Point(132, 2)
        Me.T_code1.Name = "T_code1"
        Me.T_code1.Size = New System.Drawing.Size(80, 21)
        Me.T_code1.TabIndex = 9
        Me.T_code1.Text = "c1_date"
        '
        'T_code0
        '
        Me.T_code0.Location = New System.Drawing.Point(3, 3)
        Me.T_code0.Name = "T_code0"
        Me.T_code0.Size = New System.Drawing.Size(76, 21)
        Me.T_code0.TabIndex = 8
        Me.T_code0.Text = "10"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Lot"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel5.Controls.Add(Me.B_print)
        Me.Panel5.Controls.Add(Me.T_ncopy)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(38, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(456, 29)
        Me.Panel5.TabIndex = 6
        '
        'B_preview
        '
        Me.B_preview.Location = New System.Drawing.Point(295, 3)
        Me.B_preview.Name = "B_preview"
        Me.B_preview.Size = New System.Drawing.Size(74, 23)
        Me.B_preview.TabIndex = 16
        Me.B_preview.Text = "미리보기"
        Me.B_preview.UseVisualStyleBackColor = True
        '
        'B_print
        '
        Me.B_print.Image = My.Resources.Resources.Print
        Me.B_print.Location = New System.Drawing.Point(398, 0)
        Me.B_print.Name = "B_print"
        Me.B_print.Size = New System.Drawing.Size(51, 29)
        Me.B_print.TabIndex = 15
        Me.B_print.UseVisualStyleBackColor = True
        '
        'T_ncopy
        '
        Me.T_ncopy.Location = New System.Drawing.Point(3, 2)
        Me.T_ncopy.Name = "T_ncopy"
        Me.T_ncopy.Size = New System.Drawing.Size(44, 21)
        Me.T_ncopy.TabIndex = 14
        Me.T_ncopy.Text = "1"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "매수"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.SplitContainer3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(841, 586)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "사용기준"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'SplitContainer3
        '
        Me.SplitContainer3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.g_kfda)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.TableLayoutPanel2)
        Me.SplitContainer3.Size = New System.Drawing.Size(841, 586)
        Me.SplitContainer3.SplitterDistance = 458
        Me.SplitContainer3.TabIndex = 0
        '
        'g_kfda
        '
        Me.g_kfda.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.g_kfda.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5})
        Me.g_kfda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.g_kfda.Location = New System.Drawing.Point(0, 0)
        Me.g_kfda.Name = "g_kfda"
        Me.g_kfda.RowHeadersVisible = False
        Me.g_kfda.RowTemplate.Height = 23
        Me.g_kfda.Size = New System.Drawing.Size(456, 584)
        Me.g_kfda.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "SN"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 30
        '
        'Column2
        '
        Me.Column2.HeaderText = "App"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 60
        '
        'Column3
        '
        Me.Column3.HeaderText = "Name"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Limit"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 400
        '
        'Column5
        '
        Me.Column5.HeaderText = "Column5"
        Me.Column5.Name = "Column5"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.T_use1, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.T_use0, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel6, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 111.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(377, 584)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'T_use1
        '
        Me.T_use1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_use1.Location = New System.Drawing.Point(3, 152)
        Me.T_use1.Multiline = True
        Me.T_use1.Name = "T_use1"
        Me.T_use1.Size = New System.Drawing.Size(371, 429)
        Me.T_use1.TabIndex = 6
        Me.T_use1.Text = "t_use1"
        '
        'T_use0
        '
        Me.T_use0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_use0.Location = New System.Drawing.Point(3, 41)
        Me.T_use0.Multiline = True
        Me.T_use0.Name = "T_use0"
        Me.T_use0.Size = New System.Drawing.Size(371, 105)
        Me.T_use0.TabIndex = 5
        Me.T_use0.Text = "t_use0"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.B_saveKFDA)
        Me.Panel6.Controls.Add(Me.T_Idkfda)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(371, 32)
        Me.Panel6.TabIndex = 7
        '
        'B_saveKFDA
        '
        Me.B_saveKFDA.Image = My.Resources.Resources.Save
        Me.B_saveKFDA.Location = New System.Drawing.Point(323, 0)
        Me.B_saveKFDA.Name = "B_saveKFDA"
        Me.B_saveKFDA.Size = New System.Drawing.Size(44, 29)
        Me.B_saveKFDA.TabIndex = 2
        Me.B_saveKFDA.UseVisualStyleBackColor = True
        '
        'T_Idkfda
        '
        Me.T_Idkfda.Location = New System.Drawing.Point(3, 5)
        Me.T_Idkfda.Name = "T_Idkfda"
        Me.T_Idkfda.Size = New System.Drawing.Size(41, 21)
        Me.T_Idkfda.TabIndex = 1
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel9)
        Me.TabPage4.Controls.Add(Me.Panel8)
        Me.TabPage4.Controls.Add(Me.Panel7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(841, 586)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "환경설정"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel9.Controls.Add(Me.Label33)
        Me.Panel9.Controls.Add(Me.T_newHuga5)
        Me.Panel9.Controls.Add(Me.Label30)
        Me.Panel9.Controls.Add(Me.Label29)
        Me.Panel9.Controls.Add(Me.T_newHuga4)
        Me.Panel9.Controls.Add(Me.T_newHuga3)
        Me.Panel9.Controls.Add(Me.T_newHuga2)
        Me.Panel9.Controls.Add(Me.Label27)
        Me.Panel9.Controls.Add(Me.Label28)
        Me.Panel9.Controls.Add(Me.T_newhuga1)
        Me.Panel9.Controls.Add(Me.B_RegistPro)
        Me.Panel9.Location = New System.Drawing.Point(478, 145)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(269, 193)
        Me.Panel9.TabIndex = 2
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(16, 68)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(41, 12)
        Me.Label33.TabIndex = 28
        Me.Label33.Text = "업체명"
        '
        'T_newHuga5
        '
        Me.T_newHuga5.Location = New System.Drawing.Point(109, 67)
        Me.T_newHuga5.Name = "T_newHuga5"
        Me.T_newHuga5.Size = New System.Drawing.Size(131, 21)
        Me.T_newHuga5.TabIndex = 27
        Me.T_newHuga5.Text = "1"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(16, 127)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(53, 12)
        Me.Label30.TabIndex = 26
        Me.Label30.Text = "허가번호"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(16, 95)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(53, 12)
        Me.Label29.TabIndex = 25
        Me.Label29.Text = "대표코드"
        '
        'T_newHuga4
        '
        Me.T_newHuga4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T_newHuga4.Location = New System.Drawing.Point(109, 123)
        Me.T_newHuga4.Name = "T_newHuga4"
        Me.T_newHuga4.Size = New System.Drawing.Size(131, 21)
        Me.T_newHuga4.TabIndex = 24
        Me.T_newHuga4.Text = "1"
        '
        'T_newHuga3
        '
        Me.T_newHuga3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T_newHuga3.Location = New System.Drawing.Point(109, 96)
        Me.T_newHuga3.Name = "T_newHuga3"
        Me.T_newHuga3.Size = New System.Drawing.Size(131, 21)
        Me.T_newHuga3.TabIndex = 23
        Me.T_newHuga3.Text = "1"
        '
        'T_newHuga2
        '
        Me.T_newHuga2.Location = New System.Drawing.Point(109, 40)
        Me.T_newHuga2.Name = "T_newHuga2"
        Me.T_newHuga2.Size = New System.Drawing.Size(131, 21)
        Me.T_newHuga2.TabIndex = 22
        Me.T_newHuga2.Text = "1"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(16, 43)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(87, 12)
        Me.Label27.TabIndex = 21
        Me.Label27.Text = "제품(이명)코드"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(16, 16)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(59, 12)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "품명/이명"
        '
        'T_newhuga1
        '
        Me.T_newhuga1.Location = New System.Drawing.Point(109, 13)
        Me.T_newhuga1.Name = "T_newhuga1"
        Me.T_newhuga1.Size = New System.Drawing.Size(131, 21)
        Me.T_newhuga1.TabIndex = 19
        Me.T_newhuga1.Text = "1"
        '
        'B_RegistPro
        '
        Me.B_RegistPro.Location = New System.Drawing.Point(109, 153)
        Me.B_RegistPro.Name = "B_RegistPro"
        Me.B_RegistPro.Size = New System.Drawing.Size(114, 25)
        Me.B_RegistPro.TabIndex = 18
        Me.B_RegistPro.Text = "이명 등록"
        Me.B_RegistPro.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.대표명)
        Me.Panel8.Controls.Add(Me.T_rhuga3)
        Me.Panel8.Controls.Add(Me.T_rHuga2)
        Me.Panel8.Controls.Add(Me.Label26)
        Me.Panel8.Controls.Add(Me.B_registHuga)
        Me.Panel8.Location = New System.Drawing.Point(478, 12)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(269, 132)
        Me.Panel8.TabIndex = 1
        '
        '대표명
        '
        Me.대표명.AutoSize = True
        Me.대표명.Location = New System.Drawing.Point(16, 48)
        Me.대표명.Name = "대표명"
        Me.대표명.Size = New System.Drawing.Size(53, 12)
        Me.대표명.TabIndex = 24
        Me.대표명.Text = "대표코드"
        '
        'T_rhuga3
        '
        Me.T_rhuga3.Location = New System.Drawing.Point(109, 43)
        Me.T_rhuga3.Name = "T_rhuga3"
        Me.T_rhuga3.Size = New System.Drawing.Size(131, 21)
        Me.T_rhuga3.TabIndex = 23
        Me.T_rhuga3.Text = "1"
        '
        'T_rHuga2
        '
        Me.T_rHuga2.Location = New System.Drawing.Point(109, 14)
        Me.T_rHuga2.Name = "T_rHuga2"
        Me.T_rHuga2.Size = New System.Drawing.Size(129, 21)
        Me.T_rHuga2.TabIndex = 22
        Me.T_rHuga2.Text = "1"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(16, 16)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(65, 12)
        Me.Label26.TabIndex = 21
        Me.Label26.Text = "품목신고명"
        '
        'B_registHuga
        '
        Me.B_registHuga.Location = New System.Drawing.Point(109, 72)
        Me.B_registHuga.Name = "B_registHuga"
        Me.B_registHuga.Size = New System.Drawing.Size(114, 25)
        Me.B_registHuga.TabIndex = 18
        Me.B_registHuga.Text = "품목신고 등록"
        Me.B_registHuga.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.B_Preview2)
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.T_bmy)
        Me.Panel7.Controls.Add(Me.B_saveSet)
        Me.Panel7.Controls.Add(Me.T_common)
        Me.Panel7.Controls.Add(Me.Label25)
        Me.Panel7.Controls.Add(Me.Label24)
        Me.Panel7.Controls.Add(Me.T_plusleft)
        Me.Panel7.Controls.Add(Me.T_left)
        Me.Panel7.Controls.Add(Me.Label23)
        Me.Panel7.Controls.Add(Me.T_top0)
        Me.Panel7.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel7.Location = New System.Drawing.Point(8, 12)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(464, 341)
        Me.Panel7.TabIndex = 0
        '
        'B_Preview2
        '
        Me.B_Preview2.Location = New System.Drawing.Point(288, 14)
        Me.B_Preview2.Name = "B_Preview2"
        Me.B_Preview2.Size = New System.Drawing.Size(74, 23)
        Me.B_Preview2.TabIndex = 31
        Me.B_Preview2.Text = "미리보기"
        Me.B_Preview2.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(26, 289)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(29, 12)
        Me.Label32.TabIndex = 30
        Me.Label32.Text = "공통"
        '
        'T_bmy
        '
        Me.T_bmy.Location = New System.Drawing.Point(161, 13)
        Me.T_bmy.Name = "T_bmy"
        Me.T_bmy.Size = New System.Drawing.Size(32, 21)
        Me.T_bmy.TabIndex = 18
        Me.T_bmy.Text = "1"
        Me.T_bmy.Visible = False
        '
        'B_saveSet
        '
        Me.B_saveSet.Image = My.Resources.Resources.Save
        Me.B_saveSet.Location = New System.Drawing.Point(368, 13)
        Me.B_saveSet.Name = "B_saveSet"
        Me.B_saveSet.Size = New System.Drawing.Size(54, 25)
        Me.B_saveSet.TabIndex = 17
        Me.B_saveSet.UseVisualStyleBackColor = True
        '
        'T_common
        '
        Me.T_common.Location = New System.Drawing.Point(73, 286)
        Me.T_common.Name = "T_common"
        Me.T_common.Size = New System.Drawing.Size(339, 21)
        Me.T_common.TabIndex = 16
        Me.T_common.Text = "부정, 불량식품 신고는 1399"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(21, 70)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 12)
        Me.Label25.TabIndex = 15
        Me.Label25.Text = "컬럼간격"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(21, 39)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 12)
        Me.Label24.TabIndex = 14
        Me.Label24.Text = "좌측여백"
        '
        'T_plusleft
        '
        Me.T_plusleft.Location = New System.Drawing.Point(88, 67)
        Me.T_plusleft.Name = "T_plusleft"
        Me.T_plusleft.Size = New System.Drawing.Size(32, 21)
        Me.T_plusleft.TabIndex = 13
        Me.T_plusleft.Text = "106"
        '
        'T_left
        '
        Me.T_left.Location = New System.Drawing.Point(88, 40)
        Me.T_left.Name = "T_left"
        Me.T_left.Size = New System.Drawing.Size(32, 21)
        Me.T_left.TabIndex = 12
        Me.T_left.Text = "43"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(21, 13)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(53, 12)
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "상부여백"
        '
        'T_top0
        '
        Me.T_top0.Location = New System.Drawing.Point(88, 13)
        Me.T_top0.Name = "T_top0"
        Me.T_top0.Size = New System.Drawing.Size(32, 21)
        Me.T_top0.TabIndex = 10
        Me.T_top0.Text = "1"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 7
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.29914!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.70086!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 66.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 66.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 112.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 62.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.ck_bold1, 3, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label12, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label13, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label14, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label15, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label16, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label17, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label18, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label19, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label20, 4, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.T_top1, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.t_top2, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.T_top3, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.T_top4, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.T_top5, 1, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.T_fontsize1, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.T_fontsize2, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.T_fontsize3, 2, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.T_fontsize4, 2, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.T_fontsize5, 2, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.T_fontname1, 4, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.T_fontname2, 4, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.T_fontname3, 4, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.T_fontname4, 4, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.T_fontname5, 4, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label21, 5, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.T_maxT, 5, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.T_maxT2, 5, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Ck_bold3, 3, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label22, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.T_top6, 1, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.T_fontsize6, 2, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.T_fontname6, 4, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.Ck_bold2, 3, 2)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(21, 104)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 7
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(459, 182)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'ck_bold1
        '
        Me.ck_bold1.AutoSize = True
        Me.ck_bold1.Checked = True
        Me.ck_bold1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck_bold1.Location = New System.Drawing.Point(186, 28)
        Me.ck_bold1.Name = "ck_bold1"
        Me.ck_bold1.Size = New System.Drawing.Size(49, 16)
        Me.ck_bold1.TabIndex = 1
        Me.ck_bold1.Text = "Bold"
        Me.ck_bold1.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 12)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "제품명"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 50)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 12)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "주원료"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 75)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 12)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "제한"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 100)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 12)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "내용량"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 125)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 12)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "제조일"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(56, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(51, 12)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "위치mm"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(120, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 12)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "폰트"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(186, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(30, 12)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "Bold"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(252, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(29, 12)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "글꼴"
        '
        'T_top1
        '
        Me.T_top1.Location = New System.Drawing.Point(56, 28)
        Me.T_top1.Name = "T_top1"
        Me.T_top1.Size = New System.Drawing.Size(32, 21)
        Me.T_top1.TabIndex = 9
        Me.T_top1.Text = "47"
        '
        't_top2
        '
        Me.t_top2.Location = New System.Drawing.Point(56, 53)
        Me.t_top2.Name = "t_top2"
        Me.t_top2.Size = New System.Drawing.Size(32, 21)
        Me.t_top2.TabIndex = 10
        Me.t_top2.Text = "50"
        '
        'T_top3
        '
        Me.T_top3.Location = New System.Drawing.Point(56, 78)
        Me.T_top3.Name = "T_top3"
        Me.T_top3.Size = New System.Drawing.Size(32, 21)
        Me.T_top3.TabIndex = 11
        Me.T_top3.Text = "100"
        '
        'T_top4
        '
        Me.T_top4.Location = New System.Drawing.Point(56, 103)
        Me.T_top4.Name = "T_top4"
        Me.T_top4.Size = New System.Drawing.Size(32, 21)
        Me.T_top4.TabIndex = 12
        Me.T_top4.Text = "109"
        '
        'T_top5
        '
        Me.T_top5.Location = New System.Drawing.Point(56, 128)
        Me.T_top5.Name = "T_top5"
        Me.T_top5.Size = New System.Drawing.Size(32, 21)
        Me.T_top5.TabIndex = 13
        Me.T_top5.Text = "115"
        '
        'T_fontsize1
        '
        Me.T_fontsize1.Location = New System.Drawing.Point(120, 28)
        Me.T_fontsize1.Name = "T_fontsize1"
        Me.T_fontsize1.Size = New System.Drawing.Size(32, 21)
        Me.T_fontsize1.TabIndex = 14
        Me.T_fontsize1.Text = "14"
        '
        'T_fontsize2
        '
        Me.T_fontsize2.Location = New System.Drawing.Point(120, 53)
        Me.T_fontsize2.Name = "T_fontsize2"
        Me.T_fontsize2.Size = New System.Drawing.Size(32, 21)
        Me.T_fontsize2.TabIndex = 15
        Me.T_fontsize2.Text = "7"
        '
        'T_fontsize3
        '
        Me.T_fontsize3.Location = New System.Drawing.Point(120, 78)
        Me.T_fontsize3.Name = "T_fontsize3"
        Me.T_fontsize3.Size = New System.Drawing.Size(32, 21)
        Me.T_fontsize3.TabIndex = 16
        Me.T_fontsize3.Text = "6"
        '
        'T_fontsize4
        '
        Me.T_fontsize4.Location = New System.Drawing.Point(120, 103)
        Me.T_fontsize4.Name = "T_fontsize4"
        Me.T_fontsize4.Size = New System.Drawing.Size(32, 21)
        Me.T_fontsize4.TabIndex = 17
        Me.T_fontsize4.Text = "12"
        '
        'T_fontsize5
        '
        Me.T_fontsize5.Location = New System.Drawing.Point(120, 128)
        Me.T_fontsize5.Name = "T_fontsize5"
        Me.T_fontsize5.Size = New System.Drawing.Size(32, 21)
        Me.T_fontsize5.TabIndex = 18
        Me.T_fontsize5.Text = "10"
        '
        'T_fontname1
        '
        Me.T_fontname1.Location = New System.Drawing.Point(252, 28)
        Me.T_fontname1.Name = "T_fontname1"
        Me.T_fontname1.Size = New System.Drawing.Size(88, 21)
        Me.T_fontname1.TabIndex = 19
        Me.T_fontname1.Text = "HY견명조"
        '
        'T_fontname2
        '
        Me.T_fontname2.Location = New System.Drawing.Point(252, 53)
        Me.T_fontname2.Name = "T_fontname2"
        Me.T_fontname2.Size = New System.Drawing.Size(88, 21)
        Me.T_fontname2.TabIndex = 20
        Me.T_fontname2.Text = "굴림"
        '
        'T_fontname3
        '
        Me.T_fontname3.Location = New System.Drawing.Point(252, 78)
        Me.T_fontname3.Name = "T_fontname3"
        Me.T_fontname3.Size = New System.Drawing.Size(88, 21)
        Me.T_fontname3.TabIndex = 21
        Me.T_fontname3.Text = "굴림"
        '
        'T_fontname4
        '
        Me.T_fontname4.Location = New System.Drawing.Point(252, 103)
        Me.T_fontname4.Name = "T_fontname4"
        Me.T_fontname4.Size = New System.Drawing.Size(88, 21)
        Me.T_fontname4.TabIndex = 22
        Me.T_fontname4.Text = "굴림"
        '
        'T_fontname5
        '
        Me.T_fontname5.Location = New System.Drawing.Point(252, 128)
        Me.T_fontname5.Name = "T_fontname5"
        Me.T_fontname5.Size = New System.Drawing.Size(88, 21)
        Me.T_fontname5.TabIndex = 23
        Me.T_fontname5.Text = "굴림"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(364, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(29, 12)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "길이"
        '
        'T_maxT
        '
        Me.T_maxT.Location = New System.Drawing.Point(364, 53)
        Me.T_maxT.Name = "T_maxT"
        Me.T_maxT.Size = New System.Drawing.Size(29, 21)
        Me.T_maxT.TabIndex = 25
        Me.T_maxT.Text = "32"
        '
        'T_maxT2
        '
        Me.T_maxT2.Location = New System.Drawing.Point(364, 78)
        Me.T_maxT2.Name = "T_maxT2"
        Me.T_maxT2.Size = New System.Drawing.Size(29, 21)
        Me.T_maxT2.TabIndex = 26
        Me.T_maxT2.Text = "45"
        '
        'Ck_bold3
        '
        Me.Ck_bold3.AutoSize = True
        Me.Ck_bold3.Checked = True
        Me.Ck_bold3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_bold3.Location = New System.Drawing.Point(186, 103)
        Me.Ck_bold3.Name = "Ck_bold3"
        Me.Ck_bold3.Size = New System.Drawing.Size(49, 16)
        Me.Ck_bold3.TabIndex = 28
        Me.Ck_bold3.Text = "Bold"
        Me.Ck_bold3.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(3, 160)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(29, 12)
        Me.Label22.TabIndex = 29
        Me.Label22.Text = "공통"
        '
        'T_top6
        '
        Me.T_top6.Location = New System.Drawing.Point(56, 153)
        Me.T_top6.Name = "T_top6"
        Me.T_top6.Size = New System.Drawing.Size(32, 21)
        Me.T_top6.TabIndex = 30
        Me.T_top6.Text = "115"
        '
        'T_fontsize6
        '
        Me.T_fontsize6.Location = New System.Drawing.Point(120, 153)
        Me.T_fontsize6.Name = "T_fontsize6"
        Me.T_fontsize6.Size = New System.Drawing.Size(32, 21)
        Me.T_fontsize6.TabIndex = 31
        Me.T_fontsize6.Text = "6"
        '
        'T_fontname6
        '
        Me.T_fontname6.Location = New System.Drawing.Point(252, 153)
        Me.T_fontname6.Name = "T_fontname6"
        Me.T_fontname6.Size = New System.Drawing.Size(88, 21)
        Me.T_fontname6.TabIndex = 32
        Me.T_fontname6.Text = "굴림"
        '
        'Ck_bold2
        '
        Me.Ck_bold2.AutoSize = True
        Me.Ck_bold2.Location = New System.Drawing.Point(186, 53)
        Me.Ck_bold2.Name = "Ck_bold2"
        Me.Ck_bold2.Size = New System.Drawing.Size(49, 16)
        Me.Ck_bold2.TabIndex = 27
        Me.Ck_bold2.Text = "Bold"
        Me.Ck_bold2.UseVisualStyleBackColor = True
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
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDocument1
        '
        '
        'label_fac
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(849, 615)
        Me.Controls.Add(Me.ss_main)
        Me.Name = "label_fac"
        Me.Text = "제품 라벨인쇄"
        Me.ss_main.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.TL_plist.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.g_kfda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
