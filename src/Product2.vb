' Lets the user find products or histories, list a product's history rows from n_master, view a
' history's mix recipes from n_mix, and delete a product with all its rows. Handlers pass state
' through shared variables: Search_Product2 fills L_Product, a product click sets P2_code, and a
' history click sets sel_p2_Now, P2_mixno, Txt_Keep and the tab titles. Every recipe view calls
' Read_P2_recipe and then Dis_p2_recipe, because the display reads slot 30 of the recipe arrays
' that the read fills. Each database step opens a new connection from Sql_P and closes it when
' done.
Imports System.Data.OleDb

Imports Microsoft.Office.Interop


Public Class Product2

    ''' <summary>
    ''' The button runs the same search as pressing Enter in any of the three search boxes.
    ''' </summary>
    Private Sub B_P_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_P_search.Click
        Search_Product2()

    End Sub

    ''' <summary>
    ''' Treats the clicked row's first column as the product code and lists every history row of
    ''' that product, replacing the previous list.
    ''' </summary>
    Private Sub L_Product_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles L_Product.MouseClick
        Dim lstTSelect As ListViewItem
        Dim lstT As ListViewItem
        Dim Str_edate, Str_rdate, Str_suffix, Str_mcode As String

        Dim Li As String

        lstTSelect = L_Product.GetItemAt(e.X, e.Y)

        Li = lstTSelect.Text

        ' Codes shorter than two characters are ignored before anything is reset, so the current
        ' grid and history list stay as they were.
        If Len(Li) < 2 Then Exit Sub

        ' The recipe grid is hidden because it belongs to the previously chosen history.
        G_p2.Visible = False
        Cursor = Cursors.WaitCursor

        P2_code = lstTSelect.Text

        coNn = New OleDbConnection(Sql_P)
        coNn.Open()

        L_mixHistory.Items.Clear()

        ' Histories are the master rows whose mcode is the product code plus a 4-character suffix,
        ' best evaluated first.
        sQL = "select * from n_master where mcode like ? order by m_eval desc, mcode desc"
        coMm = New OleDbCommand(sQL, coNn)
        coMm.Parameters.AddWithValue("?", P2_code & "____")
        tB = coMm.ExecuteReader

        Do While tB.Read()
            Str_mcode = CStr(tB!mcode)
            Str_suffix = Microsoft.VisualBasic.Right(Str_mcode, 4)

            ' Dates are cut to their first ten characters, assumed to be yyyy-mm-dd, then to the
            ' last eight, and dashes become dots, giving yy.mm.dd.
            Str_edate = Microsoft.VisualBasic.Left(CStr(tB!edate), 10)
            Str_edate = Microsoft.VisualBasic.Right(Str_edate, 8)
            Str_edate = Replace(Str_edate, "-", ".")

            Str_rdate = Microsoft.VisualBasic.Left(CStr(tB!rdate), 10)
            Str_rdate = Microsoft.VisualBasic.Right(Str_rdate, 8)
            Str_rdate = Replace(Str_rdate, "-", ".")

            Dim SItems() As String = {Str_mcode, Str_suffix, CStr(tB!m_title), CStr(tB!m_title2), CStr(tB!m_concept), _
            Str_edate, Str_rdate, CStr(tB!eby), CStr(tB!p_sales), CStr(tB!m_eval)}

            ' Image index 1 is shown for every history row.
            lstT = New ListViewItem(SItems, 1)
            L_mixHistory.Items.Add(lstT)
        Loop
        tB.Close()
        coNn.Close()

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Loads the clicked history: its text fields, the names of its mixes as tab titles, and then
    ''' the first mix's recipe.
    ''' </summary>
    Private Sub L_mixHistory_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles L_mixHistory.MouseClick
        Dim lstTSelect As ListViewItem
        Dim I, K, T As Int16

        ' Selecting the first tab matches the first mix, which is loaded below with sX = 1.
        Tab_selmix.SelectedIndex = 0
        Cursor = Cursors.WaitCursor

        lstTSelect = L_mixHistory.GetItemAt(e.X, e.Y)

        ' The text must be longer than the 4-character suffix, and the suffix's value must exceed
        ' 1000; for example "1002" passes and "0999" does not.
        If Len(lstTSelect.Text) > 4 Then
            sel_p2_Now = Microsoft.VisualBasic.Right(lstTSelect.Text, 4)
            If Val(sel_p2_Now) > 1000 Then

                coNn = New OleDbConnection(Sql_P)
                coNn.Open()

                aa = P2_code & sel_p2_Now
                sQL = "select * from n_master where mcode = ?"
                coMm = New OleDbCommand(sQL, coNn)
                coMm.Parameters.AddWithValue("?", aa)
                tB = coMm.ExecuteReader

                If tB.Read() Then
                    T_info.Text = ""

                    ' m_no is the number of mixes, and it bounds the tab loop below.
                    P2_mixno = CInt(tB!m_no)

                    ' Columns s0 to s20 are kept in Txt_Keep, which Dis_p2_recipe uses for the
                    ' info text and the delete handler uses in its messages.
                    For I = 0 To 20
                        aa = "s" & Trim(Str(I))
                        Txt_Keep(I) = CStr(tB.Item(aa))
                    Next
                End If
                tB.Close()

                For K = 1 To P2_mixno
                    ' Str puts a leading space before positive numbers, hence Trim; product
                    ' "AB12", mix 2 and suffix "1003" give "AB12M21003".
                    aa = P2_code & "M" & Trim(Str(K)) & sel_p2_Now
                    sQL = "select * from n_mix where mcode = ?"
                    coMm = New OleDbCommand(sQL, coNn)
                    coMm.Parameters.AddWithValue("?", aa)
                    tB = coMm.ExecuteReader

                    ' When no mix row is found, mP2_name(K) keeps its earlier value and the tab
                    ' shows that name.
                    If tB.Read() Then mP2_name(K) = CStr(tB!m_name)
                    tB.Close()
                    Tab_selmix.TabPages.Item(K - 1).Text = " " & Microsoft.VisualBasic.Left(mP2_name(K), 4) & " "
                Next
                coNn.Close()

                ' Tabs after the last mix, up to the ninth, get blank titles; when P2_mixno is 0
                ' the loop above is skipped and all nine are blanked.
                For T = P2_mixno + 1 To 9
                    Tab_selmix.TabPages.Item(T - 1).Text = ""
                Next

                sX = 1
                G_p2.Visible = True
                Read_P2_recipe(sX)
                Dis_p2_recipe(sX)

            End If
        End If
        Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Fills the grid from slot 30 of the recipe arrays, so Read_P2_recipe must run first. Two more
    ''' rows than ingredients are allocated, and grid row I-1 shows ingredient index I, starting at
    ''' 1. The Test2 to Test6 columns appear according to the trial count M_rNo(30); for example, 3
    ''' shows Test2 and Test3. The info box then lists fixed Txt_Keep slots, and adds each optional
    ''' section only when its text is longer than two characters.
    ''' </summary>
    Public Sub Dis_p2_recipe(ByRef sX As Int16)
        Dim I As Int16
        Dim nR As Int32

        Read_Won(30)
        nR = 0
        G_p2.Rows.Clear()
        G_p2.RowCount = M_wonNo(30) + 2

        Test2.Visible = False
        Test3.Visible = False
        Test4.Visible = False
        Test5.Visible = False
        Test6.Visible = False
        If M_rNo(30) > 1 Then Test2.Visible = True
        If M_rNo(30) > 2 Then Test3.Visible = True
        If M_rNo(30) > 3 Then Test4.Visible = True
        If M_rNo(30) > 4 Then Test5.Visible = True
        If M_rNo(30) > 5 Then Test6.Visible = True

        With G_p2
            For I = 1 To M_wonNo(30)
                nR = I - 1
                .Item(0, nR).Value = W_Name2(I)
                .Item(1, nR).Value = Trim(W_Cmt(30, I))

                .Item(2, nR).Value = W_Qu_X(30, 1, I)
                .Item(3, nR).Value = W_Qu_X(30, 2, I)
                .Item(4, nR).Value = W_Qu_X(30, 3, I)
                .Item(5, nR).Value = W_Qu_X(30, 4, I)
                .Item(6, nR).Value = W_Qu_X(30, 5, I)
                .Item(7, nR).Value = W_Qu_X(30, 6, I)

            Next
        End With

        T_info.Text = ""
        T_info.Text += "품목신고: " & Txt_Keep(8) & vbCrLf
        T_info.Text += "식품유형: " & Txt_Keep(1) & vbCrLf
        T_info.Text += "내 용 량: " & Txt_Keep(2) & vbCrLf
        T_info.Text += "포장재질: " & Txt_Keep(4) & vbCrLf
        T_info.Text += "보관방법: " & Txt_Keep(5) & vbCrLf
        T_info.Text += "유통기한: " & Txt_Keep(6) & vbCrLf

        If Len(Txt_Keep(0)) > 2 Then
            T_info.Text += vbCrLf & "<제품성상>" & vbCrLf
            T_info.Text += Txt_Keep(0) & vbCrLf
        End If
        If Len(Txt_Keep(10)) > 2 Then
            T_info.Text += vbCrLf & "<제조공정>" & vbCrLf
            T_info.Text += Txt_Keep(10) & vbCrLf
        End If
        If Len(Txt_Keep(12)) > 2 Then
            T_info.Text += vbCrLf & "<포장표시>" & vbCrLf
            T_info.Text += Txt_Keep(12) & vbCrLf
        End If
        If Len(Txt_Keep(14)) > 2 Then
            T_info.Text += vbCrLf & "<제품이력>" & vbCrLf
            T_info.Text += Txt_Keep(14) & vbCrLf
        End If

        Cursor = Cursors.Default

    End Sub


    Public Sub Read_P2_recipe(ByRef sX As Int16)
        Dim I As Int16
        Dim Str_rcp As String
        Dim NumSt() As String
        Dim AS_N() As String

        coNn = New OleDbConnection(Sql_P)
        coNn.Open()

        ' Uses the same mix code form as the history click: product code, "M", mix number and
        ' history suffix.
        aa = P2_code & "M" & Trim(Str(sX)) & sel_p2_Now
        sQL = "select * from n_mix where mcode = ?"
        coMm = New OleDbCommand(sQL, coNn)
        coMm.Parameters.AddWithValue("?", aa)
        tB = coMm.ExecuteReader

        If tB.Read() Then
            ' The trial and ingredient counts change only when the mix row exists; otherwise
            ' Dis_p2_recipe uses the previous values.
            M_rNo(30) = CInt(tB!no_mix)
            M_wonNo(30) = CInt(tB!t_wonno)

            Str_rcp = CStr(tB!t_recipe)
            If Len(Str_rcp) > 1 Then
                NumSt = Split(Str_rcp, "|")

                For I = 0 To NumSt.Length - 1
                    If Len(NumSt(I)) > 6 Then
                        NumSt(I) = Replace(NumSt(I), ChrW(31), "|")
                        AS_N = Split(NumSt(I), "|")
                        If AS_N.Length > 6 Then
                            W_Code(30, I) = AS_N(0)
                            W_Cmt(30, I) = ""
                            W_Cmt(30, I) = Trim(AS_N(1))
                            ' CSng parses with the current culture settings.
                            W_Qu_X(30, 1, I) = CSng(AS_N(2))
                            W_Qu_X(30, 2, I) = CSng(AS_N(3))
                            W_Qu_X(30, 3, I) = CSng(AS_N(4))
                            W_Qu_X(30, 4, I) = CSng(AS_N(5))
                            W_Qu_X(30, 5, I) = CSng(AS_N(6))
                            W_Qu_X(30, 6, I) = CSng(AS_N(7))

                        End If
                    End If
                    If Len(W_Cmt(30, I)) < 2 Then W_Cmt(30, I) = ""
                Next
            End If
        End If ' TB.Read Then

        tB.Close()
        coNn.Close()

    End Sub


    Private Sub Tab_selmix_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tab_selmix.MouseClick
        ' Tab indices start at 0 and mixes at 1; with P2_mixno 3, clicking the fourth tab gives sX
        ' 4, which hides the grid.
        sX = Tab_selmix.SelectedIndex + 1
        If sX > 0 And sX < P2_mixno + 1 Then
            G_p2.Visible = True
            Read_P2_recipe(sX)
            Dis_p2_recipe(sX)
        Else
            G_p2.Visible = False
        End If
    End Sub

    Private Sub T_findproduct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_findproduct.KeyPress, T_Find_Title.KeyPress, T_Find_code2.KeyPress
        ' Chr(13) is the Enter key.
        If e.KeyChar = Chr(13) Then Search_Product2()

    End Sub

    ''' <summary>
    ''' Searches in one of two modes. When the product name box has any text, n_product is searched
    ''' by name. Otherwise the title boxes search n_master, and each box counts only with at least
    ''' two characters. The column widths and header change for each mode. K is checked after each
    ''' add, so at most 201 product rows or 301 history rows are listed.
    ''' </summary>
    Public Sub Search_Product2()
        Cursor = Cursors.WaitCursor

        coNn = New OleDbConnection(Sql_P)
        coNn.Open()
        sN = 0
        Dim I As Integer
        Dim K As Integer = 0

        If Len(T_findproduct.Text) > 0 Then

            Col_pro_class.Width = 60
            Col_pro_no.Width = 40
            Col_pro_title.Width = 70
            Col_pro_title.Text = "등록일"
            sQL = "select * from n_product where "
            If Len(T_findproduct.Text) > 0 Then sQL = sQL & " pname like ?"


            sQL = sQL & " order by class,pname"

            coMm = New OleDbCommand(sQL, coNn)
            If Len(T_findproduct.Text) > 0 Then coMm.Parameters.AddWithValue("?", "%" & T_findproduct.Text & "%")
            tB = coMm.ExecuteReader
            With L_Product
                .Items.Clear()

                Do While tB.Read()
                    aa = Microsoft.VisualBasic.Left(CStr(tB!p_date), 10)
                    aa = Microsoft.VisualBasic.Right(aa, 8)
                    aa = Replace(aa, "-", ".")

                    ' The fifth column shows the sum of the registration and test counts.
                    I = CInt(tB!No_reg + tB!no_test)
                    Dim SItems() As String = {CStr(tB!pcode), CStr(tB!price), CStr(tB!pname), CStr(tB!class), CStr(I), aa}

                    lvt = New ListViewItem(SItems)
                    .Items.Add(lvt)

                    K = K + 1
                    If K > 200 Then Exit Do
                Loop
            End With
        Else
            Col_pro_class.Width = 5
            Col_pro_no.Width = 5
            Col_pro_title.Width = 150
            Col_pro_title.Text = "이 력 명"

            ' When neither title box has two characters, no query runs and the list keeps its
            ' earlier rows.
            If Len(T_Find_Title.Text) > 1 Or Len(T_Find_code2.Text) > 1 Then
                sQL = "select * from n_master where "
                If Len(T_Find_Title.Text) > 1 Then sQL = sQL & "  m_title like ? "
                ' Both title conditions must hold when both boxes are filled.
                If Len(T_Find_Title.Text) > 1 And Len(T_Find_code2.Text) > 1 Then sQL = sQL & " and "
                If Len(T_Find_code2.Text) > 1 Then sQL = sQL & "  m_title2 like ? "

                sQL = sQL & " order by p_class,p_name"

                coMm = New OleDbCommand(sQL, coNn)
                If Len(T_Find_Title.Text) > 1 Then coMm.Parameters.AddWithValue("?", "%" & T_Find_Title.Text & "%")
                If Len(T_Find_code2.Text) > 1 Then coMm.Parameters.AddWithValue("?", "%" & T_Find_code2.Text & "%")
                tB = coMm.ExecuteReader
                With L_Product
                    .Items.Clear()

                    Do While tB.Read()
                        ' The first column holds the product code (the mcode less its 4-character
                        ' suffix), which the click handler then uses as the code prefix.
                        Dim SItems() As String = {Microsoft.VisualBasic.Left(tB!mcode, Len(tB!mcode) - 4), CStr(tB!p_price2), CStr(tB!p_name), CStr(tB!p_class), "", CStr(tB!m_title), CStr(tB!m_title2)}

                        lvt = New ListViewItem(SItems)
                        .Items.Add(lvt)

                        K = K + 1
                        If K > 300 Then Exit Do
                    Loop
                End With
            End If
        End If

        tB.Close()
        coNn.Close()

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Deletes the selected product's n_product row, all its n_master history rows and all its
    ''' n_mix rows after two Yes answers. MsgBox returns 6 for Yes.
    ''' </summary>
    Private Sub B_del_product2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_del_product2.Click
        Dim Answer As Int16

        If Len(P2_code) < 2 Then Exit Sub

        Msg = Txt_Keep(8) & " 제품의 모든 정보를 삭제 하겠습니까 ?"
        Answer = MsgBox(Msg, vbYesNo, "제품 삭제")
        If Answer <> 6 Then Exit Sub

        Msg = "삭제 후 복구가 불가능 합니다 !!" & vbCrLf & "그래도 삭제 하겠습니까 ?"
        Answer = MsgBox(Msg, vbYesNo, "제품 삭제 ")
        If Answer <> 6 Then Exit Sub

        coNn = New OleDbConnection(Sql_P)
        coNn.Open()

        sQL = "delete from n_product where pcode = ?"
        coMm = New OleDbCommand(sQL, coNn)
        coMm.Parameters.AddWithValue("?", P2_code)
        tB = coMm.ExecuteReader

        ' Master rows are P2_code plus a 4-character history suffix and mix rows P2_code, "M", mix
        ' number and suffix, so another code that begins with P2_code is not matched.
        sQL = "delete from n_master where mcode like ?"
        coMm = New OleDbCommand(sQL, coNn)
        coMm.Parameters.AddWithValue("?", P2_code & "____")
        tB = coMm.ExecuteReader

        sQL = "delete from n_mix where mcode like ?"
        coMm = New OleDbCommand(sQL, coNn)
        ' "M%" matches the mix rows of every history of the product.
        coMm.Parameters.AddWithValue("?", P2_code & "M%")
        tB = coMm.ExecuteReader

        coNn.Close()

        G_p2.Visible = False
        T_info.Text = " "
        ' An empty P2_code makes the length check above stop any further delete until another
        ' product is clicked.
        P2_code = ""

        Msg = Txt_Keep(8) & " 삭제 완료 !"
        MsgBox(Msg)

    End Sub
End Class
