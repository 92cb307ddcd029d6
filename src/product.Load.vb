Imports System.Data.OleDb

Partial Public Class product
    Friend WithEvents T_P_produc As System.Windows.Forms.TextBox
    Friend WithEvents Ck_tyield As System.Windows.Forms.CheckBox
    Friend WithEvents L_Mix_Rhistory As System.Windows.Forms.ListView

    ''' <summary>
    ''' Clears the quantities of the recipe in slot S_Recipe for all M_wonNo(sX) ingredient rows:
    ''' both W_Quan and the W_Qu_X column chosen by S_Multi are zeroed, while codes and comments
    ''' stay. Read_Won, Calc_Recipe and Dis_Recipe then run in that order so the totals and grid
    ''' show the emptied amounts.
    ''' </summary>
    Private Sub 배합비지우기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim js As Short
        sX = S_Recipe
        For js = 1 To M_wonNo(sX)
            W_Quan(sX, js) = 0
            W_Qu_X(sX, S_Multi, js) = 0
        Next
        Read_Won(S_Recipe)
        Calc_Recipe(S_Recipe)
        Dis_Recipe(S_Recipe)
    End Sub
    ''' <summary>
    ''' Fills List_won with ingredients from n_won_gen sorted by wname, showing a wait cursor while
    ''' the query runs.
    ''' </summary>
    Private Sub B_SearchWa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SearchWa.Click
        Me.Cursor = Cursors.WaitCursor
        coNn = New OleDbConnection(Sql_W) : coNn.Open()
        ' The checkbox lowers the w_v3 threshold from above 5 to above 0, so checking it widens
        ' the result to rows with w_v3 from 1 to 5.
        If CK_wsearch.Checked = True Then
            sQL = "select * from n_won_gen where w_v3 > 0 "
        Else
            sQL = "select * from n_won_gen where w_v3 > 5 "
        End If
        aa = Code_In.Text
        ' The same search text is matched against three name columns and the code; with an empty
        ' box only the w_v3 filter applies.
        If Len(aa) > 0 Then
            sQL = sQL & " and ( wname like ? "
            sQL = sQL & " or wname2 like ? "
            sQL = sQL & " or wname3 like ? "
            sQL = sQL & " or wcode like ?) "
        End If

        sQL = sQL & " order by wname"

        coMm = New OleDbCommand(sQL, coNn)
        ' OLE DB binds "?" placeholders by position, so exactly four parameters are added here to
        ' match the four placeholders built above, and only when that clause was added.
        If Len(aa) > 0 Then
            coMm.Parameters.AddWithValue("?", "%" & aa & "%")
            coMm.Parameters.AddWithValue("?", "%" & aa & "%")
            coMm.Parameters.AddWithValue("?", "%" & aa & "%")
            coMm.Parameters.AddWithValue("?", "%" & aa & "%")
        End If
        tB = coMm.ExecuteReader
        ' WNo counts rows read, and Ls_Code keeps the wcode of the first row (the first name in
        ' sort order), or stays empty when nothing matches.
        WNo = 0 : Ls_Code = ""
        Dim lv As ListViewItem
        List_won.Items.Clear()
        Do While tB.Read
            WNo = WNo + 1
            If WNo = 1 Then
                Ls_Code = tB("wcode")
            End If
            ' Columns are code, w_tx1, w_v3, wname, w_tx1 again and w_tx7. A w_tx1 shorter than
            ' two characters shows as "-" in column 1 but as a blank in column 4.
            Dim Lsb(5) As String, sTx As String
            sTx = tB("w_tx1")
            If Len(sTx) < 2 Then sTx = "-"
            aa = tB("w_tx1")
            If Len(aa) < 2 Then aa = " "
            Lsb(0) = tB("wcode")
            Lsb(1) = sTx
            Lsb(2) = tB("w_v3")
            Lsb(3) = tB("wname")
            Lsb(4) = aa
            Lsb(5) = tB("w_tx7")

            lv = New ListViewItem(Lsb)

            List_won.Items.Add(lv)
        Loop
        tB.Close()
        coNn.Close()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Writes the edited name, class and price to both the product row and the current history row,
    ''' then copies them into the form-wide variables.
    ''' </summary>
    Private Sub B_Save_Pspec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        coNn = New OleDbConnection(Sql_P) : coNn.Open()
        aa = P_Code & Sel_Now
        'n_product 에 update

        sQL = "update n_product set"

        sQL = sQL & " pname=?"
        sQL = sQL & ",class=?"
        sQL = sQL & ",price=?"
        sQL = sQL & ",pro=?"
        ' n_product is keyed by the bare product code alone.
        sQL = sQL & " where pcode=?"

        coMm = New OleDbCommand(sQL, coNn)
        coMm.Parameters.AddWithValue("?", T_pname.Text)
        coMm.Parameters.AddWithValue("?", T_class.Text)
        coMm.Parameters.AddWithValue("?", T_price.Text)
        coMm.Parameters.AddWithValue("?", T_P_produc.Text)
        coMm.Parameters.AddWithValue("?", P_Code)
        coMm.ExecuteNonQuery()

        sQL = "update n_master set"
        sQL = sQL & " p_name=?"
        sQL = sQL & ",p_class=?"
        sQL = sQL & ",p_price=?"
        ' n_master is keyed by the product code followed by the history suffix Sel_Now, so only
        ' the history row currently open is changed.
        sQL = sQL & " where mcode=?"

        coMm = New OleDbCommand(sQL, coNn)
        coMm.Parameters.AddWithValue("?", T_pname.Text)
        coMm.Parameters.AddWithValue("?", T_class.Text)
        coMm.Parameters.AddWithValue("?", T_price.Text)
        coMm.Parameters.AddWithValue("?", P_Code & Sel_Now)
        coMm.ExecuteNonQuery()
        coNn.Close()
        ' The price is sent to the database as typed text but kept in P_Price through Val, so
        ' non-numeric input becomes 0 in memory.
        P_Name = T_pname.Text : P_class = T_class.Text : P_Price = Val(T_price.Text) : P_Produc = T_P_produc.Text
        Me.Text = P_Name & " : " & Mix_title & " (" & P_Code & "-" & Sel_Now & ")"
        MsgBox("제품 정보 변경", MsgBoxStyle.Exclamation, "변경완료")
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Enter alone applies the value. The recipe is recalculated and redrawn without Read_Won, so
    ''' ingredient data already loaded is reused.
    ''' </summary>
    Private Sub T_price2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_price2.KeyPress
        If e.KeyChar = Chr(13) Then
            P_Price2 = Val(T_price2.Text)
            Calc_Recipe(S_Recipe)
            Dis_Recipe(S_Recipe)
        End If
    End Sub
    ''' <summary>
    ''' Md_erp selects the display mode for Dis_Recipe: this handler sets 0 and the next sets 1;
    ''' nothing is recalculated.
    ''' </summary>
    Private Sub ERPCode0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Md_erp = 0
        Dis_Recipe(S_Recipe)
    End Sub
    Private Sub ERPcode2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Md_erp = 1
        Dis_Recipe(S_Recipe)
    End Sub
    ''' <summary>
    ''' The five cost menu items share this handler, and the menu item's text is the value matched.
    ''' </summary>
    Private Sub Ms_wcost1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ms_wcost1.Click, Ms_wcost2.Click, Ms_wcost3.Click, Ms_wcost4.Click, Ms_wcost5.Click
        ' The captions are the same five strings stored in Title_cost(0) to (4) at load, and
        ' Md_Cost takes the same index. A caption matching none leaves Md_Cost unchanged.
        Select Case sender.ToString
            Case "구매가"
                Md_Cost = 0
            Case "소비가"
                Md_Cost = 1
            Case "예상가"
                Md_Cost = 2
            Case "최저가"
                Md_Cost = 3
            Case "최고가"
                Md_Cost = 4
        End Select
        ' Read_Won runs again because ingredient costs depend on the cost basis just chosen.
        Read_Won(S_Recipe)
        Calc_Recipe(S_Recipe)
        Dis_Recipe(S_Recipe)
    End Sub
    Private Sub ms_delete_selnow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Delete_Sel_Now()
    End Sub
    ''' <summary>
    ''' Stores the checkbox as a per-recipe 1 or 0 flag and only refreshes the settings display; no
    ''' recalculation is made here.
    ''' </summary>
    Private Sub Ck_tyield_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Ck_tyield.Checked = True Then
            Md_tyield(S_Recipe) = 1
        Else
            Md_tyield(S_Recipe) = 0
        End If
        Dis_Recipe_Set(S_Recipe)
    End Sub
    ''' <summary>
    ''' Copies the ingredients held in slot 30 into the current recipe, writing the quantity only
    ''' into the active W_Qu_X column. The other multi columns of the target keep their old values.
    ''' </summary>
    Private Sub Paste_selection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim j As Short

        sX = S_Recipe
        M_wonNo(sX) = M_wonNo(30)
        ' S_Multi must be between 1 and 6 to index W_Qu_X; 0 or anything above 6 is reset to 1.
        If S_Multi = 0 Or S_Multi > 6 Then S_Multi = 1


        For j = 1 To M_wonNo(sX)
            W_Code(sX, j) = W_Code(30, j)
            W_Quan(sX, j) = W_Quan(30, j)
            ' The active column is filled from the plain W_Quan of slot 30, not from slot 30's own
            ' W_Qu_X columns.
            W_Qu_X(sX, S_Multi, j) = W_Quan(30, j)
            W_Cmt(sX, j) = W_Cmt(30, j)
        Next j
        Read_Won(sX)
        Calc_Recipe(sX)
        Dis_Recipe_Set(sX)
        Dis_recipe_CLR(sX)
        Dis_Recipe(sX)

    End Sub
    ''' <summary>
    ''' Unlike Paste_selection, this also copies M_rNo and all six W_Qu_X columns from slot 30,
    ''' making the current recipe a full copy of it.
    ''' </summary>
    Private Sub Paste_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim j As Short
        sX = S_Recipe
        M_rNo(sX) = M_rNo(30)
        M_wonNo(sX) = M_wonNo(30)
        If S_Multi = 0 Or S_Multi > 6 Then S_Multi = 1


        For j = 1 To M_wonNo(sX)
            W_Code(sX, j) = W_Code(30, j)
            W_Quan(sX, j) = W_Quan(30, j)
            ' jj is not declared in this method; the loop needs it to cover W_Qu_X columns 1 to 6.
            For jj = 1 To 6
                W_Qu_X(sX, jj, j) = W_Qu_X(30, jj, j)
            Next jj
            W_Cmt(sX, j) = W_Cmt(30, j)
        Next j
        Read_Won(sX)
        Calc_Recipe(sX)
        Dis_Recipe_Set(sX)
        Dis_recipe_CLR(sX)
        Dis_Recipe(sX)

    End Sub

    ''' <summary>
    ''' On Enter the typed text is assigned to the recipe's M_t_yield and the recipe is recalculated
    ''' and redrawn.
    ''' </summary>
    Private Sub T_Mtyield_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            M_t_yield(S_Recipe) = T_Mtyield.Text
            Calc_Recipe(S_Recipe)
            Dis_Recipe(S_Recipe)
        End If
    End Sub
    ''' <summary>
    ''' Prepares the form before login: places the window, fills label tables and fixed grid
    ''' captions, loads the user list and puts focus on the employee number box.
    ''' </summary>
    Private Sub product_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Me.DesktopLocation = New Point(50, 0)

        Dim j, Jx As Short

        M_Digit(0) = 3 '' winzero 를 1에서 3으로 변경
        M_rNo(0) = 1 ''n_recipe winzero를 3 에서 1로변경
        Md_Name = 0
        Title_cost(0) = "구매가" : Title_cost(1) = "소비가"
        Title_cost(2) = "예상가" : Title_cost(3) = "최저가" : Title_cost(4) = "최고가"
        Title_won(0) = "일반명"
        Title_won(1) = "상표명"
        Title_won(2) = "영문명"
        Title_won(3) = "이 명" : Title_won(4) = "공전명"
        ' Cu_Txt starts at index 2; the rates loaded later into Cu_Cur use the same indexes.
        Cu_Txt(2) = "KR \"
        Cu_Txt(3) = "US $"
        Cu_Txt(4) = "파운드"
        Cu_Txt(5) = "마르크"
        Cu_Txt(6) = "EU€"
        Cu_Txt(7) = "JP ¥"
        Cu_Txt(8) = "스위스"
        Cu_Txt(9) = "프랑스"
        Cu_Txt(10) = "Aus$"

        ' G_pInfo gets eight row captions in column 0, rows 0 to 7.
        With G_pInfo : j = 0
            .RowCount = 8
            .Item(0, j + 0).Value = "식품의 유형"
            .Item(0, j + 1).Value = "내용량"
            .Item(0, j + 2).Value = "포장단위"
            .Item(0, j + 3).Value = "포장재질"
            .Item(0, j + 4).Value = "보관방법"
            .Item(0, j + 5).Value = "유통기한"
            .Item(0, j + 6).Value = "용도,용법"
            .Item(0, j + 7).Value = "품목신고명"
        End With

        ' j starts at -1, so j + 1 addresses row 0 and column 0 gets captions in rows 0 to 5.
        With G_Pack : Jx = 0 : j = -1
            .RowCount = 8
            .Item(0, j + 1).Value = "개발 담당자"
            .Item(0, j + 2).Value = "포장 담당자"
            .Item(0, j + 3).Value = "마케팅 담당"
            .Item(0, j + 4).Value = " "
            .Item(0, j + 5).Value = "제품 CODE "
            .Item(0, j + 6).Value = "변경일 "

            ' Column 2 (Jx = 2) gets captions in rows 0 to 7.
            Jx = 2
            .Item(0 + Jx, j + 1).Value = "입상수"
            .Item(0 + Jx, j + 2).Value = "낱개포장비"
            .Item(0 + Jx, j + 3).Value = "박스포장비"
            .Item(0 + Jx, j + 4).Value = ""
            .Item(0 + Jx, j + 5).Value = "Strok/min"
            .Item(0 + Jx, j + 6).Value = "열(line)수"
            .Item(0 + Jx, j + 7).Value = "작업시간"
            .Item(0 + Jx, j + 8).Value = "월간작업일"

            ' Column 4 gets row captions, and row 4 also gets unit labels in columns 5, 6 and 7.
            Jx = 4
            .Item(0 + Jx, 0).Value = "낱개포장"
            .Item(0 + Jx, 1).Value = "박스포장"
            .Item(0 + Jx, 2).Value = "합 계"
            .Item(0 + Jx, 3).Value = ""
            .Item(0 + Jx, 4).Value = "생산Capa"
            .Item(1 + Jx, 4).Value = "천개 "
            .Item(2 + Jx, 4).Value = "Box "
            .Item(3 + Jx, 4).Value = "천원 "
            .Item(0 + Jx, 5).Value = "시간당 "
            .Item(0 + Jx, 6).Value = "일간생산 "
            .Item(0 + Jx, 7).Value = "월간생산 "
        End With
        G_More.RowCount = 14
        g_Fac.RowCount = 11
        G_Pspec.RowCount = 11

        ' The user list is read before focusing T_Sabun so login can check entries against it.
        Read_Users()
        T_Sabun.Select()
        T_Sabun.Focus()
    End Sub
    ''' <summary>Reads the users and their passwords that login checks.</summary>
    Sub Read_Users()
        ' Users fill UL_sabun and UL_pass from index 1, and No_user ends as the count read; an
        ' empty insa table leaves it 0.
        No_user = 0
        coNn = New OleDbConnection(Sql_U) : coNn.Open()

        Dim cOm As New OleDbCommand("select sabun,pass from insa", coNn)
        Dim tB As OleDbDataReader = cOm.ExecuteReader

        Do While tB.Read
            With tB
                No_user = No_user + 1
                UL_sabun(No_user) = tB("sabun")
                UL_pass(No_user) = tB("pass")
            End With
        Loop
        tB.Close()

        coNn.Close()
    End Sub
    ''' <summary>
    ''' Opens the history item clicked in L_Mix_Rhistory. Its last four characters become Sel_Now.
    ''' </summary>
    Private Sub L_Mix_Rhistory_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.Cursor = Cursors.WaitCursor
        Dim itm As ListViewItem
        itm = L_Mix_Rhistory.GetItemAt(e.X, e.Y)
        ' Texts of four characters or fewer are ignored. For example "P12348003" gives Sel_Now
        ' "8003", which is above 1000 and reloads the whole product.
        If Len(itm.Text) > 4 Then
            Sel_Now = Microsoft.VisualBasic.Right(itm.Text, 4)
            If Val(Sel_Now) > 1000 Then
                Product_all_read_dis()
            End If
            ' Save_Productspec runs for any item that passes the length check, even when Sel_Now
            ' is 1000 or less.
            Save_Productspec()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub DB변경ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dbTrans.Show()

    End Sub
    ''' <summary>
    ''' Exports the current recipe to a new visible Excel workbook: a red bold header row, then one
    ''' row per ingredient.
    ''' </summary>
    Private Sub Excel_short_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim xlapp As Microsoft.Office.Interop.Excel.Application, xlsheet As Microsoft.Office.Interop.Excel.Worksheet, Js, jst, j As Short
        Dim xlbook As Microsoft.Office.Interop.Excel.Workbook
        xlapp = New Microsoft.Office.Interop.Excel.Application

        xlbook = xlapp.Workbooks.Add
        xlsheet = xlbook.Worksheets(1)
        xlapp.Visible = False
        xlapp.Visible = True
        With xlsheet
            .Range("a1:z300", Type.Missing).Cells.Font.Name = "굴림"
            .Range("a1:z300", Type.Missing).Cells.Font.Size = 9
            .Range("a1:z300", Type.Missing).Cells.RowHeight = 16.5
            .Range("a1:z1", Type.Missing).Select()
            .Range("a1:z1", Type.Missing).Font.Color = RGB(255, 0, 0)
            .Range("a1:z1", Type.Missing).Font.Bold = True

            sX = S_Recipe

            ' The first five sheet columns copy header text, width and number format from g_1
            ' columns 6, 13 + S_Multi, 8, 3 and 4. With S_Multi = 2 the second column mirrors g_1
            ' column 15.
            For j = 1 To 5
                If j = 1 Then jst = 6
                If j = 2 Then jst = 13 + S_Multi
                If j = 3 Then jst = 8
                If j = 4 Then jst = 3
                If j = 5 Then jst = 4
                .Cells(1, j) = g_1.Columns(jst).HeaderText
                ' Grid width is divided by 7 to get an Excel column width, so a 140-wide column
                ' becomes 20.
                .Columns(j).ColumnWidth = g_1.Columns(jst).Width / 7
                .Columns(j).NumberFormatLocal = g_1.Columns(jst).DefaultCellStyle.Format
            Next
            .Cells(1, 6) = "공 급 처"
            .Columns(6).ColumnWidth = 20
            .Cells(1, 7) = "원산지"
            .Columns(7).ColumnWidth = 10
            .Cells(1, 8) = "GMO"
            .Columns(8).ColumnWidth = 10
            .Cells(1, 9) = "Allergy"
            .Columns(9).ColumnWidth = 10
            ' Ingredient Js goes to sheet row Js + 1, below the header.
            For Js = 1 To M_wonNo(sX)
                aa = W_Name2(Js)
                ' A trimmed comment longer than one character is appended after " : ". Rows with
                ' code "300000" show only the comment.
                If Len(Trim(W_Cmt(sX, Js))) > 1 Then aa = W_Name2(Js) & " : " & Trim(W_Cmt(sX, Js))
                If W_Code(sX, Js) = "300000" Then aa = Trim(W_Cmt(sX, Js))
                .Cells(Js + 1, 1) = aa
                .Cells(Js + 1, 2) = Cw_Ratio(sX, Js)
                .Cells(Js + 1, 3) = W_Qu_X(sX, S_Multi, Js)
                .Cells(Js + 1, 4) = W_Cost(Js)
                .Cells(Js + 1, 5) = Cw_Cost(sX, Js)

                .Cells(Js + 1, 6) = W_Suppl(Js)
                .Cells(Js + 1, 7) = W_Nation(Js)
                .Cells(Js + 1, 8) = W_GMO(Js)
                .Cells(Js + 1, 9) = W_Allergy(Js)

            Next
        End With
        xlsheet = Nothing

    End Sub
    Private Sub 사용자관리ToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        User.Show()

    End Sub
    ''' <summary>
    ''' Loads the data of the right-hand tab that was clicked: tab 1 the mix spec, tab 3 the label,
    ''' tab 4 nutrition; other tabs do nothing.
    ''' </summary>
    Private Sub Right_Main_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Right_Main.MouseClick
        Dim ii As Short
        ii = Right_Main.SelectedIndex
        Select Case ii
            Case 1
                Dis_P_Mixspec()
            Case 3
                Dim J As Short
                J = 0
                ' J sums M_Anal over all mixes. Any positive value takes the Anal_huga_Bind path;
                ' otherwise the total ingredient list is rebuilt before Anal_huga.
                For ii = 1 To P_mixNo
                    J = J + M_Anal(ii)
                Next
                If J > 0 Then
                    Anal_huga_Bind()
                    Read_Won(0)
                    Dis_pLabel()
                Else
                    Anal_P_TotalWon_List()
                    Anal_P_TotalWon_Use(1)
                    Anal_huga()
                    Read_Won(0)
                    Dis_pLabel()

                End If
            Case 4
                Anal_P_TotalWon_List()
                Anal_P_TotalWon_Use(1)
                Anal_huga()
                Read_Won(0)
                Dis_pNutri()
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Registers a new product by copying the one currently open, so a product with a code of at
    ''' least six characters must be selected first.
    ''' </summary>
    Private Sub NewProductToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewProductToolStripMenuItem.Click
        If Len(P_Code) < 6 Then
            MsgBox("먼저 유사한 제품을 선택하십시요")
            Exit Sub
        End If
        ' Names of one character or less, or a cancelled box, register nothing.
        aa = InputBox("신제품명을 입력하십시요", "신제품 등록")
        If Len(aa) > 1 Then
            Dim js As Short
            sN = MsgBox(aa & "를 등록합니다", MsgBoxStyle.OkCancel, "신제품 등록")
            If sN = MsgBoxResult.Ok Then
                P_Name = aa : Mix_title = "최초 등록" : T_mix_name.Text = Mix_title
                ' A new product's first history number is fixed at 8001.
                Sel_Now = "8001"
                Me.Cursor = Cursors.WaitCursor
                ' The product row and master row are written before the recipes, then each of the
                ' P_mixNo recipes is saved and the product and history list reload.
                Regist_n_Product()
                Regist_n_Master()
                For js = 1 To P_mixNo
                    Save_N_Recipe(js)
                Next
                Product_all_read_dis()
                Dis_mixHistory()
                Me.Cursor = Cursors.Default

                MsgBox(" 신제품 등록 완료 ", MsgBoxStyle.Information, "신제품 등록")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Adds a new history entry with a typed title to the current product and saves the open
    ''' recipes under the next free number.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 실험배합표추가ToolStripMenuItem.Click, B_recipeAdd.Click
        Dim MnoAdd As Integer, js As Short
        aa = InputBox("배합 제목(2자 이상)을 입력 하시요", "배합표 추가")
        ' Only titles of at least three characters pass; longer ones are cut to 50 characters.
        If Len(aa) > 2 Then
            Mix_title = Microsoft.VisualBasic.Left(aa, 50)
            T_mix_name.Text = Mix_title
            coNn = New OleDbConnection(Sql_P) : coNn.Open()
            'n_master 에 insert
            sQL = "select * from n_master where mcode like ? order by mcode desc"
            coMm = New OleDbCommand(sQL, coNn)
            ' "____" matches exactly four characters after the product code, and descending order
            ' puts the highest existing history code first.
            coMm.Parameters.AddWithValue("?", P_Code & "____")
            tB = coMm.ExecuteReader
            If tB.Read Then
                aa = tB("mcode")
            End If
            tB.Close()
            coNn.Close()
            ' The last three digits of that code plus 8001 give the new number: from "…8003" comes
            ' 8004. If no row matched, aa still holds the typed title, and a title that does not
            ' end in digits gives Val 0 and so 8001.
            MnoAdd = 8000 + Val(Microsoft.VisualBasic.Right(aa, 3)) + 1
            Sel_Now = Trim(Str(MnoAdd))

            ' The product spec is saved before the new master row and recipes are registered under
            ' the new Sel_Now.
            Save_Productspec()
            Regist_n_Master()
            For js = 1 To P_mixNo
                Save_N_Recipe(js)
            Next
            Dis_mixHistory()
        Else
            MsgBox("2 글자 이상 입력 하십시요")
        End If

    End Sub
End Class
