' Main window jobs P7-P12: calculation settings, semi- and intermediate products, product info,
' label and nutrition, Excel exports and the other forms, on the seeded product A10001-2001
' (mix 1: 300011 주정 50, note line, 669042 정제수 50; tank 100; all costs 3000).
Imports System.Reflection

''' <summary>
''' Tests the product window's cost basis, tank rescaling, yields and markup, semi-products and
''' intermediates, product info, label, nutrition, Excel exports and form launches on the seeded
''' product. Each test changes the databases through Db before Open, so the window loads the changed
''' rows. It then acts through controls or raised handlers and reads grid cells. Num rounds values
''' before comparing, and Tab switches Right_Main pages by setting the index, then raising the mouse
''' click the form handles. AddIntermediate must run before Open for the copy to be listed.
''' </summary>
Public Class ProductSettingsTests

    Private Shared Sub Tab(f As WindowsApplication1.product, i As Integer)
        f.Right_Main.SelectedIndex = i
        Raise(f.Right_Main, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub

    ''' <summary>Product B10001-2001 "중간": a copy of A10001-2001 to use as an intermediate.</summary>
    Private Shared Sub AddIntermediate()
        ' Copies every row of n_product, n_master and n_mix under B10001 codes, so with only the
        ' seeded product present it adds exactly one product, version and mix.
        Db("P_fragrance", "insert into n_product select 'B10001','중간 향료',price,class,pro,no_reg,no_test,p_by,p_date,sel_now,0,0,0,0,0,0 from n_product")
        Db("P_fragrance", "insert into n_master select 'B100012001','중간 향료',p_name2,p_class,p_price,p_price2,p_erp,rby,eby,rdate,edate,'중간',m_title2,m_imitation,m_concept,m_flavor,m_eval,m_no,s_no,md_dollar,md_cost,md_vol,p_sales,p_sales2,p_yield,p_weight,p_water,p_uppct,p_wonryo,p_jeryo,p_hajo,no_box,ca_stroke,ca_line,ca_hr,ca_day,t_wonno,t_recipe,s_recipe,s0,s1,s2,s3,s4,s5,s6,s7,s8,s9,s10,s11,s12,s13,s14,s15,s16,s17,s18,s19,s20 from n_master")
        Db("P_fragrance", "insert into n_mix select 'B10001M12001',m_name,woncode,m_vol,m_density,m_or,md_tyield,m_loss,m_water,m_tyield,md_calc,md_density,md_add,m_tank,no_digit,no_mix,t_wonno,t_recipe,m_c1,m_c2 from n_mix")
    End Sub

    Private Shared Function Num(v As Object) As Double
        ' Rounding to two places keeps floating-point noise from failing equality.
        Return Math.Round(CDbl(v), 2)
    End Function

    <Fact> Public Sub CostBasisNameAndDollar()
        ' Raising 300011's w_cost2 to 5000 makes the consumer-price basis give 2500 where the
        ' purchase price gave 1500.
        Db("wfragrance", "update n_won_gen set w_cost2=5000 where wcode='300011'")
        Dim f = Open()
        Same(1500, Num(f.G_More(2, 0).Value), "kg cost, purchase price")
        f.Ms_wcost2.PerformClick()
        Same(2500, Num(f.G_More(2, 0).Value), "kg cost, consumer price")
        f.Ms_wname2.PerformClick()
        Same("Alc", f.g_1(6, 2).Value, "brand name")
        Raise(f.Op_Dollar, "OnClick", EventArgs.Empty)
        Same(Num(2500 / 1300), Num(f.G_More(2, 0).Value), "kg cost in dollars")
    End Sub

    <Fact> Public Sub TankEnterRescales()
        Dim f = Open()
        f.T_Tank.Text = ""
        ' Yes to the rescale prompt scales each line by 200/100, so both 50s become 100.
        Runner.Answers.Enqueue(DialogResult.Yes)
        Type(f.T_Tank, "200" & vbCr)
        Check(Runner.Shown.Any(Function(s) s.Contains("배합량을 수정")), "rescale asked")
        Same(100, Num(f.g_1(8, 2).Value), "주정 doubled")
        Same(100, Num(f.g_1(8, 4).Value), "정제수 doubled")
    End Sub

    <Fact> Public Sub BalanceModeKeptFromMix()
        Dim f = Open()
        Check(f.Op_Calc0.Checked, "balance box shows the mix's mode")
        Raise(f.Op_Calc2, "OnClick", EventArgs.Empty)
        f.T_Tank.Text = ""
        ' With Op_Calc2 and No, 주정 stays at 50 and 정제수 becomes 150 − 50 = 100.
        Runner.Answers.Enqueue(DialogResult.No)
        Type(f.T_Tank, "150" & vbCr)
        Same(50, Num(f.g_1(8, 2).Value), "주정 kept")
        Same(100, Num(f.g_1(8, 4).Value), "정제수 takes the balance to the tank")
    End Sub

    <Fact> Public Sub YieldsLossMarkupPrice()
        Dim f = Open()
        f.T_pYield.Text = ""
        Type(f.T_pYield, "80" & vbCr)
        Same("* 80%", f.G_More(0, 1).Value, "product yield")
        ' Cost over yield is 1500 / 0.8 = 1875; a mix loss of 20 then gives 0.8 × 0.8 = 64%, and a
        ' 28% markup gives 1500 / 0.64 × 1.28 = 3000.
        Same(1875, Num(f.G_More(2, 1).Value), "kg cost over yield")
        f.T_MixLoss.Text = ""
        Type(f.T_MixLoss, "20" & vbCr)
        Same("* 64%", f.G_More(0, 1).Value, "yield after mix loss")
        f.T_upPct.Text = ""
        Type(f.T_upPct, "28" & vbCr)
        Same("+ 28 %", f.G_More(0, 2).Value, "markup row")
        Same(3000, Num(f.G_More(2, 2).Value), "kg cost with markup")
        f.T_price2.Text = ""
        Type(f.T_price2, "500" & vbCr)
        ' 1500 / 0.64 = 2343.75, times 0.1 is 234.375, over a price of 500 is 46.875%, rounded to
        ' 46.88.
        Same(Num(1500 / 0.64 * 0.1 / 500 * 100), Num(f.G_More(5, 4).Value), "raw material % of price")
    End Sub

    <Fact> Public Sub WeightVolumeAndView()
        Dim f = Open()
        f.T_pwt.Text = ""
        Type(f.T_pwt, "250" & vbCr)
        Same(250, Num(f.G_s(6, 0).Value), "mix weight scaled")
        Raise(f.Ck_Vol, "OnClick", EventArgs.Empty)
        Check(f.GP_mix2.Visible, "volume columns shown")
        Raise(f.Rb_view2, "OnClick", EventArgs.Empty)
        Same("고형분", f.G_More(0, 5).Value, "beverage analysis rows")
    End Sub

    <Fact> Public Sub SemiAndIntermediateProducts()
        AddIntermediate()
        Dim f = Open()
        Tab(f, 1)
        f.T_SeMi.Text = ""
        Type(f.T_SeMi, "1" & vbCr)
        ' Double-clicking G_s(2,2) opens the semi panel; typing 주정 fills List_won_s and its first
        ' hit is taken.
        f.G_s.CurrentCell = f.G_s(2, 2)
        Raise(f.G_s, "OnDoubleClick", EventArgs.Empty)
        Check(f.Panel_semi.Visible, "semi panel open")
        f.Code_in_s.Text = "주정"
        ClickItem(f.List_won_s, 0)
        ' Typed and committed with Enter, which moves on to the next row.
        f.G_s.CurrentCell = f.G_s(6, 2)
        f.G_s.BeginEdit(True)
        f.G_s.EditingControl.Text = "25"
        ' ProcessDialogKey is protected, so reflection sends Enter through it to commit the typed
        ' 25 as the keyboard would.
        GetType(DataGridView).GetMethod("ProcessDialogKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.G_s, {Keys.Enter})
        Same(1800, Num(f.G_More(5, 0).Value), "product kg cost with the semi-product")

        Tab(f, 0)
        f.g_1.CurrentCell = f.g_1(6, 2)
        Raise(f.g_1, "OnDoubleClick", EventArgs.Empty)
        f.T_Find_Pro2.Text = ""
        Type(f.T_Find_Pro2, vbCr)
        ' After AddIntermediate two products exist, and an empty search lists both.
        Same(2, f.L_product2.Items.Count, "empty search lists all")
        f.T_Find_Pro2.Text = "중간"
        Type(f.T_Find_Pro2, vbCr)
        ClickItem(f.L_product2, 0)
        ClickItem(f.L_mixhistory2, 0)
        ' Picking the product and then its version writes the line as code#version, with the name
        ' marked ●.
        Same("B10001#2001", f.g_1(5, 2).Value, "intermediate line code")
        Check(CStr(f.g_1(6, 2).Value).StartsWith("● "), "intermediate line name")
    End Sub

    <Fact> Public Sub IntermediateCostAndLabel()
        AddIntermediate()
        ' Swaps the 주정 line's code and '-' for the intermediate's B10001 and #2001; char(31)
        ' separates fields inside t_recipe.
        Db("P_fragrance", "update n_mix set t_recipe=replace(t_recipe,'|300011'||char(31)||'-','|B10001'||char(31)||'#2001') where mcode='A10001M12001'")
        Dim f = Open()
        ' The intermediate costs 1500, so half of it costs 750 per kg; on the label 주정 is 50% of
        ' 50 = 25, and 정제수 is 50 + 25 = 75.
        Same(1500, Num(f.g_1(3, 2).Value), "intermediate unit cost from its own recipe")
        Same(750, Num(f.G_More(2, 0).Value), "kg cost")
        Tab(f, 3)
        ' RowCount − 1 leaves out the grid's last row; each label name maps to its share.
        Dim rows = Enumerable.Range(0, f.g_Label.RowCount - 1).ToDictionary(Function(r) CStr(f.g_Label(0, r).Value), Function(r) Num(f.g_Label(1, r).Value))
        Same(25, rows("주정"), "주정 through the intermediate")
        Same(75, rows("정제수"), "정제수 of both")
    End Sub

    <Fact> Public Sub ProductInfoCopyPaste()
        ' s20 holds one factory row with fields split by char(31); s19 holds one spec row with a
        ' single field.
        Db("P_fragrance", "update n_master set s1='액상',s19='|  pH',s20='|  1공장'||char(31)||'A'||char(31)||'100'||char(31)||'-'")
        Dim f = Open()
        Tab(f, 2)
        Same("액상", f.G_pInfo(1, 0).Value, "product type")
        Same("  pH", f.G_Pspec(0, 0).Value, "spec item")
        Same("A", f.g_Fac(1, 0).Value, "factory line")
        ' Copy, overwrite two cells, then paste must restore every copied value.
        f.B_pInfo_Copy.PerformClick()
        Edit(f.G_pInfo, 1, 0, "분말")
        Edit(f.G_Pspec, 0, 0, "Brix")
        f.B_pinfo_paste.PerformClick()
        Same("액상", f.G_pInfo(1, 0).Value, "product type pasted")
        Same("  pH", f.G_Pspec(0, 0).Value, "one-field spec row pasted")
        Same("100", f.g_Fac(2, 0).Value, "factory capacity pasted")
    End Sub

    <Fact> Public Sub LabelWithoutWater()
        Dim f = Open()
        Tab(f, 3)
        Same("주정", f.g_Label(0, 0).Value, "first label line")
        Same(50, Num(f.g_Label(1, 0).Value), "its share")
        Same("주정,정제수", f.TL_auto_ingre.Text, "ingredient text, no note line")
        Raise(f.Ck_delwater, "OnClick", EventArgs.Empty)
        ' Dropping water leaves 주정 as the whole, so 50 becomes 100 and the total row moves up to
        ' row 1.
        Same(100, Num(f.g_Label(1, 0).Value), "share without water")
        Same("합계|", f.g_Label(0, 1).Value & "|" & f.g_Label(0, 2).Value, "water line dropped")
        Same("주정", f.TL_auto_ingre.Text, "ingredient text without water")
    End Sub

    ' A mix loss of 20 gives lines per 125; 수율 적용 gives them, and their total, per 100.
    <Fact> Public Sub LabelWithYield()
        Db("P_fragrance", "update n_mix set m_loss=20")
        Dim f = Open()
        Tab(f, 3)
        Same(125, Num(f.g_Label(1, 2).Value), "total before")
        Raise(f.Ck_yield, "OnClick", EventArgs.Empty)
        Same(50, Num(f.g_Label(1, 0).Value), "line per 100")
        Same(100, Num(f.g_Label(1, 2).Value), "total of the lines")
    End Sub

    <Fact> Public Sub NutritionSums()
        Dim cols = "wcode,wname,water,calorie,cabo,protein,fat,ash,satfat,transfat,chol,dietary,sugar"
        Dim vals = "'300011','주정',0,700,0,0,0,0,0,0,0,0,0"
        Dim v As New List(Of Object)
        ' Thirteen mineral/vitamin pairs are bound as @p0 to @p25, with mine_k = 2k and vita_k =
        ' 2(100 + k).
        For k = 1 To 13
            cols &= ",mine_" & k & ",vita_" & k
            vals &= ",@p" & v.Count & ",@p" & v.Count + 1
            v.AddRange(New Object() {2 * k, 2 * (100 + k)})
        Next
        Db("wfragrance", "insert into n_nutrition(" & cols & ") values(" & vals & ")", v.ToArray())
        Dim f = Open()
        Tab(f, 4)
        ' 주정 is half the mix, so each value halves: 700 → 350 kcal, mine_11 22 → 11, vita_1 202 →
        ' 101, vita_13 226 → 113.
        Same(350, Num(f.G_Nutri(2, 0).Value), "kcal per 100 g")
        Same("Cr", f.G_Nutri.Columns(21).HeaderText, "11th mineral column")
        Same(11, Num(f.G_Nutri(21, 0).Value), "Cr per 100 g")
        Same(101, Num(f.G_Nutri(22, 0).Value), "Vit.A per 100 g")
        Same(113, Num(f.G_Nutri(34, 0).Value), "B12 per 100 g")
        Same(11, Num(f.G_Nutri(21, 2).Value), "Cr of 주정")
        Check(f.TL_auto_nutri.Text.Contains("350"), "kcal in the summary")
    End Sub

    <Fact> Public Sub ExcelExports()
        Dim f = Open()
        ' Each export opens a form titled Excel whose first control is a grid; four clicks must
        ' give four such forms.
        Dim sheets = Function() Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Text = "Excel").ToList()
        f.Excel로보내기ToolStripMenuItem.PerformClick()
        f.RecipeToolStripMenuItem.DropDownItems("Excel_short").PerformClick()
        Tab(f, 3)
        CType(f.Controls.Find("B_excel_label", True)(0), Button).PerformClick()
        Tab(f, 4)
        CType(f.Controls.Find("B_Excel_Nutrtion", True)(0), Button).PerformClick()
        Dim got = sheets().Select(Function(x) CType(x.Controls(0), DataGridView)).ToList()
        Same(4, got.Count, "sheets")
        Same(f.g_1.Columns(0).HeaderText, got(0)(0, 0).Value, "recipe header")
        Check(got(1).Rows.Cast(Of DataGridViewRow).Any(Function(r) CStr(r.Cells(0).Value) = "주정" OrElse CStr(r.Cells(1).Value) = "주정"), "short recipe line")
        Same("주정", got(2)(0, 1).Value, "label line")
        Same(f.G_Nutri.Columns(2).HeaderText, got(3)(2, 0).Value, "nutrition header")
    End Sub

    <Fact> Public Sub OtherFormsOpen()
        Dim f = Open()
        f.IngredientToolStripMenuItem.PerformClick()
        f.PrintToolStripMenuItem.PerformClick()
        f.ToolStripMenuItem3.PerformClick()
        f.제품2ToolStripMenuItem.PerformClick()
        Tab(f, 3)
        f.B_label_fac.PerformClick()
        f.B_label_lab.PerformClick()
        For Each name In {"사용자관리ToolStripMenuItem", "DB변경ToolStripMenuItem"}
            f.TS_Menu.DropDownItems(name).PerformClick()
        Next
        ' Lets the opened forms finish showing before their Visible flags are read.
        Application.DoEvents()
        For Each w As Form In New Form() {Forms.Won, Forms.Print, Forms.mySet, Forms.Product2, Forms.label_fac, Forms.label_lab, Forms.User, Forms.dbTrans}
            Check(w.Visible, w.Name & " open")
        Next
    End Sub
End Class
