<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class User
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(User))
        Me.G_userlist = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.T_uname = New System.Windows.Forms.TextBox()
        Me.T_uid = New System.Windows.Forms.TextBox()
        Me.T_upass = New System.Windows.Forms.TextBox()
        Me.T_ucompany = New System.Windows.Forms.TextBox()
        Me.T_uteam = New System.Windows.Forms.TextBox()
        Me.T_uwon = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.B_SaveUser = New System.Windows.Forms.Button()
        Me.B_Reg_User = New System.Windows.Forms.Button()
        Me.B_deleteuser = New System.Windows.Forms.Button()
        Me.T_upower = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.B_close = New System.Windows.Forms.Button()
        Me.T_serial = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'G_userlist
        '
        Me.G_userlist.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.G_userlist.FullRowSelect = True
        Me.G_userlist.Location = New System.Drawing.Point(12, 29)
        Me.G_userlist.MultiSelect = False
        Me.G_userlist.Name = "G_userlist"
        Me.G_userlist.Size = New System.Drawing.Size(195, 309)
        Me.G_userlist.TabIndex = 0
        Me.G_userlist.UseCompatibleStateImageBehavior = False
        Me.G_userlist.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = ""
        Me.ColumnHeader2.Width = 5
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Name"
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "등급"
        Me.ColumnHeader5.Width = 40
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "소속"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(213, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "사용자명"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(213, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ID"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(213, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 12)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Password"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(213, 139)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "회사명"
        '
        'T_uname
        '
        Me.T_uname.Location = New System.Drawing.Point(284, 27)
        Me.T_uname.Name = "T_uname"
        Me.T_uname.Size = New System.Drawing.Size(117, 21)
        Me.T_uname.TabIndex = 5
        '
        'T_uid
        '
        Me.T_uid.Location = New System.Drawing.Point(284, 54)
        Me.T_uid.Name = "T_uid"
        Me.T_uid.Size = New System.Drawing.Size(117, 21)
        Me.T_uid.TabIndex = 6
        '
        'T_upass
        '
        Me.T_upass.Location = New System.Drawing.Point(284, 81)
        Me.T_upass.Name = "T_upass"
        Me.T_upass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.T_upass.Size = New System.Drawing.Size(117, 21)
        Me.T_upass.TabIndex = 7
        '
        'T_ucompany
        '
        Me.T_ucompany.Location = New System.Drawing.Point(284, 136)
        Me.T_ucompany.Name = "T_ucompany"
        Me.T_ucompany.Size = New System.Drawing.Size(117, 21)
        Me.T_ucompany.TabIndex = 8
        '
        'T_uteam
        '
        Me.T_uteam.Location = New System.Drawing.Point(284, 163)
        Me.T_uteam.Name = "T_uteam"
        Me.T_uteam.Size = New System.Drawing.Size(117, 21)
        Me.T_uteam.TabIndex = 9
        '
        'T_uwon
        '
        Me.T_uwon.Location = New System.Drawing.Point(284, 190)
        Me.T_uwon.Name = "T_uwon"
        Me.T_uwon.Size = New System.Drawing.Size(117, 21)
        Me.T_uwon.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(213, 166)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 12)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "제품DB"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(213, 193)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 12)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "원료DB"
        '
        'B_SaveUser
        '
        Me.B_SaveUser.Image = CType(resources.GetObject("B_SaveUser.Image"), System.Drawing.Image)
        Me.B_SaveUser.Location = New System.Drawing.Point(298, 354)
        Me.B_SaveUser.Name = "B_SaveUser"
        Me.B_SaveUser.Size = New System.Drawing.Size(45, 25)
        Me.B_SaveUser.TabIndex = 14
        Me.B_SaveUser.UseVisualStyleBackColor = True
        '
        'B_Reg_User
        '
        Me.B_Reg_User.Location = New System.Drawing.Point(12, 356)
        Me.B_Reg_User.Name = "B_Reg_User"
        Me.B_Reg_User.Size = New System.Drawing.Size(92, 24)
        Me.B_Reg_User.TabIndex = 15
        Me.B_Reg_User.Text = "사용자 추가"
        Me.B_Reg_User.UseVisualStyleBackColor = True
        '
        'B_deleteuser
        '
        Me.B_deleteuser.Location = New System.Drawing.Point(112, 355)
        Me.B_deleteuser.Name = "B_deleteuser"
        Me.B_deleteuser.Size = New System.Drawing.Size(95, 25)
        Me.B_deleteuser.TabIndex = 16
        Me.B_deleteuser.Text = "사용자 삭제"
        Me.B_deleteuser.UseVisualStyleBackColor = True
        '
        'T_upower
        '
        Me.T_upower.Location = New System.Drawing.Point(284, 217)
        Me.T_upower.Name = "T_upower"
        Me.T_upower.Size = New System.Drawing.Size(38, 21)
        Me.T_upower.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(213, 220)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 12)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "사용자 등급"
        '
        'B_close
        '
        Me.B_close.Image = CType(resources.GetObject("B_close.Image"), System.Drawing.Image)
        Me.B_close.Location = New System.Drawing.Point(361, 354)
        Me.B_close.Name = "B_close"
        Me.B_close.Size = New System.Drawing.Size(47, 25)
        Me.B_close.TabIndex = 20
        Me.B_close.UseVisualStyleBackColor = True
        '
        'T_serial
        '
        Me.T_serial.Location = New System.Drawing.Point(74, 82)
        Me.T_serial.Name = "T_serial"
        Me.T_serial.Size = New System.Drawing.Size(117, 21)
        Me.T_serial.TabIndex = 21
        Me.T_serial.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(220, 266)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(170, 24)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "0~5 : 해당 평점 제품보기 가능" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    7: 사용자  관리 가능" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'User
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 394)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.B_close)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.T_upower)
        Me.Controls.Add(Me.B_deleteuser)
        Me.Controls.Add(Me.B_Reg_User)
        Me.Controls.Add(Me.B_SaveUser)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.T_uwon)
        Me.Controls.Add(Me.T_uteam)
        Me.Controls.Add(Me.T_ucompany)
        Me.Controls.Add(Me.T_upass)
        Me.Controls.Add(Me.T_uid)
        Me.Controls.Add(Me.T_uname)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.G_userlist)
        Me.Controls.Add(Me.T_serial)
        Me.Name = "User"
        Me.Text = " 사용자 등록/삭제/변경"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents G_userlist As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents T_uname As System.Windows.Forms.TextBox
    Friend WithEvents T_uid As System.Windows.Forms.TextBox
    Friend WithEvents T_upass As System.Windows.Forms.TextBox
    Friend WithEvents T_ucompany As System.Windows.Forms.TextBox
    Friend WithEvents T_uteam As System.Windows.Forms.TextBox
    Friend WithEvents T_uwon As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents B_SaveUser As System.Windows.Forms.Button
    Friend WithEvents B_Reg_User As System.Windows.Forms.Button
    Friend WithEvents B_deleteuser As System.Windows.Forms.Button
    Friend WithEvents T_upower As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents B_close As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents T_serial As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
End Class
