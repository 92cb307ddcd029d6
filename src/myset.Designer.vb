<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mySet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mySet))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.G_set = New System.Windows.Forms.DataGridView
        Me.B_Saveset = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.B_changePass = New System.Windows.Forms.Button
        Me.T_pass2 = New System.Windows.Forms.TextBox
        Me.T_pass1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.B_close = New System.Windows.Forms.Button
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.G_set, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'G_set
        '
        Me.G_set.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.G_set.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.G_set.Location = New System.Drawing.Point(24, 26)
        Me.G_set.Name = "G_set"
        Me.G_set.RowHeadersVisible = False
        Me.G_set.RowTemplate.Height = 21
        Me.G_set.Size = New System.Drawing.Size(359, 436)
        Me.G_set.TabIndex = 0
        '
        'B_Saveset
        '
        Me.B_Saveset.Image = CType(resources.GetObject("B_Saveset.Image"), System.Drawing.Image)
        Me.B_Saveset.Location = New System.Drawing.Point(407, 270)
        Me.B_Saveset.Name = "B_Saveset"
        Me.B_Saveset.Size = New System.Drawing.Size(52, 30)
        Me.B_Saveset.TabIndex = 1
        Me.B_Saveset.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.B_changePass)
        Me.GroupBox1.Controls.Add(Me.T_pass2)
        Me.GroupBox1.Controls.Add(Me.T_pass1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(399, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(154, 134)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "암호변경"
        '
        'B_changePass
        '
        Me.B_changePass.Location = New System.Drawing.Point(58, 94)
        Me.B_changePass.Name = "B_changePass"
        Me.B_changePass.Size = New System.Drawing.Size(73, 24)
        Me.B_changePass.TabIndex = 6
        Me.B_changePass.Text = "암호변경"
        Me.B_changePass.UseVisualStyleBackColor = True
        '
        'T_pass2
        '
        Me.T_pass2.Location = New System.Drawing.Point(53, 53)
        Me.T_pass2.Name = "T_pass2"
        Me.T_pass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.T_pass2.Size = New System.Drawing.Size(78, 21)
        Me.T_pass2.TabIndex = 5
        '
        'T_pass1
        '
        Me.T_pass1.Location = New System.Drawing.Point(53, 26)
        Me.T_pass1.Name = "T_pass1"
        Me.T_pass1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.T_pass1.Size = New System.Drawing.Size(78, 21)
        Me.T_pass1.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "확 인"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "새암호"
        '
        'B_close
        '
        Me.B_close.Image = CType(resources.GetObject("B_close.Image"), System.Drawing.Image)
        Me.B_close.Location = New System.Drawing.Point(501, 270)
        Me.B_close.Name = "B_close"
        Me.B_close.Size = New System.Drawing.Size(52, 30)
        Me.B_close.TabIndex = 3
        Me.B_close.UseVisualStyleBackColor = True
        '
        'Column1
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column1.FillWeight = 140.0!
        Me.Column1.HeaderText = "항목"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 120
        '
        'Column2
        '
        Me.Column2.HeaderText = "설정"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 60
        '
        'Column3
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column3.HeaderText = "환율"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 80
        '
        'Column4
        '
        Me.Column4.HeaderText = "적용"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 80
        '
        'mySet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(565, 474)
        Me.Controls.Add(Me.B_close)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.B_Saveset)
        Me.Controls.Add(Me.G_set)
        Me.Name = "mySet"
        Me.Text = "mySet"
        CType(Me.G_set, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents G_set As System.Windows.Forms.DataGridView
    Friend WithEvents B_Saveset As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents B_changePass As System.Windows.Forms.Button
    Friend WithEvents T_pass2 As System.Windows.Forms.TextBox
    Friend WithEvents T_pass1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents B_close As System.Windows.Forms.Button
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
