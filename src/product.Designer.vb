Partial Class product
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim 사용자관리ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Dim DB변경ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Dim ToolStrip_changePinfo As System.Windows.Forms.ToolStripMenuItem
        Dim ToolStrip_delhistory As System.Windows.Forms.ToolStripMenuItem
        Dim ms_delete_selnow As System.Windows.Forms.ToolStripMenuItem
        Dim Excel_short As System.Windows.Forms.ToolStripMenuItem
        Dim Paste_selection As System.Windows.Forms.ToolStripMenuItem
        Dim Paste_all As System.Windows.Forms.ToolStripMenuItem
        Dim ERPCode0 As System.Windows.Forms.ToolStripMenuItem
        Dim ERPcode2 As System.Windows.Forms.ToolStripMenuItem
        Dim 배합비지우기 As System.Windows.Forms.ToolStripMenuItem
        Dim B_Save_Pspec As System.Windows.Forms.Button
        Dim B_excel_label As System.Windows.Forms.Button
        Dim B_Excel_Nutrtion As System.Windows.Forms.Button
        Dim ColumnHeader13 As System.Windows.Forms.ColumnHeader
        Dim ColumnHeader14 As System.Windows.Forms.ColumnHeader
        Dim ColumnHeader15 As System.Windows.Forms.ColumnHeader
        Dim Column49 As New System.Windows.Forms.DataGridViewTextBoxColumn
        Dim ColumnHeader16 As System.Windows.Forms.ColumnHeader
        Dim ColumnHeader17 As System.Windows.Forms.ColumnHeader
        Dim ColumnHeader33 As System.Windows.Forms.ColumnHeader
        Dim ColumnHeader39 As System.Windows.Forms.ColumnHeader
        Dim ColumnHeader40 As System.Windows.Forms.ColumnHeader
        Dim ColumnHeader41 As System.Windows.Forms.ColumnHeader
        Dim ColumnHeader42 As System.Windows.Forms.ColumnHeader
        Dim ColumnHeader43 As System.Windows.Forms.ColumnHeader
        Me.Menu_Top = New System.Windows.Forms.MenuStrip
        Me.TS_Menu = New System.Windows.Forms.ToolStripMenuItem
        Me.Sp_1of1 = New System.Windows.Forms.SplitContainer
        Me.Right_Main = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.pro2 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox
        Me.P_m_content = New System.Windows.Forms.Panel
        Me.Split_mix = New System.Windows.Forms.SplitContainer
        Me.g_1 = New System.Windows.Forms.DataGridView
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.T_mix_rno = New System.Windows.Forms.TextBox
        Me.RecipeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewProductToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip_delproduct = New System.Windows.Forms.ToolStripMenuItem
        Me.IngredientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpTopicsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VisitWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Menu_recipe = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Tool_mix_Insert = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_Mix_delete = New System.Windows.Forms.ToolStripMenuItem
        Me.L_status = New System.Windows.Forms.Label
        Me.Left_Main = New System.Windows.Forms.TabControl
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.T_Pno = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.T_findproduct = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.G_More = New System.Windows.Forms.DataGridView
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.T_mix_name = New System.Windows.Forms.TextBox
        Me.G_Pack = New System.Windows.Forms.DataGridView
        Me.g_Fac = New System.Windows.Forms.DataGridView
        Me.T_pname = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.TL_auto_ingre = New System.Windows.Forms.TextBox
        Me.TL_ingredient = New System.Windows.Forms.TextBox
        Me.g_Label = New System.Windows.Forms.DataGridView
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.TL_auto_nutri = New System.Windows.Forms.TextBox
        Me.TL_nutrient = New System.Windows.Forms.TextBox
        Me.G_Nutri = New System.Windows.Forms.DataGridView
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Gr_Tank = New System.Windows.Forms.GroupBox
        Me.Op_Calc2 = New System.Windows.Forms.CheckBox
        Me.Op_Calc1 = New System.Windows.Forms.CheckBox
        Me.T_upPct = New System.Windows.Forms.TextBox
        Me.T_MixLoss = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.TL_form = New System.Windows.Forms.TextBox
        Me.TL_process = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.G_Pspec = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Table_History = New System.Windows.Forms.TableLayoutPanel
        Me.L_mixHistory = New System.Windows.Forms.ListView
        Me.cl_his_code = New System.Windows.Forms.ColumnHeader
        Me.cl_his_no = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.TableLayout_r_2_1 = New System.Windows.Forms.TableLayoutPanel
        Me.CK_view1 = New System.Windows.Forms.CheckBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Ck_delwater = New System.Windows.Forms.CheckBox
        Me.Ck_yield = New System.Windows.Forms.CheckBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.B_sort2 = New System.Windows.Forms.Button
        Me.B_delWon = New System.Windows.Forms.Button
        Me.B_unDo = New System.Windows.Forms.Button
        Me.Tab_wonadd = New System.Windows.Forms.TabControl
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.Label23 = New System.Windows.Forms.Label
        Me.Code_In = New System.Windows.Forms.TextBox
        Me.B_close = New System.Windows.Forms.Button
        Me.원료명ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Ms_wname1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ms_wname2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ms_wname3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ms_wname5 = New System.Windows.Forms.ToolStripMenuItem
        Me.적용단가ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Ms_wcost1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ms_wcost2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ms_wcost3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ms_wcost4 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ms_wcost5 = New System.Windows.Forms.ToolStripMenuItem
        Me.G_temp = New System.Windows.Forms.DataGridView
        Me.Panel_p_2_4 = New System.Windows.Forms.Panel
        Me.Ck_Vol = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.T_SeMi = New System.Windows.Forms.TextBox
        Me.T_mixno = New System.Windows.Forms.TextBox
        Me.G_s = New System.Windows.Forms.DataGridView
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.T_pYield = New System.Windows.Forms.TextBox
        Me.Op_Calc0 = New System.Windows.Forms.CheckBox
        Me.T_Tank = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.T_title2 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TL_cook = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.G_pInfo = New System.Windows.Forms.DataGridView
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TL_history = New System.Windows.Forms.TextBox
        Me.CK_view2 = New System.Windows.Forms.CheckBox
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.PN_Login = New System.Windows.Forms.Panel
        Me.B_login = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Passin = New System.Windows.Forms.TextBox
        Me.T_Sabun = New System.Windows.Forms.TextBox
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.B_P_search = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.T_class = New System.Windows.Forms.TextBox
        Me.T_price2 = New System.Windows.Forms.TextBox
        Me.T_sales = New System.Windows.Forms.TextBox
        Me.T_eval = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.L_Product = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.Col_pro_name = New System.Windows.Forms.ColumnHeader
        Me.Col_pro_class = New System.Windows.Forms.ColumnHeader
        Me.Col_pro_title = New System.Windows.Forms.ColumnHeader
        Me.Col_pro_no = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.LogOutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label37 = New System.Windows.Forms.Label
        Me.Lb_mixWater = New System.Windows.Forms.Label
        Me.List_won = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Tab_selMix = New System.Windows.Forms.TabControl
        Me.Tb_Mname2 = New System.Windows.Forms.TabPage
        Me.TableLayout_SelR = New System.Windows.Forms.TableLayoutPanel
        Me.Tb_Mname3 = New System.Windows.Forms.TabPage
        Me.Tb_Mname4 = New System.Windows.Forms.TabPage
        Me.Tb_Mname5 = New System.Windows.Forms.TabPage
        Me.Tb_Mname6 = New System.Windows.Forms.TabPage
        Me.Tb_Mname7 = New System.Windows.Forms.TabPage
        Me.Label16 = New System.Windows.Forms.Label
        Me.Tb_Mname8 = New System.Windows.Forms.TabPage
        Me.Tb_Mname9 = New System.Windows.Forms.TabPage
        Me.TB_Mname1 = New System.Windows.Forms.TabPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.B_login_cancel = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.T_pwt = New System.Windows.Forms.TextBox
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.B_insertline = New System.Windows.Forms.Button
        Me.T_wonNo = New System.Windows.Forms.TextBox
        Me.T_nodigit = New System.Windows.Forms.NumericUpDown
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_changemixname = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Mix이름변경ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.T_price = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.저장ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Op_Dollar = New System.Windows.Forms.CheckBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.끝내기ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.B_20 = New System.Windows.Forms.Button
        Me.T_Total = New System.Windows.Forms.TextBox
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.B_20class = New System.Windows.Forms.Button
        Me.B_20new = New System.Windows.Forms.Button
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.배합복사ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.배합붙이기ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.List_won_s = New System.Windows.Forms.ListView
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader
        Me.P_G_S = New System.Windows.Forms.Panel
        Me.Ms_wname4 = New System.Windows.Forms.ToolStripMenuItem
        Me.B_closesemi = New System.Windows.Forms.Button
        Me.Panel_semi = New System.Windows.Forms.Panel
        Me.B_SearchWa = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Code_in_s = New System.Windows.Forms.TextBox
        Me.Excel로보내기ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.실험배합표추가ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.신제품등록ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Tool_mix_set100 = New System.Windows.Forms.ToolStripMenuItem
        Me.B_sort_P = New System.Windows.Forms.Button
        Me.T_Find_Pro2 = New System.Windows.Forms.TextBox
        Me.L_mixhistory2 = New System.Windows.Forms.ListView
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader
        Me.L_product2 = New System.Windows.Forms.ListView
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader
        Me.Label8 = New System.Windows.Forms.Label
        Me.B_search2 = New System.Windows.Forms.Button
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.B_Dis_nutri = New System.Windows.Forms.Button
        Me.T_noDigit2 = New System.Windows.Forms.NumericUpDown
        Me.Label20 = New System.Windows.Forms.Label
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Column36 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column47 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.G_more_now = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Gm_Mean = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GM_pro = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column32 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.label_pct = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column34 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column35 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.B_pInfo_Copy = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.B_pinfo_paste = New System.Windows.Forms.Button
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader37 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader38 = New System.Windows.Forms.ColumnHeader
        Me.제품2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabPage17 = New System.Windows.Forms.TabPage
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.B_Img_add = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.TabPage18 = New System.Windows.Forms.TabPage
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.T_Mixdensity = New System.Windows.Forms.TextBox
        Me.CK_wsearch = New System.Windows.Forms.CheckBox
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.wadd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.wadd2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GM_kg = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GM_cost = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Gm_Code = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.G1_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mt1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mT2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mT3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mT4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mT5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mT6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GM_ratio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GM_delta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ma1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ma2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ma3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ma4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ma7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CK_wsearch2 = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.B_10class = New System.Windows.Forms.Button
        Me.B_10pro_ing = New System.Windows.Forms.Button
        Me.Mixbind = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Gp_total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GP_mix1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GP_mix2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GP_mix3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Gp_mix4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GP_mix5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.B_recipeAdd = New System.Windows.Forms.Button
        Me.B_recipedelete = New System.Windows.Forms.Button
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.Gbox_view = New System.Windows.Forms.GroupBox
        Me.RB_view3 = New System.Windows.Forms.RadioButton
        Me.Rb_view2 = New System.Windows.Forms.RadioButton
        Me.Rb_view1 = New System.Windows.Forms.RadioButton
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column37 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column38 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column39 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column40 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column41 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column42 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column43 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column44 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column45 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column46 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column31 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column33 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column48 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column52 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.B_label_fac = New System.Windows.Forms.Button
        Me.B_label_lab = New System.Windows.Forms.Button
        Me.T_Mtyield = New System.Windows.Forms.TextBox
        Me.T_P_water = New System.Windows.Forms.TextBox
        Me.T_Find_Title = New System.Windows.Forms.TextBox
        Me.T_Find_code2 = New System.Windows.Forms.TextBox
        Me.T_Find_concept = New System.Windows.Forms.TextBox
        Me.T_Find_flavor = New System.Windows.Forms.TextBox
        Me.T_Find_code1 = New System.Windows.Forms.TextBox
        Me.T_Mcomment1 = New System.Windows.Forms.TextBox
        Me.T_Mcomment2 = New System.Windows.Forms.TextBox
        Me.T_P_produc = New System.Windows.Forms.TextBox
        Me.Ck_tyield = New System.Windows.Forms.CheckBox
        Me.L_Mix_Rhistory = New System.Windows.Forms.ListView
        Me.T_concept = New System.Windows.Forms.TextBox
        Me.T_flavor = New System.Windows.Forms.TextBox
        Me.Gr_tyield = New System.Windows.Forms.GroupBox
        사용자관리ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        DB변경ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        ToolStrip_changePinfo = New System.Windows.Forms.ToolStripMenuItem
        ToolStrip_delhistory = New System.Windows.Forms.ToolStripMenuItem
        ms_delete_selnow = New System.Windows.Forms.ToolStripMenuItem
        Excel_short = New System.Windows.Forms.ToolStripMenuItem
        Paste_selection = New System.Windows.Forms.ToolStripMenuItem
        Paste_all = New System.Windows.Forms.ToolStripMenuItem
        ERPCode0 = New System.Windows.Forms.ToolStripMenuItem
        ERPcode2 = New System.Windows.Forms.ToolStripMenuItem
        배합비지우기 = New System.Windows.Forms.ToolStripMenuItem
        B_Save_Pspec = New System.Windows.Forms.Button
        B_excel_label = New System.Windows.Forms.Button
        B_Excel_Nutrtion = New System.Windows.Forms.Button
        ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        ColumnHeader33 = New System.Windows.Forms.ColumnHeader
        ColumnHeader39 = New System.Windows.Forms.ColumnHeader
        ColumnHeader40 = New System.Windows.Forms.ColumnHeader
        ColumnHeader41 = New System.Windows.Forms.ColumnHeader
        ColumnHeader42 = New System.Windows.Forms.ColumnHeader
        ColumnHeader43 = New System.Windows.Forms.ColumnHeader
        Me.Sp_1of1.Panel1.SuspendLayout()
        Me.Sp_1of1.Panel2.SuspendLayout()
        Me.Sp_1of1.SuspendLayout()
        Me.Left_Main.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Table_History.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        CType(Me.G_temp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PN_Login.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Right_Main.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Tab_selMix.SuspendLayout()
        Me.TB_Mname1.SuspendLayout()
        Me.Tb_Mname2.SuspendLayout()
        Me.Tb_Mname3.SuspendLayout()
        Me.Tb_Mname4.SuspendLayout()
        Me.Tb_Mname5.SuspendLayout()
        Me.Tb_Mname6.SuspendLayout()
        Me.Tb_Mname7.SuspendLayout()
        Me.Tb_Mname8.SuspendLayout()
        Me.Tb_Mname9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TableLayout_r_2_1.SuspendLayout()
        Me.Split_mix.Panel1.SuspendLayout()
        Me.Split_mix.Panel2.SuspendLayout()
        Me.Split_mix.SuspendLayout()
        Me.Tab_wonadd.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        CType(Me.g_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.P_m_content.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.T_nodigit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.Gr_Tank.SuspendLayout()
        Me.Gr_tyield.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Gbox_view.SuspendLayout()
        Me.TableLayout_SelR.SuspendLayout()
        CType(Me.G_More, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pro2.SuspendLayout()
        Me.P_G_S.SuspendLayout()
        Me.Panel_semi.SuspendLayout()
        CType(Me.G_s, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_p_2_4.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.G_pInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.G_Pspec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.G_Pack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.g_Fac, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.T_noDigit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        CType(Me.g_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.G_Nutri, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage17.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Menu_Top.SuspendLayout()
        Me.Menu_recipe.SuspendLayout()
        Me.menu_changemixname.SuspendLayout()
        Me.SuspendLayout()
        '
        'Sp_1of1
        '
        Me.Sp_1of1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Sp_1of1.Name = "Sp_1of1"
        '
        'Sp_1of1.Panel1
        '
        Me.Sp_1of1.Panel1.Controls.Add(Me.Left_Main)
        Me.Sp_1of1.Panel1.Controls.Add(Me.PN_Login)
        '
        'Sp_1of1.Panel2
        '
        Me.Sp_1of1.Panel2.Controls.Add(Me.Right_Main)
        Me.Sp_1of1.Size = New System.Drawing.Size(1210, 796)
        Me.Sp_1of1.SplitterDistance = 320
        '
        'Left_Main
        '
        Me.Left_Main.Controls.Add(Me.TabPage4)
        Me.Left_Main.Controls.Add(Me.TabPage2)
        Me.Left_Main.Controls.Add(Me.TabPage3)
        Me.Left_Main.Controls.Add(Me.TabPage11)
        Me.Left_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Left_Main.Name = "Left_Main"
        Me.Left_Main.Size = New System.Drawing.Size(320, 796)
        Me.Left_Main.Visible = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.L_Product)
        Me.TabPage4.Controls.Add(Me.Panel2)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "제품"
        '
        'L_Product
        '
        Me.L_Product.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader4, Me.Col_pro_name, Me.Col_pro_class, Me.Col_pro_no, Me.Col_pro_title, Me.ColumnHeader18, Me.ColumnHeader36, Me.ColumnHeader37, Me.ColumnHeader38})
        Me.L_Product.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_Product.FullRowSelect = True
        Me.L_Product.Name = "L_Product"
        Me.L_Product.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Pcode"
        Me.ColumnHeader1.Width = 45
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Price"
        Me.ColumnHeader4.Width = 40
        '
        'Col_pro_name
        '
        Me.Col_pro_name.Text = "Product Name"
        Me.Col_pro_name.Width = 133
        '
        'Col_pro_class
        '
        Me.Col_pro_class.Text = "분 류"
        Me.Col_pro_class.Width = 60
        '
        'Col_pro_no
        '
        Me.Col_pro_no.Text = "No"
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
        Me.ColumnHeader18.Width = 60
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "컨 셉"
        Me.ColumnHeader36.Width = 60
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Text = "평점"
        Me.ColumnHeader37.Width = 40
        '
        'ColumnHeader38
        '
        Me.ColumnHeader38.Text = "원료비"
        Me.ColumnHeader38.Width = 50
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.T_findproduct)
        Me.Panel2.Controls.Add(Me.B_P_search)
        Me.Panel2.Controls.Add(Me.T_Pno)
        Me.Panel2.Controls.Add(Me.Label47)
        Me.Panel2.Controls.Add(Me.T_Find_code1)
        Me.Panel2.Controls.Add(Me.T_Find_Title)
        Me.Panel2.Controls.Add(Me.T_Find_code2)
        Me.Panel2.Controls.Add(Me.T_Find_concept)
        Me.Panel2.Controls.Add(Me.T_Find_flavor)
        Me.Panel2.Controls.Add(Me.B_20)
        Me.Panel2.Controls.Add(Me.B_20new)
        Me.Panel2.Controls.Add(Me.B_20class)
        Me.Panel2.Controls.Add(Me.B_10class)
        Me.Panel2.Controls.Add(Me.B_10pro_ing)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(300, 108)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "제품명"
        '
        'T_findproduct
        '
        Me.T_findproduct.Location = New System.Drawing.Point(50, 4)
        Me.T_findproduct.Name = "T_findproduct"
        Me.T_findproduct.Size = New System.Drawing.Size(140, 21)
        '
        'B_P_search
        '
        Me.B_P_search.Location = New System.Drawing.Point(194, 3)
        Me.B_P_search.Name = "B_P_search"
        Me.B_P_search.Size = New System.Drawing.Size(50, 23)
        Me.B_P_search.Text = "검색"
        '
        'T_Pno
        '
        Me.T_Pno.Location = New System.Drawing.Point(248, 4)
        Me.T_Pno.Name = "T_Pno"
        Me.T_Pno.Size = New System.Drawing.Size(45, 21)
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(4, 31)
        Me.Label47.Name = "Label47"
        Me.Label47.Text = "코드 / 이력명 / 이력코드 / 컨셉 / 향"
        '
        'T_Find_code1
        '
        Me.T_Find_code1.Location = New System.Drawing.Point(4, 47)
        Me.T_Find_code1.Name = "T_Find_code1"
        Me.T_Find_code1.Size = New System.Drawing.Size(56, 21)
        '
        'T_Find_Title
        '
        Me.T_Find_Title.Location = New System.Drawing.Point(62, 47)
        Me.T_Find_Title.Name = "T_Find_Title"
        Me.T_Find_Title.Size = New System.Drawing.Size(56, 21)
        '
        'T_Find_code2
        '
        Me.T_Find_code2.Location = New System.Drawing.Point(120, 47)
        Me.T_Find_code2.Name = "T_Find_code2"
        Me.T_Find_code2.Size = New System.Drawing.Size(56, 21)
        '
        'T_Find_concept
        '
        Me.T_Find_concept.Location = New System.Drawing.Point(178, 47)
        Me.T_Find_concept.Name = "T_Find_concept"
        Me.T_Find_concept.Size = New System.Drawing.Size(56, 21)
        '
        'T_Find_flavor
        '
        Me.T_Find_flavor.Location = New System.Drawing.Point(236, 47)
        Me.T_Find_flavor.Name = "T_Find_flavor"
        Me.T_Find_flavor.Size = New System.Drawing.Size(56, 21)
        '
        'B_20
        '
        Me.B_20.Location = New System.Drawing.Point(4, 75)
        Me.B_20.Name = "B_20"
        Me.B_20.Size = New System.Drawing.Size(56, 25)
        Me.B_20.Text = "자주"
        '
        'B_20new
        '
        Me.B_20new.Location = New System.Drawing.Point(62, 75)
        Me.B_20new.Name = "B_20new"
        Me.B_20new.Size = New System.Drawing.Size(56, 25)
        Me.B_20new.Text = "최근"
        '
        'B_20class
        '
        Me.B_20class.Location = New System.Drawing.Point(120, 75)
        Me.B_20class.Name = "B_20class"
        Me.B_20class.Size = New System.Drawing.Size(56, 25)
        Me.B_20class.Text = "분류"
        '
        'B_10class
        '
        Me.B_10class.Location = New System.Drawing.Point(178, 75)
        Me.B_10class.Name = "B_10class"
        Me.B_10class.Size = New System.Drawing.Size(56, 25)
        Me.B_10class.Text = "분류2"
        '
        'B_10pro_ing
        '
        Me.B_10pro_ing.Location = New System.Drawing.Point(236, 75)
        Me.B_10pro_ing.Name = "B_10pro_ing"
        Me.B_10pro_ing.Size = New System.Drawing.Size(56, 25)
        Me.B_10pro_ing.Text = "판매"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Table_History)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "이력"
        '
        'Table_History
        '
        Me.Table_History.ColumnCount = 1
        Me.Table_History.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Table_History.Controls.Add(Me.L_mixHistory, 0, 0)
        Me.Table_History.Controls.Add(Me.L_Mix_Rhistory, 0, 1)
        Me.Table_History.Controls.Add(Me.Panel14, 0, 2)
        Me.Table_History.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Table_History.Name = "Table_History"
        Me.Table_History.RowCount = 3
        Me.Table_History.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.Table_History.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.Table_History.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        '
        'L_mixHistory
        '
        Me.L_mixHistory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.cl_his_code, Me.cl_his_no, Me.ColumnHeader3, Me.ColumnHeader12, Me.ColumnHeader2, Me.ColumnHeader5, Me.ColumnHeader20, ColumnHeader13, ColumnHeader14})
        Me.L_mixHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_mixHistory.FullRowSelect = True
        Me.L_mixHistory.Name = "L_mixHistory"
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
        Me.cl_his_no.Width = 45
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "이력명"
        Me.ColumnHeader3.Width = 110
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "코드/생산"
        Me.ColumnHeader12.Width = 70
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "컨셉/특징"
        Me.ColumnHeader2.Width = 80
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "변경일"
        Me.ColumnHeader5.Width = 60
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "등록일"
        Me.ColumnHeader20.Width = 60
        '
        'ColumnHeader13
        '
        ColumnHeader13.Text = "담당자"
        ColumnHeader13.Width = 50
        '
        'ColumnHeader14
        '
        ColumnHeader14.Text = "판매"
        ColumnHeader14.Width = 40
        '
        'L_Mix_Rhistory
        '
        Me.L_Mix_Rhistory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {ColumnHeader15, ColumnHeader16, ColumnHeader17, ColumnHeader33, ColumnHeader39, ColumnHeader40, ColumnHeader41, ColumnHeader42, ColumnHeader43})
        Me.L_Mix_Rhistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_Mix_Rhistory.FullRowSelect = True
        Me.L_Mix_Rhistory.Name = "L_Mix_Rhistory"
        Me.L_Mix_Rhistory.View = System.Windows.Forms.View.Details
        AddHandler Me.L_Mix_Rhistory.MouseClick, AddressOf Me.L_Mix_Rhistory_MouseClick
        '
        'ColumnHeader15
        '
        ColumnHeader15.Text = "Code"
        ColumnHeader15.Width = 0
        '
        'ColumnHeader16
        '
        ColumnHeader16.Text = "No"
        ColumnHeader16.Width = 45
        '
        'ColumnHeader17
        '
        ColumnHeader17.Text = "이력명"
        ColumnHeader17.Width = 110
        '
        'ColumnHeader33
        '
        ColumnHeader33.Text = "코드/생산"
        ColumnHeader33.Width = 70
        '
        'ColumnHeader39
        '
        ColumnHeader39.Text = "컨셉/특징"
        ColumnHeader39.Width = 80
        '
        'ColumnHeader40
        '
        ColumnHeader40.Text = "변경일"
        ColumnHeader40.Width = 60
        '
        'ColumnHeader41
        '
        ColumnHeader41.Text = "등록일"
        ColumnHeader41.Width = 60
        '
        'ColumnHeader42
        '
        ColumnHeader42.Text = "담당자"
        ColumnHeader42.Width = 50
        '
        'ColumnHeader43
        '
        ColumnHeader43.Text = "판매"
        ColumnHeader43.Width = 40
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.B_recipeAdd)
        Me.Panel14.Controls.Add(Me.B_recipedelete)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel14.Name = "Panel14"
        '
        'B_recipeAdd
        '
        Me.B_recipeAdd.Location = New System.Drawing.Point(3, 3)
        Me.B_recipeAdd.Name = "B_recipeAdd"
        Me.B_recipeAdd.Size = New System.Drawing.Size(100, 25)
        Me.B_recipeAdd.Text = "실험배합추가"
        '
        'B_recipedelete
        '
        Me.B_recipedelete.Location = New System.Drawing.Point(106, 3)
        Me.B_recipedelete.Name = "B_recipedelete"
        Me.B_recipedelete.Size = New System.Drawing.Size(100, 25)
        Me.B_recipedelete.Text = "이력삭제"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.RichTextBox2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "메모"
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox2.Name = "RichTextBox2"
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.G_temp)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Text = "Profile"
        '
        'G_temp
        '
        Me.G_temp.AllowUserToAddRows = False
        Me.G_temp.AllowUserToDeleteRows = False
        Me.G_temp.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column4, Me.DataGridViewTextBoxColumn23, Me.Column52})
        Me.G_temp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.G_temp.Name = "G_temp"
        Me.G_temp.RowHeadersVisible = False
        '
        'Column4
        '
        Me.Column4.HeaderText = " "
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 60
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = " "
        Me.DataGridViewTextBoxColumn23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn23.Width = 60
        '
        'Column52
        '
        Me.Column52.HeaderText = " "
        Me.Column52.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column52.Width = 100
        '
        'PN_Login
        '
        Me.PN_Login.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PN_Login.Controls.Add(Me.Label4)
        Me.PN_Login.Controls.Add(Me.T_Sabun)
        Me.PN_Login.Controls.Add(Me.Label5)
        Me.PN_Login.Controls.Add(Me.Passin)
        Me.PN_Login.Controls.Add(Me.Panel6)
        Me.PN_Login.Location = New System.Drawing.Point(10, 10)
        Me.PN_Login.Name = "PN_Login"
        Me.PN_Login.Size = New System.Drawing.Size(290, 120)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "사번"
        '
        'T_Sabun
        '
        Me.T_Sabun.Location = New System.Drawing.Point(60, 12)
        Me.T_Sabun.Name = "T_Sabun"
        Me.T_Sabun.Size = New System.Drawing.Size(120, 21)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "암호"
        '
        'Passin
        '
        Me.Passin.Location = New System.Drawing.Point(60, 42)
        Me.Passin.Name = "Passin"
        Me.Passin.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Passin.Size = New System.Drawing.Size(120, 21)
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.B_login)
        Me.Panel6.Controls.Add(Me.B_login_cancel)
        Me.Panel6.Location = New System.Drawing.Point(60, 75)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(200, 30)
        '
        'B_login
        '
        Me.B_login.Location = New System.Drawing.Point(0, 0)
        Me.B_login.Name = "B_login"
        Me.B_login.Text = "Log In"
        '
        'B_login_cancel
        '
        Me.B_login_cancel.Location = New System.Drawing.Point(80, 0)
        Me.B_login_cancel.Name = "B_login_cancel"
        Me.B_login_cancel.Text = "취소"
        '
        'Right_Main
        '
        Me.Right_Main.Controls.Add(Me.TabPage1)
        Me.Right_Main.Controls.Add(Me.pro2)
        Me.Right_Main.Controls.Add(Me.TabPage5)
        Me.Right_Main.Controls.Add(Me.TabPage6)
        Me.Right_Main.Controls.Add(Me.TabPage7)
        Me.Right_Main.Controls.Add(Me.TabPage17)
        Me.Right_Main.Controls.Add(Me.TabPage18)
        Me.Right_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Right_Main.Name = "Right_Main"
        Me.Right_Main.Size = New System.Drawing.Size(886, 796)
        Me.Right_Main.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "배합"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Tab_selMix, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayout_r_2_1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Split_mix, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        '
        'Tab_selMix
        '
        Me.Tab_selMix.ContextMenuStrip = Me.menu_changemixname
        Me.Tab_selMix.Controls.Add(Me.TB_Mname1)
        Me.Tab_selMix.Controls.Add(Me.Tb_Mname2)
        Me.Tab_selMix.Controls.Add(Me.Tb_Mname3)
        Me.Tab_selMix.Controls.Add(Me.Tb_Mname4)
        Me.Tab_selMix.Controls.Add(Me.Tb_Mname5)
        Me.Tab_selMix.Controls.Add(Me.Tb_Mname6)
        Me.Tab_selMix.Controls.Add(Me.Tb_Mname7)
        Me.Tab_selMix.Controls.Add(Me.Tb_Mname8)
        Me.Tab_selMix.Controls.Add(Me.Tb_Mname9)
        Me.Tab_selMix.Controls.Add(Me.TabPage10)
        Me.Tab_selMix.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab_selMix.Margin = New System.Windows.Forms.Padding(0)
        Me.Tab_selMix.Name = "Tab_selMix"
        '
        'TB_Mname1
        '
        Me.TB_Mname1.Name = "TB_Mname1"
        Me.TB_Mname1.Text = "전체"
        '
        'Tb_Mname2
        '
        Me.Tb_Mname2.Name = "Tb_Mname2"
        '
        'Tb_Mname3
        '
        Me.Tb_Mname3.Name = "Tb_Mname3"
        '
        'Tb_Mname4
        '
        Me.Tb_Mname4.Name = "Tb_Mname4"
        '
        'Tb_Mname5
        '
        Me.Tb_Mname5.Name = "Tb_Mname5"
        '
        'Tb_Mname6
        '
        Me.Tb_Mname6.Name = "Tb_Mname6"
        '
        'Tb_Mname7
        '
        Me.Tb_Mname7.Name = "Tb_Mname7"
        '
        'Tb_Mname8
        '
        Me.Tb_Mname8.Name = "Tb_Mname8"
        '
        'Tb_Mname9
        '
        Me.Tb_Mname9.Name = "Tb_Mname9"
        '
        'TabPage10
        '
        Me.TabPage10.Name = "TabPage10"
        '
        'TableLayout_r_2_1
        '
        Me.TableLayout_r_2_1.ColumnCount = 10
        Me.TableLayout_r_2_1.Controls.Add(Me.CK_view1, 0, 0)
        Me.TableLayout_r_2_1.Controls.Add(Me.CK_view2, 1, 0)
        Me.TableLayout_r_2_1.Controls.Add(Me.Label19, 2, 0)
        Me.TableLayout_r_2_1.Controls.Add(Me.B_insertline, 3, 0)
        Me.TableLayout_r_2_1.Controls.Add(Me.B_delWon, 4, 0)
        Me.TableLayout_r_2_1.Controls.Add(Me.B_unDo, 5, 0)
        Me.TableLayout_r_2_1.Controls.Add(Me.B_sort2, 6, 0)
        Me.TableLayout_r_2_1.Controls.Add(Me.B_sort_P, 7, 0)
        Me.TableLayout_r_2_1.Controls.Add(Me.Label22, 8, 0)
        Me.TableLayout_r_2_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayout_r_2_1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayout_r_2_1.Name = "TableLayout_r_2_1"
        Me.TableLayout_r_2_1.RowCount = 1
        '
        'CK_view1
        '
        Me.CK_view1.Name = "CK_view1"
        Me.CK_view1.Text = "단가 보기"
        '
        'CK_view2
        '
        Me.CK_view2.Name = "CK_view2"
        Me.CK_view2.Text = "분석 보기"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Name = "Label19"
        '
        'B_insertline
        '
        Me.B_insertline.Name = "B_insertline"
        Me.B_insertline.Text = "줄삽입"
        '
        'B_delWon
        '
        Me.B_delWon.Name = "B_delWon"
        Me.B_delWon.Text = "줄삭제"
        '
        'B_unDo
        '
        Me.B_unDo.Name = "B_unDo"
        Me.B_unDo.Text = "되돌리기"
        '
        'B_sort2
        '
        Me.B_sort2.Name = "B_sort2"
        Me.B_sort2.Text = "정렬"
        '
        'B_sort_P
        '
        Me.B_sort_P.Name = "B_sort_P"
        Me.B_sort_P.Text = "정렬2"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Name = "Label22"
        '
        'Split_mix
        '
        Me.Split_mix.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Split_mix.Name = "Split_mix"
        Me.Split_mix.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'Split_mix.Panel1
        '
        Me.Split_mix.Panel1.Controls.Add(Me.Tab_wonadd)
        Me.Split_mix.Panel1.Controls.Add(Me.g_1)
        '
        'Split_mix.Panel2
        '
        Me.Split_mix.Panel2.Controls.Add(Me.P_m_content)
        Me.Split_mix.Size = New System.Drawing.Size(870, 700)
        Me.Split_mix.SplitterDistance = 440
        '
        'Tab_wonadd
        '
        Me.Tab_wonadd.Controls.Add(Me.TabPage8)
        Me.Tab_wonadd.Controls.Add(Me.TabPage9)
        Me.Tab_wonadd.Location = New System.Drawing.Point(250, 30)
        Me.Tab_wonadd.Name = "Tab_wonadd"
        Me.Tab_wonadd.Size = New System.Drawing.Size(580, 400)
        Me.Tab_wonadd.Visible = False
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Label23)
        Me.TabPage8.Controls.Add(Me.Code_In)
        Me.TabPage8.Controls.Add(Me.CK_wsearch)
        Me.TabPage8.Controls.Add(Me.B_SearchWa)
        Me.TabPage8.Controls.Add(Me.B_close)
        Me.TabPage8.Controls.Add(Me.List_won)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Text = "원료"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 8)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "원료명"
        '
        'Code_In
        '
        Me.Code_In.Location = New System.Drawing.Point(50, 5)
        Me.Code_In.Name = "Code_In"
        Me.Code_In.Size = New System.Drawing.Size(150, 21)
        '
        'CK_wsearch
        '
        Me.CK_wsearch.Location = New System.Drawing.Point(210, 4)
        Me.CK_wsearch.Name = "CK_wsearch"
        Me.CK_wsearch.Size = New System.Drawing.Size(90, 24)
        Me.CK_wsearch.Text = "전체원료"
        '
        'B_SearchWa
        '
        Me.B_SearchWa.Location = New System.Drawing.Point(305, 3)
        Me.B_SearchWa.Name = "B_SearchWa"
        Me.B_SearchWa.Text = "검색"
        '
        'B_close
        '
        Me.B_close.Location = New System.Drawing.Point(485, 3)
        Me.B_close.Name = "B_close"
        Me.B_close.Text = "닫기"
        '
        'List_won
        '
        Me.List_won.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader19})
        Me.List_won.FullRowSelect = True
        Me.List_won.Location = New System.Drawing.Point(3, 32)
        Me.List_won.Name = "List_won"
        Me.List_won.Size = New System.Drawing.Size(562, 335)
        Me.List_won.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "코드"
        Me.ColumnHeader6.Width = 60
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "ERP"
        Me.ColumnHeader7.Width = 60
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "사용"
        Me.ColumnHeader8.Width = 40
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "원료명"
        Me.ColumnHeader9.Width = 180
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "비고"
        Me.ColumnHeader10.Width = 100
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "제조사"
        Me.ColumnHeader11.Width = 100
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = ""
        Me.ColumnHeader19.Width = 20
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Label8)
        Me.TabPage9.Controls.Add(Me.T_Find_Pro2)
        Me.TabPage9.Controls.Add(Me.B_search2)
        Me.TabPage9.Controls.Add(Me.CK_wsearch2)
        Me.TabPage9.Controls.Add(Me.Label9)
        Me.TabPage9.Controls.Add(Me.L_product2)
        Me.TabPage9.Controls.Add(Me.L_mixhistory2)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Text = "제품"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "제품명"
        '
        'T_Find_Pro2
        '
        Me.T_Find_Pro2.Location = New System.Drawing.Point(50, 5)
        Me.T_Find_Pro2.Name = "T_Find_Pro2"
        Me.T_Find_Pro2.Size = New System.Drawing.Size(150, 21)
        '
        'B_search2
        '
        Me.B_search2.Location = New System.Drawing.Point(205, 3)
        Me.B_search2.Name = "B_search2"
        Me.B_search2.Text = "검색"
        '
        'CK_wsearch2
        '
        Me.CK_wsearch2.Location = New System.Drawing.Point(290, 4)
        Me.CK_wsearch2.Name = "CK_wsearch2"
        Me.CK_wsearch2.Size = New System.Drawing.Size(20, 24)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(315, 8)
        Me.Label9.Name = "Label9"
        '
        'L_product2
        '
        Me.L_product2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30})
        Me.L_product2.FullRowSelect = True
        Me.L_product2.Location = New System.Drawing.Point(3, 32)
        Me.L_product2.Name = "L_product2"
        Me.L_product2.Size = New System.Drawing.Size(280, 335)
        Me.L_product2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "Pcode"
        Me.ColumnHeader27.Width = 45
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "Price"
        Me.ColumnHeader28.Width = 40
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "Product Name"
        Me.ColumnHeader29.Width = 130
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "분 류"
        Me.ColumnHeader30.Width = 60
        '
        'L_mixhistory2
        '
        Me.L_mixhistory2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader34, Me.ColumnHeader35})
        Me.L_mixhistory2.FullRowSelect = True
        Me.L_mixhistory2.Location = New System.Drawing.Point(287, 32)
        Me.L_mixhistory2.Name = "L_mixhistory2"
        Me.L_mixhistory2.Size = New System.Drawing.Size(278, 335)
        Me.L_mixhistory2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "Code"
        Me.ColumnHeader31.Width = 0
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "No"
        Me.ColumnHeader32.Width = 45
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "이력명"
        Me.ColumnHeader34.Width = 120
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = "코드"
        Me.ColumnHeader35.Width = 100
        '
        'g_1
        '
        Me.g_1.AllowUserToDeleteRows = False
        Me.g_1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.wadd, Me.wadd2, Me.GM_kg, Me.GM_cost, Me.Gm_Code, Me.G1_name, Me.Column7, Me.mt1, Me.mT2, Me.mT3, Me.mT4, Me.mT5, Me.mT6, Me.GM_ratio, Me.GM_delta, Me.Ma1, Me.Ma2, Me.Ma3, Me.Ma4, Me.Ma7})
        Me.g_1.ContextMenuStrip = Me.Menu_recipe
        Me.g_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.g_1.Name = "g_1"
        '
        'Column1
        '
        Me.Column1.HeaderText = "No"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 35
        '
        'wadd
        '
        Me.wadd.HeaderText = "서"
        Me.wadd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wadd.Width = 25
        '
        'wadd2
        '
        Me.wadd2.HeaderText = "형"
        Me.wadd2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wadd2.Width = 25
        '
        'GM_kg
        '
        Me.GM_kg.HeaderText = "KG단가"
        Me.GM_kg.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GM_kg.Width = 60
        '
        'GM_cost
        '
        Me.GM_cost.HeaderText = "원가"
        Me.GM_cost.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GM_cost.Width = 60
        '
        'Gm_Code
        '
        Me.Gm_Code.HeaderText = "ERP"
        Me.Gm_Code.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Gm_Code.Width = 55
        '
        'G1_name
        '
        Me.G1_name.HeaderText = "원료명"
        Me.G1_name.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.G1_name.Width = 150
        '
        'Column7
        '
        Me.Column7.HeaderText = "규격,코드"
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 80
        '
        'mt1
        '
        Me.mt1.HeaderText = "배합1"
        Me.mt1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.mt1.Width = 65
        '
        'mT2
        '
        Me.mT2.HeaderText = "배합2"
        Me.mT2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.mT2.Width = 65
        '
        'mT3
        '
        Me.mT3.HeaderText = "배합3"
        Me.mT3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.mT3.Width = 65
        '
        'mT4
        '
        Me.mT4.HeaderText = "배합4"
        Me.mT4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.mT4.Width = 65
        '
        'mT5
        '
        Me.mT5.HeaderText = "배합5"
        Me.mT5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.mT5.Width = 65
        '
        'mT6
        '
        Me.mT6.HeaderText = "배합6"
        Me.mT6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.mT6.Width = 65
        '
        'GM_ratio
        '
        Me.GM_ratio.HeaderText = "%"
        Me.GM_ratio.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GM_ratio.Width = 55
        '
        'GM_delta
        '
        Me.GM_delta.HeaderText = "변화"
        Me.GM_delta.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GM_delta.Width = 50
        '
        'Ma1
        '
        Me.Ma1.HeaderText = "고형분"
        Me.Ma1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ma1.Width = 50
        '
        'Ma2
        '
        Me.Ma2.HeaderText = "당도"
        Me.Ma2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ma2.Width = 50
        '
        'Ma3
        '
        Me.Ma3.HeaderText = "MSNF"
        Me.Ma3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ma3.Width = 50
        '
        'Ma4
        '
        Me.Ma4.HeaderText = "MF"
        Me.Ma4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ma4.Width = 50
        '
        'Ma7
        '
        Me.Ma7.HeaderText = "포장수"
        Me.Ma7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ma7.Width = 45
        '
        'P_m_content
        '
        Me.P_m_content.Controls.Add(Me.Panel5)
        Me.P_m_content.Controls.Add(Me.G_More)
        Me.P_m_content.Dock = System.Windows.Forms.DockStyle.Fill
        Me.P_m_content.Name = "P_m_content"
        '
        'Panel5
        '
        Me.Panel5.AutoScroll = True
        Me.Panel5.Controls.Add(Me.Panel1)
        Me.Panel5.Controls.Add(Me.Panel7)
        Me.Panel5.Controls.Add(Me.Gr_Tank)
        Me.Panel5.Controls.Add(Me.Gr_tyield)
        Me.Panel5.Controls.Add(Me.Label24)
        Me.Panel5.Controls.Add(Me.T_pwt)
        Me.Panel5.Controls.Add(Me.Panel13)
        Me.Panel5.Controls.Add(Me.Ck_tyield)
        Me.Panel5.Controls.Add(Me.Gbox_view)
        Me.Panel5.Controls.Add(Me.TableLayout_SelR)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Name = "Panel5"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.T_mix_rno)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.T_wonNo)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.T_nodigit)
        Me.Panel1.Controls.Add(Me.T_Total)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(478, 28)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "배합수"
        '
        'T_mix_rno
        '
        Me.T_mix_rno.Location = New System.Drawing.Point(50, 3)
        Me.T_mix_rno.Name = "T_mix_rno"
        Me.T_mix_rno.Size = New System.Drawing.Size(30, 21)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(88, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "원료수"
        '
        'T_wonNo
        '
        Me.T_wonNo.Location = New System.Drawing.Point(135, 3)
        Me.T_wonNo.Name = "T_wonNo"
        Me.T_wonNo.Size = New System.Drawing.Size(40, 21)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(183, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "소수점"
        '
        'T_nodigit
        '
        Me.T_nodigit.Location = New System.Drawing.Point(230, 3)
        Me.T_nodigit.Name = "T_nodigit"
        Me.T_nodigit.Size = New System.Drawing.Size(40, 21)
        '
        'T_Total
        '
        Me.T_Total.Location = New System.Drawing.Point(280, 3)
        Me.T_Total.Name = "T_Total"
        Me.T_Total.Size = New System.Drawing.Size(100, 21)
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label25)
        Me.Panel7.Controls.Add(Me.T_Tank)
        Me.Panel7.Controls.Add(Me.Label26)
        Me.Panel7.Controls.Add(Me.T_pYield)
        Me.Panel7.Controls.Add(Me.Op_Calc0)
        Me.Panel7.Location = New System.Drawing.Point(0, 30)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(478, 28)
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 7)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Tank"
        '
        'T_Tank
        '
        Me.T_Tank.Location = New System.Drawing.Point(50, 3)
        Me.T_Tank.Name = "T_Tank"
        Me.T_Tank.Size = New System.Drawing.Size(45, 21)
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(105, 7)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "수율"
        '
        'T_pYield
        '
        Me.T_pYield.Location = New System.Drawing.Point(150, 3)
        Me.T_pYield.Name = "T_pYield"
        Me.T_pYield.Size = New System.Drawing.Size(45, 21)
        '
        'Op_Calc0
        '
        Me.Op_Calc0.Location = New System.Drawing.Point(205, 2)
        Me.Op_Calc0.Name = "Op_Calc0"
        Me.Op_Calc0.Text = "배합계산"
        '
        'Gr_Tank
        '
        Me.Gr_Tank.Controls.Add(Me.Op_Calc1)
        Me.Gr_Tank.Controls.Add(Me.Op_Calc2)
        Me.Gr_Tank.Controls.Add(Me.Label100)
        Me.Gr_Tank.Controls.Add(Me.T_upPct)
        Me.Gr_Tank.Controls.Add(Me.Label18)
        Me.Gr_Tank.Controls.Add(Me.T_MixLoss)
        Me.Gr_Tank.Location = New System.Drawing.Point(3, 60)
        Me.Gr_Tank.Name = "Gr_Tank"
        Me.Gr_Tank.Size = New System.Drawing.Size(230, 78)
        Me.Gr_Tank.Text = "Tank"
        '
        'Op_Calc1
        '
        Me.Op_Calc1.Location = New System.Drawing.Point(8, 18)
        Me.Op_Calc1.Name = "Op_Calc1"
        Me.Op_Calc1.Size = New System.Drawing.Size(85, 24)
        Me.Op_Calc1.Text = "비중"
        '
        'Op_Calc2
        '
        Me.Op_Calc2.Location = New System.Drawing.Point(8, 46)
        Me.Op_Calc2.Name = "Op_Calc2"
        Me.Op_Calc2.Size = New System.Drawing.Size(85, 24)
        Me.Op_Calc2.Text = "첨가"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(100, 23)
        Me.Label100.Name = "Label100"
        Me.Label100.Text = "인상%"
        '
        'T_upPct
        '
        Me.T_upPct.Location = New System.Drawing.Point(150, 20)
        Me.T_upPct.Name = "T_upPct"
        Me.T_upPct.Size = New System.Drawing.Size(60, 21)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(100, 51)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Loss%"
        '
        'T_MixLoss
        '
        Me.T_MixLoss.Location = New System.Drawing.Point(150, 48)
        Me.T_MixLoss.Name = "T_MixLoss"
        Me.T_MixLoss.Size = New System.Drawing.Size(60, 21)
        '
        'Gr_tyield
        '
        Me.Gr_tyield.Controls.Add(Me.Lb_mixWater)
        Me.Gr_tyield.Controls.Add(Me.T_P_water)
        Me.Gr_tyield.Controls.Add(Me.Label37)
        Me.Gr_tyield.Controls.Add(Me.T_Mtyield)
        Me.Gr_tyield.Location = New System.Drawing.Point(240, 60)
        Me.Gr_tyield.Name = "Gr_tyield"
        Me.Gr_tyield.Size = New System.Drawing.Size(230, 78)
        Me.Gr_tyield.Text = "총수율"
        '
        'Lb_mixWater
        '
        Me.Lb_mixWater.AutoSize = True
        Me.Lb_mixWater.Location = New System.Drawing.Point(8, 23)
        Me.Lb_mixWater.Name = "Lb_mixWater"
        Me.Lb_mixWater.Text = "가수"
        '
        'T_P_water
        '
        Me.T_P_water.Location = New System.Drawing.Point(60, 20)
        Me.T_P_water.Name = "T_P_water"
        Me.T_P_water.Size = New System.Drawing.Size(60, 21)
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(8, 51)
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "총수율"
        '
        'T_Mtyield
        '
        Me.T_Mtyield.Location = New System.Drawing.Point(60, 48)
        Me.T_Mtyield.Name = "T_Mtyield"
        Me.T_Mtyield.Size = New System.Drawing.Size(60, 21)
        AddHandler Me.T_Mtyield.KeyPress, AddressOf Me.T_Mtyield_KeyPress
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(3, 146)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "제품중량"
        '
        'T_pwt
        '
        Me.T_pwt.Location = New System.Drawing.Point(60, 142)
        Me.T_pwt.Name = "T_pwt"
        Me.T_pwt.Size = New System.Drawing.Size(55, 21)
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.Label48)
        Me.Panel13.Controls.Add(Me.T_Mixdensity)
        Me.Panel13.Controls.Add(Me.Label49)
        Me.Panel13.Controls.Add(Me.Label50)
        Me.Panel13.Location = New System.Drawing.Point(120, 140)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(115, 26)
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(3, 6)
        Me.Label48.Name = "Label48"
        Me.Label48.Text = "비중"
        '
        'T_Mixdensity
        '
        Me.T_Mixdensity.Location = New System.Drawing.Point(40, 2)
        Me.T_Mixdensity.Name = "T_Mixdensity"
        Me.T_Mixdensity.Size = New System.Drawing.Size(55, 21)
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(98, 6)
        Me.Label49.Name = "Label49"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(104, 6)
        Me.Label50.Name = "Label50"
        '
        'Ck_tyield
        '
        Me.Ck_tyield.Location = New System.Drawing.Point(245, 140)
        Me.Ck_tyield.Name = "Ck_tyield"
        Me.Ck_tyield.Text = "총수율 적용"
        AddHandler Me.Ck_tyield.Click, AddressOf Me.Ck_tyield_Click
        '
        'Gbox_view
        '
        Me.Gbox_view.Controls.Add(Me.Rb_view1)
        Me.Gbox_view.Controls.Add(Me.Rb_view2)
        Me.Gbox_view.Controls.Add(Me.RB_view3)
        Me.Gbox_view.Location = New System.Drawing.Point(3, 168)
        Me.Gbox_view.Name = "Gbox_view"
        Me.Gbox_view.Size = New System.Drawing.Size(330, 46)
        Me.Gbox_view.Text = "분석"
        '
        'Rb_view1
        '
        Me.Rb_view1.Location = New System.Drawing.Point(6, 16)
        Me.Rb_view1.Name = "Rb_view1"
        Me.Rb_view1.Text = "기본"
        '
        'Rb_view2
        '
        Me.Rb_view2.Location = New System.Drawing.Point(110, 16)
        Me.Rb_view2.Name = "Rb_view2"
        Me.Rb_view2.Text = "유제품"
        '
        'RB_view3
        '
        Me.RB_view3.Location = New System.Drawing.Point(214, 16)
        Me.RB_view3.Name = "RB_view3"
        Me.RB_view3.Size = New System.Drawing.Size(110, 24)
        Me.RB_view3.Text = "염도/산도"
        '
        'TableLayout_SelR
        '
        Me.TableLayout_SelR.ColumnCount = 1
        Me.TableLayout_SelR.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayout_SelR.Controls.Add(Me.T_Mcomment1, 0, 0)
        Me.TableLayout_SelR.Controls.Add(Me.T_Mcomment2, 0, 1)
        Me.TableLayout_SelR.Location = New System.Drawing.Point(3, 218)
        Me.TableLayout_SelR.Name = "TableLayout_SelR"
        Me.TableLayout_SelR.RowCount = 2
        Me.TableLayout_SelR.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayout_SelR.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayout_SelR.Size = New System.Drawing.Size(440, 52)
        '
        'T_Mcomment1
        '
        Me.T_Mcomment1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_Mcomment1.Name = "T_Mcomment1"
        AddHandler Me.T_Mcomment1.TextChanged, AddressOf Me.T_Mcomment1_TextChanged
        '
        'T_Mcomment2
        '
        Me.T_Mcomment2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_Mcomment2.Name = "T_Mcomment2"
        AddHandler Me.T_Mcomment2.TextChanged, AddressOf Me.T_Mcomment2_TextChanged
        '
        'G_More
        '
        Me.G_More.AllowUserToAddRows = False
        Me.G_More.AllowUserToDeleteRows = False
        Me.G_More.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column36, Me.Column47, Me.G_more_now, Me.Column11, Me.Gm_Mean, Me.GM_pro})
        Me.G_More.Dock = System.Windows.Forms.DockStyle.Left
        Me.G_More.Name = "G_More"
        Me.G_More.RowHeadersVisible = False
        Me.G_More.RowTemplate.Height = 18
        Me.G_More.Size = New System.Drawing.Size(400, 290)
        '
        'Column36
        '
        Me.Column36.HeaderText = "항목"
        Me.Column36.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column36.Width = 80
        '
        'Column47
        '
        Me.Column47.HeaderText = "이전값"
        Me.Column47.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column47.Width = 60
        '
        'G_more_now
        '
        Me.G_more_now.HeaderText = "현재값"
        Me.G_more_now.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.G_more_now.Width = 60
        '
        'Column11
        '
        Me.Column11.HeaderText = "차이"
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column11.Width = 55
        '
        'Gm_Mean
        '
        Me.Gm_Mean.HeaderText = "평균"
        Me.Gm_Mean.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Gm_Mean.Width = 55
        '
        'GM_pro
        '
        Me.GM_pro.HeaderText = "제품"
        Me.GM_pro.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GM_pro.Width = 55
        '
        'pro2
        '
        Me.pro2.Controls.Add(Me.P_G_S)
        Me.pro2.Controls.Add(Me.Panel_p_2_4)
        Me.pro2.Controls.Add(Me.Panel9)
        Me.pro2.Name = "pro2"
        Me.pro2.Text = "제품사양"
        '
        'P_G_S
        '
        Me.P_G_S.Controls.Add(Me.Panel_semi)
        Me.P_G_S.Controls.Add(Me.G_s)
        Me.P_G_S.Dock = System.Windows.Forms.DockStyle.Fill
        Me.P_G_S.Name = "P_G_S"
        '
        'Panel_semi
        '
        Me.Panel_semi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_semi.Controls.Add(Me.Label35)
        Me.Panel_semi.Controls.Add(Me.Code_in_s)
        Me.Panel_semi.Controls.Add(Me.Button2)
        Me.Panel_semi.Controls.Add(Me.B_closesemi)
        Me.Panel_semi.Controls.Add(Me.List_won_s)
        Me.Panel_semi.Location = New System.Drawing.Point(150, 40)
        Me.Panel_semi.Name = "Panel_semi"
        Me.Panel_semi.Size = New System.Drawing.Size(560, 320)
        Me.Panel_semi.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(3, 8)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "원료명"
        '
        'Code_in_s
        '
        Me.Code_in_s.Location = New System.Drawing.Point(50, 5)
        Me.Code_in_s.Name = "Code_in_s"
        Me.Code_in_s.Size = New System.Drawing.Size(150, 21)
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(205, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 23)
        '
        'B_closesemi
        '
        Me.B_closesemi.Location = New System.Drawing.Point(475, 3)
        Me.B_closesemi.Name = "B_closesemi"
        Me.B_closesemi.Text = "닫기"
        '
        'List_won_s
        '
        Me.List_won_s.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26})
        Me.List_won_s.FullRowSelect = True
        Me.List_won_s.Location = New System.Drawing.Point(3, 32)
        Me.List_won_s.Name = "List_won_s"
        Me.List_won_s.Size = New System.Drawing.Size(550, 280)
        Me.List_won_s.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "코드"
        Me.ColumnHeader21.Width = 60
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "ERP"
        Me.ColumnHeader22.Width = 60
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "사용"
        Me.ColumnHeader23.Width = 40
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "원료명"
        Me.ColumnHeader24.Width = 180
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "비고"
        Me.ColumnHeader25.Width = 100
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "제조사"
        Me.ColumnHeader26.Width = 100
        '
        'G_s
        '
        Me.G_s.AllowUserToAddRows = False
        Me.G_s.AllowUserToDeleteRows = False
        Me.G_s.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Mixbind, Me.Gp_total, Me.GP_mix1, Me.GP_mix2, Me.GP_mix3, Me.Gp_mix4, Me.GP_mix5, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn20, Me.Column10, Me.Column8})
        Me.G_s.Dock = System.Windows.Forms.DockStyle.Fill
        Me.G_s.Name = "G_s"
        Me.G_s.RowHeadersVisible = False
        '
        'Mixbind
        '
        Me.Mixbind.HeaderText = "bind"
        Me.Mixbind.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Mixbind.Width = 35
        '
        'Gp_total
        '
        Me.Gp_total.HeaderText = "Code"
        Me.Gp_total.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Gp_total.Width = 60
        '
        'GP_mix1
        '
        Me.GP_mix1.HeaderText = "Mix 이름"
        Me.GP_mix1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GP_mix1.Width = 150
        '
        'GP_mix2
        '
        Me.GP_mix2.HeaderText = "부피"
        Me.GP_mix2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GP_mix2.Width = 60
        '
        'GP_mix3
        '
        Me.GP_mix3.HeaderText = "Overrun"
        Me.GP_mix3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GP_mix3.Width = 60
        '
        'Gp_mix4
        '
        Me.Gp_mix4.HeaderText = "비중"
        Me.Gp_mix4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Gp_mix4.Width = 60
        '
        'GP_mix5
        '
        Me.GP_mix5.HeaderText = "중량"
        Me.GP_mix5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GP_mix5.Width = 70
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "중량%"
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.Width = 60
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "KG단가"
        Me.DataGridViewTextBoxColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn20.Width = 70
        '
        'Column10
        '
        Me.Column10.HeaderText = "수율"
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Width = 60
        '
        'Column8
        '
        Me.Column8.HeaderText = "원가"
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 70
        '
        'Panel_p_2_4
        '
        Me.Panel_p_2_4.Controls.Add(Me.Ck_Vol)
        Me.Panel_p_2_4.Controls.Add(Me.Label7)
        Me.Panel_p_2_4.Controls.Add(Me.T_mixno)
        Me.Panel_p_2_4.Controls.Add(Me.Label6)
        Me.Panel_p_2_4.Controls.Add(Me.T_SeMi)
        Me.Panel_p_2_4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_p_2_4.Name = "Panel_p_2_4"
        Me.Panel_p_2_4.Size = New System.Drawing.Size(870, 30)
        '
        'Ck_Vol
        '
        Me.Ck_Vol.Location = New System.Drawing.Point(3, 3)
        Me.Ck_Vol.Name = "Ck_Vol"
        Me.Ck_Vol.Text = "부피 계산"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(120, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Mix 수"
        '
        'T_mixno
        '
        Me.T_mixno.Location = New System.Drawing.Point(170, 4)
        Me.T_mixno.Name = "T_mixno"
        Me.T_mixno.Size = New System.Drawing.Size(40, 21)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(225, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "반제품 수"
        '
        'T_SeMi
        '
        Me.T_SeMi.Location = New System.Drawing.Point(290, 4)
        Me.T_SeMi.Name = "T_SeMi"
        Me.T_SeMi.Size = New System.Drawing.Size(40, 21)
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Label17)
        Me.Panel9.Controls.Add(Me.T_pname)
        Me.Panel9.Controls.Add(Me.Label30)
        Me.Panel9.Controls.Add(Me.T_class)
        Me.Panel9.Controls.Add(Me.Label39)
        Me.Panel9.Controls.Add(Me.T_price)
        Me.Panel9.Controls.Add(Me.Label29)
        Me.Panel9.Controls.Add(Me.T_sales)
        Me.Panel9.Controls.Add(Me.T_eval)
        Me.Panel9.Controls.Add(Me.Label40)
        Me.Panel9.Controls.Add(Me.T_price2)
        Me.Panel9.Controls.Add(Me.Label31)
        Me.Panel9.Controls.Add(Me.T_P_produc)
        Me.Panel9.Controls.Add(Me.Label34)
        Me.Panel9.Controls.Add(Me.T_mix_name)
        Me.Panel9.Controls.Add(Me.Label21)
        Me.Panel9.Controls.Add(Me.T_title2)
        Me.Panel9.Controls.Add(Me.Label14)
        Me.Panel9.Controls.Add(Me.T_concept)
        Me.Panel9.Controls.Add(Me.T_flavor)
        Me.Panel9.Controls.Add(Me.Op_Dollar)
        Me.Panel9.Controls.Add(B_Save_Pspec)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(870, 112)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "제품명"
        '
        'T_pname
        '
        Me.T_pname.Location = New System.Drawing.Point(65, 5)
        Me.T_pname.Name = "T_pname"
        Me.T_pname.Size = New System.Drawing.Size(250, 21)
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(329, 8)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "분류"
        '
        'T_class
        '
        Me.T_class.Location = New System.Drawing.Point(391, 5)
        Me.T_class.Name = "T_class"
        Me.T_class.Size = New System.Drawing.Size(120, 21)
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(525, 8)
        Me.Label39.Name = "Label39"
        Me.Label39.Text = "가격"
        '
        'T_price
        '
        Me.T_price.Location = New System.Drawing.Point(587, 5)
        Me.T_price.Name = "T_price"
        Me.T_price.Size = New System.Drawing.Size(80, 21)
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(3, 35)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "판매/평가"
        '
        'T_sales
        '
        Me.T_sales.Location = New System.Drawing.Point(65, 32)
        Me.T_sales.Name = "T_sales"
        Me.T_sales.Size = New System.Drawing.Size(60, 21)
        '
        'T_eval
        '
        Me.T_eval.Location = New System.Drawing.Point(129, 32)
        Me.T_eval.Name = "T_eval"
        Me.T_eval.Size = New System.Drawing.Size(60, 21)
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(203, 35)
        Me.Label40.Name = "Label40"
        Me.Label40.Text = "가격2"
        '
        'T_price2
        '
        Me.T_price2.Location = New System.Drawing.Point(265, 32)
        Me.T_price2.Name = "T_price2"
        Me.T_price2.Size = New System.Drawing.Size(80, 21)
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(359, 35)
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "생산"
        '
        'T_P_produc
        '
        Me.T_P_produc.Location = New System.Drawing.Point(421, 32)
        Me.T_P_produc.Name = "T_P_produc"
        Me.T_P_produc.Size = New System.Drawing.Size(200, 21)
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(3, 62)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "이력명"
        '
        'T_mix_name
        '
        Me.T_mix_name.Location = New System.Drawing.Point(65, 59)
        Me.T_mix_name.Name = "T_mix_name"
        Me.T_mix_name.Size = New System.Drawing.Size(250, 21)
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(329, 62)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "이력코드"
        '
        'T_title2
        '
        Me.T_title2.Location = New System.Drawing.Point(391, 59)
        Me.T_title2.Name = "T_title2"
        Me.T_title2.Size = New System.Drawing.Size(150, 21)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 89)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "컨셉/향"
        '
        'T_concept
        '
        Me.T_concept.Location = New System.Drawing.Point(65, 86)
        Me.T_concept.Name = "T_concept"
        Me.T_concept.Size = New System.Drawing.Size(250, 21)
        '
        'T_flavor
        '
        Me.T_flavor.Location = New System.Drawing.Point(319, 86)
        Me.T_flavor.Name = "T_flavor"
        Me.T_flavor.Size = New System.Drawing.Size(250, 21)
        '
        'Op_Dollar
        '
        Me.Op_Dollar.Location = New System.Drawing.Point(680, 3)
        Me.Op_Dollar.Name = "Op_Dollar"
        Me.Op_Dollar.Size = New System.Drawing.Size(60, 24)
        Me.Op_Dollar.Text = "$"
        '
        'B_Save_Pspec
        '
        B_Save_Pspec.Location = New System.Drawing.Point(780, 82)
        B_Save_Pspec.Name = "B_Save_Pspec"
        B_Save_Pspec.Text = "저장"
        AddHandler B_Save_Pspec.Click, AddressOf Me.B_Save_Pspec_Click
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.SplitContainer1)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Text = "제품정보"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel5)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TableLayoutPanel4)
        Me.SplitContainer1.Size = New System.Drawing.Size(870, 760)
        Me.SplitContainer1.SplitterDistance = 420
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Label10, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.G_pInfo, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label11, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.G_Pspec, 0, 3)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 4
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 55.0!))
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "표시 정보"
        '
        'G_pInfo
        '
        Me.G_pInfo.AllowUserToAddRows = False
        Me.G_pInfo.AllowUserToDeleteRows = False
        Me.G_pInfo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column3})
        Me.G_pInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.G_pInfo.Name = "G_pInfo"
        Me.G_pInfo.RowHeadersVisible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "항목"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 100
        '
        'Column3
        '
        Me.Column3.HeaderText = "내용"
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 270
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "규격"
        '
        'G_Pspec
        '
        Me.G_Pspec.AllowUserToAddRows = False
        Me.G_Pspec.AllowUserToDeleteRows = False
        Me.G_Pspec.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19})
        Me.G_Pspec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.G_Pspec.Name = "G_Pspec"
        Me.G_Pspec.RowHeadersVisible = False
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "항목"
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn17.Width = 100
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "규격"
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn18.Width = 150
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "시험방법"
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn19.Width = 110
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.G_Pack, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.g_Fac, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label12, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.TL_form, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.TL_process, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.TL_cook, 0, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.TL_history, 1, 5)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 6
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
        Me.TableLayoutPanel4.SetColumnSpan(Me.Panel3, 2)
        Me.TableLayoutPanel4.SetColumnSpan(Me.G_Pack, 2)
        Me.TableLayoutPanel4.SetColumnSpan(Me.g_Fac, 2)
        Me.TableLayoutPanel4.SetColumnSpan(Me.Label12, 2)
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.B_pInfo_Copy)
        Me.Panel3.Controls.Add(Me.B_pinfo_paste)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Name = "Panel3"
        '
        'B_pInfo_Copy
        '
        Me.B_pInfo_Copy.Location = New System.Drawing.Point(3, 3)
        Me.B_pInfo_Copy.Name = "B_pInfo_Copy"
        Me.B_pInfo_Copy.Size = New System.Drawing.Size(80, 25)
        Me.B_pInfo_Copy.Text = "정보복사"
        '
        'B_pinfo_paste
        '
        Me.B_pinfo_paste.Location = New System.Drawing.Point(86, 3)
        Me.B_pinfo_paste.Name = "B_pinfo_paste"
        Me.B_pinfo_paste.Size = New System.Drawing.Size(80, 25)
        Me.B_pinfo_paste.Text = "정보붙이기"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(175, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "포장 / 생산"
        '
        'G_Pack
        '
        Me.G_Pack.AllowUserToAddRows = False
        Me.G_Pack.AllowUserToDeleteRows = False
        Me.G_Pack.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.Column9, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22})
        Me.G_Pack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.G_Pack.Name = "G_Pack"
        Me.G_Pack.RowHeadersVisible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "항목"
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 70
        '
        'Column9
        '
        Me.Column9.HeaderText = "내용"
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column9.Width = 60
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "항목"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 70
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "값"
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 45
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "생산"
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 60
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = " "
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn11.Width = 45
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = " "
        Me.DataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn21.Width = 45
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = " "
        Me.DataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn22.Width = 45
        '
        'g_Fac
        '
        Me.g_Fac.AllowUserToAddRows = False
        Me.g_Fac.AllowUserToDeleteRows = False
        Me.g_Fac.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10})
        Me.g_Fac.Dock = System.Windows.Forms.DockStyle.Fill
        Me.g_Fac.Name = "g_Fac"
        Me.g_Fac.RowHeadersVisible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "공장"
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 100
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "라인"
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Width = 100
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Capa"
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.Width = 80
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "비고"
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Width = 100
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Form / Process / Cook / History"
        '
        'TL_form
        '
        Me.TL_form.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TL_form.Multiline = True
        Me.TL_form.Name = "TL_form"
        Me.TL_form.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'TL_process
        '
        Me.TL_process.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TL_process.Multiline = True
        Me.TL_process.Name = "TL_process"
        Me.TL_process.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'TL_cook
        '
        Me.TL_cook.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TL_cook.Multiline = True
        Me.TL_cook.Name = "TL_cook"
        Me.TL_cook.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'TL_history
        '
        Me.TL_history.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TL_history.Multiline = True
        Me.TL_history.Name = "TL_history"
        Me.TL_history.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Text = "표시사항"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel10, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TL_auto_ingre, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TL_ingredient, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.g_Label, 0, 3)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Panel11)
        Me.Panel10.Controls.Add(Me.Panel12)
        Me.Panel10.Controls.Add(Me.B_label_fac)
        Me.Panel10.Controls.Add(Me.B_label_lab)
        Me.Panel10.Controls.Add(B_excel_label)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Name = "Panel10"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Label20)
        Me.Panel11.Controls.Add(Me.T_noDigit2)
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(110, 30)
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(3, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "소수점"
        '
        'T_noDigit2
        '
        Me.T_noDigit2.Location = New System.Drawing.Point(50, 4)
        Me.T_noDigit2.Name = "T_noDigit2"
        Me.T_noDigit2.Size = New System.Drawing.Size(45, 21)
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.Ck_delwater)
        Me.Panel12.Controls.Add(Me.Ck_yield)
        Me.Panel12.Controls.Add(Me.Label28)
        Me.Panel12.Location = New System.Drawing.Point(110, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(230, 30)
        '
        'Ck_delwater
        '
        Me.Ck_delwater.Location = New System.Drawing.Point(3, 3)
        Me.Ck_delwater.Name = "Ck_delwater"
        Me.Ck_delwater.Text = "물 제외"
        '
        'Ck_yield
        '
        Me.Ck_yield.Location = New System.Drawing.Point(110, 3)
        Me.Ck_yield.Name = "Ck_yield"
        Me.Ck_yield.Text = "수율 적용"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(220, 8)
        Me.Label28.Name = "Label28"
        '
        'B_label_fac
        '
        Me.B_label_fac.Location = New System.Drawing.Point(350, 3)
        Me.B_label_fac.Name = "B_label_fac"
        Me.B_label_fac.Size = New System.Drawing.Size(85, 25)
        Me.B_label_fac.Text = "라벨(공장)"
        '
        'B_label_lab
        '
        Me.B_label_lab.Location = New System.Drawing.Point(440, 3)
        Me.B_label_lab.Name = "B_label_lab"
        Me.B_label_lab.Size = New System.Drawing.Size(85, 25)
        Me.B_label_lab.Text = "라벨(연구)"
        '
        'B_excel_label
        '
        B_excel_label.Location = New System.Drawing.Point(530, 3)
        B_excel_label.Name = "B_excel_label"
        B_excel_label.Size = New System.Drawing.Size(75, 25)
        B_excel_label.Text = "Excel"
        AddHandler B_excel_label.Click, AddressOf Me.B_excel_label_Click
        '
        'TL_auto_ingre
        '
        Me.TL_auto_ingre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TL_auto_ingre.Multiline = True
        Me.TL_auto_ingre.Name = "TL_auto_ingre"
        Me.TL_auto_ingre.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'TL_ingredient
        '
        Me.TL_ingredient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TL_ingredient.Multiline = True
        Me.TL_ingredient.Name = "TL_ingredient"
        Me.TL_ingredient.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'g_Label
        '
        Me.g_Label.AllowUserToAddRows = False
        Me.g_Label.AllowUserToDeleteRows = False
        Me.g_Label.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column32, Me.label_pct, Me.Column34, Me.Column6, Me.Column12, Me.Column13, Me.Column14, Me.Column35})
        Me.g_Label.Dock = System.Windows.Forms.DockStyle.Fill
        Me.g_Label.Name = "g_Label"
        Me.g_Label.RowHeadersVisible = False
        '
        'Column32
        '
        Me.Column32.HeaderText = "원료명"
        Me.Column32.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column32.Width = 150
        '
        'label_pct
        '
        Me.label_pct.HeaderText = "%"
        Me.label_pct.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.label_pct.Width = 60
        '
        'Column34
        '
        Me.Column34.HeaderText = "표시명"
        Me.Column34.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column34.Width = 150
        '
        'Column6
        '
        Me.Column6.HeaderText = "제조사"
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Width = 100
        '
        'Column12
        '
        Me.Column12.HeaderText = "원산지"
        Me.Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column12.Width = 80
        '
        'Column13
        '
        Me.Column13.HeaderText = "GMO"
        Me.Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column13.Width = 50
        '
        'Column14
        '
        Me.Column14.HeaderText = "알러지"
        Me.Column14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column14.Width = 80
        '
        'Column35
        '
        Me.Column35.HeaderText = "KFDA"
        Me.Column35.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column35.Width = 80
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Text = "영양성분"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Panel4, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TL_auto_nutri, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TL_nutrient, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.G_Nutri, 0, 3)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 4
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.B_Dis_nutri)
        Me.Panel4.Controls.Add(B_Excel_Nutrtion)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Name = "Panel4"
        '
        'B_Dis_nutri
        '
        Me.B_Dis_nutri.Location = New System.Drawing.Point(3, 3)
        Me.B_Dis_nutri.Name = "B_Dis_nutri"
        Me.B_Dis_nutri.Size = New System.Drawing.Size(100, 25)
        Me.B_Dis_nutri.Text = "영양성분 계산"
        '
        'B_Excel_Nutrtion
        '
        B_Excel_Nutrtion.Location = New System.Drawing.Point(108, 3)
        B_Excel_Nutrtion.Name = "B_Excel_Nutrtion"
        B_Excel_Nutrtion.Size = New System.Drawing.Size(75, 25)
        B_Excel_Nutrtion.Text = "Excel"
        AddHandler B_Excel_Nutrtion.Click, AddressOf Me.B_Excel_Nutrtion_Click
        '
        'TL_auto_nutri
        '
        Me.TL_auto_nutri.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TL_auto_nutri.Multiline = True
        Me.TL_auto_nutri.Name = "TL_auto_nutri"
        Me.TL_auto_nutri.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'TL_nutrient
        '
        Me.TL_nutrient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TL_nutrient.Multiline = True
        Me.TL_nutrient.Name = "TL_nutrient"
        Me.TL_nutrient.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'G_Nutri
        '
        Me.G_Nutri.AllowUserToAddRows = False
        Me.G_Nutri.AllowUserToDeleteRows = False
        Me.G_Nutri.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.Column37, Me.Column5, Me.Column38, Me.Column39, Me.Column40, Me.Column41, Me.Column42, Me.Column43, Me.Column44, Me.Column45, Me.Column46, Me.Column15, Me.Column16, Me.Column17, Me.Column18, Me.Column19, Me.Column20, Column49, Me.Column21, Me.Column22, Me.Column23, Me.Column24, Me.Column25, Me.Column26, Me.Column27, Me.Column28, Me.Column29, Me.Column30, Me.Column31, Me.Column33, Me.Column48})
        Me.G_Nutri.Dock = System.Windows.Forms.DockStyle.Fill
        Me.G_Nutri.Name = "G_Nutri"
        Me.G_Nutri.RowHeadersVisible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "원료명"
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn13.Width = 150
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "%"
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn14.Width = 50
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "열량"
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn15.Width = 50
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "탄수화물"
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn16.Width = 50
        '
        'Column37
        '
        Me.Column37.HeaderText = "당류"
        Me.Column37.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column37.Width = 50
        '
        'Column5
        '
        Me.Column5.HeaderText = "식이섬유"
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 50
        '
        'Column38
        '
        Me.Column38.HeaderText = "단백질"
        Me.Column38.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column38.Width = 50
        '
        'Column39
        '
        Me.Column39.HeaderText = "지방"
        Me.Column39.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column39.Width = 50
        '
        'Column40
        '
        Me.Column40.HeaderText = "포화지방"
        Me.Column40.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column40.Width = 50
        '
        'Column41
        '
        Me.Column41.HeaderText = "트랜스지방"
        Me.Column41.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column41.Width = 50
        '
        'Column42
        '
        Me.Column42.HeaderText = "콜레스테롤"
        Me.Column42.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column42.Width = 50
        '
        'Column43
        '
        Me.Column43.HeaderText = "Na"
        Me.Column43.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column43.Width = 50
        '
        'Column44
        '
        Me.Column44.HeaderText = "K"
        Me.Column44.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column44.Width = 50
        '
        'Column45
        '
        Me.Column45.HeaderText = "Ca"
        Me.Column45.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column45.Width = 50
        '
        'Column46
        '
        Me.Column46.HeaderText = "P"
        Me.Column46.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column46.Width = 50
        '
        'Column15
        '
        Me.Column15.HeaderText = "Mg"
        Me.Column15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column15.Width = 50
        '
        'Column16
        '
        Me.Column16.HeaderText = "Fe"
        Me.Column16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column16.Width = 50
        '
        'Column17
        '
        Me.Column17.HeaderText = "Zn"
        Me.Column17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column17.Width = 50
        '
        'Column18
        '
        Me.Column18.HeaderText = "Mn"
        Me.Column18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column18.Width = 50
        '
        'Column19
        '
        Me.Column19.HeaderText = "Cu"
        Me.Column19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column19.Width = 50
        '
        'Column20
        '
        Me.Column20.HeaderText = "I"
        Me.Column20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column20.Width = 50
        '
        'Column49
        '
        Column49.HeaderText = "Cr"
        Column49.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Column49.Width = 50
        '
        'Column21
        '
        Me.Column21.HeaderText = "Vit.A"
        Me.Column21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column21.Width = 50
        '
        'Column22
        '
        Me.Column22.HeaderText = "Vit.C"
        Me.Column22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column22.Width = 50
        '
        'Column23
        '
        Me.Column23.HeaderText = "Vit.D"
        Me.Column23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column23.Width = 50
        '
        'Column24
        '
        Me.Column24.HeaderText = "Vit.E"
        Me.Column24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column24.Width = 50
        '
        'Column25
        '
        Me.Column25.HeaderText = "Vit.K"
        Me.Column25.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column25.Width = 50
        '
        'Column26
        '
        Me.Column26.HeaderText = "B1"
        Me.Column26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column26.Width = 50
        '
        'Column27
        '
        Me.Column27.HeaderText = "B2"
        Me.Column27.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column27.Width = 50
        '
        'Column28
        '
        Me.Column28.HeaderText = "B3"
        Me.Column28.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column28.Width = 50
        '
        'Column29
        '
        Me.Column29.HeaderText = "B5"
        Me.Column29.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column29.Width = 50
        '
        'Column30
        '
        Me.Column30.HeaderText = "B6"
        Me.Column30.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column30.Width = 50
        '
        'Column31
        '
        Me.Column31.HeaderText = "Biotin"
        Me.Column31.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column31.Width = 50
        '
        'Column33
        '
        Me.Column33.HeaderText = "엽산"
        Me.Column33.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column33.Width = 50
        '
        'Column48
        '
        Me.Column48.HeaderText = "B12"
        Me.Column48.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column48.Width = 50
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.WebBrowser1)
        Me.TabPage17.Controls.Add(Me.Panel8)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Text = "이미지"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Name = "WebBrowser1"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.B_Img_add)
        Me.Panel8.Controls.Add(Me.Button1)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(870, 32)
        '
        'B_Img_add
        '
        Me.B_Img_add.Location = New System.Drawing.Point(3, 3)
        Me.B_Img_add.Name = "B_Img_add"
        Me.B_Img_add.Size = New System.Drawing.Size(90, 25)
        Me.B_Img_add.Text = "이미지 추가"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(96, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 25)
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.PictureBox2)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Text = "사진"
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Name = "PictureBox2"
        '
        'L_status
        '
        Me.L_status.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_status.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.L_status.Name = "L_status"
        Me.L_status.Size = New System.Drawing.Size(1210, 20)
        '
        'Menu_Top
        '
        Me.Menu_Top.Enabled = False
        Me.Menu_Top.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_Menu, Me.RecipeToolStripMenuItem, Me.원료명ToolStripMenuItem, Me.적용단가ToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.Menu_Top.Name = "Menu_Top"
        '
        'TS_Menu
        '
        Me.TS_Menu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.저장ToolStripMenuItem, Me.PrintToolStripMenuItem, Me.ToolStripSeparator1, Me.제품2ToolStripMenuItem, Me.IngredientToolStripMenuItem, Me.ToolStripMenuItem3, 사용자관리ToolStripMenuItem, DB변경ToolStripMenuItem, Me.ToolStripSeparator4, Me.LogOutToolStripMenuItem, Me.끝내기ToolStripMenuItem})
        Me.TS_Menu.Name = "TS_Menu"
        Me.TS_Menu.Text = "파일"
        '
        '저장ToolStripMenuItem
        '
        Me.저장ToolStripMenuItem.Name = "저장ToolStripMenuItem"
        Me.저장ToolStripMenuItem.Text = "저장"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        '제품2ToolStripMenuItem
        '
        Me.제품2ToolStripMenuItem.Name = "제품2ToolStripMenuItem"
        Me.제품2ToolStripMenuItem.Text = "제품2"
        '
        'IngredientToolStripMenuItem
        '
        Me.IngredientToolStripMenuItem.Name = "IngredientToolStripMenuItem"
        Me.IngredientToolStripMenuItem.Text = "Ingredient"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "환경설정"
        '
        '사용자관리ToolStripMenuItem
        '
        사용자관리ToolStripMenuItem.Name = "사용자관리ToolStripMenuItem"
        사용자관리ToolStripMenuItem.Text = "사용자관리"
        AddHandler 사용자관리ToolStripMenuItem.Click, AddressOf Me.사용자관리ToolStripMenuItem_Click_1
        '
        'DB변경ToolStripMenuItem
        '
        DB변경ToolStripMenuItem.Name = "DB변경ToolStripMenuItem"
        DB변경ToolStripMenuItem.Text = "DB변경"
        AddHandler DB변경ToolStripMenuItem.Click, AddressOf Me.DB변경ToolStripMenuItem_Click
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'LogOutToolStripMenuItem
        '
        Me.LogOutToolStripMenuItem.Name = "LogOutToolStripMenuItem"
        Me.LogOutToolStripMenuItem.Text = "Log Out"
        '
        '끝내기ToolStripMenuItem
        '
        Me.끝내기ToolStripMenuItem.Name = "끝내기ToolStripMenuItem"
        Me.끝내기ToolStripMenuItem.Text = "끝내기"
        '
        'RecipeToolStripMenuItem
        '
        Me.RecipeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewProductToolStripMenuItem, Me.신제품등록ToolStripMenuItem, Me.실험배합표추가ToolStripMenuItem, Me.ToolStripSeparator5, Me.배합복사ToolStripMenuItem, Me.배합붙이기ToolStripMenuItem, Me.ToolStripSeparator6, ToolStrip_changePinfo, ToolStrip_delhistory, ms_delete_selnow, Me.ToolStrip_delproduct, Me.ToolStripSeparator7, Me.Excel로보내기ToolStripMenuItem, Excel_short})
        Me.RecipeToolStripMenuItem.Name = "RecipeToolStripMenuItem"
        Me.RecipeToolStripMenuItem.Text = "Recipe"
        '
        'NewProductToolStripMenuItem
        '
        Me.NewProductToolStripMenuItem.Name = "NewProductToolStripMenuItem"
        Me.NewProductToolStripMenuItem.Text = "New Product"
        '
        '신제품등록ToolStripMenuItem
        '
        Me.신제품등록ToolStripMenuItem.Name = "신제품등록ToolStripMenuItem"
        Me.신제품등록ToolStripMenuItem.Text = "신제품등록"
        '
        '실험배합표추가ToolStripMenuItem
        '
        Me.실험배합표추가ToolStripMenuItem.Name = "실험배합표추가ToolStripMenuItem"
        Me.실험배합표추가ToolStripMenuItem.Text = "실험배합표추가"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        '배합복사ToolStripMenuItem
        '
        Me.배합복사ToolStripMenuItem.Name = "배합복사ToolStripMenuItem"
        Me.배합복사ToolStripMenuItem.Text = "배합복사"
        '
        '배합붙이기ToolStripMenuItem
        '
        Me.배합붙이기ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Paste_selection, Paste_all})
        Me.배합붙이기ToolStripMenuItem.Name = "배합붙이기ToolStripMenuItem"
        Me.배합붙이기ToolStripMenuItem.Text = "배합붙이기"
        '
        'Paste_selection
        '
        Paste_selection.Name = "Paste_selection"
        Paste_selection.Text = "현재 배합에"
        AddHandler Paste_selection.Click, AddressOf Me.Paste_selection_Click
        '
        'Paste_all
        '
        Paste_all.Name = "Paste_all"
        Paste_all.Text = "전체"
        AddHandler Paste_all.Click, AddressOf Me.Paste_all_Click
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'ToolStrip_changePinfo
        '
        ToolStrip_changePinfo.Name = "ToolStrip_changePinfo"
        ToolStrip_changePinfo.Text = "제품정보 변경"
        AddHandler ToolStrip_changePinfo.Click, AddressOf Me.ToolStrip_changePinfo_Click
        '
        'ToolStrip_delhistory
        '
        ToolStrip_delhistory.Name = "ToolStrip_delhistory"
        ToolStrip_delhistory.Text = "이력삭제"
        AddHandler ToolStrip_delhistory.Click, AddressOf Me.ToolStrip_delhistory_Click
        '
        'ms_delete_selnow
        '
        ms_delete_selnow.Name = "ms_delete_selnow"
        ms_delete_selnow.Text = "현재이력 삭제"
        AddHandler ms_delete_selnow.Click, AddressOf Me.ms_delete_selnow_Click
        '
        'ToolStrip_delproduct
        '
        Me.ToolStrip_delproduct.Name = "ToolStrip_delproduct"
        Me.ToolStrip_delproduct.Text = "제품삭제"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'Excel로보내기ToolStripMenuItem
        '
        Me.Excel로보내기ToolStripMenuItem.Name = "Excel로보내기ToolStripMenuItem"
        Me.Excel로보내기ToolStripMenuItem.Text = "Excel로보내기"
        '
        'Excel_short
        '
        Excel_short.Name = "Excel_short"
        Excel_short.Text = "Excel(요약)"
        AddHandler Excel_short.Click, AddressOf Me.Excel_short_Click
        '
        '원료명ToolStripMenuItem
        '
        Me.원료명ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Ms_wname1, Me.Ms_wname2, Me.Ms_wname3, Me.Ms_wname4, Me.Ms_wname5, Me.ToolStripSeparator3, ERPCode0, ERPcode2})
        Me.원료명ToolStripMenuItem.Name = "원료명ToolStripMenuItem"
        Me.원료명ToolStripMenuItem.Text = "원료명"
        '
        'Ms_wname1
        '
        Me.Ms_wname1.Name = "Ms_wname1"
        Me.Ms_wname1.Text = "일반명"
        '
        'Ms_wname2
        '
        Me.Ms_wname2.Name = "Ms_wname2"
        Me.Ms_wname2.Text = "상표명"
        '
        'Ms_wname3
        '
        Me.Ms_wname3.Name = "Ms_wname3"
        Me.Ms_wname3.Text = "영문명"
        '
        'Ms_wname4
        '
        Me.Ms_wname4.Name = "Ms_wname4"
        Me.Ms_wname4.Text = "이 명"
        '
        'Ms_wname5
        '
        Me.Ms_wname5.Name = "Ms_wname5"
        Me.Ms_wname5.Text = "공전명"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ERPCode0
        '
        ERPCode0.Name = "ERPCode0"
        ERPCode0.Text = "ERP코드"
        AddHandler ERPCode0.Click, AddressOf Me.ERPCode0_Click
        '
        'ERPcode2
        '
        ERPcode2.Name = "ERPcode2"
        ERPcode2.Text = "자체코드"
        AddHandler ERPcode2.Click, AddressOf Me.ERPcode2_Click
        '
        '적용단가ToolStripMenuItem
        '
        Me.적용단가ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Ms_wcost1, Me.Ms_wcost2, Me.Ms_wcost3, Me.Ms_wcost4, Me.Ms_wcost5})
        Me.적용단가ToolStripMenuItem.Name = "적용단가ToolStripMenuItem"
        Me.적용단가ToolStripMenuItem.Text = "적용단가"
        '
        'Ms_wcost1
        '
        Me.Ms_wcost1.Name = "Ms_wcost1"
        Me.Ms_wcost1.Text = "구매가"
        '
        'Ms_wcost2
        '
        Me.Ms_wcost2.Name = "Ms_wcost2"
        Me.Ms_wcost2.Text = "소비가"
        '
        'Ms_wcost3
        '
        Me.Ms_wcost3.Name = "Ms_wcost3"
        Me.Ms_wcost3.Text = "예상가"
        '
        'Ms_wcost4
        '
        Me.Ms_wcost4.Name = "Ms_wcost4"
        Me.Ms_wcost4.Text = "최저가"
        '
        'Ms_wcost5
        '
        Me.Ms_wcost5.Name = "Ms_wcost5"
        Me.Ms_wcost5.Text = "최고가"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpTopicsToolStripMenuItem, Me.VisitWebsiteToolStripMenuItem, Me.ToolStripSeparator9, Me.AboutToolStripMenuItem, Me.AboutToolStripMenuItem1})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HelpTopicsToolStripMenuItem
        '
        Me.HelpTopicsToolStripMenuItem.Name = "HelpTopicsToolStripMenuItem"
        Me.HelpTopicsToolStripMenuItem.Text = "Help Topics"
        '
        'VisitWebsiteToolStripMenuItem
        '
        Me.VisitWebsiteToolStripMenuItem.Name = "VisitWebsiteToolStripMenuItem"
        Me.VisitWebsiteToolStripMenuItem.Text = "Visit Website"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Text = "Version"
        '
        'Menu_recipe
        '
        Me.Menu_recipe.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_mix_Insert, Me.Tool_Mix_delete, Me.Tool_mix_set100, 배합비지우기})
        Me.Menu_recipe.Name = "Menu_recipe"
        '
        'Tool_mix_Insert
        '
        Me.Tool_mix_Insert.Name = "Tool_mix_Insert"
        Me.Tool_mix_Insert.Text = "줄 삽입"
        '
        'Tool_Mix_delete
        '
        Me.Tool_Mix_delete.Name = "Tool_Mix_delete"
        Me.Tool_Mix_delete.Text = "줄 삭제"
        '
        'Tool_mix_set100
        '
        Me.Tool_mix_set100.Name = "Tool_mix_set100"
        Me.Tool_mix_set100.Text = "기준원료(100)"
        '
        '배합비지우기
        '
        배합비지우기.Name = "배합비지우기"
        배합비지우기.Text = "배합비지우기"
        AddHandler 배합비지우기.Click, AddressOf Me.배합비지우기_Click
        '
        'menu_changemixname
        '
        Me.menu_changemixname.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mix이름변경ToolStripMenuItem, Me.MiToolStripMenuItem})
        Me.menu_changemixname.Name = "menu_changemixname"
        '
        'Mix이름변경ToolStripMenuItem
        '
        Me.Mix이름변경ToolStripMenuItem.Name = "Mix이름변경ToolStripMenuItem"
        Me.Mix이름변경ToolStripMenuItem.Text = "Mix이름변경"
        '
        'MiToolStripMenuItem
        '
        Me.MiToolStripMenuItem.Name = "MiToolStripMenuItem"
        Me.MiToolStripMenuItem.Text = "Mi"
        '
        'product
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1210, 840)
        Me.Controls.Add(Me.Sp_1of1)
        Me.Controls.Add(Me.L_status)
        Me.Controls.Add(Me.Menu_Top)
        Me.MainMenuStrip = Me.Menu_Top
        Me.Name = "product"
        Me.Text = " Frims 2010"
        Me.Sp_1of1.Panel1.ResumeLayout(False)
        Me.Sp_1of1.Panel2.ResumeLayout(False)
        Me.Sp_1of1.ResumeLayout(False)
        Me.Left_Main.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Table_History.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        CType(Me.G_temp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PN_Login.ResumeLayout(False)
        Me.PN_Login.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Right_Main.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Tab_selMix.ResumeLayout(False)
        Me.TB_Mname1.ResumeLayout(False)
        Me.Tb_Mname2.ResumeLayout(False)
        Me.Tb_Mname3.ResumeLayout(False)
        Me.Tb_Mname4.ResumeLayout(False)
        Me.Tb_Mname5.ResumeLayout(False)
        Me.Tb_Mname6.ResumeLayout(False)
        Me.Tb_Mname7.ResumeLayout(False)
        Me.Tb_Mname8.ResumeLayout(False)
        Me.Tb_Mname9.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TableLayout_r_2_1.ResumeLayout(False)
        Me.TableLayout_r_2_1.PerformLayout()
        Me.Split_mix.Panel1.ResumeLayout(False)
        Me.Split_mix.Panel2.ResumeLayout(False)
        Me.Split_mix.ResumeLayout(False)
        Me.Tab_wonadd.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        CType(Me.g_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.P_m_content.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.T_nodigit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Gr_Tank.ResumeLayout(False)
        Me.Gr_Tank.PerformLayout()
        Me.Gr_tyield.ResumeLayout(False)
        Me.Gr_tyield.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Gbox_view.ResumeLayout(False)
        Me.Gbox_view.PerformLayout()
        Me.TableLayout_SelR.ResumeLayout(False)
        Me.TableLayout_SelR.PerformLayout()
        CType(Me.G_More, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pro2.ResumeLayout(False)
        Me.P_G_S.ResumeLayout(False)
        Me.Panel_semi.ResumeLayout(False)
        Me.Panel_semi.PerformLayout()
        CType(Me.G_s, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_p_2_4.ResumeLayout(False)
        Me.Panel_p_2_4.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        CType(Me.G_pInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.G_Pspec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.G_Pack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.g_Fac, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        CType(Me.T_noDigit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.g_Label, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.G_Nutri, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage17.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.TabPage18.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Menu_Top.ResumeLayout(False)
        Me.Menu_Top.PerformLayout()
        Me.Menu_recipe.ResumeLayout(False)
        Me.menu_changemixname.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Menu_Top As System.Windows.Forms.MenuStrip
    Friend WithEvents TS_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sp_1of1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Right_Main As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents pro2 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents P_m_content As System.Windows.Forms.Panel
    Friend WithEvents Split_mix As System.Windows.Forms.SplitContainer
    Friend WithEvents g_1 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents T_mix_rno As System.Windows.Forms.TextBox
    Friend WithEvents RecipeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewProductToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip_delproduct As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IngredientToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpTopicsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisitWebsiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Menu_recipe As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Tool_mix_Insert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tool_Mix_delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents L_status As System.Windows.Forms.Label
    Private WithEvents Left_Main As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents T_Pno As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents T_findproduct As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents G_More As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents T_mix_name As System.Windows.Forms.TextBox
    Friend WithEvents G_Pack As System.Windows.Forms.DataGridView
    Friend WithEvents g_Fac As System.Windows.Forms.DataGridView
    Friend WithEvents T_pname As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TL_auto_ingre As System.Windows.Forms.TextBox
    Friend WithEvents TL_ingredient As System.Windows.Forms.TextBox
    Friend WithEvents g_Label As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TL_auto_nutri As System.Windows.Forms.TextBox
    Friend WithEvents TL_nutrient As System.Windows.Forms.TextBox
    Friend WithEvents G_Nutri As System.Windows.Forms.DataGridView
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Gr_Tank As System.Windows.Forms.GroupBox
    Friend WithEvents Gr_tyield As System.Windows.Forms.GroupBox
    Friend WithEvents Op_Calc2 As System.Windows.Forms.CheckBox
    Friend WithEvents Op_Calc1 As System.Windows.Forms.CheckBox
    Friend WithEvents T_upPct As System.Windows.Forms.TextBox
    Friend WithEvents T_MixLoss As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TL_form As System.Windows.Forms.TextBox
    Friend WithEvents TL_process As System.Windows.Forms.TextBox
End Class
