<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dbTrans
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call; on the finalizer path it is False,
        ' and managed members such as components are left alone.
        If disposing AndAlso components IsNot Nothing Then
            ' InitializeComponent never assigns components, so it stays Nothing here; the check
            ' keeps Dispose from throwing.
            components.Dispose()
        End If
        ' Runs whether or not disposing is True, so the base form's cleanup happens on both the
        ' Dispose and the finalizer paths.
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.t2 = New System.Windows.Forms.TextBox
        Me.t1 = New System.Windows.Forms.TextBox
        Me.t3 = New System.Windows.Forms.TextBox
        Me.B_wongen = New System.Windows.Forms.Button
        Me.B_wontrans = New System.Windows.Forms.Button
        Me.B_wonchem = New System.Windows.Forms.Button
        Me.B_ch_cost = New System.Windows.Forms.Button
        Me.B_newspec = New System.Windows.Forms.Button
        Me.B_chspec = New System.Windows.Forms.Button
        Me.B_chnspec = New System.Windows.Forms.Button
        Me.T_4 = New System.Windows.Forms.TextBox
        Me.B_nmaster = New System.Windows.Forms.Button
        Me.B_mmaster_trans = New System.Windows.Forms.Button
        Me.B_pinfotrans = New System.Windows.Forms.Button
        Me.B_N_mix = New System.Windows.Forms.Button
        Me.B_mix_trans = New System.Windows.Forms.Button
        Me.B_tans_smix = New System.Windows.Forms.Button
        Me.tw_recipe = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.B_p10 = New System.Windows.Forms.Button
        Me.T_sql_p = New System.Windows.Forms.TextBox
        Me.T_sql_w = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.T_5 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.B_semirecipe = New System.Windows.Forms.Button
        Me.B_semimix = New System.Windows.Forms.Button
        Me.B_semiqq = New System.Windows.Forms.Button
        Me.B_semipinfo = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.B_noHistory = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        't2
        '
        Me.t2.Location = New System.Drawing.Point(179, 121)
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(338, 21)
        Me.t2.TabIndex = 1
        '
        't1
        '
        Me.t1.Location = New System.Drawing.Point(23, 121)
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(100, 21)
        Me.t1.TabIndex = 2
        '
        't3
        '
        Me.t3.Location = New System.Drawing.Point(23, 150)
        Me.t3.Multiline = True
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(494, 126)
        Me.t3.TabIndex = 3
        '
        'B_wongen
        '
        Me.B_wongen.Location = New System.Drawing.Point(534, 282)
        Me.B_wongen.Name = "B_wongen"
        Me.B_wongen.Size = New System.Drawing.Size(125, 23)
        Me.B_wongen.TabIndex = 4
        Me.B_wongen.Text = "N_won_gen 생성"
        Me.B_wongen.UseVisualStyleBackColor = True
        '
        'B_wontrans
        '
        Me.B_wontrans.Location = New System.Drawing.Point(534, 311)
        Me.B_wontrans.Name = "B_wontrans"
        Me.B_wontrans.Size = New System.Drawing.Size(125, 23)
        Me.B_wontrans.TabIndex = 5
        Me.B_wontrans.Text = "won_gen 옮기기"
        Me.B_wontrans.UseVisualStyleBackColor = True
        '
        'B_wonchem
        '
        Me.B_wonchem.Location = New System.Drawing.Point(577, 364)
        Me.B_wonchem.Name = "B_wonchem"
        Me.B_wonchem.Size = New System.Drawing.Size(139, 23)
        Me.B_wonchem.TabIndex = 6
        Me.B_wonchem.Text = "won_chem 옮기기"
        Me.B_wonchem.UseVisualStyleBackColor = True
        '
        'B_ch_cost
        '
        Me.B_ch_cost.Location = New System.Drawing.Point(577, 393)
        Me.B_ch_cost.Name = "B_ch_cost"
        Me.B_ch_cost.Size = New System.Drawing.Size(139, 23)
        Me.B_ch_cost.TabIndex = 7
        Me.B_ch_cost.Text = "won_cost 옮기기"
        Me.B_ch_cost.UseVisualStyleBackColor = True
        '
        'B_newspec
        '
        Me.B_newspec.Location = New System.Drawing.Point(665, 282)
        Me.B_newspec.Name = "B_newspec"
        Me.B_newspec.Size = New System.Drawing.Size(120, 23)
        Me.B_newspec.TabIndex = 8
        Me.B_newspec.Text = "N_won_spec 생성"
        Me.B_newspec.UseVisualStyleBackColor = True
        '
        'B_chspec
        '
        Me.B_chspec.Location = New System.Drawing.Point(665, 311)
        Me.B_chspec.Name = "B_chspec"
        Me.B_chspec.Size = New System.Drawing.Size(120, 23)
        Me.B_chspec.TabIndex = 9
        Me.B_chspec.Text = "gen-> spec"
        Me.B_chspec.UseVisualStyleBackColor = True
        '
        'B_chnspec
        '
        Me.B_chnspec.Location = New System.Drawing.Point(577, 422)
        Me.B_chnspec.Name = "B_chnspec"
        Me.B_chnspec.Size = New System.Drawing.Size(139, 23)
        Me.B_chnspec.TabIndex = 10
        Me.B_chnspec.Text = "spec->nspec"
        Me.B_chnspec.UseCompatibleTextRendering = True
        Me.B_chnspec.UseVisualStyleBackColor = True
        '
        'T_4
        '
        Me.T_4.Location = New System.Drawing.Point(23, 282)
        Me.T_4.Multiline = True
        Me.T_4.Name = "T_4"
        Me.T_4.Size = New System.Drawing.Size(494, 117)
        Me.T_4.TabIndex = 11
        '
        'B_nmaster
        '
        Me.B_nmaster.Location = New System.Drawing.Point(534, 54)
        Me.B_nmaster.Name = "B_nmaster"
        Me.B_nmaster.Size = New System.Drawing.Size(112, 23)
        Me.B_nmaster.TabIndex = 12
        Me.B_nmaster.Text = "N_master 생성"
        Me.B_nmaster.UseVisualStyleBackColor = True
        '
        'B_mmaster_trans
        '
        Me.B_mmaster_trans.Location = New System.Drawing.Point(534, 83)
        Me.B_mmaster_trans.Name = "B_mmaster_trans"
        Me.B_mmaster_trans.Size = New System.Drawing.Size(112, 23)
        Me.B_mmaster_trans.TabIndex = 13
        Me.B_mmaster_trans.Text = "master 옮기기"
        Me.B_mmaster_trans.UseVisualStyleBackColor = True
        '
        'B_pinfotrans
        '
        Me.B_pinfotrans.Location = New System.Drawing.Point(534, 112)
        Me.B_pinfotrans.Name = "B_pinfotrans"
        Me.B_pinfotrans.Size = New System.Drawing.Size(112, 23)
        Me.B_pinfotrans.TabIndex = 14
        Me.B_pinfotrans.Text = "pinfo 옮기기"
        Me.B_pinfotrans.UseVisualStyleBackColor = True
        '
        'B_N_mix
        '
        Me.B_N_mix.Location = New System.Drawing.Point(710, 54)
        Me.B_N_mix.Name = "B_N_mix"
        Me.B_N_mix.Size = New System.Drawing.Size(100, 23)
        Me.B_N_mix.TabIndex = 15
        Me.B_N_mix.Text = "N_Mix 생성"
        Me.B_N_mix.UseVisualStyleBackColor = True
        '
        'B_mix_trans
        '
        Me.B_mix_trans.Location = New System.Drawing.Point(710, 83)
        Me.B_mix_trans.Name = "B_mix_trans"
        Me.B_mix_trans.Size = New System.Drawing.Size(100, 23)
        Me.B_mix_trans.TabIndex = 16
        Me.B_mix_trans.Text = "Mix 옮기기"
        Me.B_mix_trans.UseVisualStyleBackColor = True
        '
        'B_tans_smix
        '
        Me.B_tans_smix.Location = New System.Drawing.Point(534, 141)
        Me.B_tans_smix.Name = "B_tans_smix"
        Me.B_tans_smix.Size = New System.Drawing.Size(112, 23)
        Me.B_tans_smix.TabIndex = 17
        Me.B_tans_smix.Text = "S_recipe"
        Me.B_tans_smix.UseVisualStyleBackColor = True
        '
        'tw_recipe
        '
        Me.tw_recipe.Location = New System.Drawing.Point(534, 185)
        Me.tw_recipe.Name = "tw_recipe"
        Me.tw_recipe.Size = New System.Drawing.Size(112, 23)
        Me.tw_recipe.TabIndex = 18
        Me.tw_recipe.Text = "Tw_recipe"
        Me.tw_recipe.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(710, 141)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 23)
        Me.Button1.TabIndex = 20
        Me.Button1.Text = "T_recipe(원)"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'B_p10
        '
        Me.B_p10.Location = New System.Drawing.Point(534, 214)
        Me.B_p10.Name = "B_p10"
        Me.B_p10.Size = New System.Drawing.Size(112, 23)
        Me.B_p10.TabIndex = 21
        Me.B_p10.Text = "P10 옮기기"
        Me.B_p10.UseVisualStyleBackColor = True
        '
        'T_sql_p
        '
        Me.T_sql_p.Location = New System.Drawing.Point(23, 54)
        Me.T_sql_p.Name = "T_sql_p"
        Me.T_sql_p.Size = New System.Drawing.Size(494, 21)
        Me.T_sql_p.TabIndex = 22
        '
        'T_sql_w
        '
        Me.T_sql_w.Location = New System.Drawing.Point(23, 81)
        Me.T_sql_w.Name = "T_sql_w"
        Me.T_sql_w.Size = New System.Drawing.Size(494, 21)
        Me.T_sql_w.TabIndex = 23
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Gulim", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(462, 19)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "기존 DB을 새로운 형식으로 변환합니다 (사용금지)"
        '
        'T_5
        '
        Me.T_5.Location = New System.Drawing.Point(23, 405)
        Me.T_5.Multiline = True
        Me.T_5.Name = "T_5"
        Me.T_5.Size = New System.Drawing.Size(494, 146)
        Me.T_5.TabIndex = 25
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(725, 364)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(60, 23)
        Me.Button2.TabIndex = 26
        Me.Button2.Text = "ERPc"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'B_semirecipe
        '
        Me.B_semirecipe.Location = New System.Drawing.Point(652, 83)
        Me.B_semirecipe.Name = "B_semirecipe"
        Me.B_semirecipe.Size = New System.Drawing.Size(52, 23)
        Me.B_semirecipe.TabIndex = 27
        Me.B_semirecipe.Text = "Semi옮기기"
        Me.B_semirecipe.UseVisualStyleBackColor = True
        '
        'B_semimix
        '
        Me.B_semimix.Location = New System.Drawing.Point(816, 83)
        Me.B_semimix.Name = "B_semimix"
        Me.B_semimix.Size = New System.Drawing.Size(52, 23)
        Me.B_semimix.TabIndex = 28
        Me.B_semimix.Text = "Semi옮기기"
        Me.B_semimix.UseVisualStyleBackColor = True
        '
        'B_semiqq
        '
        Me.B_semiqq.Location = New System.Drawing.Point(816, 141)
        Me.B_semiqq.Name = "B_semiqq"
        Me.B_semiqq.Size = New System.Drawing.Size(52, 23)
        Me.B_semiqq.TabIndex = 29
        Me.B_semiqq.Text = "Semi옮기기"
        Me.B_semiqq.UseVisualStyleBackColor = True
        '
        'B_semipinfo
        '
        Me.B_semipinfo.Location = New System.Drawing.Point(652, 112)
        Me.B_semipinfo.Name = "B_semipinfo"
        Me.B_semipinfo.Size = New System.Drawing.Size(52, 23)
        Me.B_semipinfo.TabIndex = 30
        Me.B_semipinfo.Text = "pinfo 옮기기"
        Me.B_semipinfo.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(534, 479)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(138, 23)
        Me.Button3.TabIndex = 31
        Me.Button3.Text = "6000 ->e_val:3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'B_noHistory
        '
        Me.B_noHistory.Location = New System.Drawing.Point(678, 479)
        Me.B_noHistory.Name = "B_noHistory"
        Me.B_noHistory.Size = New System.Drawing.Size(138, 23)
        Me.B_noHistory.TabIndex = 32
        Me.B_noHistory.Text = "No_History"
        Me.B_noHistory.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(832, 282)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(125, 23)
        Me.Button4.TabIndex = 33
        Me.Button4.Text = "첨가물->flavor"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(832, 311)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(120, 23)
        Me.Button5.TabIndex = 34
        Me.Button5.Text = "첨가물-> spec"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(832, 340)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(120, 23)
        Me.Button6.TabIndex = 35
        Me.Button6.Text = "첨가물-> 가격"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(832, 369)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(120, 23)
        Me.Button7.TabIndex = 36
        Me.Button7.Text = "첨가물-> KFDA"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(534, 508)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(139, 23)
        Me.Button8.TabIndex = 37
        Me.Button8.Text = "density"
        Me.Button8.UseCompatibleTextRendering = True
        Me.Button8.UseVisualStyleBackColor = True
        '
        'dbTrans
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(938, 563)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.B_noHistory)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.B_semipinfo)
        Me.Controls.Add(Me.B_semiqq)
        Me.Controls.Add(Me.B_semimix)
        Me.Controls.Add(Me.B_semirecipe)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.T_5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.T_sql_w)
        Me.Controls.Add(Me.T_sql_p)
        Me.Controls.Add(Me.B_p10)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.tw_recipe)
        Me.Controls.Add(Me.B_tans_smix)
        Me.Controls.Add(Me.B_mix_trans)
        Me.Controls.Add(Me.B_N_mix)
        Me.Controls.Add(Me.B_pinfotrans)
        Me.Controls.Add(Me.B_mmaster_trans)
        Me.Controls.Add(Me.B_nmaster)
        Me.Controls.Add(Me.T_4)
        Me.Controls.Add(Me.B_chnspec)
        Me.Controls.Add(Me.B_chspec)
        Me.Controls.Add(Me.B_newspec)
        Me.Controls.Add(Me.B_ch_cost)
        Me.Controls.Add(Me.B_wonchem)
        Me.Controls.Add(Me.B_wontrans)
        Me.Controls.Add(Me.B_wongen)
        Me.Controls.Add(Me.t3)
        Me.Controls.Add(Me.t1)
        Me.Controls.Add(Me.t2)
        Me.Name = "dbTrans"
        Me.Text = "Form2"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class bind to these controls; renaming one
    ''' detaches its handler.
    ''' </summary>
    Friend WithEvents t2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' t1 shares the row at y = 121 with t2, so widening t1 past 156 pixels (179 − 23) makes it
    ''' overlap t2.
    ''' </summary>
    Friend WithEvents t1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' t3 spans x 23 to 517, the same right edge as t2 and the other wide text boxes, which leaves
    ''' the left column clear of the buttons that start at x 534.
    ''' </summary>
    Friend WithEvents t3 As System.Windows.Forms.TextBox
    Friend WithEvents B_wongen As System.Windows.Forms.Button
    Friend WithEvents B_wontrans As System.Windows.Forms.Button
    Friend WithEvents B_wonchem As System.Windows.Forms.Button
    Friend WithEvents B_ch_cost As System.Windows.Forms.Button
    Friend WithEvents B_newspec As System.Windows.Forms.Button
    Friend WithEvents B_chspec As System.Windows.Forms.Button
    Friend WithEvents B_chnspec As System.Windows.Forms.Button
    ''' <summary>
    ''' t3, T_4 and T_5 are stacked with 6-pixel gaps, and T_5 ends at y 551 (405 + 146), 12 pixels
    ''' above the 563-pixel client height.
    ''' </summary>
    Friend WithEvents T_4 As System.Windows.Forms.TextBox
    Friend WithEvents B_nmaster As System.Windows.Forms.Button
    Friend WithEvents B_mmaster_trans As System.Windows.Forms.Button
    Friend WithEvents B_pinfotrans As System.Windows.Forms.Button
    Friend WithEvents B_N_mix As System.Windows.Forms.Button
    Friend WithEvents B_mix_trans As System.Windows.Forms.Button
    Friend WithEvents B_tans_smix As System.Windows.Forms.Button
    Friend WithEvents tw_recipe As System.Windows.Forms.Button
    ''' <summary>
    ''' Button1 through Button8 keep their generic names, so only their Text captions, set in
    ''' InitializeComponent, tell them apart.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents B_p10 As System.Windows.Forms.Button
    ''' <summary>
    ''' T_sql_p and T_sql_w are single-line boxes under the heading label, above t1 and t2.
    ''' </summary>
    Friend WithEvents T_sql_p As System.Windows.Forms.TextBox
    Friend WithEvents T_sql_w As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents T_5 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' The Semi buttons are 52 pixels wide so they fit between the 534 and 710 button columns (652
    ''' + 52 = 704).
    ''' </summary>
    Friend WithEvents B_semirecipe As System.Windows.Forms.Button
    Friend WithEvents B_semimix As System.Windows.Forms.Button
    Friend WithEvents B_semiqq As System.Windows.Forms.Button
    Friend WithEvents B_semipinfo As System.Windows.Forms.Button
    ''' <summary>
    ''' Button3 and B_noHistory share y = 479, and Button8 sits below Button3 at y = 508, near the
    ''' bottom of the form.
    ''' </summary>
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents B_noHistory As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
End Class
