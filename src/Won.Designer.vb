Partial Class Won
    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim B_Excel_List As System.Windows.Forms.Button
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle
        Dim Panel_MItem As System.Windows.Forms.Panel
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Won))
        DataGridViewCellStyle1 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle13 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle14 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle9 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle10 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle11 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle12 = New System.Windows.Forms.DataGridViewCellStyle
        Me.B_close = New System.Windows.Forms.Button
        Me.B_Print = New System.Windows.Forms.Button
        Me.B_Save = New System.Windows.Forms.Button
        Me.B_won_Delete = New System.Windows.Forms.Button
        Me.B_regist_wonno = New System.Windows.Forms.Button
        Me.Split_Master = New System.Windows.Forms.SplitContainer
        Me.TableLayout_search1 = New System.Windows.Forms.TableLayoutPanel
        Me.G_wonlist = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Img_list = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel_wonsearch = New System.Windows.Forms.Panel
        Me.B_finduseP = New System.Windows.Forms.Button
        Me.ck_use3 = New System.Windows.Forms.RadioButton
        Me.B_Create_Teamwon = New System.Windows.Forms.Button
        Me.Ck_use2 = New System.Windows.Forms.RadioButton
        Me.ck_use1 = New System.Windows.Forms.RadioButton
        Me.B_usewon = New System.Windows.Forms.Button
        Me.B_inP = New System.Windows.Forms.Button
        Me.B_New = New System.Windows.Forms.Button
        Me.B_Find = New System.Windows.Forms.Button
        Me.T_wonNo = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TF_class = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TF_supply = New System.Windows.Forms.TextBox
        Me.TF_name = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Tab_detail = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TableLayout_Basic = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayout_basic2 = New System.Windows.Forms.TableLayoutPanel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel_addoption = New System.Windows.Forms.Panel
        Me.Label_eby = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.T_tx8 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.T_class2 = New System.Windows.Forms.TextBox
        Me.T_class1 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.T_tx1 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Tc_va2 = New System.Windows.Forms.TextBox
        Me.Tc_va1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Tc_va6 = New System.Windows.Forms.TextBox
        Me.TC_va5 = New System.Windows.Forms.TextBox
        Me.Tc_va3 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.T_memo8 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.T_tx7 = New System.Windows.Forms.TextBox
        Me.T_tx2 = New System.Windows.Forms.TextBox
        Me.T_tx4 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.T_tx3 = New System.Windows.Forms.TextBox
        Me.T_memo1 = New System.Windows.Forms.TextBox
        Me.T_memo2 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.G_Price = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.B_ch_curr = New System.Windows.Forms.Button
        Me.Label32 = New System.Windows.Forms.Label
        Me.C_FOB = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.C_cur = New System.Windows.Forms.ComboBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TableLay_nutri = New System.Windows.Forms.TableLayoutPanel
        Me.G_Nutrient = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.T_memo9 = New System.Windows.Forms.TextBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Table_spec = New System.Windows.Forms.TableLayoutPanel
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.T_tx5 = New System.Windows.Forms.TextBox
        Me.T_memo3 = New System.Windows.Forms.TextBox
        Me.T_memo4 = New System.Windows.Forms.TextBox
        Me.T_memo5 = New System.Windows.Forms.TextBox
        Me.T_memo7 = New System.Windows.Forms.TextBox
        Me.G_spec = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.T_tx6 = New System.Windows.Forms.TextBox
        Me.T_edate = New System.Windows.Forms.TextBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.TableLayout_usewon = New System.Windows.Forms.TableLayoutPanel
        Me.G_Wuse = New System.Windows.Forms.ListView
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.R_state2 = New System.Windows.Forms.RadioButton
        Me.R_state3 = New System.Windows.Forms.RadioButton
        Me.R_state1 = New System.Windows.Forms.RadioButton
        Me.B_stop = New System.Windows.Forms.Button
        Me.B_Processing = New System.Windows.Forms.ProgressBar
        Me.B_StartFind = New System.Windows.Forms.Button
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Web_won = New System.Windows.Forms.WebBrowser
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Panel_MItem = New System.Windows.Forms.Panel
        B_Excel_List = New System.Windows.Forms.Button
        Panel_MItem.SuspendLayout()
        Me.Split_Master.Panel1.SuspendLayout()
        Me.Split_Master.Panel2.SuspendLayout()
        Me.Split_Master.SuspendLayout()
        Me.TableLayout_search1.SuspendLayout()
        Me.Panel_wonsearch.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Tab_detail.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TableLayout_Basic.SuspendLayout()
        Me.TableLayout_basic2.SuspendLayout()
        Me.Panel_addoption.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.G_Price, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TableLay_nutri.SuspendLayout()
        CType(Me.G_Nutrient, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.Table_spec.SuspendLayout()
        CType(Me.G_spec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.TableLayout_usewon.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_MItem
        '
        Panel_MItem.BackColor = System.Drawing.SystemColors.ButtonFace
        Panel_MItem.Controls.Add(Me.B_close)
        Panel_MItem.Controls.Add(Me.B_Print)
        Panel_MItem.Controls.Add(Me.B_Save)
        Panel_MItem.Controls.Add(Me.B_won_Delete)
        Panel_MItem.Controls.Add(Me.B_regist_wonno)
        Panel_MItem.Dock = System.Windows.Forms.DockStyle.Fill
        Panel_MItem.Location = New System.Drawing.Point(3, 3)
        Panel_MItem.Name = "Menu_won"
        Panel_MItem.Size = New System.Drawing.Size(459, 35)
        Panel_MItem.TabIndex = 1
        '
        'B_close
        '
        Me.B_close.Image = CType(resources.GetObject("B_close.Image"), System.Drawing.Image)
        Me.B_close.Location = New System.Drawing.Point(479, 3)
        Me.B_close.Name = "B_close"
        Me.B_close.Size = New System.Drawing.Size(46, 23)
        Me.B_close.TabIndex = 5
        Me.B_close.UseVisualStyleBackColor = True
        '
        'B_Print
        '
        Me.B_Print.Enabled = False
        Me.B_Print.Image = CType(resources.GetObject("B_Print.Image"), System.Drawing.Image)
        Me.B_Print.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_Print.Location = New System.Drawing.Point(388, 4)
        Me.B_Print.Name = "B_Print"
        Me.B_Print.Size = New System.Drawing.Size(76, 23)
        Me.B_Print.TabIndex = 4
        Me.B_Print.Text = "규 격"
        Me.B_Print.UseVisualStyleBackColor = True
        '
        'B_Save
        '
        Me.B_Save.Enabled = False
        Me.B_Save.Image = CType(resources.GetObject("B_Save.Image"), System.Drawing.Image)
        Me.B_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_Save.Location = New System.Drawing.Point(284, 4)
        Me.B_Save.Name = "B_Save"
        Me.B_Save.Size = New System.Drawing.Size(79, 23)
        Me.B_Save.TabIndex = 3
        Me.B_Save.Text = "저 장"
        Me.B_Save.UseVisualStyleBackColor = True
        '
        'B_won_Delete
        '
        Me.B_won_Delete.Enabled = False
        Me.B_won_Delete.Location = New System.Drawing.Point(123, 4)
        Me.B_won_Delete.Name = "B_won_Delete"
        Me.B_won_Delete.Size = New System.Drawing.Size(73, 23)
        Me.B_won_Delete.TabIndex = 2
        Me.B_won_Delete.Text = "원료삭제"
        Me.B_won_Delete.UseVisualStyleBackColor = True
        '
        'B_regist_wonno
        '
        Me.B_regist_wonno.BackColor = System.Drawing.Color.Gold
        Me.B_regist_wonno.Enabled = False
        Me.B_regist_wonno.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_regist_wonno.Location = New System.Drawing.Point(5, 4)
        Me.B_regist_wonno.Name = "B_regist_wonno"
        Me.B_regist_wonno.Size = New System.Drawing.Size(110, 23)
        Me.B_regist_wonno.TabIndex = 1
        Me.B_regist_wonno.Text = "신규원료등록"
        Me.B_regist_wonno.UseVisualStyleBackColor = False
        '
        'B_Excel_List
        '
        B_Excel_List.Enabled = False
        B_Excel_List.Image = CType(resources.GetObject("B_Excel_List.Image"), System.Drawing.Image)
        B_Excel_List.Location = New System.Drawing.Point(358, 82)
        B_Excel_List.Name = "B_Excel_List"
        B_Excel_List.Size = New System.Drawing.Size(26, 20)
        B_Excel_List.TabIndex = 42
        B_Excel_List.UseVisualStyleBackColor = True
        AddHandler B_Excel_List.Click, AddressOf Me.B_Excel_List_Click
        '
        'Split_Master
        '
        Me.Split_Master.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Split_Master.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Split_Master.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.Split_Master.Location = New System.Drawing.Point(0, 0)
        Me.Split_Master.Margin = New System.Windows.Forms.Padding(0)
        Me.Split_Master.Name = "Split_Master"
        '
        'Split_Master.Panel1
        '
        Me.Split_Master.Panel1.Controls.Add(Me.TableLayout_search1)
        Me.Split_Master.Panel1.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        '
        'Split_Master.Panel2
        '
        Me.Split_Master.Panel2.Controls.Add(Me.TableLayoutPanel2)
        Me.Split_Master.Panel2.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Split_Master.Size = New System.Drawing.Size(996, 730)
        Me.Split_Master.SplitterDistance = 525
        Me.Split_Master.SplitterWidth = 2
        Me.Split_Master.TabIndex = 2
        '
        'TableLayout_search1
        '
        Me.TableLayout_search1.ColumnCount = 1
        Me.TableLayout_search1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayout_search1.Controls.Add(Me.G_wonlist, 0, 1)
        Me.TableLayout_search1.Controls.Add(Me.Panel_wonsearch, 0, 0)
        Me.TableLayout_search1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayout_search1.Location = New System.Drawing.Point(0, 3)
        Me.TableLayout_search1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayout_search1.Name = "TableLayout_search1"
        Me.TableLayout_search1.RowCount = 2
        Me.TableLayout_search1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 126.0!))
        Me.TableLayout_search1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayout_search1.Size = New System.Drawing.Size(521, 723)
        Me.TableLayout_search1.TabIndex = 1
        '
        'G_wonlist
        '
        Me.G_wonlist.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.G_wonlist.AutoArrange = False
        Me.G_wonlist.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader8})
        Me.G_wonlist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.G_wonlist.FullRowSelect = True
        Me.G_wonlist.Location = New System.Drawing.Point(3, 109)
        Me.G_wonlist.MultiSelect = False
        Me.G_wonlist.Name = "G_wonlist"
        Me.G_wonlist.Size = New System.Drawing.Size(515, 611)
        Me.G_wonlist.SmallImageList = Me.Img_list
        Me.G_wonlist.TabIndex = 0
        Me.G_wonlist.UseCompatibleStateImageBehavior = False
        Me.G_wonlist.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "wcode"
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "ERP"
        Me.ColumnHeader2.Width = 58
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Us"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 30
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "원 료  명"
        Me.ColumnHeader4.Width = 140
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "SPEC"
        Me.ColumnHeader5.Width = 90
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "공급업체"
        Me.ColumnHeader6.Width = 90
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "원산지"
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "GMO"
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Allergy"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "-"
        '
        'Img_list
        '
        Me.Img_list.ImageStream = CType(resources.GetObject("Img_list.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Img_list.TransparentColor = System.Drawing.Color.Transparent
        Me.Img_list.Images.SetKeyName(0, "b_blank.gif")
        '
        'Panel_wonsearch
        '
        Me.Panel_wonsearch.Controls.Add(B_Excel_List)
        Me.Panel_wonsearch.Controls.Add(Me.B_finduseP)
        Me.Panel_wonsearch.Controls.Add(Me.ck_use3)
        Me.Panel_wonsearch.Controls.Add(Me.B_Create_Teamwon)
        Me.Panel_wonsearch.Controls.Add(Me.Ck_use2)
        Me.Panel_wonsearch.Controls.Add(Me.ck_use1)
        Me.Panel_wonsearch.Controls.Add(Me.B_usewon)
        Me.Panel_wonsearch.Controls.Add(Me.B_inP)
        Me.Panel_wonsearch.Controls.Add(Me.B_New)
        Me.Panel_wonsearch.Controls.Add(Me.B_Find)
        Me.Panel_wonsearch.Controls.Add(Me.T_wonNo)
        Me.Panel_wonsearch.Controls.Add(Me.Label19)
        Me.Panel_wonsearch.Controls.Add(Me.TF_class)
        Me.Panel_wonsearch.Controls.Add(Me.Label9)
        Me.Panel_wonsearch.Controls.Add(Me.Label8)
        Me.Panel_wonsearch.Controls.Add(Me.TF_supply)
        Me.Panel_wonsearch.Controls.Add(Me.TF_name)
        Me.Panel_wonsearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_wonsearch.Location = New System.Drawing.Point(0, 0)
        Me.Panel_wonsearch.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_wonsearch.Name = "Panel_wonsearch"
        Me.Panel_wonsearch.Size = New System.Drawing.Size(521, 106)
        Me.Panel_wonsearch.TabIndex = 1
        '
        'B_finduseP
        '
        Me.B_finduseP.Enabled = False
        Me.B_finduseP.Location = New System.Drawing.Point(133, 82)
        Me.B_finduseP.Name = "B_finduseP"
        Me.B_finduseP.Size = New System.Drawing.Size(73, 21)
        Me.B_finduseP.TabIndex = 28
        Me.B_finduseP.Text = "사용제품"
        Me.B_finduseP.UseVisualStyleBackColor = True
        '
        'ck_use3
        '
        Me.ck_use3.AutoSize = True
        Me.ck_use3.Location = New System.Drawing.Point(196, 50)
        Me.ck_use3.Name = "ck_use3"
        Me.ck_use3.Size = New System.Drawing.Size(76, 20)
        Me.ck_use3.TabIndex = 27
        Me.ck_use3.Text = "단종 포함"
        Me.ck_use3.UseCompatibleTextRendering = True
        Me.ck_use3.UseVisualStyleBackColor = True
        '
        'B_Create_Teamwon
        '
        Me.B_Create_Teamwon.Location = New System.Drawing.Point(312, 82)
        Me.B_Create_Teamwon.Name = "B_Create_Teamwon"
        Me.B_Create_Teamwon.Size = New System.Drawing.Size(40, 21)
        Me.B_Create_Teamwon.TabIndex = 1
        Me.B_Create_Teamwon.Text = "작성"
        Me.B_Create_Teamwon.UseVisualStyleBackColor = True
        '
        'Ck_use2
        '
        Me.Ck_use2.AutoSize = True
        Me.Ck_use2.Checked = True
        Me.Ck_use2.Location = New System.Drawing.Point(196, 28)
        Me.Ck_use2.Name = "Ck_use2"
        Me.Ck_use2.Size = New System.Drawing.Size(80, 16)
        Me.Ck_use2.TabIndex = 26
        Me.Ck_use2.TabStop = True
        Me.Ck_use2.Text = "검토~사용"
        Me.Ck_use2.UseVisualStyleBackColor = True
        '
        'ck_use1
        '
        Me.ck_use1.AutoSize = True
        Me.ck_use1.Location = New System.Drawing.Point(196, 8)
        Me.ck_use1.Name = "ck_use1"
        Me.ck_use1.Size = New System.Drawing.Size(87, 16)
        Me.ck_use1.TabIndex = 25
        Me.ck_use1.Text = "사용 원료만"
        Me.ck_use1.UseVisualStyleBackColor = True
        '
        'B_usewon
        '
        Me.B_usewon.Location = New System.Drawing.Point(244, 82)
        Me.B_usewon.Name = "B_usewon"
        Me.B_usewon.Size = New System.Drawing.Size(62, 21)
        Me.B_usewon.TabIndex = 0
        Me.B_usewon.Text = "팀별원료"
        Me.B_usewon.UseVisualStyleBackColor = True
        '
        'B_inP
        '
        Me.B_inP.Location = New System.Drawing.Point(3, 82)
        Me.B_inP.Name = "B_inP"
        Me.B_inP.Size = New System.Drawing.Size(62, 21)
        Me.B_inP.TabIndex = 17
        Me.B_inP.Text = "제품내"
        Me.B_inP.UseVisualStyleBackColor = True
        '
        'B_New
        '
        Me.B_New.Location = New System.Drawing.Point(64, 82)
        Me.B_New.Name = "B_New"
        Me.B_New.Size = New System.Drawing.Size(63, 21)
        Me.B_New.TabIndex = 16
        Me.B_New.Text = "최근등록"
        Me.B_New.UseVisualStyleBackColor = True
        '
        'B_Find
        '
        Me.B_Find.Image = CType(resources.GetObject("B_Find.Image"), System.Drawing.Image)
        Me.B_Find.Location = New System.Drawing.Point(309, 5)
        Me.B_Find.Name = "B_Find"
        Me.B_Find.Size = New System.Drawing.Size(40, 36)
        Me.B_Find.TabIndex = 15
        Me.B_Find.UseVisualStyleBackColor = True
        '
        'T_wonNo
        '
        Me.T_wonNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.T_wonNo.Location = New System.Drawing.Point(309, 51)
        Me.T_wonNo.Name = "T_wonNo"
        Me.T_wonNo.Size = New System.Drawing.Size(40, 21)
        Me.T_wonNo.TabIndex = 14
        Me.T_wonNo.Text = "1"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label19.Location = New System.Drawing.Point(6, 33)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(33, 12)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "용 도"
        '
        'TF_class
        '
        Me.TF_class.Location = New System.Drawing.Point(50, 27)
        Me.TF_class.Name = "TF_class"
        Me.TF_class.Size = New System.Drawing.Size(130, 21)
        Me.TF_class.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 12)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "업체명"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 12)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "원료명"
        '
        'TF_supply
        '
        Me.TF_supply.Location = New System.Drawing.Point(50, 52)
        Me.TF_supply.Name = "TF_supply"
        Me.TF_supply.Size = New System.Drawing.Size(130, 21)
        Me.TF_supply.TabIndex = 1
        '
        'TF_name
        '
        Me.TF_name.Location = New System.Drawing.Point(50, 5)
        Me.TF_name.Name = "TF_name"
        Me.TF_name.Size = New System.Drawing.Size(130, 21)
        Me.TF_name.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Tab_detail, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Panel_MItem, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 4)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.766527!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 94.23347!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(465, 722)
        Me.TableLayoutPanel2.TabIndex = 4
        '
        'Tab_detail
        '
        Me.Tab_detail.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.Tab_detail.Controls.Add(Me.TabPage3)
        Me.Tab_detail.Controls.Add(Me.TabPage4)
        Me.Tab_detail.Controls.Add(Me.TabPage5)
        Me.Tab_detail.Controls.Add(Me.TabPage6)
        Me.Tab_detail.Controls.Add(Me.TabPage7)
        Me.Tab_detail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab_detail.ItemSize = New System.Drawing.Size(70, 20)
        Me.Tab_detail.Location = New System.Drawing.Point(3, 44)
        Me.Tab_detail.Name = "Tab_detail"
        Me.Tab_detail.SelectedIndex = 0
        Me.Tab_detail.Size = New System.Drawing.Size(459, 675)
        Me.Tab_detail.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_detail.TabIndex = 0
        Me.Tab_detail.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TableLayout_Basic)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(451, 647)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "기본정보"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TableLayout_Basic
        '
        Me.TableLayout_Basic.ColumnCount = 1
        Me.TableLayout_Basic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayout_Basic.Controls.Add(Me.TableLayout_basic2, 0, 3)
        Me.TableLayout_Basic.Controls.Add(Me.TableLayoutPanel1, 0, 4)
        Me.TableLayout_Basic.Controls.Add(Me.G_Price, 0, 1)
        Me.TableLayout_Basic.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayout_Basic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayout_Basic.Location = New System.Drawing.Point(0, 0)
        Me.TableLayout_Basic.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayout_Basic.Name = "TableLayout_Basic"
        Me.TableLayout_Basic.RowCount = 5
        Me.TableLayout_Basic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayout_Basic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayout_Basic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayout_Basic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 308.0!))
        Me.TableLayout_Basic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayout_Basic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayout_Basic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayout_Basic.Size = New System.Drawing.Size(451, 647)
        Me.TableLayout_Basic.TabIndex = 0
        '
        'TableLayout_basic2
        '
        Me.TableLayout_basic2.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayout_basic2.ColumnCount = 2
        Me.TableLayout_basic2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayout_basic2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayout_basic2.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayout_basic2.Controls.Add(Me.Panel_addoption, 1, 3)
        Me.TableLayout_basic2.Controls.Add(Me.Panel1, 0, 3)
        Me.TableLayout_basic2.Controls.Add(Me.T_memo8, 1, 1)
        Me.TableLayout_basic2.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayout_basic2.Controls.Add(Me.T_tx7, 1, 0)
        Me.TableLayout_basic2.Controls.Add(Me.T_tx2, 1, 4)
        Me.TableLayout_basic2.Controls.Add(Me.T_tx4, 1, 2)
        Me.TableLayout_basic2.Controls.Add(Me.Label30, 0, 4)
        Me.TableLayout_basic2.Controls.Add(Me.Label28, 0, 1)
        Me.TableLayout_basic2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayout_basic2.Location = New System.Drawing.Point(1, 170)
        Me.TableLayout_basic2.Margin = New System.Windows.Forms.Padding(1)
        Me.TableLayout_basic2.Name = "TableLayout_basic2"
        Me.TableLayout_basic2.Padding = New System.Windows.Forms.Padding(3)
        Me.TableLayout_basic2.RowCount = 5
        Me.TableLayout_basic2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayout_basic2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayout_basic2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayout_basic2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 121.0!))
        Me.TableLayout_basic2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayout_basic2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayout_basic2.Size = New System.Drawing.Size(449, 306)
        Me.TableLayout_basic2.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "요약Spec"
        '
        'Panel_addoption
        '
        Me.Panel_addoption.BackColor = System.Drawing.SystemColors.Control
        Me.Panel_addoption.Controls.Add(Me.Label_eby)
        Me.Panel_addoption.Controls.Add(Me.Label22)
        Me.Panel_addoption.Controls.Add(Me.Label21)
        Me.Panel_addoption.Controls.Add(Me.T_tx8)
        Me.Panel_addoption.Controls.Add(Me.Label20)
        Me.Panel_addoption.Controls.Add(Me.T_class2)
        Me.Panel_addoption.Controls.Add(Me.T_class1)
        Me.Panel_addoption.Controls.Add(Me.Label7)
        Me.Panel_addoption.Controls.Add(Me.T_tx1)
        Me.Panel_addoption.Controls.Add(Me.Label12)
        Me.Panel_addoption.Controls.Add(Me.Label11)
        Me.Panel_addoption.Controls.Add(Me.Label10)
        Me.Panel_addoption.Controls.Add(Me.Tc_va2)
        Me.Panel_addoption.Controls.Add(Me.Tc_va1)
        Me.Panel_addoption.Controls.Add(Me.Label4)
        Me.Panel_addoption.Controls.Add(Me.Tc_va6)
        Me.Panel_addoption.Controls.Add(Me.TC_va5)
        Me.Panel_addoption.Controls.Add(Me.Tc_va3)
        Me.Panel_addoption.Controls.Add(Me.Label6)
        Me.Panel_addoption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_addoption.Location = New System.Drawing.Point(73, 155)
        Me.Panel_addoption.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_addoption.Name = "Panel_addoption"
        Me.Panel_addoption.Size = New System.Drawing.Size(373, 121)
        Me.Panel_addoption.TabIndex = 3
        '
        'Label_eby
        '
        Me.Label_eby.AutoSize = True
        Me.Label_eby.Location = New System.Drawing.Point(263, 100)
        Me.Label_eby.Name = "Label_eby"
        Me.Label_eby.Size = New System.Drawing.Size(41, 12)
        Me.Label_eby.TabIndex = 37
        Me.Label_eby.Text = "개정일"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(263, 77)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 12)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "Allergy"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(263, 57)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 12)
        Me.Label21.TabIndex = 34
        Me.Label21.Text = "GMO"
        '
        'T_tx8
        '
        Me.T_tx8.Location = New System.Drawing.Point(310, 27)
        Me.T_tx8.Name = "T_tx8"
        Me.T_tx8.Size = New System.Drawing.Size(147, 21)
        Me.T_tx8.TabIndex = 33
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(263, 30)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 12)
        Me.Label20.TabIndex = 32
        Me.Label20.Text = "원산지"
        '
        'T_class2
        '
        Me.T_class2.Location = New System.Drawing.Point(310, 74)
        Me.T_class2.Name = "T_class2"
        Me.T_class2.Size = New System.Drawing.Size(148, 21)
        Me.T_class2.TabIndex = 31
        '
        'T_class1
        '
        Me.T_class1.Location = New System.Drawing.Point(310, 51)
        Me.T_class1.Name = "T_class1"
        Me.T_class1.Size = New System.Drawing.Size(149, 21)
        Me.T_class1.TabIndex = 29
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(263, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 12)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "ERP #"
        '
        'T_tx1
        '
        Me.T_tx1.Location = New System.Drawing.Point(310, 3)
        Me.T_tx1.Name = "T_tx1"
        Me.T_tx1.Size = New System.Drawing.Size(147, 21)
        Me.T_tx1.TabIndex = 27
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(43, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(133, 12)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "1:단종, 6:검토, 11: 사용"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(43, 98)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 12)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "포장단위(Kg)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(43, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 12)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "최소납기(日)"
        '
        'Tc_va2
        '
        Me.Tc_va2.Location = New System.Drawing.Point(3, 95)
        Me.Tc_va2.Name = "Tc_va2"
        Me.Tc_va2.Size = New System.Drawing.Size(34, 21)
        Me.Tc_va2.TabIndex = 16
        '
        'Tc_va1
        '
        Me.Tc_va1.Location = New System.Drawing.Point(3, 74)
        Me.Tc_va1.Name = "Tc_va1"
        Me.Tc_va1.Size = New System.Drawing.Size(34, 21)
        Me.Tc_va1.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(43, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(177, 12)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "2:분말, 4:고형, 6:반고형, 8:액상"
        '
        'Tc_va6
        '
        Me.Tc_va6.Location = New System.Drawing.Point(3, 27)
        Me.Tc_va6.Name = "Tc_va6"
        Me.Tc_va6.Size = New System.Drawing.Size(34, 21)
        Me.Tc_va6.TabIndex = 13
        '
        'TC_va5
        '
        Me.TC_va5.Location = New System.Drawing.Point(3, 4)
        Me.TC_va5.Name = "TC_va5"
        Me.TC_va5.Size = New System.Drawing.Size(34, 21)
        Me.TC_va5.TabIndex = 12
        '
        'Tc_va3
        '
        Me.Tc_va3.Location = New System.Drawing.Point(3, 51)
        Me.Tc_va3.Name = "Tc_va3"
        Me.Tc_va3.Size = New System.Drawing.Size(34, 21)
        Me.Tc_va3.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(43, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(165, 12)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "1:우선, 3:일반, 5:후첨, 7:최종"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Location = New System.Drawing.Point(3, 155)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(70, 118)
        Me.Panel1.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "작업순서"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 30)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(33, 12)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "외 형"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(3, 51)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 12)
        Me.Label24.TabIndex = 24
        Me.Label24.Text = "사용정도"
        '
        'T_memo8
        '
        Me.T_memo8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_memo8.Location = New System.Drawing.Point(76, 32)
        Me.T_memo8.Multiline = True
        Me.T_memo8.Name = "T_memo8"
        Me.T_memo8.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.T_memo8.Size = New System.Drawing.Size(367, 90)
        Me.T_memo8.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "공급업체"
        '
        'T_tx7
        '
        Me.T_tx7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_tx7.Location = New System.Drawing.Point(76, 6)
        Me.T_tx7.Name = "T_tx7"
        Me.T_tx7.Size = New System.Drawing.Size(367, 21)
        Me.T_tx7.TabIndex = 3
        '
        'T_tx2
        '
        Me.T_tx2.Dock = System.Windows.Forms.DockStyle.Top
        Me.T_tx2.Location = New System.Drawing.Point(76, 279)
        Me.T_tx2.Name = "T_tx2"
        Me.T_tx2.Size = New System.Drawing.Size(367, 21)
        Me.T_tx2.TabIndex = 29
        '
        'T_tx4
        '
        Me.T_tx4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_tx4.Location = New System.Drawing.Point(76, 128)
        Me.T_tx4.Name = "T_tx4"
        Me.T_tx4.Size = New System.Drawing.Size(367, 21)
        Me.T_tx4.TabIndex = 10
        '
        'Label30
        '
        Me.Label30.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(6, 283)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(33, 12)
        Me.Label30.TabIndex = 30
        Me.Label30.Text = "용 도"
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 59)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(53, 36)
        Me.Label28.TabIndex = 9
        Me.Label28.Text = "가격동향" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "기타업체"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.T_tx3, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.T_memo1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.T_memo2, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label29, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label25, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 480)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 65.05376!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 34.94624!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(445, 164)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'T_tx3
        '
        Me.T_tx3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_tx3.Location = New System.Drawing.Point(73, 3)
        Me.T_tx3.Name = "T_tx3"
        Me.T_tx3.Size = New System.Drawing.Size(369, 21)
        Me.T_tx3.TabIndex = 30
        '
        'T_memo1
        '
        Me.T_memo1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_memo1.Location = New System.Drawing.Point(73, 28)
        Me.T_memo1.Multiline = True
        Me.T_memo1.Name = "T_memo1"
        Me.T_memo1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.T_memo1.Size = New System.Drawing.Size(369, 84)
        Me.T_memo1.TabIndex = 2
        '
        'T_memo2
        '
        Me.T_memo2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_memo2.Location = New System.Drawing.Point(73, 118)
        Me.T_memo2.Multiline = True
        Me.T_memo2.Name = "T_memo2"
        Me.T_memo2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.T_memo2.Size = New System.Drawing.Size(369, 43)
        Me.T_memo2.TabIndex = 31
        '
        'Label29
        '
        Me.Label29.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(3, 6)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(53, 12)
        Me.Label29.TabIndex = 34
        Me.Label29.Text = "공전번호"
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 40)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 60)
        Me.Label25.TabIndex = 33
        Me.Label25.Text = "라벨표시" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " 원산지" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " 알러지"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 127)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 24)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "사용기준" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  (제한)"
        '
        'G_Price
        '
        Me.G_Price.AllowUserToAddRows = False
        Me.G_Price.AllowUserToDeleteRows = False
        Me.G_Price.AllowUserToResizeRows = False
        Me.G_Price.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.G_Price.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.G_Price.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.G_Price.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.G_Price.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.G_Price.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.G_Price.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        Me.G_Price.Dock = System.Windows.Forms.DockStyle.Fill
        Me.G_Price.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.G_Price.Location = New System.Drawing.Point(5, 31)
        Me.G_Price.Margin = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.G_Price.Name = "G_Price"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.G_Price.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.G_Price.RowHeadersVisible = False
        Me.G_Price.RowHeadersWidth = 10
        Me.G_Price.RowTemplate.Height = 20
        Me.G_Price.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.G_Price.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.G_Price.Size = New System.Drawing.Size(446, 130)
        Me.G_Price.TabIndex = 1
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn4.HeaderText = " "
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 55
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn5.HeaderText = ""
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn6.HeaderText = ""
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 55
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle5.Format = "N0"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn7.HeaderText = "환산"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 60
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn8.HeaderText = "현재"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 60
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn9.HeaderText = "종전"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 60
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Panel2.Controls.Add(Me.B_ch_curr)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.C_FOB)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.C_cur)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(451, 31)
        Me.Panel2.TabIndex = 7
        '
        'B_ch_curr
        '
        Me.B_ch_curr.BackColor = System.Drawing.SystemColors.Control
        Me.B_ch_curr.Location = New System.Drawing.Point(251, 2)
        Me.B_ch_curr.Name = "B_ch_curr"
        Me.B_ch_curr.Size = New System.Drawing.Size(67, 21)
        Me.B_ch_curr.TabIndex = 4
        Me.B_ch_curr.TabStop = False
        Me.B_ch_curr.Text = "기준변경"
        Me.B_ch_curr.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(145, 7)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(29, 12)
        Me.Label32.TabIndex = 8
        Me.Label32.Text = "비용"
        '
        'C_FOB
        '
        Me.C_FOB.FormattingEnabled = True
        Me.C_FOB.Location = New System.Drawing.Point(180, 3)
        Me.C_FOB.Name = "C_FOB"
        Me.C_FOB.Size = New System.Drawing.Size(65, 20)
        Me.C_FOB.TabIndex = 6
        Me.C_FOB.TabStop = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(10, 7)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(29, 12)
        Me.Label31.TabIndex = 7
        Me.Label31.Text = "환율"
        '
        'C_cur
        '
        Me.C_cur.FormattingEnabled = True
        Me.C_cur.Location = New System.Drawing.Point(45, 3)
        Me.C_cur.Name = "C_cur"
        Me.C_cur.Size = New System.Drawing.Size(94, 20)
        Me.C_cur.TabIndex = 5
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TableLay_nutri)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(451, 647)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "성분/영양"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TableLay_nutri
        '
        Me.TableLay_nutri.ColumnCount = 1
        Me.TableLay_nutri.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLay_nutri.Controls.Add(Me.G_Nutrient, 0, 0)
        Me.TableLay_nutri.Controls.Add(Me.T_memo9, 0, 1)
        Me.TableLay_nutri.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLay_nutri.Location = New System.Drawing.Point(3, 3)
        Me.TableLay_nutri.Name = "TableLay_nutri"
        Me.TableLay_nutri.RowCount = 2
        Me.TableLay_nutri.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLay_nutri.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLay_nutri.Size = New System.Drawing.Size(445, 641)
        Me.TableLay_nutri.TabIndex = 1
        '
        'G_Nutrient
        '
        Me.G_Nutrient.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.G_Nutrient.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7})
        Me.G_Nutrient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.G_Nutrient.Location = New System.Drawing.Point(0, 0)
        Me.G_Nutrient.Margin = New System.Windows.Forms.Padding(0)
        Me.G_Nutrient.Name = "G_Nutrient"
        Me.G_Nutrient.RowHeadersVisible = False
        Me.G_Nutrient.RowTemplate.Height = 23
        Me.G_Nutrient.Size = New System.Drawing.Size(445, 512)
        Me.G_Nutrient.TabIndex = 0
        '
        'Column1
        '
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle14
        Me.Column1.HeaderText = "항목"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 80
        '
        'Column2
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "##,###.####"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column2.HeaderText = "규격"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 60
        '
        'Column3
        '
        Me.Column3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column3.HeaderText = "비고"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = " "
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 5
        '
        'Column5
        '
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column5.HeaderText = "영양성분"
        Me.Column5.MinimumWidth = 3
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 80
        '
        'Column6
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "##,###.####"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column6.HeaderText = "규격"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 60
        '
        'Column7
        '
        Me.Column7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column7.HeaderText = "비  고"
        Me.Column7.Name = "Column7"
        '
        'T_memo9
        '
        Me.T_memo9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_memo9.Location = New System.Drawing.Point(3, 515)
        Me.T_memo9.Multiline = True
        Me.T_memo9.Name = "T_memo9"
        Me.T_memo9.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.T_memo9.Size = New System.Drawing.Size(439, 123)
        Me.T_memo9.TabIndex = 4
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Table_spec)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(451, 647)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "SPEC"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Table_spec
        '
        Me.Table_spec.ColumnCount = 2
        Me.Table_spec.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.Table_spec.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Table_spec.Controls.Add(Me.Label33, 0, 7)
        Me.Table_spec.Controls.Add(Me.Label26, 0, 0)
        Me.Table_spec.Controls.Add(Me.Label18, 0, 6)
        Me.Table_spec.Controls.Add(Me.T_tx5, 1, 1)
        Me.Table_spec.Controls.Add(Me.T_memo3, 1, 2)
        Me.Table_spec.Controls.Add(Me.T_memo4, 1, 3)
        Me.Table_spec.Controls.Add(Me.T_memo5, 1, 4)
        Me.Table_spec.Controls.Add(Me.T_memo7, 1, 5)
        Me.Table_spec.Controls.Add(Me.G_spec, 1, 6)
        Me.Table_spec.Controls.Add(Me.Label13, 0, 1)
        Me.Table_spec.Controls.Add(Me.Label14, 0, 2)
        Me.Table_spec.Controls.Add(Me.Label15, 0, 3)
        Me.Table_spec.Controls.Add(Me.Label16, 0, 4)
        Me.Table_spec.Controls.Add(Me.Label17, 0, 5)
        Me.Table_spec.Controls.Add(Me.T_tx6, 1, 0)
        Me.Table_spec.Controls.Add(Me.T_edate, 1, 7)
        Me.Table_spec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Table_spec.Location = New System.Drawing.Point(0, 0)
        Me.Table_spec.Margin = New System.Windows.Forms.Padding(1)
        Me.Table_spec.Name = "Table_spec"
        Me.Table_spec.RowCount = 8
        Me.Table_spec.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Table_spec.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.578545!))
        Me.Table_spec.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.64368!))
        Me.Table_spec.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.Table_spec.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.Table_spec.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.Table_spec.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 44.44444!))
        Me.Table_spec.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Table_spec.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Table_spec.Size = New System.Drawing.Size(451, 647)
        Me.Table_spec.TabIndex = 0
        '
        'Label33
        '
        Me.Label33.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(3, 630)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(41, 12)
        Me.Label33.TabIndex = 38
        Me.Label33.Text = "개정일"
        '
        'Label26
        '
        Me.Label26.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 10)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(33, 12)
        Me.Label26.TabIndex = 13
        Me.Label26.Text = "외 관"
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 487)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 12)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "규격"
        '
        'T_tx5
        '
        Me.T_tx5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_tx5.Location = New System.Drawing.Point(55, 35)
        Me.T_tx5.Multiline = True
        Me.T_tx5.Name = "T_tx5"
        Me.T_tx5.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.T_tx5.Size = New System.Drawing.Size(393, 50)
        Me.T_tx5.TabIndex = 1
        '
        'T_memo3
        '
        Me.T_memo3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_memo3.Location = New System.Drawing.Point(55, 91)
        Me.T_memo3.Multiline = True
        Me.T_memo3.Name = "T_memo3"
        Me.T_memo3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.T_memo3.Size = New System.Drawing.Size(393, 69)
        Me.T_memo3.TabIndex = 2
        '
        'T_memo4
        '
        Me.T_memo4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_memo4.Location = New System.Drawing.Point(55, 166)
        Me.T_memo4.Multiline = True
        Me.T_memo4.Name = "T_memo4"
        Me.T_memo4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.T_memo4.Size = New System.Drawing.Size(393, 60)
        Me.T_memo4.TabIndex = 3
        '
        'T_memo5
        '
        Me.T_memo5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_memo5.Location = New System.Drawing.Point(55, 232)
        Me.T_memo5.Multiline = True
        Me.T_memo5.Name = "T_memo5"
        Me.T_memo5.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.T_memo5.Size = New System.Drawing.Size(393, 60)
        Me.T_memo5.TabIndex = 4
        '
        'T_memo7
        '
        Me.T_memo7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_memo7.Location = New System.Drawing.Point(55, 298)
        Me.T_memo7.Multiline = True
        Me.T_memo7.Name = "T_memo7"
        Me.T_memo7.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.T_memo7.Size = New System.Drawing.Size(393, 60)
        Me.T_memo7.TabIndex = 0
        '
        'G_spec
        '
        Me.G_spec.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.G_spec.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.G_spec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.G_spec.Location = New System.Drawing.Point(55, 364)
        Me.G_spec.Name = "G_spec"
        Me.G_spec.RowHeadersVisible = False
        Me.G_spec.RowTemplate.Height = 23
        Me.G_spec.Size = New System.Drawing.Size(393, 258)
        Me.G_spec.TabIndex = 5
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "항 목"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 140
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "규격기준"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 140
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn3.HeaderText = "비 고 (시험법)"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 54)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 12)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "풍 미"
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 113)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 24)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "성 분" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "비 율"
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 178)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(33, 36)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "제 조" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "공 정"
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 244)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(33, 36)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "포 장" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "보 관" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ""
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 322)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(41, 12)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "memo"
        '
        'T_tx6
        '
        Me.T_tx6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.T_tx6.Location = New System.Drawing.Point(55, 6)
        Me.T_tx6.Multiline = True
        Me.T_tx6.Name = "T_tx6"
        Me.T_tx6.Size = New System.Drawing.Size(393, 23)
        Me.T_tx6.TabIndex = 12
        '
        'T_edate
        '
        Me.T_edate.Location = New System.Drawing.Point(55, 628)
        Me.T_edate.Name = "T_edate"
        Me.T_edate.Size = New System.Drawing.Size(153, 21)
        Me.T_edate.TabIndex = 37
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.TableLayout_usewon)
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(451, 647)
        Me.TabPage6.TabIndex = 3
        Me.TabPage6.Text = "Search"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TableLayout_usewon
        '
        Me.TableLayout_usewon.ColumnCount = 1
        Me.TableLayout_usewon.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayout_usewon.Controls.Add(Me.G_Wuse, 0, 1)
        Me.TableLayout_usewon.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayout_usewon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayout_usewon.Location = New System.Drawing.Point(0, 0)
        Me.TableLayout_usewon.Name = "TableLayout_usewon"
        Me.TableLayout_usewon.RowCount = 2
        Me.TableLayout_usewon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayout_usewon.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayout_usewon.Size = New System.Drawing.Size(451, 647)
        Me.TableLayout_usewon.TabIndex = 0
        '
        'G_Wuse
        '
        Me.G_Wuse.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader10, Me.ColumnHeader23, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16})
        Me.G_Wuse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.G_Wuse.Location = New System.Drawing.Point(3, 63)
        Me.G_Wuse.Name = "G_Wuse"
        Me.G_Wuse.Size = New System.Drawing.Size(511, 581)
        Me.G_Wuse.TabIndex = 0
        Me.G_Wuse.UseCompatibleStateImageBehavior = False
        Me.G_Wuse.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "No"
        Me.ColumnHeader9.Width = 40
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "분류"
        Me.ColumnHeader11.Width = 80
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "제품명"
        Me.ColumnHeader12.Width = 120
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Recipe"
        Me.ColumnHeader10.Width = 130
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "%"
        Me.ColumnHeader23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "g/Ea"
        Me.ColumnHeader13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Kg/Box"
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Kg/1억"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader15.Width = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Me.R_state2)
        Me.Panel3.Controls.Add(Me.R_state3)
        Me.Panel3.Controls.Add(Me.R_state1)
        Me.Panel3.Controls.Add(Me.B_stop)
        Me.Panel3.Controls.Add(Me.B_Processing)
        Me.Panel3.Controls.Add(Me.B_StartFind)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(451, 60)
        Me.Panel3.TabIndex = 1
        '
        'R_state2
        '
        Me.R_state2.AutoSize = True
        Me.R_state2.Checked = True
        Me.R_state2.Location = New System.Drawing.Point(12, 21)
        Me.R_state2.Name = "R_state2"
        Me.R_state2.Size = New System.Drawing.Size(115, 16)
        Me.R_state2.TabIndex = 10
        Me.R_state2.TabStop = True
        Me.R_state2.Text = "확정 (평점3이상)"
        Me.R_state2.UseVisualStyleBackColor = True
        '
        'R_state3
        '
        Me.R_state3.AutoSize = True
        Me.R_state3.Location = New System.Drawing.Point(12, 3)
        Me.R_state3.Name = "R_state3"
        Me.R_state3.Size = New System.Drawing.Size(47, 16)
        Me.R_state3.TabIndex = 9
        Me.R_state3.Text = "전체"
        Me.R_state3.UseVisualStyleBackColor = True
        '
        'R_state1
        '
        Me.R_state1.AutoSize = True
        Me.R_state1.Location = New System.Drawing.Point(12, 40)
        Me.R_state1.Name = "R_state1"
        Me.R_state1.Size = New System.Drawing.Size(113, 16)
        Me.R_state1.TabIndex = 8
        Me.R_state1.Text = "생산 (현재 생산)"
        Me.R_state1.UseVisualStyleBackColor = True
        '
        'B_stop
        '
        Me.B_stop.Location = New System.Drawing.Point(414, 8)
        Me.B_stop.Name = "B_stop"
        Me.B_stop.Size = New System.Drawing.Size(39, 33)
        Me.B_stop.TabIndex = 7
        Me.B_stop.Text = "중지"
        Me.B_stop.UseVisualStyleBackColor = True
        '
        'B_Processing
        '
        Me.B_Processing.Location = New System.Drawing.Point(252, 10)
        Me.B_Processing.Name = "B_Processing"
        Me.B_Processing.Size = New System.Drawing.Size(156, 27)
        Me.B_Processing.TabIndex = 6
        '
        'B_StartFind
        '
        Me.B_StartFind.Image = CType(resources.GetObject("B_StartFind.Image"), System.Drawing.Image)
        Me.B_StartFind.Location = New System.Drawing.Point(162, 7)
        Me.B_StartFind.Name = "B_StartFind"
        Me.B_StartFind.Size = New System.Drawing.Size(40, 33)
        Me.B_StartFind.TabIndex = 5
        Me.B_StartFind.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Web_won)
        Me.TabPage7.Location = New System.Drawing.Point(4, 24)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(451, 647)
        Me.TabPage7.TabIndex = 4
        Me.TabPage7.Text = "Image"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Web_won
        '
        Me.Web_won.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Web_won.Location = New System.Drawing.Point(0, 0)
        Me.Web_won.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Web_won.Name = "Web_won"
        Me.Web_won.Size = New System.Drawing.Size(451, 647)
        Me.Web_won.TabIndex = 1
        Me.Web_won.Url = New System.Uri(My.Settings.List, "frims_won.asp?wcode=100101")
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(54, 20)
        Me.ExitToolStripMenuItem.Text = "Exit"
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
        'Won
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(996, 730)
        Me.Controls.Add(Me.Split_Master)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "Won"
        Me.Text = " Ingredient"
        Panel_MItem.ResumeLayout(False)
        Me.Split_Master.Panel1.ResumeLayout(False)
        Me.Split_Master.Panel2.ResumeLayout(False)
        Me.Split_Master.ResumeLayout(False)
        Me.TableLayout_search1.ResumeLayout(False)
        Me.Panel_wonsearch.ResumeLayout(False)
        Me.Panel_wonsearch.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Tab_detail.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TableLayout_Basic.ResumeLayout(False)
        Me.TableLayout_basic2.ResumeLayout(False)
        Me.TableLayout_basic2.PerformLayout()
        Me.Panel_addoption.ResumeLayout(False)
        Me.Panel_addoption.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.G_Price, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TableLay_nutri.ResumeLayout(False)
        Me.TableLay_nutri.PerformLayout()
        CType(Me.G_Nutrient, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.Table_spec.ResumeLayout(False)
        Me.Table_spec.PerformLayout()
        CType(Me.G_spec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TableLayout_usewon.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
