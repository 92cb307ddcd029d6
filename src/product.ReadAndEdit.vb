' Partial form code that logs a user in, loads a product's recipes and ingredient costs, and edits
' the ingredient grid g_1. Most edits follow one order: change the shared arrays for the recipe in
' S_Recipe, then call Read_Won, Calc_Recipe and Dis_Recipe so the costs and the grid match the
' arrays again. K_Row and yTy map grid rows to 1-based ingredient slots. Recipes 1 to P_mixNo
' match their tabs, and any later recipes are kept from slot 11 upward. Each database routine
' opens its own OleDb connection and closes it before it returns.
Partial Public Class product
    ''' <summary>
    ''' Upper bound of the login loops over UL_sabun and UL_pass. When it is zero, no ID or password
    ''' can match.
    ''' </summary>
    Private No_user As Short
    Friend WithEvents T_Mcomment1 As System.Windows.Forms.TextBox
    Friend WithEvents T_Mcomment2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Adds one n_product row using P_Name, P_Price, P_class and User_name. Its code is derived
    ''' from the highest existing pcode, so nothing is inserted when the table is empty.
    ''' </summary>
    Public Sub Regist_n_Product()
        '등록코드를신규생성
        Dim flag As Short
        coNn = New OleDb.OleDbConnection(Sql_P)
        coNn.Open()
        ' Descending order puts the largest pcode (by text order) first, so a single Read gives
        ' the one to increment.
        sQL2 = "select pcode from n_product order by pcode desc"
        coMm = New OleDb.OleDbCommand(sQL2, coNn)
        tB = coMm.ExecuteReader
        If tB.Read = True Then
            aa = tB("pcode")
            ' The new code is the first character plus the last five characters read as a number
            ' plus one, kept at five digits. For example, "B12345" becomes "B12346" and "B00123"
            ' becomes "B00124".
            aa2 = Microsoft.VisualBasic.Right(aa, 5)
            sN = Val(aa2) + 1
            P_Code = Microsoft.VisualBasic.Left(aa, 1) + Format(sN, "00000")
            ' OleDb binds ? markers by position, not by name. The AddWithValue calls below must
            ' keep the same order as the markers: pcode, pname, price, class, p_by, p_date.
            sQL2 = " insert into n_product ("
            sQL2 = sQL2 & "pcode,pname,price,class"
            sQL2 = sQL2 & ",pro,no_reg,no_test,p_by,p_date,sel_now"
            sQL2 = sQL2 & ") values ("
            sQL2 = sQL2 & "?"           '일련번호
            sQL2 = sQL2 & ",?" 'Po_name
            sQL2 = sQL2 & ",?"
            sQL2 = sQL2 & ",?"
            sQL2 = sQL2 & ",'검토'"
            sQL2 = sQL2 & ",0"
            sQL2 = sQL2 & ",1"
            sQL2 = sQL2 & ",?"
            sQL2 = sQL2 & ",?"
            sQL2 = sQL2 & ",'2001'"
            sQL2 = sQL2 & ")"
            coMm = New OleDb.OleDbCommand(sQL2, coNn)
            coMm.Parameters.AddWithValue("@pcode", P_Code)
            coMm.Parameters.AddWithValue("@pname", P_Name)
            coMm.Parameters.AddWithValue("@price", P_Price)
            coMm.Parameters.AddWithValue("@class", P_class)
            coMm.Parameters.AddWithValue("@p_by", User_name)
            ' The date is stored as text in the current culture's format, not as a date value.
            coMm.Parameters.AddWithValue("@p_date", CStr(Now()))
            flag = coMm.ExecuteNonQuery()
            ' ExecuteNonQuery returns the number of rows affected. A zero shows the SQL text so
            ' the failed statement can be seen.
            If flag = 0 Then
                MsgBox(sQL2, MsgBoxStyle.Exclamation, "제품 Recipe 등록 실패")
            End If
        End If
        tB.Close()      '3. Recordset 닫기:
        coNn.Close()    '커넥션정리
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads every recipe of the product and the recipes pulled in through P_IncPro, and calculates
    ''' them. The included recipes are calculated first, then the base recipes, and the results are
    ''' saved into the *_old arrays.
    ''' </summary>
    Public Sub Read_Sel_History()
        Dim K, jJ, L, wo, aa As Short

        Me.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()   ' Yield.

        ' Only for the wfragrance ingredient table, slot 9 is read first and W_Cost(1) to
        ' W_Cost(5) are copied into the five Price_ variables before any recipe is calculated.
        If Won_tb = "wfragrance" Then
            K = 9
            Read_Won(K)
            Price_Alc = W_Cost(1)
            Price_PG = W_Cost(2)
            Price_DPG = W_Cost(3)
            Price_BB = W_Cost(4)
            Price_IPM = W_Cost(5)
        End If

        wo = 0
        P_IncPro = 0
        ' Both counters are reset first so that the loop below can detect new entries in P_IncPro.
        For K = 1 To P_mixNo                        '변경포함 Recipe 계산 
            Read_n_recipe(K)
            Read_Won(K)
        Next K

        ' Repeats until a pass adds no entries. For example, if P_IncPro is 2, a pass reads slots
        ' 11 and 12. If that raises it to 3, the next pass reads 11 to 13, and the loop stops once
        ' P_IncPro stays at 3.
        Do While P_IncPro > wo              '변경점 전부 Read
            wo = P_IncPro
            For jJ = 1 To P_IncPro
                K = jJ + 10                             '변경된 Recipe는 11번째부터 시작
                Read_Won(K)
            Next jJ
        Loop

        If P_IncPro > 0 Then
            ' Goes from the highest slot down to 11, so the recipe added last is calculated first.
            For K = P_IncPro To 1 Step -1               '조합Won  추가된것부터 계산 
                L = K + 10
                Read_Won(L)
                Calc_Recipe(L)
            Next K
        End If

        Calc_Spec()                             'Present Product Recipe를 Base로 함 
        For K = 1 To P_mixNo
            Read_Won(K)
            Calc_Recipe(K)
            ' Copies columns 1 to 25 of T into T_old, and M_kgcost into M_kgcost_K, keeping the
            ' values as loaded for each base recipe.
            For aa = 1 To 25
                T_old(K, aa) = T(K, aa)
            Next aa
            M_kgcost_K(K) = M_kgcost(K)
        Next K
        Calc_Spec()
        Calc_won_CPR()
        P_Wonryo_old = P_WonRYO

        System.Windows.Forms.Application.DoEvents()   ' Yield.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Full load of the product. A user whose User_level is below m_eVal sees only a message and a
    ''' hidden Right_Main; otherwise specs, recipes and costs are read and shown, with recipe 1
    ''' selected.
    ''' </summary>
    Public Sub Product_all_read_dis()
        Me.Cursor = Cursors.WaitCursor

        Read_n_Master()
        ' Starts every load on recipe 1 with no included recipes, before Read_Sel_History rebuilds
        ' P_IncPro.
        S_Multi = 1
        P_IncPro = 0
        S_Recipe = 1
        If m_eVal > User_level Then
            Right_Main.Visible = False
            MsgBox("권한이 없습니다 !!")
        Else
            Right_Main.Visible = True
            Read_P_Spec()
            Read_Sel_History()      '리사이클
            Anal_P_TotalWon_List()
            Anal_P_TotalWon_Use(1)       '총량 SUM    제품총코스트 계산
            Read_Won(0)                 'default 값읽기      won cost 표시위해
            Calc_Recipe(0)
            Anal_huga()                 '원료변동에의한 재계산

            System.Windows.Forms.Application.DoEvents()   ' Yield.
            Dis_pLabel()                'pName,pcode,pCost
            Dis_Pinfo()                 'huga, Qa,Fra,Cost
            Dis_P_Mixspec()             'spec
            Dis_pPack()                 '용량표시
            ' Tab index 1 matches the S_Recipe = 1 set above, so the grid and the tab show the
            ' same recipe.
            Tab_selMix.SelectedIndex = 1
            Dis_Recipe_Set(1)                'Recipe_Set 배합기준,원료수,원료량,취급주의사

            Dis_recipe_CLR(1)
            Read_Won(1)
            Calc_Recipe(1)
            Dis_Recipe(1)
            Update_User(3)      ' coLog(user_g) Log

        End If
        ' The menu, status bar and title are updated in both branches, including when access is
        ' denied.
        Menu_Top.Enabled = True

        L_status.Text = User_name & " L" & User_level
        Me.Text = P_Name & " : " & Mix_title & " (" & P_Code & "-" & Sel_Now & ")"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' On Enter, sets the number of quantity columns M_rNo for the current recipe, limited to the
    ''' range 1 to 6.
    ''' </summary>
    Private Sub T_mix_rno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_mix_rno.KeyPress
        Dim K, jJ As Integer
        If e.KeyChar = Chr(13) Then
            sX = S_Recipe
            ' Val gives 0 for text that is not a number, so such text ends up as 1 column.
            Dim L_rNo As Integer = Val(T_mix_rno.Text)
            If L_rNo < 1 Then L_rNo = 1
            If L_rNo > 6 Then L_rNo = 6

            ' New columns copy the last existing column. For example, going from 2 to 4 makes K
            ' run from 2 to 4: column 2 copies onto itself, and columns 3 and 4 get column 2's
            ' values in both W_Qu_X and W_Qu_K.
            If L_rNo > M_rNo(sX) Then
                For K = M_rNo(sX) To L_rNo
                    For jJ = 1 To M_wonNo(sX)
                        W_Qu_X(sX, K, jJ) = W_Qu_X(sX, M_rNo(sX), jJ)
                        W_Qu_K(sX, K, jJ) = W_Qu_X(sX, M_rNo(sX), jJ)
                    Next jJ
                Next K
            End If
            M_rNo(sX) = L_rNo
            Md_g1_Shadow = 1        '첨부표시
            Dis_Recipe_Set(sX)
            Dis_recipe_CLR(sX)
            Dis_Recipe(sX)
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to the login state: hides the panels, disables the menu, clears the ID and
    ''' password fields, reloads the user list and focuses the ID box.
    ''' </summary>
    Private Sub LogOutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogOutToolStripMenuItem.Click
        Left_Main.Visible = False
        Left_Main.SelectedIndex = 0
        Right_Main.Visible = False
        Menu_Top.Enabled = False
        T_Sabun.Text = ""
        Passin.Text = ""
        Read_Users()
        T_Sabun.Select()
        T_Sabun.Focus()
        Me.Text = " Frims 2010"
    End Sub

    Private Sub g_1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles g_1.DoubleClick
        Dim xcol As Short = g_1.CurrentCellAddress.X
        ' Grid row index plus 1 minus yTy gives the ingredient slot. For example, with yTy = 2,
        ' grid row 3 becomes slot 2. Rows above the first ingredient give values below 1 and are
        ' ignored.
        K_Row = g_1.CurrentCellAddress.Y + 1 - yTy
        If K_Row < 1 Then Return
        W_iN(S_Recipe, K_Row) = K_Row
        ' Column 5 opens the ingredient form for that row's code. Column 6 opens the search tab,
        ' starting from the cell's text.
        If xcol = 5 Then
            N_Won_Code = W_Code(S_Recipe, K_Row)
            Won.Show()
        End If
        If xcol = 6 Then
            g_1.EndEdit()
            Tab_wonadd.Visible = True
            Code_In.Text = Trim(g_1.CurrentCell.Value)
            T_Find_Pro2.Text = Code_In.Text
            Code_In.Focus()
        End If
    End Sub

    Private Sub List_won_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles List_won.MouseClick
        Dim itm As ListViewItem
        itm = List_won.GetItemAt(e.X, e.Y)
        ' Only item texts longer than 4 characters are accepted as ingredient codes.
        If Len(itm.Text) > 4 Then
            Won_Code = itm.Text
            If M_wonNo(S_Recipe) > 200 Then
                MsgBox("배합당 최대 원료수가 200개 입니다" & Chr(13) & "원료를 추가할 수 없습니다")
                Return
            Else
                ' Replaces the code in slot K_Row, which is set by the last grid double-click,
                ' clears its comment, and then recalculates and redraws.
                W_Code(S_Recipe, K_Row) = Won_Code
                W_Cmt(S_Recipe, K_Row) = ""
                Read_Won(S_Recipe)
                Calc_Recipe(S_Recipe)
                Md_g1_Shadow = 1
                Dis_Recipe(S_Recipe)
            End If
        End If
        Tab_wonadd.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_mix_Insert.Click
        'insert
        K_Row = g_1.CurrentCellAddress.Y + 1 - yTy
        Won_Insert(" ", K_Row)
    End Sub

    ''' <summary>
    ''' Removes slot K_Row from the current recipe. It first pushes the row's code, six quantities,
    ''' comment and W_iN onto the undo arrays, then shifts the later rows up by one.
    ''' </summary>
    Public Sub Won_Delete()
        Dim aa As Short
        Dim j As Short
        ' Out-of-range rows return before anything changes, including the undo stack.
        If K_Row < 1 Or K_Row > M_wonNo(S_Recipe) Then Return
        sX = S_Recipe

        Undo_No = Undo_No + 1
        Undo_Code(Undo_No) = W_Code(sX, K_Row)
        For aa = 1 To 6
            Undo_Quan(aa, Undo_No) = W_Qu_X(sX, aa, K_Row)
        Next aa
        Undo_cMT(Undo_No) = W_Cmt(sX, K_Row)            '주의사항
        Undo_in(Undo_No) = W_iN(sX, K_Row)

        W_Name(K_Row) = " "
        W_Code(sX, K_Row) = " "
        W_Quan(sX, K_Row) = 0
        For aa = 1 To 6
            W_Qu_X(sX, aa, K_Row) = 0
        Next aa
        W_Cmt(sX, K_Row) = " "             '합량표시
        ' The count is lowered before the shift, so j runs up to the new count and copies j+1 into
        ' j. For example, deleting slot 2 of 5 copies 3→2, 4→3 and 5→4.
        M_wonNo(sX) = M_wonNo(sX) - 1

        For j = K_Row To M_wonNo(sX)
            W_Code(sX, j) = W_Code(sX, j + 1)
            W_iN(sX, j) = W_iN(sX, j + 1)
            W_Add(sX, j) = W_Add(sX, j + 1)
            W_Name2(j) = W_Name2(j + 1)
            W_Quan(sX, j) = W_Quan(sX, j + 1)
            For jJ = 1 To 6
                W_Qu_X(sX, jJ, j) = W_Qu_X(sX, jJ, j + 1)
                W_Qu_K(sX, jJ, j) = W_Qu_K(sX, jJ, j + 1)
            Next jJ
            W_Cmt(sX, j) = W_Cmt(sX, j + 1)
        Next j

        Read_Won(sX)                  'won  명,단가, 주의사항,제조사,
        Calc_Recipe(sX)
        Dis_Recipe(sX)

        ' Grid row M_wonNo + yTy is the row that showed the last ingredient before the delete.
        ' Blanking columns 0 to 16 clears it from the grid.
        j = M_wonNo(sX) + yTy
        For aa = 0 To 16    ' 필드수 addin 추가 후 
            g_1.Item(aa, j).Value = " "
        Next aa
    End Sub

    Private Sub Tool_Mix_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Mix_delete.Click
        K_Row = g_1.CurrentCellAddress.Y + 1 - yTy
        Won_Delete()
    End Sub

    ''' <summary>
    ''' Maps the clicked tab to a recipe slot. Tab 0 runs the total-ingredient analysis with
    ''' S_Recipe 0. Tabs after P_mixNo map to slot 11 and up; for example, with P_mixNo 3, tab 5
    ''' becomes slot 12.
    ''' </summary>
    Private Sub Tab_selMix_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tab_selMix.MouseClick
        sX = Tab_selMix.SelectedIndex
        S_Recipe = sX
        If sX = 0 Then
            Anal_P_TotalWon_List()
            Anal_P_TotalWon_Use(1)
        Else
            If sX > P_mixNo Then S_Recipe = 10 + (sX - P_mixNo)
        End If
        Dis_Recipe_Set(S_Recipe)
        Read_Won(S_Recipe)          'won  명,단가, 주의사항,제조사,
        Calc_Recipe(S_Recipe)
        Md_g1_Shadow = 1        '첨부표시
        Dis_recipe_CLR(S_Recipe)
        Dis_Recipe(S_Recipe)
    End Sub

    ''' <summary>
    ''' KeyPress fires before the key is added to Text, so Text plus KeyChar is the value after the
    ''' key. Focus moves to the password on Enter, or as soon as the ID matches a stored ID without
    ''' regard to case.
    ''' </summary>
    Private Sub T_Sabun_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_Sabun.KeyPress
        Dim K As Short
        If e.KeyChar = Chr(13) Then Passin.Focus()
        User_sabun = T_Sabun.Text + e.KeyChar
        User_sabun = UCase(User_sabun)
        For K = 1 To No_user
            If User_sabun = UCase(UL_sabun(K)) Then Passin.Focus()
        Next K
    End Sub

    Private Sub Passin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Passin.KeyPress
        Dim K, wo As Short
        'recordset =  log 정보
        User_password = UCase(Passin.Text + e.KeyChar)
        ' Enter is not part of the password.
        If e.KeyChar = Chr(13) Then User_password = UCase(Passin.Text)
        wo = 0
        For K = 1 To No_user
            If User_sabun = UCase(UL_sabun(K)) Then
                If User_password = UCase(UL_pass(K)) Then
                    wo = K
                End If
            End If
        Next K
        If wo > 0 Then
            'Log in
            coNn = New OleDb.OleDbConnection(Sql_U)
            coNn.Open()

            ' The lookup uses the ID text as typed, not the upper-cased User_sabun used for
            ' matching.
            sQL = "select * from insa where sabun = ?"
            coMm = New OleDb.OleDbCommand(sQL, coNn)
            coMm.Parameters.AddWithValue("@sabun", T_Sabun.Text)
            tB = coMm.ExecuteReader
            If tB.Read = True Then
                Company_Name = tB.Item("company")
                User_name = tB.Item("name")        'user name
                User_access = tB.Item("access")          '총괄 또는 팀장급 명단
                User_Team = LCase(tB.Item("team"))
                User_level = tB.Item("p1")
                Won_tb = LCase(tB.Item("won_tb"))
                User_20p = tB.Item("p20")
                User_20p = Replace(User_20p, ",,", ",")
                ' Columns op_1 to op_15 fill User_option(1..15), and op_16 and op_17 fill
                ' User_Txtoption(1..2).
                For K = 1 To 15      'user 권한
                    aa = "op_" & K
                    User_option(K) = tB.Item(aa)
                Next K
                User_Txtoption(1) = tB.Item("op_16")
                User_Txtoption(2) = tB.Item("op_17")

                ' The product database file is chosen by the user's team and the ingredient file
                ' by won_tb, both under DB_dir. Regist_n_Product later connects through Sql_P.
                Sql_P = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DB_dir & "P_" & Trim(User_Team) & ".mdb;Jet OLEDB:Database Password=YOUR_PRODUCT_DB_PASSWORD"
                Sql_W = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DB_dir & Trim(Won_tb) & ".mdb;Jet OLEDB:Database Password=YOUR_INGREDIENT_DB_PASSWORD"

                Dim xUT As String       'user team 판별,   frim, pd,마게팅 
                ' The first two letters of the team choose Md_Anal: "fl" or "fr" give 1, "ic"
                ' gives 2, and anything else gives 3.
                xUT = LCase(Microsoft.VisualBasic.Left(User_Team, 2))
                If xUT = "fl" OrElse xUT = "fr" Then
                    Md_Anal = 1
                Else
                    If xUT = "ic" Then              '영업/ic :  POP원가 포함
                        Md_Anal = 2
                    Else
                        Md_Anal = 3
                    End If
                End If
            End If
            tB.Close()             'e. Recordset 닫기:
            coNn.Close()                'f. 커넥션정리
            Log_in()
        End If
        L_status.Text = User_name & " L-" & User_level
        ' The error appears only on Enter, so partial input shows no message while the user is
        ' typing.
        If e.KeyChar = Chr(13) And wo = 0 Then
            MsgBox("암호또는 ID가 잘못되었습니다")
            Passin.Focus()
        End If
    End Sub

    Private Sub g_1_RowHeaderMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles g_1.RowHeaderMouseDoubleClick
        'insert
        K_Row = g_1.CurrentCellAddress.Y + 1 - yTy
        ' Inserts a blank-code row without recalculating, unlike B_insertline.
        Won_Insert(" ", K_Row)
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        Print.Show()
    End Sub

    Private Sub Mix이름변경ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mix이름변경ToolStripMenuItem.Click
        ' InputBox returns an empty string on Cancel, so the name stays unchanged.
        aa = InputBox("배합명 변경")
        If Len(aa) > 0 Then
            M_Name(Tab_selMix.SelectedIndex) = aa
            Dis_Recipe_Set(S_Recipe)
        End If

    End Sub

    Private Sub T_pYield_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_pYield.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Text that is not a number, or a value below 1, gives a yield of 1.
            P_yield = Val(T_pYield.Text)
            If P_yield < 1 Then P_yield = 1
            Dis_P_Anal_CPR()
        End If
    End Sub

    Private Sub T_wonno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_wonNo.KeyPress
        Dim K As Short
        '원료기입
        If e.KeyChar = Chr(13) Then
            ' Slots after the current count up to 200 are reset before the new count is set. Rows
            ' added by a larger count then start with the same code that B_insertline inserts.
            If M_wonNo(S_Recipe) < 0 Then M_wonNo(S_Recipe) = 0
            For K = M_wonNo(S_Recipe) + 1 To 200
                W_Code(S_Recipe, K) = "300000"
                W_Quan(S_Recipe, K) = 0
                W_Name(K) = " "
                For jJ = 1 To 6
                    W_Qu_X(S_Recipe, jJ, K) = 0
                Next jJ
                W_Cmt(S_Recipe, K) = ""
            Next K
            M_wonNo(S_Recipe) = Val(T_wonNo.Text)
            Read_Won(S_Recipe)
            Calc_Recipe(S_Recipe)
            Dis_recipe_CLR(S_Recipe)
            Dis_Recipe(S_Recipe)
        End If
    End Sub

    Private Sub T_nodigit_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_nodigit.ValueChanged
        ' Stores the digit count per recipe, then redraws both the header and the grid with it.
        M_Digit(S_Recipe) = T_nodigit.Value
        Dis_Recipe_Set(S_Recipe)
        Dis_Recipe(S_Recipe)
    End Sub

    Private Sub B_insertline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_insertline.Click
        'insert
        K_Row = g_1.CurrentCellAddress.Y + 1 - yTy
        ' Inserts the default code at the selected row, then recalculates and redraws the recipe.
        Won_Insert("300000", K_Row)
        Read_Won(S_Recipe)
        Calc_Recipe(S_Recipe)
        Dis_Recipe(S_Recipe)
    End Sub

    Private Sub IngredientToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IngredientToolStripMenuItem.Click
        Won.Show()
        Won.Activate()
    End Sub

    ''' <summary>
    ''' Md_Vol is 1 when the box is checked and 0 otherwise. Only the recipe header is redrawn.
    ''' </summary>
    Private Sub Ck_Vol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ck_Vol.Click
        If Ck_Vol.Checked = True Then
            Md_Vol = 1
        Else
            Md_Vol = 0
        End If
        Dis_Recipe_Set(S_Recipe)
    End Sub

    Private Sub T_Mcomment1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        M_Comment(S_Recipe, 1) = T_Mcomment1.Text
        ' An empty comment is stored as "-", never as an empty string.
        If Len(M_Comment(S_Recipe, 1)) < 1 Then M_Comment(S_Recipe, 1) = "-"
    End Sub

    Private Sub T_Mcomment2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' As with comment 1, empty text becomes "-".
        M_Comment(S_Recipe, 2) = T_Mcomment2.Text
        If Len(M_Comment(S_Recipe, 2)) < 1 Then M_Comment(S_Recipe, 2) = "-"
    End Sub

    Private Sub G_Pspec_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles G_Pspec.CellEndEdit
        Dim G As DataGridView = G_Pspec

        ' Grid rows are 0-based and the spec arrays are 1-based. Columns 0, 1 and 2 go to pWwT,
        ' pWwR and pWwM; other columns are ignored.
        Dim iY As Short = G.CurrentCellAddress.Y + 1
        Dim SText As String = G.CurrentCell.Value
        Select Case G.CurrentCellAddress.X
            Case 0
                pWwT(iY) = SText
            Case 1
                pWwR(iY) = SText
            Case 2
                pWwM(iY) = SText
        End Select
    End Sub

    Private Sub G_pInfo_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles G_pInfo.CellEndEdit
        Dim G As DataGridView = G_pInfo
        ' Row index plus 1 chooses the Txt_Huga entry that gets the edited text.
        Dim iY As Short = G.CurrentCellAddress.Y + 1
        Txt_Huga(iY) = G.CurrentCell.Value
    End Sub

End Class
