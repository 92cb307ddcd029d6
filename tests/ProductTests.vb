' Jobs P1-P6 of the main window: log in/out, product lists and searches, opening a product and
' its versions, new product/version, save and delete, and editing a mix in g_1.
Imports System.Reflection

''' <summary>
''' Drives the main window from login through product lists, searches, opening versions,
''' registering, saving and deleting, and editing the mix grid g_1. Tests seed or change rows
''' through Db, act on controls or raise their handlers, then compare list texts, g_1 cells and rows
''' read back. Cell, Edit and G wrap g_1 access by column and row. Names reads line names from row 2
''' for as many lines as T_wonNo holds, so order checks compare one comma-ended string. Several
''' steps need answers queued in Runner.Answers before the click that prompts for them.
''' </summary>
Public Class ProductTests

    Private Shared Function Texts(lv As ListView) As String
        Return String.Join(" ", lv.Items.Cast(Of ListViewItem)().Select(Function(x) x.Text))
    End Function

    ''' <summary>Puts the current cell of g_1 on (col, row), as a click does.</summary>
    Private Shared Sub Cell(f As WindowsApplication1.product, col As Integer, row As Integer)
        ' Only moves CurrentCell; tests that need the form's click handler raise OnClick after it.
        f.g_1.CurrentCell = f.g_1(col, row)
    End Sub

    ''' <summary>Types a value into a g_1 cell and ends the edit.</summary>
    Private Shared Sub Edit(f As WindowsApplication1.product, col As Integer, row As Integer, v As String)
        ' Qualified with Steps because this class's own Edit hides the shared one.
        Steps.Edit(f.g_1, col, row, v)
    End Sub

    Private Shared Function G(f As WindowsApplication1.product, col As Integer, row As Integer) As String
        Return CStr(f.g_1(col, row).Value)
    End Function

    ' Enter after the login is no wrong password; after log out, the password now stored counts.
    <Fact> Public Sub LogInAndOut()
        Dim f = LogIn()
        ' An extra Enter after login must show no message.
        Type(f.Passin, vbCr)
        Check(Part(f, "Left_Main").Visible AndAlso f.Menu_Top.Enabled AndAlso Runner.Shown.Count = 0, "logged in")
        ' The password changes in the database while logged in; after log out only the new one may
        ' enable the menu.
        Db("Use", "update insa set pass='5678'")
        f.LogOutToolStripMenuItem.PerformClick()
        Check(Not Part(f, "Left_Main").Visible AndAlso Not f.Menu_Top.Enabled AndAlso f.T_Sabun.Text = "", "logged out")
        Type(f.T_Sabun, "admin")
        Type(f.Passin, "1234" & vbCr)
        Check(Not f.Menu_Top.Enabled AndAlso Runner.Shown.Contains("암호또는 ID가 잘못되었습니다"), "old password refused")
        f.Passin.Text = ""
        ' The new password enables the menu without Enter.
        Type(f.Passin, "5678")
        Check(f.Menu_Top.Enabled, "new password taken")
    End Sub

    <Fact> Public Sub ListsProducts()
        ' p_sales = 1 puts the version on sale, so B_10pro_ing lists A100012001.
        Db("P_fragrance", "update n_master set p_sales=1")
        Dim f = LogIn()
        Same("A10001", Texts(f.L_Product), "recent after login")
        f.B_20new.PerformClick()
        Same("A10001", Texts(f.L_Product), "newest")
        f.B_10class.PerformClick()
        Same("|-,향료", Texts(f.L_Product), "classes")
        f.B_20class.PerformClick()
        Same("|검토,향료", Texts(f.L_Product), "pro and class")
        ClickItem(f.L_Product, 0)
        Same("A10001", Texts(f.L_Product), "group's products")
        f.B_10pro_ing.PerformClick()
        Same("A100012001", Texts(f.L_Product), "on sale")
        f.B_20.PerformClick()
        Same("A10001", Texts(f.L_Product), "recent")
    End Sub

    <Fact> Public Sub SearchesProductsAndVersions()
        Db("P_fragrance", "update n_master set m_title2='AB-1'")
        Dim f = LogIn()
        ' Cleared so the name search result cannot be one left from login.
        f.L_Product.Items.Clear()
        Type(f.T_findproduct, "샘플" & vbCr)
        Same("A10001", Texts(f.L_Product), "by name")
        f.T_findproduct.Text = ""
        f.T_Find_code1.Text = "1000"
        f.B_P_search.PerformClick()
        Same("A10001", Texts(f.L_Product), "by code")
        ' A one-character code does not search and leaves T_Pno at 0.
        f.T_Find_code1.Text = "1"
        f.B_P_search.PerformClick()
        Same("0", f.T_Pno.Text, "one character is no code search")
        f.T_Find_code1.Text = ""
        f.T_Find_Title.Text = "샘플"
        f.T_Find_code2.Text = "AB"
        f.B_P_search.PerformClick()
        Same("A100012001", Texts(f.L_Product), "versions by title and code")
        ' Title and code2 must both match: XY fails the code2 test, so nothing is listed.
        f.T_Find_code2.Text = "XY"
        f.B_P_search.PerformClick()
        Same("", Texts(f.L_Product), "both conditions hold")
    End Sub

    <Fact> Public Sub OpensProductAndVersions()
        ' Opening A10001 must move it to the front of this recent list, giving A10001,X1,.
        Db("Use", "update insa set p20='X1,A10001,'")
        ' Adds version 8001, rated by m_eval = 3, whose mix has 300011 replaced by 669042, so
        ' opening it shows 정제수 first.
        Db("P_fragrance", "create table t as select * from n_master; update t set mcode='A100018001',m_eval=3; insert into n_master select * from t;" &
           "create table u as select * from n_mix; update u set mcode='A10001M18001',t_recipe=replace(t_recipe,'300011','669042'); insert into n_mix select * from u")
        Dim f = LogIn()
        ClickItem(f.L_Product, 0)
        Check(f.Right_Main.Visible, "product shown")
        Same(1, Part(f, "Left_Main").SelectedIndex, "history tab")
        Check(f.Text.Contains("A10001-2001"), "title " & f.Text)
        Same("주정", G(f, 6, 2), "first line name")
        Same("A100012001", Texts(f.L_mixHistory), "versions")
        Same("A100018001", Texts(f.L_Mix_Rhistory), "rated versions")
        Check(CStr(Db("Use", "select p20 from insa")).StartsWith("A10001,X1,"), "recent list")
        ClickItem(f.L_Mix_Rhistory, 0)
        Check(f.Text.Contains("A10001-8001"), "rated version opened " & f.Text)
        Same("정제수", G(f, 6, 2), "its recipe")
        ClickItem(f.L_mixHistory, 0)
        Same("주정", G(f, 6, 2), "version opened")
        ' Opening other versions leaves the product's selected version in sel_now unchanged.
        Same("2001", Db("P_fragrance", "select sel_now from n_product"), "version kept")
    End Sub

    ' Also: a new version's n_mix row keeps the mix weight in weight mode (the seeded mix has density
    ' 0.8, so its volume differs), and the factory grid reads back unchanged after save and reload.
    ' The new product's code keeps the zeros of the highest code.
    <Fact> Public Sub RegistersSavesAndDeletes()
        ' B00123 becomes the highest code, so the new product must get B00124.
        Db("P_fragrance", "update n_mix set m_density=0.8; create table p as select * from n_product; update p set pcode='B00123'; insert into n_product select * from p")
        Dim f = Open()
        f.Right_Main.SelectedIndex = 1
        f.T_pname.Text = "새 이름"
        CType(f.Controls.Find("B_Save_Pspec", True)(0), Button).PerformClick()
        Same("새 이름", Db("P_fragrance", "select pname from n_product where pcode='A10001'"), "header saved")
        Check(f.Text.StartsWith("새 이름 :"), "title " & f.Text)
        f.T_title2.Text = "T2"
        f.g_Fac.CurrentCell = f.g_Fac(0, 0)
        ' Setting Value directly does not end an edit, so OnCellEndEdit is raised for the form to
        ' record the factory row.
        f.g_Fac.CurrentCell.Value = "공장"
        Raise(f.g_Fac, "OnCellEndEdit", New DataGridViewCellEventArgs(0, 0))
        f.저장ToolStripMenuItem.PerformClick()
        Same("T2", Db("P_fragrance", "select m_title2 from n_master"), "version saved")
        ' Reopening the version and saving again checks that the factory grid reloads and saves
        ' into s20 unchanged.
        ClickItem(f.L_mixHistory, 0)
        f.저장ToolStripMenuItem.PerformClick()
        Check(CStr(Db("P_fragrance", "select s20 from n_master")).StartsWith("|  공장" & Chr(31)), "factory kept")
        Check(Runner.Shown.Contains("제품정보 저장 완료"), "save told")
        ' The queued text answers the version-name prompt; version 8002 must keep the product name
        ' and a mix weight of 100.
        Runner.Answers.Enqueue("둘째 배합")
        f.B_recipeAdd.PerformClick()
        Same("둘째 배합|새 이름", Db("P_fragrance", "select m_title||'|'||p_name from n_master where mcode='A100018002'"), "version added")
        Same(100, Db("P_fragrance", "select m_vol from n_mix where mcode='A10001M18002'"), "new mix weight")
        ' Two Yes answers are queued, one per confirmation.
        Runner.Answers.Enqueue(DialogResult.Yes) : Runner.Answers.Enqueue(DialogResult.Yes)
        f.B_recipedelete.PerformClick()
        Same(0, Db("P_fragrance", "select count(*) from n_mix where mcode like '%8002'"), "version deleted")
        Same("A100012001", Texts(f.L_mixHistory), "versions left")
        Runner.Answers.Enqueue("새 제품")
        f.NewProductToolStripMenuItem.PerformClick()
        Same("새 제품", Db("P_fragrance", "select pname from n_product where pcode='B00124'"), "new product")
        Same(1, Db("P_fragrance", "select count(*) from n_mix where mcode='B00124M18001'"), "its mix")
        ' Adds B001240, whose code starts with B00124; deleting B00124 must leave this product's
        ' rows.
        Db("P_fragrance", "create table p2 as select * from n_product where pcode='A10001'; update p2 set pcode='B001240'; insert into n_product select * from p2;" &
           "create table t as select * from n_master where mcode='A100012001'; update t set mcode='B0012402001'; insert into n_master select * from t;" &
           "create table u as select * from n_mix where mcode='A10001M12001'; update u set mcode='B001240M12001'; insert into n_mix select * from u")
        Runner.Answers.Enqueue(DialogResult.Yes) : Runner.Answers.Enqueue(DialogResult.Yes)
        f.ToolStrip_delproduct.PerformClick()
        ' B00124____ matches exactly ten characters: B00124 followed by a four-digit version.
        Same(0, Db("P_fragrance", "select count(*) from n_master where mcode like 'B00124____'"), "product deleted")
        Same("A10001,B00123,B001240", Db("P_fragrance", "select group_concat(pcode) from n_product"), "other products kept")
        Same(2, Db("P_fragrance", "select (select count(*) from n_master where mcode='B0012402001')+(select count(*) from n_mix where mcode='B001240M12001')"), "its rows kept")
    End Sub
    ''' <summary>Names of the lines of the shown mix, from grid row 2 on.</summary>
    Private Shared Function Names(f As WindowsApplication1.product) As String
        Dim s = ""
        ' Lines start at grid row 2, so T_wonNo lines fill rows 2 to 1 + T_wonNo.
        For r = 2 To 1 + CInt(f.T_wonNo.Text)
            s &= Trim(G(f, 6, r)) & ","
        Next
        Return s
    End Function

    ' Adding finds a material by the start of its code (Won_search, Search_semi); the context
    ' menu's insert makes a blank line as the row header's does.
    <Fact> Public Sub AddsInsertsAndDeletesLines()
        Dim f = Open()
        ' Double-clicking the row-4 name cell opens the add panel; the prefix 30001 finds four
        ' materials, and Enter replaces that line with the first.
        Cell(f, 6, 4)
        Raise(f.g_1, "OnDoubleClick", EventArgs.Empty)
        Check(f.Tab_wonadd.Visible, "add panel shown")
        f.Code_In.Text = "30001"
        Same(4, f.List_won.Items.Count, "found by code")
        Type(f.Code_In, vbCr)
        Same("주정,메모," & Trim(f.List_won.Items(0).SubItems(3).Text) & ",", Names(f), "replaced by the first")
        ' The current cell is still on row 4, so this search replaces the same line.
        Raise(f.g_1, "OnDoubleClick", EventArgs.Empty)
        f.Code_In.Text = "이소"
        f.B_SearchWa.PerformClick()
        ClickItem(f.List_won, 0)
        Same("주정,메모,이소프로필미리스테이트,", Names(f), "replaced by the clicked")
        Cell(f, 6, 2)
        Raise(f.g_1, "OnDoubleClick", EventArgs.Empty)
        ' zzzz finds nothing, and Enter must leave every line as it was.
        f.Code_In.Text = "zzzz"
        Type(f.Code_In, vbCr)
        Same("주정,메모,이소프로필미리스테이트,", Names(f), "no hit changes nothing")
        ' The semi search box matches code prefixes the same way.
        f.Code_in_s.Text = "30001"
        Same(4, f.List_won_s.Items.Count, "semi found by code")
        Cell(f, 6, 2)
        f.B_insertline.PerformClick()
        Same(",주정,메모,이소프로필미리스테이트,", Names(f), "note line inserted")
        ' The context menu's insert follows a row-header double-click on row 2 and must leave rows
        ' 2 and 3 blank.
        Raise(f.g_1, "OnRowHeaderMouseDoubleClick", New DataGridViewCellMouseEventArgs(-1, 2, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)))
        f.Tool_mix_Insert.PerformClick()
        Cell(f, 5, 1)
        Raise(f.g_1, "OnClick", EventArgs.Empty)
        Same("", Trim(G(f, 5, 2) & G(f, 5, 3)), "blank lines")
        Cell(f, 6, 5)
        f.B_delWon.PerformClick()
        Check(Not Names(f).Contains("주정") AndAlso f.T_wonNo.Text = "5", "line deleted")
        f.B_unDo.PerformClick()
        Check(Names(f).Contains("주정"), "line restored")
        Cell(f, 6, 2)
        f.Tool_Mix_delete.PerformClick()
        Same(5, f.T_wonNo.Text, "line count")
        Dim kept = Names(f)
        ' Lines fill rows 2 to 6, so row 8 is past the last line.
        Cell(f, 6, 8)
        f.B_delWon.PerformClick()
        Same(kept, Names(f), "a row below the last line deletes nothing")
    End Sub
    ' A line's cells move with it when a position or add flag is typed. Setting the line count
    ' keeps the last line (T_wonNo + Enter); the raw cache view (L_status) shows every entry.
    <Fact> Public Sub ArrangesLines()
        Dim f = Open()
        ' Sorting by quantity then gives 메모, 정제수, 주정, with 주정's 60 the largest.
        Edit(f, 8, 2, "60")
        f.B_sort2.PerformClick()
        Same("메모,정제수,주정,", Names(f), "sorted by quantity")
        ' Column 0 takes a target position: 1 moves row 4's line to the top, and its % in column
        ' 14 moves with it.
        Edit(f, 0, 4, "1")
        Same("주정,메모,정제수,|60", Names(f) & "|" & G(f, 14, 2), "moved to the top with its %")
        Edit(f, 0, 2, "3")
        Same("메모,주정,정제수,", Names(f), "moved down before the third")
        Edit(f, 0, 3, "1")
        ' Column 1 is the add flag; setting it sends the line to the end, still holding 60%.
        Edit(f, 1, 2, "1")
        Same("메모,정제수,주정,|60", Names(f) & "|" & G(f, 14, 4), "add flag sorts it last with its %")
        f.B_sort_P.PerformClick()
        Same("메모,정제수,주정,", Names(f), "sorted by W_Add2 and quantity")
        Edit(f, 6, 3, "메모2")
        Same("메모,메모2,주정,", Names(f), "note line")
        Cell(f, 6, 4)
        Raise(f.g_1, "OnClick", EventArgs.Empty)
        ' set100 on the 주정 row makes it the balance line, saved as woncode 300011.
        f.Tool_mix_set100.PerformClick()
        ' A count of 4 with Enter adds one empty line after the last.
        f.T_wonNo.Text = "4"
        Type(f.T_wonNo, vbCr)
        Same("메모,메모2,주정,,", Names(f), "line added")
        f.저장ToolStripMenuItem.PerformClick()
        Same("300011", Db("P_fragrance", "select woncode from n_mix"), "balance line")
        Raise(f.L_status, "OnClick", EventArgs.Empty)
        ' In the raw cache view, column 0 of row 1 + T_wonNo must read the line count.
        Same(f.T_wonNo.Text, G(f, 0, CInt(f.T_wonNo.Text) + 1), "raw cache view to its last entry")
    End Sub

    ' A mix with more lines than the grid has rows (left so by the raw cache view) is redrawn by
    ' a name style pick and still takes edits.
    <Fact> Public Sub LongMixAfterRawView()
        ' Twelve 300011 lines of 50 each, fields split by char(31), with md_calc = 0.
        Db("P_fragrance", "update n_mix set md_calc=0, t_wonno=12, t_recipe=@p0", String.Concat(Enumerable.Repeat("|300011" & Chr(31) & "-" & Chr(31) & "50" & Chr(31) & "0" & Chr(31) & "0" & Chr(31) & "0" & Chr(31) & "0" & Chr(31) & "0", 12)))
        Dim f = Open()
        Raise(f.L_status, "OnClick", EventArgs.Empty)
        f.Ms_wname1.PerformClick()
        Edit(f, 8, 2, "70")
        ' 11 × 50 + 70 = 620.
        Same("620", f.T_Total.Text, "total after the edit")
    End Sub

    <Fact> Public Sub EditsQuantitiesAndMixes()
        Db("P_fragrance", "update n_mix set m_tank=200")
        Dim f = Open()
        ' With a tank of 200, 주정 at 70 is 35%, and the balance line 정제수 takes 200 − 70 = 130.
        Edit(f, 8, 2, "70")
        Same("35|130", G(f, 14, 2) & "|" & G(f, 8, 4), "% and balance line")
        ' After each edit the balance line keeps the total at 200: 55 + 145, then 40% of 200 = 80
        ' with 120.
        Edit(f, 15, 2, "5")
        Same("55|145", G(f, 8, 2) & "|" & G(f, 8, 4), "quantity from delta, balance line")
        Edit(f, 14, 2, "40")
        Same("80|120", G(f, 8, 2) & "|" & G(f, 8, 4), "quantity from %, balance line")
        ' The second trial column starts with the current quantity, 80.
        f.T_mix_rno.Text = "2"
        Type(f.T_mix_rno, vbCr)
        Same("80", G(f, 9, 2), "new trial column")
        f.T_nodigit.Value = 1
        f.T_Mcomment1.Text = "믹스 설명"
        Raise(f.CK_view1, "OnClick", EventArgs.Empty)
        ' Toggling CK_view1 stores op_1 for the user, here as 0.
        Same(0, Db("Use", "select op_1 from insa"), "column option kept")
        f.배합복사ToolStripMenuItem.PerformClick()
        ' Mix 1 is copied before its quantities are cleared, so the paste into mix 2 carries the
        ' original lines.
        f.Menu_recipe.Items.Find("배합비지우기", False)(0).PerformClick()
        Same("0", G(f, 8, 2), "quantities cleared")
        f.T_mixno.Text = "2"
        Type(f.T_mixno, vbCr)
        f.Tab_selMix.SelectedIndex = 2
        Raise(f.Tab_selMix, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        f.배합붙이기ToolStripMenuItem.DropDownItems.Find("Paste_all", False)(0).PerformClick()
        Runner.Answers.Enqueue("둘째")
        f.Mix이름변경ToolStripMenuItem.PerformClick()
        Same(" 둘째 ", f.Tab_selMix.TabPages(2).Text, "mix renamed")
        f.저장ToolStripMenuItem.PerformClick()
        ' Mix 2 is saved as A10001M22001 with its new name, 3 lines and one digit; mix 1 keeps its
        ' comment in m_c1.
        Same("둘째|3|1", Db("P_fragrance", "select m_name||'|'||t_wonno||'|'||no_digit from n_mix where mcode='A10001M22001'"), "pasted mix saved")
        Same("믹스 설명", Db("P_fragrance", "select m_c1 from n_mix where mcode='A10001M12001'"), "comment saved")
    End Sub
End Class
