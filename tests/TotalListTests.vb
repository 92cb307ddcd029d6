' The product-wide ingredient list (slot 0) of a product C10000 with two mixes, a semi-product
' and an intermediate product B10000#2001, read and calculated by the program from the database.
' Mix 1: weight 600, loss 20 (yield 80), 100001 60, 100002 30, B10000#2001 10.
' Mix 2: weight 300, 100002 50, 100003 50. Semi-product 200001: weight 100. Shares 60/30/10.
' B10000#2001: loss 50 (yield 50), 100001 40 (density 1.2, refraction 1.5), 100004 60 (0.9, 1.3).
' The intermediate itself is spread into its lines, so it has no entry of its own.

Public Class TotalListTests
    ' md 1, per 100 of finished product: 100001 = 60*.6/.8 + 60*.1/.8*.4/.5 = 45 + 6.
    <Fact> Public Sub OpenListsInputPerProduct()
        Open("|100002,50|100003,50")
        SameList("|200001,10|100001,51|100002,37.5|100004,9|100003,15", M_wonNo(0), Function(j) W_Code(0, j), Function(j) W_Quan(0, j))
        Near(122.5, W_Quan(0, 201), "total")
    End Sub

    ' md 0 without the label yield option: plain shares, 100001 = 36 + 6*.4.
    <Fact> Public Sub SaveStoresFormulatedList()
        Dim f = Open("|100002,50|100003,50")
        f.저장ToolStripMenuItem.PerformClick()
        Dim rcp = CStr(Db("P_fragrance", "select t_recipe from n_master where mcode='C100002001'"))
        Dim v = rcp.Split("|"c)
        SameList("|200001,10|100001,38.4|100002,33|100004,3.6|100003,15", v.Length - 1, Function(j) v(j).Split(","c)(0), Function(j) v(j).Split(","c)(1))
    End Sub

    ' With a second intermediate D10000#2001 (100003 100: density 1.1, refraction 1.4) in mix 2,
    ' B is calculated on its own lines and slot: density 40*1.2+60*.9 = 102, refraction 138, in
    ' its cache entry (/100) and in its tab's total row (refraction column 17, density 18). With
    ' every material's FpDf at 50 (w_c15), B's cached FpDf is 0.5 too.
    <Fact> Public Sub IntermediateKeepsOwnAnalysis()
        Db("wfragrance", "update n_won_gen set w_c15=50 where wcode='669042'")
        Dim f = Open("|100002,50|100003,40|D10000#2001,10")
        Dim i = Array.IndexOf(Rw_Code, "B10000#2001")
        Near(1.02, Rw_Dens(i), "B density")
        Near(1.38, Rw_Refl(i), "B refraction")
        Near(0.5, Rw_FpDf(i), "B FpDf")
        f.Tab_selMix.SelectedIndex = 3
        GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.Tab_selMix, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
        Near(138, f.g_1.Item(17, 0).Value, "refraction total")
        Near(102, f.g_1.Item(18, 0).Value, "density total")
    End Sub

    ' B10000#2001 holding D10000#2001 (100003 100) 60 and 100004 40 is spread down to D's line:
    ' B gets 60*.1/.8 = 7.5, D 7.5*.6/.5 = 9, so 100003 = 15 + 9, and B's line after D is kept.
    <Fact> Public Sub NestedIntermediateSpreadsToRawLines()
        Open("|100002,50|100003,50", "|D10000#2001,60|100004,40")
        SameList("|200001,10|100001,45|100002,37.5|100003,24|100004,6", M_wonNo(0), Function(j) W_Code(0, j), Function(j) W_Quan(0, j))
    End Sub

    ' Mix 1 analysed as one line (G_s column 0), the label tab binds the list twice. Mix 2 has 100
    ' empty lines first, then 100002 50 and B10000#2001 50, whose 100003 line is 0. The semi-product
    ' comes first with its share; entries past 100 start from 0 each time.
    <Fact> Public Sub LabelBindsAnalysedMixSemiAndIntermediate()
        Dim z = String.Concat(Enumerable.Range(1, 100).Select(Function(k) "|" & (700000 + k) & ",0"))
        Dim f = Open(z & "|100002,50|B10000#2001,50", "|100001,40|100004,60|100003,0")
        f.Right_Main.SelectedIndex = 1
        Steps.Edit(f.G_s, 0, 0, "1")
        For Each c In {1, 2}
            f.Right_Main.SelectedIndex = 3
            Raise(f.Right_Main, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Next
        SameList("|200001,10" & z & "|100002,15|100001,6|100004,9|100003,0|++++1,60", M_wonNo(10), Function(j) Wwk_Code(j), Function(j) Wwk_Ratio(j))
    End Sub

    ''' <summary>Seeds the products (mix 2 and B's mix as "|code,qty|..."), logs in, finds 완제품 and clicks it.</summary>
    Private Function Open(mix2 As String, Optional mixB As String = "|100001,40|100004,60") As WindowsApplication1.product
        For Each m In {({"100001", "120", "150"}), ({"100002", "100", "100"}), ({"100003", "110", "140"}), ({"100004", "90", "130"}), ({"200001", "100", "100"})}
            Db("wfragrance", "create temp table t as select * from n_won_gen where wcode='669042';update t set wcode=@p0,w_c6=@p2,w_c7=@p2,w_c8=@p1,w_c9=@p1;insert into n_won_gen select * from t", m(0), m(1), m(2))
        Next
        Db("P_fragrance", "create temp table t as select * from n_product where pcode='A10001';update t set pcode='C10000',pname='완제품';insert into n_product select * from t")
        For Each m In {({"B100002001", 1, 0, "-"}), ({"D100002001", 1, 0, "-"}), ({"C100002001", 2, 1, "|200001,100,1,0"})}
            Db("P_fragrance", "create temp table t as select * from n_master where mcode='A100012001';update t set mcode=@p0,m_no=@p1,s_no=@p2,s_recipe=@p3;insert into n_master select * from t", m(0), m(1), m(2), m(3))
        Next
        For Each m In {({"B10000M12001", "100", "50", mixB}), ({"D10000M12001", "100", "0", "|100003,100"}), ({"C10000M12001", "600", "20", "|100001,60|100002,30|B10000#2001,10"}), ({"C10000M22001", "300", "0", mix2})}
            Dim u = Chr(31), r = ""
            For Each l In m(3).Substring(1).Split("|"c)
                r &= "|" & l.Replace(",", u & "-" & u) & u & "0" & u & "0" & u & "0" & u & "0" & u & "0"
            Next
            Db("P_fragrance", "create temp table t as select * from n_mix where mcode='A10001M12001';update t set mcode=@p0,m_vol=@p1,m_loss=@p2,t_wonno=@p3,t_recipe=@p4,md_calc=0;insert into n_mix select * from t", m(0), m(1), m(2), m(3).Split("|"c).Length - 1, r)
        Next
        Dim f = LogIn()
        Type(f.T_findproduct, "완제품" & vbCr)
        Dim b = f.L_Product.Items(0).Bounds
        GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.L_Product, {New MouseEventArgs(MouseButtons.Left, 1, b.X + 2, b.Y + 2, 0)})
        Return f
    End Function

    Private Sub SameList(expected As String, n As Integer, code As Func(Of Integer, Object), qty As Func(Of Integer, Object))
        Dim e = expected.Split("|"c)
        Same(e.Length - 1, n, "entries")
        For j = 1 To n
            Same(e(j).Split(","c)(0), code(j), "code " & j)
            Near(CDbl(e(j).Split(","c)(1)), qty(j), e(j))
        Next
    End Sub

    Private Sub Near(expected As Double, actual As Object, what As String)
        Check(Math.Abs(expected - CDbl(actual)) < 0.001, what & ": expected " & expected & ", got " & CStr(actual))
    End Sub
End Class
