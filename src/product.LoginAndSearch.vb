Imports System.Data.OleDb

Partial Public Class product
    Friend WithEvents T_Find_Title As System.Windows.Forms.TextBox
    Friend WithEvents T_Find_code2 As System.Windows.Forms.TextBox
    Friend WithEvents T_Find_concept As System.Windows.Forms.TextBox
    Friend WithEvents T_Find_flavor As System.Windows.Forms.TextBox
    Friend WithEvents T_Find_code1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Builds the mix summary grid G_s: one row per mix, then any semi-product rows, then a total.
    ''' Nothing is shown until a product with a code of at least six characters is open, and
    ''' Calc_Spec runs first to refresh the totals it reads.
    ''' </summary>
    Private Sub Dis_P_Mixspec()
        Dim i As Int16
        If Len(P_Code) < 6 Then Exit Sub
        Calc_Spec()
        P_Total = P_mixNo + P_Semi
        With G_s

            ' Every row is blanked before RowCount is set to 22, so values from a product with
            ' more rows do not remain.
            For Each r As DataGridViewRow In .Rows : r.SetValues(New Object(.ColumnCount - 1) {}) : Next
            .RowCount = 22
            For i = 1 To P_mixNo
                .Item(0, i - 1).Value = M_Anal(i)
                .Item(1, i - 1).Value = "Mix" + Trim(Str(i))
                .Item(2, i - 1).Value = M_Name(i)
                .Item(3, i - 1).Value = M_Vol(i)
                .Item(4, i - 1).Value = M_OverRun(i)
                .Item(5, i - 1).Value = M_Density(i)
                .Item(6, i - 1).Value = M_Wt(i)
                ' Column 7 is the mix weight as a percent of product weight: M_Wt 250 with P_wt
                ' 1000 gives 25.
                .Item(7, i - 1).Value = M_Wt(i) / P_wt * 100
                .Item(8, i - 1).Value = M_kgcost(i)

                ' Mix yield is scaled by product yield, so 90 with P_yield 95 shows 85.5.
                .Item(9, i - 1).Value = M_Yield(i) * P_yield / 100
                ' Cost is the per-kg cost times weight over 1000: 4000 times 250 gives 1000.
                .Item(10, i - 1).Value = M_kgcost(i) * M_Wt(i) / 1000
            Next i
            ' Semi-products come from slot 31. A separator goes at row P_mixNo and the items
            ' follow in rows P_mixNo + 1 onward.
            If P_Semi > 0 Then
                Dim j As Int16
                j = P_mixNo
                .Item(1, j).Value = "------------"
                .Item(2, j).Value = "------------"
                .Item(3, j).Value = "-----"
                .Item(4, j).Value = "-----"
                .Item(5, j).Value = "-----"
                .Item(6, j).Value = "-----"
                .Item(7, j).Value = "-----"
                .Item(8, j).Value = "-----"
                .Item(9, j).Value = "----"
                .Item(10, j).Value = "-------"
                For i = 1 To P_Semi
                    j = i + P_mixNo
                    .Item(0, j).Value = " "
                    .Item(1, j).Value = W_Code2(1, i)
                    .Item(2, j).Value = W_Cmt(31, i)
                    .Item(3, j).Value = W_Qu_X(31, 1, i) ' 1,2,3,4,5수율 6,7,8,9,10 원료
                    .Item(4, j).Value = W_Qu_X(31, 2, i)
                    .Item(5, j).Value = W_Qu_X(31, 3, i) ' 1,2,3,4,5수율 6,7,8,9,10 원료
                    .Item(6, j).Value = W_Qu_X(31, 4, i)
                    .Item(7, j).Value = W_Qu_X(31, 5, i)
                    .Item(8, j).Value = S_kgcost(i)
                    .Item(9, j).Value = P_yield
                    .Item(10, j).Value = S_kgcost(i) * W_Qu_X(31, 4, i) / 1000
                Next i
            End If
            ' The total row appears only with more than one entry. With 2 mixes and 1
            ' semi-product, P_Total is 3, the separator lands in row 4 and the totals in row 5.
            If P_Total > 1 Then
                Dim j As Int16
                j = P_Total + 1
                .Item(1, j).Value = "------------"
                .Item(2, j).Value = "------------"
                .Item(3, j).Value = "-----"
                .Item(4, j).Value = "-----"
                .Item(5, j).Value = "-----"
                .Item(6, j).Value = "-----"
                .Item(7, j).Value = "-----"
                .Item(8, j).Value = "-----"
                .Item(9, j).Value = "----"
                .Item(10, j).Value = "-------"
                j = P_Total + 2
                .Item(3, j).Value = P_vol
                .Item(6, j).Value = P_wt
                .Item(7, j).Value = 100
                .Item(10, j).Value = P_WonRYO
            End If
        End With

    End Sub
    Private Sub B_login_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_login.Click


    End Sub

    ''' <summary>
    ''' Runs after login input: stops at the first empty field and focuses it, loads the rate
    ''' tables, lists the user's frequent products and unlocks the main panels.
    ''' </summary>
    Sub Log_in()


        If Len(T_Sabun.Text) < 1 Then T_Sabun.Focus() : Exit Sub
        If Len(Passin.Text) < 1 Then Passin.Focus() : Exit Sub

        coNn = New OleDbConnection(Sql_P) : coNn.Open()

        sQL = "select * from N_set where id =100"
        coMm = New OleDbCommand(sQL, coNn) : tB = coMm.ExecuteReader
        If tB.Read = True Then
            ' Cu_Cur 0 to 2 are fixed at 1 and 3 to 10 come from N_set row 100, so indexes match
            ' the Cu_Txt labels set at load.
            Cu_Cur(0) = 1 : Cu_Cur(1) = 1 : Cu_Cur(2) = 1
            Cu_Cur(3) = tB("sv2") : Cu_Cur(4) = tB("sv3") : Cu_Cur(5) = tB("sv4")
            Cu_Cur(6) = tB("sv5") : Cu_Cur(7) = tB("sv6") : Cu_Cur(8) = tB("sv7")
            Cu_Cur(9) = tB("sv8") : Cu_Cur(10) = tB("sv9")
        End If

        sQL = "select * from N_set where id =101"
        coMm = New OleDbCommand(sQL, coNn) : tB = coMm.ExecuteReader
        If tB.Read = True Then
            ' Cu_Fob(0) is fixed at 1 and 1 to 3 come from N_set row 101; a missing row leaves
            ' both arrays as they were.
            Cu_Fob(0) = 1 : Cu_Fob(1) = tB("sv1") : Cu_Fob(2) = tB("sv2")
            Cu_Fob(3) = tB("sv3")
        End If
        tB.Close() : coNn.Close()

        Dis_P20(0)

        ' For this ingredient table, five fixed codes go into slot 9 and Read_Won(9) loads them.
        ' W_Cost(1) to (5) follow that order, giving the five Price_ values.
        If Won_tb = "wfragrance" Then
            M_wonNo(9) = 5
            W_Code(9, 1) = "300011" : W_Cmt(9, 1) = "-"
            W_Code(9, 2) = "300012" : W_Cmt(9, 1) = "-"
            W_Code(9, 3) = "304783" : W_Cmt(9, 1) = "-"
            W_Code(9, 4) = "300017" : W_Cmt(9, 1) = "-"
            W_Code(9, 5) = "300018" : W_Cmt(9, 1) = "-"
            Read_Won(9) : Price_Alc = W_Cost(1) : Price_PG = W_Cost(2)
            Price_DPG = W_Cost(3) : Price_BB = W_Cost(4) : Price_IPM = W_Cost(5)
        End If


        ' The left panel and top menu are enabled only here, after the lists are loaded.
        Left_Main.Visible = True : Menu_Top.Enabled = True

        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Fills L_Product according to op: 0 the user's listed products, 10 recent products, 20 and 40
    ''' class groupings, 50 history rows with sales. Any other value leaves the list empty.
    ''' </summary>
    Sub Dis_P20(ByRef op As Integer) ' 퍼 퓸  list box에 display

        Me.Cursor = Cursors.WaitCursor

        Dim i As Int16, T_No As Integer = 0

        coNn = New OleDbConnection(Sql_P) : coNn.Open()
        L_Product.Items.Clear()

        ' Above 40 the list shows history titles in a wide title column; otherwise it shows
        ' product name, number and date.
        If op > 40 Then Col_pro_name.Width = 5 : Col_pro_no.Width = 5 : Col_pro_title.Width = 100 : Col_pro_title.Text = "이 력 명"
        If op <= 40 Then Col_pro_name.Width = 133 : Col_pro_no.Width = 40 : Col_pro_title.Width = 70 : Col_pro_title.Text = "등록일"

        If op = 0 Then ' 자주 사용한것 display
            Keep_Pclass_stx = ""
            ' User_20p is a comma-separated code list. Fewer than two parts returns at once, with
            ' the list already cleared. At most 20 parts are read, and parts of four characters or
            ' fewer are skipped.
            Dim aryd() As String = Split(User_20p, ",") : If aryd.Length < 2 Then Exit Sub
            iX = aryd.Length : If aryd.Length > 20 Then iX = 20
            With L_Product
                For i = 0 To iX - 1
                    If Len(aryd(i)) > 4 Then
                        sQL = "select * from n_product where pcode = ?"
                        coMm = New OleDbCommand(sQL, coNn) : coMm.Parameters.AddWithValue("?", aryd(i)) : tB = coMm.ExecuteReader
                        If tB.Read = True Then
                            ' A value whose first ten characters are yyyy-mm-dd is shown as
                            ' yy.mm.dd.
                            aa = Strings.Left(tB("p_date"), 10)
                            aa = Strings.Right(aa, 8) : aa = Replace(aa, "-", ".")

                            Dim qq() As String = {tB("pcode"), tB("price"), tB("pname"), tB("class"), tB("NO_TEST"), aa}
                            lvt = New ListViewItem(qq, 1) : .Items.Add(lvt) : T_No = T_No + 1
                        End If
                    End If
                Next i
            End With

        End If

        If op = 10 Then ' 제품 최근  display
            sQL = "select * from n_product order by pcode desc"
            coMm = New OleDbCommand(sQL, coNn) : tB = coMm.ExecuteReader
            With L_Product

                Do While tB.Read = True
                    aa = Strings.Left(tB("p_date"), 10)
                    aa = Strings.Right(aa, 8) : aa = Replace(aa, "-", ".")
                    Dim s() As String = {tB("pcode"), tB("price"), tB("pname"), tB("class"), tB("NO_TEST"), aa}
                    lvt = New ListViewItem(s) : .Items.Add(lvt)
                    T_No = T_No + 1
                    ' The count is raised before the test, so at most 31 products are shown.
                    If T_No > 30 Then Exit Do
                Loop
            End With

        End If


        If op = 20 Then  ' 제품 클레스 별 display
            sqL = "select pro,COUNT(PCODE) AS TNO,CLASS from n_product  group by class,pro"
            coNn = New OleDbConnection(Sql_P) : coNn.Open()
            coMm = New OleDbCommand(sQL, coNn) : tB = coMm.ExecuteReader
            With L_Product
                .Items.Clear()
                Do While tB.Read = True
                    ' Group rows put "|" plus pro and class in the first column. Op 40 uses "-" in
                    ' place of pro, and neither grouping adds to T_No.
                    Dim s() As String = {"|" & tB("pro") & "," & tB("CLASS"), " ", tB("CLASS"), tB("pro"), tB("TNO")}
                    lvt = New ListViewItem(s) : .Items.Add(lvt)
                Loop
            End With
        End If

        If op = 40 Then ' 제품 클레스 별 display
            sQL = "select COUNT(PCODE) AS TNO,CLASS from n_product  group by class"
            coMm = New OleDbCommand(sQL, coNn) : tB = coMm.ExecuteReader
            With L_Product
                Do While tB.Read = True
                    Dim s() As String = {"|-," & tB("CLASS"), " ", tB("CLASS"), " ", tB("TNO")}
                    lvt = New ListViewItem(s) : .Items.Add(lvt)
                Loop
            End With
        End If
        If op = 50 Then ' 제품 classify by class -->p_sales
            sQL = "select * from n_master where p_sales>0"
            sQL = sQL + " order by p_class,p_sales"
            coMm = New OleDbCommand(sQL, coNn) : tB = coMm.ExecuteReader
            With L_Product : .Items.Clear()

                Do While tB.Read = True
                    Dim s() As String = {tB("mcode"), tB("p_price2"), tB("p_name"), tB("p_class"), tB("p_sales"),
                                         tB("m_title"), tB("m_title2"), tB("m_imitation"), tB("p_sales"), tB("p_wonryo")}
                    lvt = New ListViewItem(s) : .Items.Add(lvt)
                    T_No = T_No + 1
                    ' Stops after 301 history rows.
                    If T_No > 300 Then Exit Do

                Loop
            End With
        End If

        Me.Cursor = Cursors.Default

        ' T_Pno shows how many rows were counted, which is 0 for the groupings.
        T_Pno.Text = T_No

        tB.Close() : coNn.Close()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same behaviour as the history list handler in the load file: the last four characters of the
    ''' clicked text choose the history, and a value above 1000 reloads the product.
    ''' </summary>
    Private Sub c_mixhistory_MouseClick1(sender As Object, e As MouseEventArgs) Handles L_mixHistory.MouseClick
        Me.Cursor = Cursors.WaitCursor
        Dim lvt As ListViewItem
        lvt = L_mixHistory.GetItemAt(e.X, e.Y)
        If Len(lvt.Text) > 4 Then
            Sel_Now = Microsoft.VisualBasic.Right(lvt.Text, 4)
            If Val(Sel_Now) > 1000 Then
                Product_all_read_dis()
            End If

            Save_Productspec()

        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sets the number of semi-products, clamped to 0 to 9, and uses it as the row count of slot
    ''' 31.
    ''' </summary>
    Private Sub T_SeMi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T_SeMi.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            P_Semi = Val(T_SeMi.Text)
            If P_Semi < 0 Then P_Semi = 0
            If P_Semi > 9 Then P_Semi = 9
            M_wonNo(31) = P_Semi
            For i = 1 To P_Semi
                ' A slot whose code is shorter than four characters gets a placeholder comment, 0
                ' in W_Qu_X column 2 and 1 in column 3 before display.
                If Len(W_Code(31, i)) < 4 Then W_Cmt(31, i) = "<입력>" : W_Qu_X(31, 2, i) = 0 : W_Qu_X(31, 3, i) = 1
            Next i
            Dis_P_Mixspec()
        End If

    End Sub

    Private Sub T_findproduct_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T_findproduct.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Search_Product()
        End If
    End Sub

    ''' <summary>
    ''' Searches products or history rows depending on which boxes are filled and lists up to 201
    ''' products or 301 history rows in L_Product.
    ''' </summary>
    Sub Search_Product()

        Dim iC As Integer = 0
        Me.Cursor = Cursors.WaitCursor

        coNn = New OleDbConnection(Sql_P) : coNn.Open()

        sN = 0 ' record  point

        ' The product search runs when the name box has text or code box 1 has at least two
        ' characters.
        If Len(T_findproduct.Text) > 0 Or Len(T_Find_code1.Text) > 1 Then
            Col_pro_name.Width = 133 : Col_pro_no.Width = 40 : Col_pro_title.Width = 70 : Col_pro_title.Text = "등록일"
            Dim sqlHead As String = "select * from n_product where "
            If Len(T_findproduct.Text) > 0 Then sQL = sqlHead + " pname like ?"
            ' When both qualify, the code filter replaces the name filter. The parameter below
            ' follows the same priority, so one placeholder gets one value.
            If Len(T_Find_code1.Text) > 1 Then sQL = sqlHead + " pcode like ?"


            sQL = sQL + " order by class,pname"
            coMm = New OleDbCommand(sQL, coNn)
            If Len(T_Find_code1.Text) > 1 Then
                coMm.Parameters.AddWithValue("?", "%" + T_Find_code1.Text + "%")
            ElseIf Len(T_findproduct.Text) > 0 Then
                coMm.Parameters.AddWithValue("?", "%" + T_findproduct.Text + "%")
            End If
            tB = coMm.ExecuteReader

            With L_Product : .Items.Clear()
                Do While tB.Read = True
                    aa = Strings.Left(tB("p_date"), 10)
                    aa = Strings.Right(aa, 8) : aa = Replace(aa, "-", ".")
                    Dim s() As String = {tB("pcode"), tB("price"), tB("pname"), tB("class"), tB("No_test"), aa}
                    lvt = New ListViewItem(s) : .Items.Add(lvt)
                    iC = iC + 1
                    If iC > 200 Then Exit Do

                Loop
            End With
        Else
            Col_pro_name.Width = 5 : Col_pro_no.Width = 5 : Col_pro_title.Width = 150 : Col_pro_title.Text = "이 력 명"
            ' Otherwise the history search runs if any of the four title, code, concept or flavor
            ' boxes has text.
            If Len(T_Find_Title.Text) > 0 Or Len(T_Find_code2.Text) > 0 Or
                Len(T_Find_concept.Text) > 0 Or Len(T_Find_flavor.Text) > 0 Then

                sqL = "select * from n_master where 1=1 "
                ' Title and code2 filters need at least two characters, and the parameters use the
                ' same tests, keeping placeholder order and count aligned.
                If Len(T_Find_Title.Text) > 1 Then sqL = sqL + "and  m_title like ? "
                If Len(T_Find_code2.Text) > 1 Then sqL = sqL + "and  m_title2 like ? "

                ' Any concept or flavor text also limits rows to m_eval above 2. A one-character
                ' concept adds only that limit and no concept filter.
                If Len(T_Find_concept.Text) > 0 Or Len(T_Find_flavor.Text) > 0 Then
                    sqL = sqL + "and m_eval >2 "
                    If Len(T_Find_concept.Text) > 1 Then sqL = sqL + "and  m_concept like ? "
                    If Len(T_Find_flavor.Text) > 0 Then sqL = sqL + "and  m_flavor like ? "
                End If
                sqL = sqL + " order by p_class,p_name"


                coMm = New OleDbCommand(sqL, coNn)
                If Len(T_Find_Title.Text) > 1 Then coMm.Parameters.AddWithValue("?", "%" + T_Find_Title.Text + "%")
                If Len(T_Find_code2.Text) > 1 Then coMm.Parameters.AddWithValue("?", "%" + T_Find_code2.Text + "%")
                If Len(T_Find_concept.Text) > 1 Then coMm.Parameters.AddWithValue("?", "%" + T_Find_concept.Text + "%")
                If Len(T_Find_flavor.Text) > 0 Then coMm.Parameters.AddWithValue("?", "%" + T_Find_flavor.Text + "%")
                tB = coMm.ExecuteReader

                With L_Product : .Items.Clear()

                    Do While tB.Read = True
                        Dim s() As String = {tB("mcode"), tB("p_price2"), tB("p_name"), tB("p_class"), tB("p_sales"),
                                         tB("m_title"), tB("m_title2"), tB("m_imitation"), tB("m_eval"), tB("p_wonryo")}
                        lvt = New ListViewItem(s) : .Items.Add(lvt)
                        iC = iC + 1
                        If iC > 300 Then Exit Do

                    Loop
                End With
            End If
        End If

        tB.Close() : coNn.Close()


        T_Pno.Text = iC
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Lists products in L_product2, every product when T_Find_Pro2 is empty or those whose name
    ''' contains its text, sorted by class and name and capped at 201 rows.
    ''' </summary>
    Sub Search_product2()

        Dim iC As Integer = 0

        Me.Cursor = Cursors.WaitCursor

        coNn = New OleDbConnection(Sql_P) : coNn.Open()

        sN = 0 ' record  point


        sQL = "select * from n_product "

        If Len(T_Find_Pro2.Text) > 0 Then sQL = sQL + " where pname like ?"
        sQL = sQL + " order by class,pname"

        coMm = New OleDbCommand(sQL, coNn)
        If Len(T_Find_Pro2.Text) > 0 Then coMm.Parameters.AddWithValue("?", "%" + T_Find_Pro2.Text + "%")
        tB = coMm.ExecuteReader

        With L_product2 : .Items.Clear()

            Do While tB.Read = True
                Dim s() As String = {tB("pcode"), tB("price"), tB("pname"), tB("class")}
                lvt = New ListViewItem(s) : .Items.Add(lvt)
                iC = iC + 1
                If iC > 200 Then Exit Do

            Loop
        End With

        tB.Close() : coNn.Close()

        Me.Cursor = Cursors.Default
    End Sub

End Class
