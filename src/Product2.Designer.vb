<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Product2
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Product2))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Sp_1 = New System.Windows.Forms.SplitContainer
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.L_mixHistory = New System.Windows.Forms.ListView
        Me.cl_his_code = New System.Windows.Forms.ColumnHeader
        Me.cl_his_no = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader49 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader47 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.Img_lst = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.T_Find_code2 = New System.Windows.Forms.TextBox
        Me.T_Find_Title = New System.Windows.Forms.TextBox
        Me.B_P_search = New System.Windows.Forms.Button
        Me.T_findproduct = New System.Windows.Forms.TextBox
        Me.L_Product = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader("(없음)")
        Me.Col_pro_class = New System.Windows.Forms.ColumnHeader
        Me.Col_pro_no = New System.Windows.Forms.ColumnHeader
        Me.Col_pro_title = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader37 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader38 = New System.Windows.Forms.ColumnHeader
        Me.Sp_right = New System.Windows.Forms.SplitContainer
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.G_p2 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Test1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Test2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Test3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Test4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Test5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Test6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Tab_selmix = New System.Windows.Forms.TabControl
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
        Me.T_info = New System.Windows.Forms.RichTextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.B_del_product2 = New System.Windows.Forms.Button
        Me.Sp_1.Panel1.SuspendLayout()
        Me.Sp_1.Panel2.SuspendLayout()
        Me.Sp_1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Sp_right.Panel1.SuspendLayout()
        Me.Sp_right.Panel2.SuspendLayout()
        Me.Sp_right.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.G_p2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Tab_selmix.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Sp_1
        '
        Me.Sp_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Sp_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Sp_1.Location = New System.Drawing.Point(0, 0)
        Me.Sp_1.Name = "Sp_1"
        '
        'Sp_1.Panel1
        '
        Me.Sp_1.Panel1.Controls.Add(Me.Panel1)
        '
        'Sp_1.Panel2
        '
        Me.Sp_1.Panel2.Controls.Add(Me.Sp_right)
        Me.Sp_1.Size = New System.Drawing.Size(948, 669)
        Me.Sp_1.SplitterDistance = 257
        Me.Sp_1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(253, 665)
        Me.Panel1.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.L_mixHistory, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.L_Product, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(253, 665)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'L_mixHistory
        '
        Me.L_mixHistory.AllowColumnReorder = True
        Me.L_mixHistory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.cl_his_code, Me.cl_his_no, Me.ColumnHeader3, Me.ColumnHeader12, Me.ColumnHeader49, Me.ColumnHeader2, Me.ColumnHeader47, Me.ColumnHeader5, Me.ColumnHeader20, Me.ColumnHeader13})
        Me.L_mixHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_mixHistory.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_mixHistory.FullRowSelect = True
        Me.L_mixHistory.Location = New System.Drawing.Point(0, 439)
        Me.L_mixHistory.Margin = New System.Windows.Forms.Padding(0)
        Me.L_mixHistory.MultiSelect = False
        Me.L_mixHistory.Name = "L_mixHistory"
        Me.L_mixHistory.Size = New System.Drawing.Size(253, 226)
        Me.L_mixHistory.SmallImageList = Me.Img_lst
        Me.L_mixHistory.TabIndex = 31
        Me.L_mixHistory.UseCompatibleStateImageBehavior = False
        Me.L_mixHistory.View = System.Windows.Forms.View.Details
        '
        'cl_his_code
        '
        Me.cl_his_code.Text = "Code"
        Me.cl_his_code.Width = 0
        '
        'cl_his_no
        '
        Me.cl_his_no.Text = "No"
        Me.cl_his_no.Width = 35
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "이력명"
        Me.ColumnHeader3.Width = 150
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "코드/생산"
        Me.ColumnHeader12.Width = 70
        '
        'ColumnHeader49
        '
        Me.ColumnHeader49.Text = "컨셉/특징"
        Me.ColumnHeader49.Width = 70
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "변경일"
        '
        'ColumnHeader47
        '
        Me.ColumnHeader47.Text = "등록일"
        Me.ColumnHeader47.Width = 6
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "담당자"
        Me.ColumnHeader5.Width = 50
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "백만"
        Me.ColumnHeader20.Width = 35
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "평가"
        Me.ColumnHeader13.Width = 35
        '
        'Img_lst
        '
        Me.Img_lst.ImageStream = CType(resources.GetObject("Img_lst.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Img_lst.TransparentColor = System.Drawing.Color.Transparent
        Me.Img_lst.Images.SetKeyName(0, "b_blank.gif")
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.T_Find_code2)
        Me.Panel4.Controls.Add(Me.T_Find_Title)
        Me.Panel4.Controls.Add(Me.B_P_search)
        Me.Panel4.Controls.Add(Me.T_findproduct)
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(247, 93)
        Me.Panel4.TabIndex = 32
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "제시코드"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "이력명"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "제품명"
        '
        'T_Find_code2
        '
        Me.T_Find_code2.Location = New System.Drawing.Point(68, 63)
        Me.T_Find_code2.Name = "T_Find_code2"
        Me.T_Find_code2.Size = New System.Drawing.Size(124, 21)
        Me.T_Find_code2.TabIndex = 27
        '
        'T_Find_Title
        '
        Me.T_Find_Title.Location = New System.Drawing.Point(68, 36)
        Me.T_Find_Title.Name = "T_Find_Title"
        Me.T_Find_Title.Size = New System.Drawing.Size(124, 21)
        Me.T_Find_Title.TabIndex = 26
        '
        'B_P_search
        '
        Me.B_P_search.Image = CType(resources.GetObject("B_P_search.Image"), System.Drawing.Image)
        Me.B_P_search.Location = New System.Drawing.Point(198, 9)
        Me.B_P_search.Name = "B_P_search"
        Me.B_P_search.Size = New System.Drawing.Size(46, 39)
        Me.B_P_search.TabIndex = 7
        Me.B_P_search.UseVisualStyleBackColor = True
        '
        'T_findproduct
        '
        Me.T_findproduct.BackColor = System.Drawing.Color.LightYellow
        Me.T_findproduct.Location = New System.Drawing.Point(68, 9)
        Me.T_findproduct.Name = "T_findproduct"
        Me.T_findproduct.Size = New System.Drawing.Size(124, 21)
        Me.T_findproduct.TabIndex = 1
        '
        'L_Product
        '
        Me.L_Product.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.L_Product.AllowColumnReorder = True
        Me.L_Product.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader4, Me.ColumnHeader14, Me.Col_pro_class, Me.Col_pro_no, Me.Col_pro_title, Me.ColumnHeader18, Me.ColumnHeader33, Me.ColumnHeader36, Me.ColumnHeader37, Me.ColumnHeader38})
        Me.L_Product.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_Product.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Product.FullRowSelect = True
        Me.L_Product.Location = New System.Drawing.Point(0, 100)
        Me.L_Product.Margin = New System.Windows.Forms.Padding(0)
        Me.L_Product.MultiSelect = False
        Me.L_Product.Name = "L_Product"
        Me.L_Product.RightToLeftLayout = True
        Me.L_Product.ShowGroups = False
        Me.L_Product.Size = New System.Drawing.Size(253, 339)
        Me.L_Product.SmallImageList = Me.Img_lst
        Me.L_Product.TabIndex = 2
        Me.L_Product.UseCompatibleStateImageBehavior = False
        Me.L_Product.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Pcode"
        Me.ColumnHeader1.Width = 7
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Price"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 45
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Product Name"
        Me.ColumnHeader14.Width = 133
        '
        'Col_pro_class
        '
        Me.Col_pro_class.Text = "분 류"
        '
        'Col_pro_no
        '
        Me.Col_pro_no.Text = "No"
        Me.Col_pro_no.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Col_pro_no.Width = 40
        '
        'Col_pro_title
        '
        Me.Col_pro_title.Text = "등록일"
        Me.Col_pro_title.Width = 70
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "제시코드"
        Me.ColumnHeader18.Width = 70
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "컨 셉"
        Me.ColumnHeader33.Width = 70
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "평점"
        Me.ColumnHeader36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Text = "원료비"
        Me.ColumnHeader37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader38
        '
        Me.ColumnHeader38.Text = ""
        '
        'Sp_right
        '
        Me.Sp_right.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Sp_right.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Sp_right.Location = New System.Drawing.Point(0, 0)
        Me.Sp_right.Name = "Sp_right"
        '
        'Sp_right.Panel1
        '
        Me.Sp_right.Panel1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Sp_right.Panel1.Controls.Add(Me.Panel5)
        Me.Sp_right.Panel1.Controls.Add(Me.Panel2)
        Me.Sp_right.Panel1.Margin = New System.Windows.Forms.Padding(3)
        Me.Sp_right.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'Sp_right.Panel2
        '
        Me.Sp_right.Panel2.Controls.Add(Me.T_info)
        Me.Sp_right.Panel2.Controls.Add(Me.Panel3)
        Me.Sp_right.Panel2.Margin = New System.Windows.Forms.Padding(3)
        Me.Sp_right.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.Sp_right.Size = New System.Drawing.Size(687, 669)
        Me.Sp_right.SplitterDistance = 427
        Me.Sp_right.SplitterWidth = 2
        Me.Sp_right.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.G_p2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 44)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(417, 618)
        Me.Panel5.TabIndex = 4
        '
        'G_p2
        '
        Me.G_p2.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.G_p2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.G_p2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Test1, Me.Test2, Me.Test3, Me.Test4, Me.Test5, Me.Test6})
        Me.G_p2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.G_p2.Location = New System.Drawing.Point(0, 0)
        Me.G_p2.Name = "G_p2"
        Me.G_p2.RowHeadersVisible = False
        Me.G_p2.RowTemplate.Height = 23
        Me.G_p2.Size = New System.Drawing.Size(417, 618)
        Me.G_p2.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "원료명"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 140
        '
        'Column2
        '
        Me.Column2.HeaderText = "Option"
        Me.Column2.Name = "Column2"
        '
        'Test1
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N3"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Test1.DefaultCellStyle = DataGridViewCellStyle1
        Me.Test1.HeaderText = "실험1"
        Me.Test1.Name = "Test1"
        Me.Test1.Width = 70
        '
        'Test2
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N3"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Test2.DefaultCellStyle = DataGridViewCellStyle2
        Me.Test2.HeaderText = "실험2"
        Me.Test2.Name = "Test2"
        Me.Test2.Width = 70
        '
        'Test3
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N3"
        Me.Test3.DefaultCellStyle = DataGridViewCellStyle3
        Me.Test3.HeaderText = "실험3"
        Me.Test3.Name = "Test3"
        Me.Test3.Width = 70
        '
        'Test4
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N3"
        Me.Test4.DefaultCellStyle = DataGridViewCellStyle4
        Me.Test4.HeaderText = "실험4"
        Me.Test4.Name = "Test4"
        Me.Test4.Width = 70
        '
        'Test5
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N3"
        Me.Test5.DefaultCellStyle = DataGridViewCellStyle5
        Me.Test5.HeaderText = "실험5"
        Me.Test5.Name = "Test5"
        Me.Test5.Width = 70
        '
        'Test6
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N3"
        Me.Test6.DefaultCellStyle = DataGridViewCellStyle6
        Me.Test6.HeaderText = "실험6"
        Me.Test6.Name = "Test6"
        Me.Test6.Width = 70
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Tab_selmix)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(417, 41)
        Me.Panel2.TabIndex = 3
        '
        'Tab_selmix
        '
        Me.Tab_selmix.Controls.Add(Me.TabPage1)
        Me.Tab_selmix.Controls.Add(Me.TabPage2)
        Me.Tab_selmix.Controls.Add(Me.TabPage3)
        Me.Tab_selmix.Controls.Add(Me.TabPage4)
        Me.Tab_selmix.Controls.Add(Me.TabPage5)
        Me.Tab_selmix.Controls.Add(Me.TabPage6)
        Me.Tab_selmix.Controls.Add(Me.TabPage7)
        Me.Tab_selmix.Controls.Add(Me.TabPage8)
        Me.Tab_selmix.Controls.Add(Me.TabPage9)
        Me.Tab_selmix.Controls.Add(Me.TabPage10)
        Me.Tab_selmix.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tab_selmix.Location = New System.Drawing.Point(0, 9)
        Me.Tab_selmix.Name = "Tab_selmix"
        Me.Tab_selmix.SelectedIndex = 0
        Me.Tab_selmix.Size = New System.Drawing.Size(417, 32)
        Me.Tab_selmix.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(409, 7)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "배합1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(409, 7)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(409, 7)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 21)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(409, 7)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Location = New System.Drawing.Point(4, 21)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(409, 7)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Location = New System.Drawing.Point(4, 21)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(409, 7)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Location = New System.Drawing.Point(4, 21)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(409, 7)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Location = New System.Drawing.Point(4, 21)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(409, 7)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "8"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Location = New System.Drawing.Point(4, 21)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(409, 7)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "9"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.Location = New System.Drawing.Point(4, 21)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(409, 7)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "10"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'T_info
        '
        Me.T_info.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_info.Location = New System.Drawing.Point(3, 44)
        Me.T_info.Name = "T_info"
        Me.T_info.Size = New System.Drawing.Size(248, 618)
        Me.T_info.TabIndex = 3
        Me.T_info.Text = ""
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.B_del_product2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(248, 41)
        Me.Panel3.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(136, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 20)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "복 사"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'B_del_product2
        '
        Me.B_del_product2.Location = New System.Drawing.Point(3, 10)
        Me.B_del_product2.Name = "B_del_product2"
        Me.B_del_product2.Size = New System.Drawing.Size(83, 20)
        Me.B_del_product2.TabIndex = 0
        Me.B_del_product2.Text = "제품삭제"
        Me.B_del_product2.UseVisualStyleBackColor = True
        '
        'Product2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(948, 669)
        Me.Controls.Add(Me.Sp_1)
        Me.Name = "Product2"
        Me.Text = " 참고제품 (배합표,제품정보 복사)"
        Me.Sp_1.Panel1.ResumeLayout(False)
        Me.Sp_1.Panel2.ResumeLayout(False)
        Me.Sp_1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Sp_right.Panel1.ResumeLayout(False)
        Me.Sp_right.Panel2.ResumeLayout(False)
        Me.Sp_right.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.G_p2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Tab_selmix.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Sp_1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents L_Product As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Col_pro_class As System.Windows.Forms.ColumnHeader
    Friend WithEvents Col_pro_no As System.Windows.Forms.ColumnHeader
    Friend WithEvents Col_pro_title As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader36 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader37 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader38 As System.Windows.Forms.ColumnHeader
    Friend WithEvents L_mixHistory As System.Windows.Forms.ListView
    Friend WithEvents cl_his_code As System.Windows.Forms.ColumnHeader
    Friend WithEvents cl_his_no As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader49 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader47 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Sp_right As System.Windows.Forms.SplitContainer
    Friend WithEvents G_p2 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents T_findproduct As System.Windows.Forms.TextBox
    Friend WithEvents B_P_search As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents T_Find_code2 As System.Windows.Forms.TextBox
    Friend WithEvents T_Find_Title As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Tab_selmix As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents T_info As System.Windows.Forms.RichTextBox
    Friend WithEvents Img_lst As System.Windows.Forms.ImageList
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Test1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Test2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Test3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Test4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Test5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Test6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents B_del_product2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
