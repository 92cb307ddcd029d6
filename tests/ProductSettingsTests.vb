' Main window jobs P7-P12: calculation settings, semi- and intermediate products, product info,
' label and nutrition, Excel exports and the other forms, on the seeded product A10001-2001
' (mix 1: 300011 주정 50, note line, 669042 정제수 50; tank 100; all costs 3000).
Imports System.Reflection
Imports Mono.Data.Sqlite

Public Class ProductSettingsTests
    Private Shared Sub Sql(db As String, text As String)
        Using cn As New SqliteConnection("Data Source=c:\Frims\" & db & ".mdb")
            cn.Open()
            Using cm As New SqliteCommand(text, cn)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Raises a control's protected On... method, as the user's click or edit does.</summary>
    Private Shared Sub Raise(c As Object, name As String, e As EventArgs)
        c.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(c, New Object() {e})
        Application.DoEvents()
    End Sub

    Private Shared Sub ClickItem(lv As ListView, i As Integer)
        Dim r = lv.Items(i).Bounds
        Raise(lv, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, r.X + 2, r.Y + 2, 0))
    End Sub

    Private Shared Sub Edit(g As DataGridView, col As Integer, row As Integer, text As String)
        g.CurrentCell = g(col, row)
        g(col, row).Value = text
        Raise(g, "OnCellEndEdit", New DataGridViewCellEventArgs(col, row))
    End Sub

    Private Shared Sub Tab(f As WindowsApplication1.product, i As Integer)
        f.Right_Main.SelectedIndex = i
        Raise(f.Right_Main, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub

    ''' <summary>Logs in and opens the first recent product (A10001).</summary>
    Private Shared Function Open() As WindowsApplication1.product
        Dim f = LogIn()
        ClickItem(f.L_Product, 0)
        Return f
    End Function

    Private Shared Function Num(v As Object) As Double
        Return Math.Round(CDbl(v), 2)
    End Function

    <Fact> Public Sub CostBasisNameAndDollar()
        Sql("wfragrance", "update n_won_gen set w_cost2=5000,wname2='Alc' where wcode='300011'")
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
        Runner.Answers.Enqueue(DialogResult.Yes)
        Type(f.T_Tank, "200" & vbCr)
        Check(Runner.Shown.Any(Function(s) s.Contains("배합량을 수정")), "rescale asked")
        Same(100, Num(f.g_1(8, 2).Value), "주정 doubled")
        Same(100, Num(f.g_1(8, 4).Value), "정제수 doubled")
    End Sub

    <Fact> Public Sub BalanceModeKeptFromMix()
        Sql("P_fragrance", "update n_mix set md_calc=1")
        Dim f = Open()
        Check(f.Op_Calc0.Checked, "balance box shows the mix's mode")
        Raise(f.Op_Calc2, "OnClick", EventArgs.Empty)
        f.T_Tank.Text = ""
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
        Sql("P_fragrance", "insert into n_product select 'B10001','중간 향료',price,class,pro,no_reg,no_test,p_by,p_date,sel_now,0,0,0,0,0,0 from n_product")
        Sql("P_fragrance", "insert into n_master select 'B100012001','중간 향료',p_name2,p_class,p_price,p_price2,p_erp,rby,eby,rdate,edate,'중간',m_title2,m_imitation,m_concept,m_flavor,m_eval,m_no,s_no,md_dollar,md_cost,md_vol,p_sales,p_sales2,p_yield,p_weight,p_water,p_uppct,p_wonryo,p_jeryo,p_hajo,no_box,ca_stroke,ca_line,ca_hr,ca_day,t_wonno,t_recipe,s_recipe,s0,s1,s2,s3,s4,s5,s6,s7,s8,s9,s10,s11,s12,s13,s14,s15,s16,s17,s18,s19,s20 from n_master")
        Sql("P_fragrance", "insert into n_mix select 'B10001M12001',m_name,woncode,m_vol,m_density,m_or,md_tyield,m_loss,m_water,m_tyield,md_calc,md_density,md_add,m_tank,no_digit,no_mix,t_wonno,t_recipe,m_c1,m_c2 from n_mix")
        Dim f = Open()
        Tab(f, 1)
        f.T_SeMi.Text = ""
        Type(f.T_SeMi, "1" & vbCr)
        f.G_s.CurrentCell = f.G_s(2, 2)
        Raise(f.G_s, "OnDoubleClick", EventArgs.Empty)
        Check(f.Panel_semi.Visible, "semi panel open")
        f.Code_in_s.Text = "주정"
        ClickItem(f.List_won_s, 0)
        Edit(f.G_s, 6, 2, "25")
        Same(1800, Num(f.G_More(5, 0).Value), "product kg cost with the semi-product")

        Tab(f, 0)
        f.g_1.CurrentCell = f.g_1(6, 2)
        Raise(f.g_1, "OnDoubleClick", EventArgs.Empty)
        f.T_Find_Pro2.Text = "중간"
        Type(f.T_Find_Pro2, vbCr)
        ClickItem(f.L_product2, 0)
        ClickItem(f.L_mixhistory2, 0)
        Same("B10001#2001", f.g_1(5, 2).Value, "intermediate line code")
        Check(CStr(f.g_1(6, 2).Value).StartsWith("● "), "intermediate line name")
    End Sub
End Class
