' Users (User, 사용자관리) and the second product browser (Product2, 제품2), opened from the main window's menu.
Imports System.Reflection

Public Class UserTests
    Private Function Menu(ByVal text As String) As Form
        For Each item As ToolStripItem In Part(LogIn(), "TS_Menu").DropDownItems
            If item.Text = text Then item.PerformClick()
        Next
        Return Active(Application.OpenForms.Cast(Of Form)().Last())
    End Function

    ' U1: list, add, show (serial 2: serials under 10 are selectable), save and delete a user;
    ' the message gives the password the new user is stored with.
    <Fact> Public Sub UserJob()
        Dim f = Menu("사용자관리")
        Dim list = Part(f, "G_userlist")
        Same(1, list.Items.Count, "users listed")
        Runner.Answers.Enqueue("kim01")
        Part(f, "B_Reg_User").PerformClick()
        Application.DoEvents()
        Check(Runner.Shown.Last().Contains(Db("Use", "select pass from insa where sabun='kim01'")), "password told: " & Runner.Shown.Last())
        ClickItem(list, 1)
        Same("kim01", Part(f, "T_uid").Text, "user shown")
        Part(f, "T_uname").Text = "김철수"
        Part(f, "B_SaveUser").PerformClick()
        Same("김철수", Db("Use", "select name from insa where serial=2"), "name saved")
        Runner.Answers.Enqueue(DialogResult.Yes)
        Part(f, "B_deleteuser").PerformClick()
        Same(0L, Db("Use", "select count(*) from insa where serial=2"), "user deleted")
        Same(1, list.Items.Count, "list after delete")
    End Sub

    ' Q1: search a product, list its versions, show one, switch to its shorter second mix, delete it;
    ' another product whose code begins with its code (A100010) is neither listed nor deleted.
    <Fact> Public Sub Product2Job()
        Db("P_fragrance", "create table p as select * from n_product; update p set pcode='A100010',pname='다른'; insert into n_product select * from p;" &
           "create table t as select * from n_master; update t set mcode='A1000102001'; insert into n_master select * from t;" &
           "create table u as select * from n_mix; update u set mcode='A100010M12001'; insert into n_mix select * from u")
        Db("P_fragrance", "update n_master set m_no=2 where mcode='A100012001'; insert into n_mix(mcode,m_name,no_mix,t_wonno,t_recipe) values('A10001M22001','둘째',1,1,'|669042'||char(31)||'-'||char(31)||'70'||char(31)||'0'||char(31)||'0'||char(31)||'0'||char(31)||'0'||char(31)||'0')")
        Dim f = Menu("제품2")
        Type(Part(f, "T_findproduct"), "샘플" & vbCr)
        Dim found = Part(f, "L_Product"), versions = Part(f, "L_mixHistory"), grid = Part(f, "G_p2"), tabs = Part(f, "Tab_selmix")
        Same("A10001", found.Items(0).Text, "product found")
        ClickItem(found, 0)
        Same("2001", versions.Items(0).SubItems(1).Text, "version listed")
        Same(1, versions.Items.Count, "its versions only")
        ClickItem(versions, 0)
        Same("주정", grid.Item(0, 0).Value, "recipe shown")
        Check(Part(f, "T_info").Text.Contains("품목신고"), "info shown")
        tabs.SelectedIndex = 1
        Raise(tabs, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Same("정제수", grid.Item(0, 0).Value, "mix 2 shown")
        Same(Nothing, grid.Item(0, 1).Value, "no line left from mix 1")
        Runner.Answers.Enqueue(DialogResult.Yes)
        Runner.Answers.Enqueue(DialogResult.Yes)
        Part(f, "B_del_product2").PerformClick()
        Same("A100010 A1000102001 A100010M12001", Db("P_fragrance", "select (select group_concat(pcode) from n_product)||' '||(select group_concat(mcode) from n_master)||' '||(select group_concat(mcode) from n_mix)"), "rows left")
    End Sub

    ' One letter is no search. A version found by its title sits under the headers and leads to its product's recipe.
    <Fact> Public Sub VersionSearch()
        Dim f = Menu("제품2")
        Type(Part(f, "T_Find_Title"), "샘" & vbCr)
        Type(Part(f, "T_Find_Title"), "플" & vbCr)
        Dim found = Part(f, "L_Product"), versions = Part(f, "L_mixHistory")
        Same("샘플", found.Items(0).SubItems(5).Text, "title under 이 력 명")
        ClickItem(found, 0)
        ClickItem(versions, 0)
        Same("주정", Part(f, "G_p2").Item(0, 0).Value, "recipe shown")
    End Sub
End Class
