<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class label_lab
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(label_lab))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.G_list = New System.Windows.Forms.DataGridView
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.B_Fill = New System.Windows.Forms.Button
        Me.B_clear2 = New System.Windows.Forms.Button
        Me.B_team6 = New System.Windows.Forms.Button
        Me.B_team3 = New System.Windows.Forms.Button
        Me.B_team1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.B_Clear = New System.Windows.Forms.Button
        Me.OP_mini2 = New System.Windows.Forms.RadioButton
        Me.Op_mini1 = New System.Windows.Forms.RadioButton
        Me.B_Print = New System.Windows.Forms.Button
        Me.B_Preview = New System.Windows.Forms.Button
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.T_align4 = New System.Windows.Forms.TextBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.T_fontsize4 = New System.Windows.Forms.TextBox
        Me.T_fontname4 = New System.Windows.Forms.TextBox
        Me.T_topcell4 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Ck_date = New System.Windows.Forms.CheckBox
        Me.B_save = New System.Windows.Forms.Button
        Me.T_align3 = New System.Windows.Forms.TextBox
        Me.T_align2 = New System.Windows.Forms.TextBox
        Me.T_align1 = New System.Windows.Forms.TextBox
        Me.Ck_bold3 = New System.Windows.Forms.CheckBox
        Me.Ck_bold2 = New System.Windows.Forms.CheckBox
        Me.T_year = New System.Windows.Forms.TextBox
        Me.T_height = New System.Windows.Forms.TextBox
        Me.Ck_bold1 = New System.Windows.Forms.CheckBox
        Me.T_leftplus = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.T_topCell3 = New System.Windows.Forms.TextBox
        Me.T_left = New System.Windows.Forms.TextBox
        Me.T_topCell2 = New System.Windows.Forms.TextBox
        Me.T_top = New System.Windows.Forms.TextBox
        Me.T_topCell1 = New System.Windows.Forms.TextBox
        Me.T_Fontsize3 = New System.Windows.Forms.TextBox
        Me.T_fontsize2 = New System.Windows.Forms.TextBox
        Me.T_fontsize1 = New System.Windows.Forms.TextBox
        Me.t_fontname3 = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.T_fontname2 = New System.Windows.Forms.TextBox
        Me.T_fontname1 = New System.Windows.Forms.TextBox
        Me.T_Sstart = New System.Windows.Forms.TextBox
        Me.T_last = New System.Windows.Forms.TextBox
        Me.T_first = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.pl9 = New System.Windows.Forms.Panel
        Me.Be9 = New System.Windows.Forms.Button
        Me.Bs9 = New System.Windows.Forms.Button
        Me.Pl4 = New System.Windows.Forms.Panel
        Me.be4 = New System.Windows.Forms.Button
        Me.bs4 = New System.Windows.Forms.Button
        Me.Pl2 = New System.Windows.Forms.Panel
        Me.be2 = New System.Windows.Forms.Button
        Me.bs2 = New System.Windows.Forms.Button
        Me.PL1 = New System.Windows.Forms.Panel
        Me.be1 = New System.Windows.Forms.Button
        Me.BS1 = New System.Windows.Forms.Button
        Me.Pl3 = New System.Windows.Forms.Panel
        Me.be3 = New System.Windows.Forms.Button
        Me.bs3 = New System.Windows.Forms.Button
        Me.Pl5 = New System.Windows.Forms.Panel
        Me.be5 = New System.Windows.Forms.Button
        Me.bs5 = New System.Windows.Forms.Button
        Me.Pl6 = New System.Windows.Forms.Panel
        Me.be6 = New System.Windows.Forms.Button
        Me.bs6 = New System.Windows.Forms.Button
        Me.pl7 = New System.Windows.Forms.Panel
        Me.be7 = New System.Windows.Forms.Button
        Me.Bs7 = New System.Windows.Forms.Button
        Me.pl8 = New System.Windows.Forms.Panel
        Me.Be8 = New System.Windows.Forms.Button
        Me.Bs8 = New System.Windows.Forms.Button
        Me.pl10 = New System.Windows.Forms.Panel
        Me.be10 = New System.Windows.Forms.Button
        Me.Bs10 = New System.Windows.Forms.Button
        Me.pl11 = New System.Windows.Forms.Panel
        Me.be11 = New System.Windows.Forms.Button
        Me.Bs11 = New System.Windows.Forms.Button
        Me.pl12 = New System.Windows.Forms.Panel
        Me.Be12 = New System.Windows.Forms.Button
        Me.bs12 = New System.Windows.Forms.Button
        Me.pl13 = New System.Windows.Forms.Panel
        Me.Be13 = New System.Windows.Forms.Button
        Me.bs13 = New System.Windows.Forms.Button
        Me.pl14 = New System.Windows.Forms.Panel
        Me.Be14 = New System.Windows.Forms.Button
        Me.bs14 = New System.Windows.Forms.Button
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.G_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pl9.SuspendLayout()
        Me.Pl4.SuspendLayout()
        Me.Pl2.SuspendLayout()
        Me.PL1.SuspendLayout()
        Me.Pl3.SuspendLayout()
        Me.Pl5.SuspendLayout()
        Me.Pl6.SuspendLayout()
        Me.pl7.SuspendLayout()
        Me.pl8.SuspendLayout()
        Me.pl10.SuspendLayout()
        Me.pl11.SuspendLayout()
        Me.pl12.SuspendLayout()
        Me.pl13.SuspendLayout()
        Me.pl14.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.G_list)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.OP_mini2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Op_mini1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.B_Print)
        Me.SplitContainer1.Panel2.Controls.Add(Me.B_Preview)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel8)
        Me.SplitContainer1.Panel2.Controls.Add(Me.T_Sstart)
        Me.SplitContainer1.Panel2.Controls.Add(Me.T_last)
        Me.SplitContainer1.Panel2.Controls.Add(Me.T_first)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TableLayoutPanel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(971, 616)
        Me.SplitContainer1.SplitterDistance = 712
        Me.SplitContainer1.TabIndex = 0
        '
        'G_list
        '
        Me.G_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.G_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column4, Me.Column1, Me.Column2, Me.Column3})
        Me.G_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.G_list.Location = New System.Drawing.Point(0, 44)
        Me.G_list.Name = "G_list"
        Me.G_list.RowHeadersWidth = 30
        Me.G_list.RowTemplate.Height = 23
        Me.G_list.Size = New System.Drawing.Size(708, 568)
        Me.G_list.TabIndex = 1
        '
        'Column4
        '
        Me.Column4.HeaderText = "SN"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 30
        '
        'Column1
        '
        Me.Column1.HeaderText = "상단 내용"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 150
        '
        'Column2
        '
        Me.Column2.HeaderText = "중단내용"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 150
        '
        'Column3
        '
        Me.Column3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column3.HeaderText = "하단내용"
        Me.Column3.Name = "Column3"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.B_Fill)
        Me.Panel1.Controls.Add(Me.B_clear2)
        Me.Panel1.Controls.Add(Me.B_team6)
        Me.Panel1.Controls.Add(Me.B_team3)
        Me.Panel1.Controls.Add(Me.B_team1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.B_Clear)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(708, 44)
        Me.Panel1.TabIndex = 0
        '
        'B_Fill
        '
        Me.B_Fill.Location = New System.Drawing.Point(347, 8)
        Me.B_Fill.Name = "B_Fill"
        Me.B_Fill.Size = New System.Drawing.Size(79, 27)
        Me.B_Fill.TabIndex = 6
        Me.B_Fill.Text = "아래 채우기"
        Me.B_Fill.UseVisualStyleBackColor = True
        '
        'B_clear2
        '
        Me.B_clear2.Location = New System.Drawing.Point(262, 8)
        Me.B_clear2.Name = "B_clear2"
        Me.B_clear2.Size = New System.Drawing.Size(79, 27)
        Me.B_clear2.TabIndex = 5
        Me.B_clear2.Text = "위쪽 지우기"
        Me.B_clear2.UseVisualStyleBackColor = True
        '
        'B_team6
        '
        Me.B_team6.Location = New System.Drawing.Point(609, 8)
        Me.B_team6.Name = "B_team6"
        Me.B_team6.Size = New System.Drawing.Size(66, 27)
        Me.B_team6.TabIndex = 4
        Me.B_team6.Text = "6 팀"
        Me.B_team6.UseVisualStyleBackColor = True
        '
        'B_team3
        '
        Me.B_team3.Location = New System.Drawing.Point(537, 8)
        Me.B_team3.Name = "B_team3"
        Me.B_team3.Size = New System.Drawing.Size(66, 27)
        Me.B_team3.TabIndex = 3
        Me.B_team3.Text = "3 팀"
        Me.B_team3.UseVisualStyleBackColor = True
        '
        'B_team1
        '
        Me.B_team1.Location = New System.Drawing.Point(465, 8)
        Me.B_team1.Name = "B_team1"
        Me.B_team1.Size = New System.Drawing.Size(66, 27)
        Me.B_team1.TabIndex = 2
        Me.B_team1.Text = "1 팀"
        Me.B_team1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Malgun Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 25)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "인쇄내용작성"
        '
        'B_Clear
        '
        Me.B_Clear.Location = New System.Drawing.Point(167, 8)
        Me.B_Clear.Name = "B_Clear"
        Me.B_Clear.Size = New System.Drawing.Size(79, 27)
        Me.B_Clear.TabIndex = 0
        Me.B_Clear.Text = "새로입력"
        Me.B_Clear.UseVisualStyleBackColor = True
        '
        'OP_mini2
        '
        Me.OP_mini2.AutoSize = True
        Me.OP_mini2.Location = New System.Drawing.Point(63, 284)
        Me.OP_mini2.Name = "OP_mini2"
        Me.OP_mini2.Size = New System.Drawing.Size(41, 16)
        Me.OP_mini2.TabIndex = 17
        Me.OP_mini2.Text = "5칸"
        Me.OP_mini2.UseVisualStyleBackColor = True
        '
        'Op_mini1
        '
        Me.Op_mini1.AutoSize = True
        Me.Op_mini1.Checked = True
        Me.Op_mini1.Location = New System.Drawing.Point(10, 284)
        Me.Op_mini1.Name = "Op_mini1"
        Me.Op_mini1.Size = New System.Drawing.Size(47, 16)
        Me.Op_mini1.TabIndex = 16
        Me.Op_mini1.TabStop = True
        Me.Op_mini1.Text = "14칸"
        Me.Op_mini1.UseVisualStyleBackColor = True
        '
        'B_Print
        '
        Me.B_Print.Image = My.Resources.Resources.Print
        Me.B_Print.Location = New System.Drawing.Point(187, 547)
        Me.B_Print.Name = "B_Print"
        Me.B_Print.Size = New System.Drawing.Size(52, 30)
        Me.B_Print.TabIndex = 15
        Me.B_Print.UseVisualStyleBackColor = True
        '
        'B_Preview
        '
        Me.B_Preview.Location = New System.Drawing.Point(116, 547)
        Me.B_Preview.Name = "B_Preview"
        Me.B_Preview.Size = New System.Drawing.Size(55, 30)
        Me.B_Preview.TabIndex = 14
        Me.B_Preview.Text = "보기"
        Me.B_Preview.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.T_align4)
        Me.Panel8.Controls.Add(Me.CheckBox1)
        Me.Panel8.Controls.Add(Me.T_fontsize4)
        Me.Panel8.Controls.Add(Me.T_fontname4)
        Me.Panel8.Controls.Add(Me.T_topcell4)
        Me.Panel8.Controls.Add(Me.Label6)
        Me.Panel8.Controls.Add(Me.Label5)
        Me.Panel8.Controls.Add(Me.Label4)
        Me.Panel8.Controls.Add(Me.Label3)
        Me.Panel8.Controls.Add(Me.Ck_date)
        Me.Panel8.Controls.Add(Me.B_save)
        Me.Panel8.Controls.Add(Me.T_align3)
        Me.Panel8.Controls.Add(Me.T_align2)
        Me.Panel8.Controls.Add(Me.T_align1)
        Me.Panel8.Controls.Add(Me.Ck_bold3)
        Me.Panel8.Controls.Add(Me.Ck_bold2)
        Me.Panel8.Controls.Add(Me.T_year)
        Me.Panel8.Controls.Add(Me.T_height)
        Me.Panel8.Controls.Add(Me.Ck_bold1)
        Me.Panel8.Controls.Add(Me.T_leftplus)
        Me.Panel8.Controls.Add(Me.Label2)
        Me.Panel8.Controls.Add(Me.T_topCell3)
        Me.Panel8.Controls.Add(Me.T_left)
        Me.Panel8.Controls.Add(Me.T_topCell2)
        Me.Panel8.Controls.Add(Me.T_top)
        Me.Panel8.Controls.Add(Me.T_topCell1)
        Me.Panel8.Controls.Add(Me.T_Fontsize3)
        Me.Panel8.Controls.Add(Me.T_fontsize2)
        Me.Panel8.Controls.Add(Me.T_fontsize1)
        Me.Panel8.Controls.Add(Me.t_fontname3)
        Me.Panel8.Controls.Add(Me.PictureBox1)
        Me.Panel8.Controls.Add(Me.T_fontname2)
        Me.Panel8.Controls.Add(Me.T_fontname1)
        Me.Panel8.Location = New System.Drawing.Point(6, 8)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(242, 258)
        Me.Panel8.TabIndex = 13
        '
        'T_align4
        '
        Me.T_align4.Location = New System.Drawing.Point(192, 196)
        Me.T_align4.Name = "T_align4"
        Me.T_align4.Size = New System.Drawing.Size(38, 21)
        Me.T_align4.TabIndex = 34
        Me.T_align4.Text = "우측"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(169, 196)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 33
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'T_fontsize4
        '
        Me.T_fontsize4.Location = New System.Drawing.Point(137, 196)
        Me.T_fontsize4.Name = "T_fontsize4"
        Me.T_fontsize4.Size = New System.Drawing.Size(26, 21)
        Me.T_fontsize4.TabIndex = 32
        Me.T_fontsize4.Text = "10"
        '
        'T_fontname4
        '
        Me.T_fontname4.Location = New System.Drawing.Point(80, 195)
        Me.T_fontname4.Name = "T_fontname4"
        Me.T_fontname4.Size = New System.Drawing.Size(51, 21)
        Me.T_fontname4.TabIndex = 31
        Me.T_fontname4.Text = "굴림"
        '
        'T_topcell4
        '
        Me.T_topcell4.Location = New System.Drawing.Point(47, 196)
        Me.T_topcell4.Name = "T_topcell4"
        Me.T_topcell4.Size = New System.Drawing.Size(28, 21)
        Me.T_topcell4.TabIndex = 30
        Me.T_topcell4.Text = "3"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 196)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "날짜"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "하단"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "중단"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "상단"
        '
        'Ck_date
        '
        Me.Ck_date.AutoSize = True
        Me.Ck_date.Checked = True
        Me.Ck_date.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_date.Location = New System.Drawing.Point(139, 223)
        Me.Ck_date.Name = "Ck_date"
        Me.Ck_date.Size = New System.Drawing.Size(72, 16)
        Me.Ck_date.TabIndex = 18
        Me.Ck_date.Text = "인쇄여부"
        Me.Ck_date.UseVisualStyleBackColor = True
        '
        'B_save
        '
        Me.B_save.Image = My.Resources.Resources.Save
        Me.B_save.Location = New System.Drawing.Point(139, 25)
        Me.B_save.Name = "B_save"
        Me.B_save.Size = New System.Drawing.Size(47, 28)
        Me.B_save.TabIndex = 18
        Me.B_save.UseVisualStyleBackColor = True
        '
        'T_align3
        '
        Me.T_align3.Location = New System.Drawing.Point(192, 168)
        Me.T_align3.Name = "T_align3"
        Me.T_align3.Size = New System.Drawing.Size(38, 21)
        Me.T_align3.TabIndex = 25
        Me.T_align3.Text = "좌측"
        '
        'T_align2
        '
        Me.T_align2.Location = New System.Drawing.Point(192, 141)
        Me.T_align2.Name = "T_align2"
        Me.T_align2.Size = New System.Drawing.Size(38, 21)
        Me.T_align2.TabIndex = 24
        Me.T_align2.Text = "중앙"
        '
        'T_align1
        '
        Me.T_align1.Location = New System.Drawing.Point(192, 114)
        Me.T_align1.Name = "T_align1"
        Me.T_align1.Size = New System.Drawing.Size(42, 21)
        Me.T_align1.TabIndex = 23
        Me.T_align1.Text = "중앙"
        '
        'Ck_bold3
        '
        Me.Ck_bold3.AutoSize = True
        Me.Ck_bold3.Location = New System.Drawing.Point(171, 168)
        Me.Ck_bold3.Name = "Ck_bold3"
        Me.Ck_bold3.Size = New System.Drawing.Size(15, 14)
        Me.Ck_bold3.TabIndex = 22
        Me.Ck_bold3.UseVisualStyleBackColor = True
        '
        'Ck_bold2
        '
        Me.Ck_bold2.AutoSize = True
        Me.Ck_bold2.Location = New System.Drawing.Point(171, 141)
        Me.Ck_bold2.Name = "Ck_bold2"
        Me.Ck_bold2.Size = New System.Drawing.Size(15, 14)
        Me.Ck_bold2.TabIndex = 21
        Me.Ck_bold2.UseVisualStyleBackColor = True
        '
        'T_year
        '
        Me.T_year.Location = New System.Drawing.Point(48, 221)
        Me.T_year.Name = "T_year"
        Me.T_year.Size = New System.Drawing.Size(65, 21)
        Me.T_year.TabIndex = 10
        Me.T_year.Text = "2010.04"
        '
        'T_height
        '
        Me.T_height.Location = New System.Drawing.Point(42, 61)
        Me.T_height.Name = "T_height"
        Me.T_height.Size = New System.Drawing.Size(31, 21)
        Me.T_height.TabIndex = 12
        Me.T_height.Text = "40"
        '
        'Ck_bold1
        '
        Me.Ck_bold1.AutoSize = True
        Me.Ck_bold1.Checked = True
        Me.Ck_bold1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_bold1.Location = New System.Drawing.Point(171, 114)
        Me.Ck_bold1.Name = "Ck_bold1"
        Me.Ck_bold1.Size = New System.Drawing.Size(15, 14)
        Me.Ck_bold1.TabIndex = 20
        Me.Ck_bold1.UseVisualStyleBackColor = True
        '
        'T_leftplus
        '
        Me.T_leftplus.Location = New System.Drawing.Point(69, 34)
        Me.T_leftplus.Name = "T_leftplus"
        Me.T_leftplus.Size = New System.Drawing.Size(30, 21)
        Me.T_leftplus.TabIndex = 11
        Me.T_leftplus.Text = "85"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(44, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(181, 12)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "위치   글꼴        크기  굵게 정렬"
        '
        'T_topCell3
        '
        Me.T_topCell3.Location = New System.Drawing.Point(46, 168)
        Me.T_topCell3.Name = "T_topCell3"
        Me.T_topCell3.Size = New System.Drawing.Size(28, 21)
        Me.T_topCell3.TabIndex = 18
        Me.T_topCell3.Text = "21"
        '
        'T_left
        '
        Me.T_left.Location = New System.Drawing.Point(8, 34)
        Me.T_left.Name = "T_left"
        Me.T_left.Size = New System.Drawing.Size(23, 21)
        Me.T_left.TabIndex = 8
        Me.T_left.Text = "22"
        '
        'T_topCell2
        '
        Me.T_topCell2.Location = New System.Drawing.Point(46, 141)
        Me.T_topCell2.Name = "T_topCell2"
        Me.T_topCell2.Size = New System.Drawing.Size(28, 21)
        Me.T_topCell2.TabIndex = 17
        Me.T_topCell2.Text = "15"
        '
        'T_top
        '
        Me.T_top.Location = New System.Drawing.Point(42, 2)
        Me.T_top.Name = "T_top"
        Me.T_top.Size = New System.Drawing.Size(31, 21)
        Me.T_top.TabIndex = 7
        Me.T_top.Text = "3"
        '
        'T_topCell1
        '
        Me.T_topCell1.Location = New System.Drawing.Point(46, 114)
        Me.T_topCell1.Name = "T_topCell1"
        Me.T_topCell1.Size = New System.Drawing.Size(28, 21)
        Me.T_topCell1.TabIndex = 16
        Me.T_topCell1.Text = "10"
        '
        'T_Fontsize3
        '
        Me.T_Fontsize3.Location = New System.Drawing.Point(137, 168)
        Me.T_Fontsize3.Name = "T_Fontsize3"
        Me.T_Fontsize3.Size = New System.Drawing.Size(26, 21)
        Me.T_Fontsize3.TabIndex = 15
        Me.T_Fontsize3.Text = "10"
        '
        'T_fontsize2
        '
        Me.T_fontsize2.Location = New System.Drawing.Point(137, 141)
        Me.T_fontsize2.Name = "T_fontsize2"
        Me.T_fontsize2.Size = New System.Drawing.Size(26, 21)
        Me.T_fontsize2.TabIndex = 14
        Me.T_fontsize2.Text = "12"
        '
        'T_fontsize1
        '
        Me.T_fontsize1.Location = New System.Drawing.Point(137, 114)
        Me.T_fontsize1.Name = "T_fontsize1"
        Me.T_fontsize1.Size = New System.Drawing.Size(26, 21)
        Me.T_fontsize1.TabIndex = 13
        Me.T_fontsize1.Text = "12"
        '
        't_fontname3
        '
        Me.t_fontname3.Location = New System.Drawing.Point(80, 168)
        Me.t_fontname3.Name = "t_fontname3"
        Me.t_fontname3.Size = New System.Drawing.Size(51, 21)
        Me.t_fontname3.TabIndex = 12
        Me.t_fontname3.Text = "굴림"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(-5, -7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(114, 92)
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'T_fontname2
        '
        Me.T_fontname2.Location = New System.Drawing.Point(80, 141)
        Me.T_fontname2.Name = "T_fontname2"
        Me.T_fontname2.Size = New System.Drawing.Size(51, 21)
        Me.T_fontname2.TabIndex = 11
        Me.T_fontname2.Text = "굴림"
        '
        'T_fontname1
        '
        Me.T_fontname1.Location = New System.Drawing.Point(80, 114)
        Me.T_fontname1.Name = "T_fontname1"
        Me.T_fontname1.Size = New System.Drawing.Size(51, 21)
        Me.T_fontname1.TabIndex = 10
        Me.T_fontname1.Text = "굴림"
        '
        'T_Sstart
        '
        Me.T_Sstart.Location = New System.Drawing.Point(248, 8)
        Me.T_Sstart.Name = "T_Sstart"
        Me.T_Sstart.Size = New System.Drawing.Size(26, 21)
        Me.T_Sstart.TabIndex = 6
        Me.T_Sstart.Text = "14"
        Me.T_Sstart.Visible = False
        '
        'T_last
        '
        Me.T_last.Location = New System.Drawing.Point(216, 8)
        Me.T_last.Name = "T_last"
        Me.T_last.Size = New System.Drawing.Size(26, 21)
        Me.T_last.TabIndex = 5
        Me.T_last.Text = "14"
        Me.T_last.Visible = False
        '
        'T_first
        '
        Me.T_first.Location = New System.Drawing.Point(184, 8)
        Me.T_first.Name = "T_first"
        Me.T_first.Size = New System.Drawing.Size(26, 21)
        Me.T_first.TabIndex = 4
        Me.T_first.Text = "1"
        Me.T_first.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.pl9, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Pl4, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Pl2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PL1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Pl3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Pl5, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Pl6, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.pl7, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.pl8, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.pl10, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.pl11, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.pl12, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.pl13, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.pl14, 1, 6)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 306)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(228, 221)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'pl9
        '
        Me.pl9.BackColor = System.Drawing.Color.White
        Me.pl9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pl9.Controls.Add(Me.Be9)
        Me.pl9.Controls.Add(Me.Bs9)
        Me.pl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pl9.Location = New System.Drawing.Point(3, 123)
        Me.pl9.Name = "pl9"
        Me.pl9.Size = New System.Drawing.Size(108, 24)
        Me.pl9.TabIndex = 8
        '
        'Be9
        '
        Me.Be9.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Be9.Dock = System.Windows.Forms.DockStyle.Right
        Me.Be9.Location = New System.Drawing.Point(83, 0)
        Me.Be9.Name = "Be9"
        Me.Be9.Size = New System.Drawing.Size(21, 20)
        Me.Be9.TabIndex = 1
        Me.Be9.Text = "<"
        Me.Be9.UseVisualStyleBackColor = False
        '
        'Bs9
        '
        Me.Bs9.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Bs9.Dock = System.Windows.Forms.DockStyle.Left
        Me.Bs9.Location = New System.Drawing.Point(0, 0)
        Me.Bs9.Name = "Bs9"
        Me.Bs9.Size = New System.Drawing.Size(21, 20)
        Me.Bs9.TabIndex = 9
        Me.Bs9.Text = ">"
        Me.Bs9.UseVisualStyleBackColor = False
        '
        'Pl4
        '
        Me.Pl4.BackColor = System.Drawing.Color.White
        Me.Pl4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pl4.Controls.Add(Me.be4)
        Me.Pl4.Controls.Add(Me.bs4)
        Me.Pl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pl4.Location = New System.Drawing.Point(117, 33)
        Me.Pl4.Name = "Pl4"
        Me.Pl4.Size = New System.Drawing.Size(108, 24)
        Me.Pl4.TabIndex = 3
        '
        'be4
        '
        Me.be4.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.be4.Dock = System.Windows.Forms.DockStyle.Right
        Me.be4.Location = New System.Drawing.Point(83, 0)
        Me.be4.Name = "be4"
        Me.be4.Size = New System.Drawing.Size(21, 20)
        Me.be4.TabIndex = 1
        Me.be4.Text = "<"
        Me.be4.UseVisualStyleBackColor = False
        '
        'bs4
        '
        Me.bs4.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.bs4.Dock = System.Windows.Forms.DockStyle.Left
        Me.bs4.Location = New System.Drawing.Point(0, 0)
        Me.bs4.Name = "bs4"
        Me.bs4.Size = New System.Drawing.Size(21, 20)
        Me.bs4.TabIndex = 4
        Me.bs4.Text = ">"
        Me.bs4.UseVisualStyleBackColor = False
        '
        'Pl2
        '
        Me.Pl2.BackColor = System.Drawing.Color.White
        Me.Pl2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pl2.Controls.Add(Me.be2)
        Me.Pl2.Controls.Add(Me.bs2)
        Me.Pl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pl2.Location = New System.Drawing.Point(117, 3)
        Me.Pl2.Name = "Pl2"
        Me.Pl2.Size = New System.Drawing.Size(108, 24)
        Me.Pl2.TabIndex = 1
        '
        'be2
        '
        Me.be2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.be2.Dock = System.Windows.Forms.DockStyle.Right
        Me.be2.Location = New System.Drawing.Point(83, 0)
        Me.be2.Name = "be2"
        Me.be2.Size = New System.Drawing.Size(21, 20)
        Me.be2.TabIndex = 1
        Me.be2.Text = "<"
        Me.be2.UseVisualStyleBackColor = False
        '
        'bs2
        '
        Me.bs2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.bs2.Dock = System.Windows.Forms.DockStyle.Left
        Me.bs2.Location = New System.Drawing.Point(0, 0)
        Me.bs2.Name = "bs2"
        Me.bs2.Size = New System.Drawing.Size(21, 20)
        Me.bs2.TabIndex = 2
        Me.bs2.Text = ">"
        Me.bs2.UseVisualStyleBackColor = False
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.Color.White
        Me.PL1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PL1.Controls.Add(Me.be1)
        Me.PL1.Controls.Add(Me.BS1)
        Me.PL1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PL1.Location = New System.Drawing.Point(3, 3)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(108, 24)
        Me.PL1.TabIndex = 0
        '
        'be1
        '
        Me.be1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.be1.Dock = System.Windows.Forms.DockStyle.Right
        Me.be1.Location = New System.Drawing.Point(83, 0)
        Me.be1.Name = "be1"
        Me.be1.Size = New System.Drawing.Size(21, 20)
        Me.be1.TabIndex = 1
        Me.be1.Text = "<"
        Me.be1.UseVisualStyleBackColor = False
        '
        'BS1
        '
        Me.BS1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.BS1.Dock = System.Windows.Forms.DockStyle.Left
        Me.BS1.Location = New System.Drawing.Point(0, 0)
        Me.BS1.Name = "BS1"
        Me.BS1.Size = New System.Drawing.Size(21, 20)
        Me.BS1.TabIndex = 1
        Me.BS1.Text = ">"
        Me.BS1.UseVisualStyleBackColor = False
        '
        'Pl3
        '
        Me.Pl3.BackColor = System.Drawing.Color.White
        Me.Pl3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pl3.Controls.Add(Me.be3)
        Me.Pl3.Controls.Add(Me.bs3)
        Me.Pl3.Location = New System.Drawing.Point(3, 33)
        Me.Pl3.Name = "Pl3"
        Me.Pl3.Size = New System.Drawing.Size(108, 24)
        Me.Pl3.TabIndex = 5
        '
        'be3
        '
        Me.be3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.be3.Dock = System.Windows.Forms.DockStyle.Right
        Me.be3.Location = New System.Drawing.Point(83, 0)
        Me.be3.Name = "be3"
        Me.be3.Size = New System.Drawing.Size(21, 20)
        Me.be3.TabIndex = 1
        Me.be3.Text = "<"
        Me.be3.UseVisualStyleBackColor = False
        '
        'bs3
        '
        Me.bs3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.bs3.Dock = System.Windows.Forms.DockStyle.Left
        Me.bs3.Location = New System.Drawing.Point(0, 0)
        Me.bs3.Name = "bs3"
        Me.bs3.Size = New System.Drawing.Size(21, 20)
        Me.bs3.TabIndex = 3
        Me.bs3.Text = ">"
        Me.bs3.UseVisualStyleBackColor = False
        '
        'Pl5
        '
        Me.Pl5.BackColor = System.Drawing.Color.White
        Me.Pl5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pl5.Controls.Add(Me.be5)
        Me.Pl5.Controls.Add(Me.bs5)
        Me.Pl5.Location = New System.Drawing.Point(3, 63)
        Me.Pl5.Name = "Pl5"
        Me.Pl5.Size = New System.Drawing.Size(108, 24)
        Me.Pl5.TabIndex = 4
        '
        'be5
        '
        Me.be5.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.be5.Dock = System.Windows.Forms.DockStyle.Right
        Me.be5.Location = New System.Drawing.Point(83, 0)
        Me.be5.Name = "be5"
        Me.be5.Size = New System.Drawing.Size(21, 20)
        Me.be5.TabIndex = 1
        Me.be5.Text = "<"
        Me.be5.UseVisualStyleBackColor = False
        '
        'bs5
        '
        Me.bs5.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.bs5.Dock = System.Windows.Forms.DockStyle.Left
        Me.bs5.Location = New System.Drawing.Point(0, 0)
        Me.bs5.Name = "bs5"
        Me.bs5.Size = New System.Drawing.Size(21, 20)
        Me.bs5.TabIndex = 5
        Me.bs5.Text = ">"
        Me.bs5.UseVisualStyleBackColor = False
        '
        'Pl6
        '
        Me.Pl6.BackColor = System.Drawing.Color.White
        Me.Pl6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pl6.Controls.Add(Me.be6)
        Me.Pl6.Controls.Add(Me.bs6)
        Me.Pl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pl6.Location = New System.Drawing.Point(117, 63)
        Me.Pl6.Name = "Pl6"
        Me.Pl6.Size = New System.Drawing.Size(108, 24)
        Me.Pl6.TabIndex = 2
        '
        'be6
        '
        Me.be6.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.be6.Dock = System.Windows.Forms.DockStyle.Right
        Me.be6.Location = New System.Drawing.Point(83, 0)
        Me.be6.Name = "be6"
        Me.be6.Size = New System.Drawing.Size(21, 20)
        Me.be6.TabIndex = 1
        Me.be6.Text = "<"
        Me.be6.UseVisualStyleBackColor = False
        '
        'bs6
        '
        Me.bs6.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.bs6.Dock = System.Windows.Forms.DockStyle.Left
        Me.bs6.Location = New System.Drawing.Point(0, 0)
        Me.bs6.Name = "bs6"
        Me.bs6.Size = New System.Drawing.Size(21, 20)
        Me.bs6.TabIndex = 6
        Me.bs6.Text = ">"
        Me.bs6.UseVisualStyleBackColor = False
        '
        'pl7
        '
        Me.pl7.BackColor = System.Drawing.Color.White
        Me.pl7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pl7.Controls.Add(Me.be7)
        Me.pl7.Controls.Add(Me.Bs7)
        Me.pl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pl7.Location = New System.Drawing.Point(3, 93)
        Me.pl7.Name = "pl7"
        Me.pl7.Size = New System.Drawing.Size(108, 24)
        Me.pl7.TabIndex = 6
        '
        'be7
        '
        Me.be7.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.be7.Dock = System.Windows.Forms.DockStyle.Right
        Me.be7.Location = New System.Drawing.Point(83, 0)
        Me.be7.Name = "be7"
        Me.be7.Size = New System.Drawing.Size(21, 20)
        Me.be7.TabIndex = 1
        Me.be7.Text = "<"
        Me.be7.UseVisualStyleBackColor = False
        '
        'Bs7
        '
        Me.Bs7.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Bs7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Bs7.Location = New System.Drawing.Point(0, 0)
        Me.Bs7.Name = "Bs7"
        Me.Bs7.Size = New System.Drawing.Size(21, 20)
        Me.Bs7.TabIndex = 7
        Me.Bs7.Text = ">"
        Me.Bs7.UseVisualStyleBackColor = False
        '
        'pl8
        '
        Me.pl8.BackColor = System.Drawing.Color.White
        Me.pl8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pl8.Controls.Add(Me.Be8)
        Me.pl8.Controls.Add(Me.Bs8)
        Me.pl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pl8.Location = New System.Drawing.Point(117, 93)
        Me.pl8.Name = "pl8"
        Me.pl8.Size = New System.Drawing.Size(108, 24)
        Me.pl8.TabIndex = 7
        '
        'Be8
        '
        Me.Be8.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Be8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Be8.Location = New System.Drawing.Point(83, 0)
        Me.Be8.Name = "Be8"
        Me.Be8.Size = New System.Drawing.Size(21, 20)
        Me.Be8.TabIndex = 1
        Me.Be8.Text = "<"
        Me.Be8.UseVisualStyleBackColor = False
        '
        'Bs8
        '
        Me.Bs8.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Bs8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Bs8.Location = New System.Drawing.Point(0, 0)
        Me.Bs8.Name = "Bs8"
        Me.Bs8.Size = New System.Drawing.Size(21, 20)
        Me.Bs8.TabIndex = 8
        Me.Bs8.Text = ">"
        Me.Bs8.UseVisualStyleBackColor = False
        '
        'pl10
        '
        Me.pl10.BackColor = System.Drawing.Color.White
        Me.pl10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pl10.Controls.Add(Me.be10)
        Me.pl10.Controls.Add(Me.Bs10)
        Me.pl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pl10.Location = New System.Drawing.Point(117, 123)
        Me.pl10.Name = "pl10"
        Me.pl10.Size = New System.Drawing.Size(108, 24)
        Me.pl10.TabIndex = 8
        '
        'be10
        '
        Me.be10.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.be10.Dock = System.Windows.Forms.DockStyle.Right
        Me.be10.Location = New System.Drawing.Point(83, 0)
        Me.be10.Name = "be10"
        Me.be10.Size = New System.Drawing.Size(21, 20)
        Me.be10.TabIndex = 1
        Me.be10.Text = "<"
        Me.be10.UseVisualStyleBackColor = False
        '
        'Bs10
        '
        Me.Bs10.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Bs10.Dock = System.Windows.Forms.DockStyle.Left
        Me.Bs10.Location = New System.Drawing.Point(0, 0)
        Me.Bs10.Name = "Bs10"
        Me.Bs10.Size = New System.Drawing.Size(21, 20)
        Me.Bs10.TabIndex = 10
        Me.Bs10.Text = ">"
        Me.Bs10.UseVisualStyleBackColor = False
        '
        'pl11
        '
        Me.pl11.BackColor = System.Drawing.Color.White
        Me.pl11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pl11.Controls.Add(Me.be11)
        Me.pl11.Controls.Add(Me.Bs11)
        Me.pl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pl11.Location = New System.Drawing.Point(3, 153)
        Me.pl11.Name = "pl11"
        Me.pl11.Size = New System.Drawing.Size(108, 24)
        Me.pl11.TabIndex = 9
        '
        'be11
        '
        Me.be11.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.be11.Dock = System.Windows.Forms.DockStyle.Right
        Me.be11.Location = New System.Drawing.Point(83, 0)
        Me.be11.Name = "be11"
        Me.be11.Size = New System.Drawing.Size(21, 20)
        Me.be11.TabIndex = 1
        Me.be11.Text = "<"
        Me.be11.UseVisualStyleBackColor = False
        '
        'Bs11
        '
        Me.Bs11.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Bs11.Dock = System.Windows.Forms.DockStyle.Left
        Me.Bs11.Location = New System.Drawing.Point(0, 0)
        Me.Bs11.Name = "Bs11"
        Me.Bs11.Size = New System.Drawing.Size(21, 20)
        Me.Bs11.TabIndex = 11
        Me.Bs11.Text = ">"
        Me.Bs11.UseVisualStyleBackColor = False
        '
        'pl12
        '
        Me.pl12.BackColor = System.Drawing.Color.White
        Me.pl12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pl12.Controls.Add(Me.Be12)
        Me.pl12.Controls.Add(Me.bs12)
        Me.pl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pl12.Location = New System.Drawing.Point(117, 153)
        Me.pl12.Name = "pl12"
        Me.pl12.Size = New System.Drawing.Size(108, 24)
        Me.pl12.TabIndex = 10
        '
        'Be12
        '
        Me.Be12.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Be12.Dock = System.Windows.Forms.DockStyle.Right
        Me.Be12.Location = New System.Drawing.Point(83, 0)
        Me.Be12.Name = "Be12"
        Me.Be12.Size = New System.Drawing.Size(21, 20)
        Me.Be12.TabIndex = 1
        Me.Be12.Text = "<"
        Me.Be12.UseVisualStyleBackColor = False
        '
        'bs12
        '
        Me.bs12.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.bs12.Dock = System.Windows.Forms.DockStyle.Left
        Me.bs12.Location = New System.Drawing.Point(0, 0)
        Me.bs12.Name = "bs12"
        Me.bs12.Size = New System.Drawing.Size(21, 20)
        Me.bs12.TabIndex = 12
        Me.bs12.Text = ">"
        Me.bs12.UseVisualStyleBackColor = False
        '
        'pl13
        '
        Me.pl13.BackColor = System.Drawing.Color.White
        Me.pl13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pl13.Controls.Add(Me.Be13)
        Me.pl13.Controls.Add(Me.bs13)
        Me.pl13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pl13.Location = New System.Drawing.Point(3, 183)
        Me.pl13.Name = "pl13"
        Me.pl13.Size = New System.Drawing.Size(108, 24)
        Me.pl13.TabIndex = 12
        '
        'Be13
        '
        Me.Be13.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Be13.Dock = System.Windows.Forms.DockStyle.Right
        Me.Be13.Location = New System.Drawing.Point(83, 0)
        Me.Be13.Name = "Be13"
        Me.Be13.Size = New System.Drawing.Size(21, 20)
        Me.Be13.TabIndex = 1
        Me.Be13.Text = "<"
        Me.Be13.UseVisualStyleBackColor = False
        '
        'bs13
        '
        Me.bs13.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.bs13.Dock = System.Windows.Forms.DockStyle.Left
        Me.bs13.Location = New System.Drawing.Point(0, 0)
        Me.bs13.Name = "bs13"
        Me.bs13.Size = New System.Drawing.Size(21, 20)
        Me.bs13.TabIndex = 13
        Me.bs13.Text = ">"
        Me.bs13.UseVisualStyleBackColor = False
        '
        'pl14
        '
        Me.pl14.BackColor = System.Drawing.Color.White
        Me.pl14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pl14.Controls.Add(Me.Be14)
        Me.pl14.Controls.Add(Me.bs14)
        Me.pl14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pl14.Location = New System.Drawing.Point(117, 183)
        Me.pl14.Name = "pl14"
        Me.pl14.Size = New System.Drawing.Size(108, 24)
        Me.pl14.TabIndex = 11
        '
        'Be14
        '
        Me.Be14.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Be14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Be14.Location = New System.Drawing.Point(83, 0)
        Me.Be14.Name = "Be14"
        Me.Be14.Size = New System.Drawing.Size(21, 20)
        Me.Be14.TabIndex = 1
        Me.Be14.Text = "<"
        Me.Be14.UseVisualStyleBackColor = False
        '
        'bs14
        '
        Me.bs14.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.bs14.Dock = System.Windows.Forms.DockStyle.Left
        Me.bs14.Location = New System.Drawing.Point(0, 0)
        Me.bs14.Name = "bs14"
        Me.bs14.Size = New System.Drawing.Size(21, 20)
        Me.bs14.TabIndex = 14
        Me.bs14.Text = ">"
        Me.bs14.UseVisualStyleBackColor = False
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
        'label_lab
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(971, 616)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "label_lab"
        Me.Text = "label_lab"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.G_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pl9.ResumeLayout(False)
        Me.Pl4.ResumeLayout(False)
        Me.Pl2.ResumeLayout(False)
        Me.PL1.ResumeLayout(False)
        Me.Pl3.ResumeLayout(False)
        Me.Pl5.ResumeLayout(False)
        Me.Pl6.ResumeLayout(False)
        Me.pl7.ResumeLayout(False)
        Me.pl8.ResumeLayout(False)
        Me.pl10.ResumeLayout(False)
        Me.pl11.ResumeLayout(False)
        Me.pl12.ResumeLayout(False)
        Me.pl13.ResumeLayout(False)
        Me.pl14.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents G_list As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents B_team6 As System.Windows.Forms.Button
    Friend WithEvents B_team3 As System.Windows.Forms.Button
    Friend WithEvents B_team1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents B_Clear As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Pl6 As System.Windows.Forms.Panel
    Friend WithEvents be6 As System.Windows.Forms.Button
    Friend WithEvents bs6 As System.Windows.Forms.Button
    Friend WithEvents Pl2 As System.Windows.Forms.Panel
    Friend WithEvents be2 As System.Windows.Forms.Button
    Friend WithEvents bs2 As System.Windows.Forms.Button
    Friend WithEvents PL1 As System.Windows.Forms.Panel
    Friend WithEvents be1 As System.Windows.Forms.Button
    Friend WithEvents BS1 As System.Windows.Forms.Button
    Friend WithEvents pl9 As System.Windows.Forms.Panel
    Friend WithEvents Be9 As System.Windows.Forms.Button
    Friend WithEvents Bs9 As System.Windows.Forms.Button
    Friend WithEvents Pl4 As System.Windows.Forms.Panel
    Friend WithEvents be4 As System.Windows.Forms.Button
    Friend WithEvents bs4 As System.Windows.Forms.Button
    Friend WithEvents Pl3 As System.Windows.Forms.Panel
    Friend WithEvents be3 As System.Windows.Forms.Button
    Friend WithEvents bs3 As System.Windows.Forms.Button
    Friend WithEvents Pl5 As System.Windows.Forms.Panel
    Friend WithEvents be5 As System.Windows.Forms.Button
    Friend WithEvents bs5 As System.Windows.Forms.Button
    Friend WithEvents pl7 As System.Windows.Forms.Panel
    Friend WithEvents be7 As System.Windows.Forms.Button
    Friend WithEvents Bs7 As System.Windows.Forms.Button
    Friend WithEvents pl8 As System.Windows.Forms.Panel
    Friend WithEvents Be8 As System.Windows.Forms.Button
    Friend WithEvents Bs8 As System.Windows.Forms.Button
    Friend WithEvents pl10 As System.Windows.Forms.Panel
    Friend WithEvents be10 As System.Windows.Forms.Button
    Friend WithEvents Bs10 As System.Windows.Forms.Button
    Friend WithEvents pl11 As System.Windows.Forms.Panel
    Friend WithEvents be11 As System.Windows.Forms.Button
    Friend WithEvents Bs11 As System.Windows.Forms.Button
    Friend WithEvents pl12 As System.Windows.Forms.Panel
    Friend WithEvents Be12 As System.Windows.Forms.Button
    Friend WithEvents bs12 As System.Windows.Forms.Button
    Friend WithEvents pl13 As System.Windows.Forms.Panel
    Friend WithEvents Be13 As System.Windows.Forms.Button
    Friend WithEvents bs13 As System.Windows.Forms.Button
    Friend WithEvents pl14 As System.Windows.Forms.Panel
    Friend WithEvents Be14 As System.Windows.Forms.Button
    Friend WithEvents bs14 As System.Windows.Forms.Button
    Friend WithEvents T_last As System.Windows.Forms.TextBox
    Friend WithEvents T_first As System.Windows.Forms.TextBox
    Friend WithEvents T_Sstart As System.Windows.Forms.TextBox
    Friend WithEvents T_top As System.Windows.Forms.TextBox
    Friend WithEvents T_left As System.Windows.Forms.TextBox
    Friend WithEvents T_year As System.Windows.Forms.TextBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents T_height As System.Windows.Forms.TextBox
    Friend WithEvents T_leftplus As System.Windows.Forms.TextBox
    Friend WithEvents T_topCell3 As System.Windows.Forms.TextBox
    Friend WithEvents T_topCell2 As System.Windows.Forms.TextBox
    Friend WithEvents T_topCell1 As System.Windows.Forms.TextBox
    Friend WithEvents T_Fontsize3 As System.Windows.Forms.TextBox
    Friend WithEvents T_fontsize2 As System.Windows.Forms.TextBox
    Friend WithEvents T_fontsize1 As System.Windows.Forms.TextBox
    Friend WithEvents t_fontname3 As System.Windows.Forms.TextBox
    Friend WithEvents T_fontname2 As System.Windows.Forms.TextBox
    Friend WithEvents T_fontname1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents B_Print As System.Windows.Forms.Button
    Friend WithEvents B_Preview As System.Windows.Forms.Button
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents Ck_bold3 As System.Windows.Forms.CheckBox
    Friend WithEvents Ck_bold2 As System.Windows.Forms.CheckBox
    Friend WithEvents Ck_bold1 As System.Windows.Forms.CheckBox
    Friend WithEvents T_align3 As System.Windows.Forms.TextBox
    Friend WithEvents T_align2 As System.Windows.Forms.TextBox
    Friend WithEvents T_align1 As System.Windows.Forms.TextBox
    Friend WithEvents B_clear2 As System.Windows.Forms.Button
    Friend WithEvents B_Fill As System.Windows.Forms.Button
    Friend WithEvents OP_mini2 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_mini1 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents B_save As System.Windows.Forms.Button
    Friend WithEvents Ck_date As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents T_fontsize4 As System.Windows.Forms.TextBox
    Friend WithEvents T_fontname4 As System.Windows.Forms.TextBox
    Friend WithEvents T_topcell4 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents T_align4 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
