' The DB transfer tool (dbTrans, menu DB변경): old rows in, every button of a database clicked in
' the order its code implies, converted rows checked. The tool's tables do not exist yet on an old
' database, so each test drops the ones the schema files make (after the login, which reads them)
' before the CREATE buttons run.

Public Class DbTransTests
    ''' <summary>
    ''' Each test seeds old-format rows into one database file, opens the transfer tool through the
    ''' main window's menu, clicks its buttons in a fixed sequence and then compares concatenated
    ''' columns of the converted tables with expected strings. The click order matters because the
    ''' checks read columns that several buttons fill in turn, so one row of n_won_gen or n_master
    ''' gathers values from many source tables. Open must run first, since it returns the form that
    ''' Click and the checks act on.
    ''' </summary>
    <Fact> Public Sub RawMaterials()
        Dim d = Open()
        ' Raw material 100001 fills every column, 100002 has nulls in its wonspec texts, and
        ' 100003 has NULLs among its won_gen, won_chem and won_cost numbers, which the checks
        ' below expect as 0 or empty.
        Db("wfragrance", "drop table n_won_gen; drop table n_won_spec;" &
           "insert into won_gen values('100001','12','Vanillin','V2','V3','V4','V5','홍길동','김철수','2005-03-01','2006-04-02',25,300,'ICD1','memo tx2','K-1','t5','t9','ERP1','ERP-A','m1','m2','m3','m4');" &
           "insert into won_gen values('100002','3','Citral','C2','C3','C4','C5','-','-','2005-03-01','2006-04-02',1,2,'-','-','-','-','-','-',NULL,NULL,NULL,NULL,NULL);" &
           "insert into won_gen values('100003','3','Linalool',NULL,NULL,NULL,NULL,'-','-','2005-03-01','2006-04-02',NULL,2,'-','-',NULL,'-','-',NULL,NULL,NULL,NULL,NULL,NULL);" &
           "insert into won_chem values('100001','Vanillin',3,4,5,0.25,0.5,0,0,0,0,0);" &
           "insert into won_chem values('100003','Linalool',3,NULL,5,0.5,NULL,0,0,0,0,0);" &
           "insert into won_cost values('100001',2,1,10,11,12,13,14,21,22,23,24,25,31,32,33,34,35);" &
           "insert into won_cost values('100003',2,1,10,NULL,12,13,14,NULL,22,23,24,25,31,32,33,34,35);" &
           "insert into wonspec values('100001','  sweet.','bp 285','mp 81','white','note.');" &
           "insert into wonspec values('100002',' x.',NULL,NULL,NULL,NULL);" &
           "insert into additive values(1,'Citric acid','C2','C3','C4','C5','산미료','allergen','acid','A-1','99%','note','powder','153','310','-','1.4','1.66','water','ethanol','C6H8O7','77-92-9','2306','E330','218');" &
           "insert into additive(serial,name1,name2,name3,name4,name5) values(2,'Malic acid','M2','M3','M4','M5');" &
           "insert into [1st] values(1,'A-1','F-9','Maker Co',12.5,'15000');" &
           "insert into density values(1,'Vanillin','ERP-A',160,170,140,150);")
        ' Button8 is left out here so that it can be clicked twice, overlapping, below.
        Click(d, "B_wongen", "B_newspec", "B_wontrans", "B_chspec", "B_wonchem", "B_ch_cost", "B_chnspec",
              "Button2", "Button4", "Button5", "Button6", "Button7")
        ' Slip: a second click let through while the density loop ran replaced its reader.
        d.BeginInvoke(New MethodInvoker(AddressOf CType(Part(d, "Button8"), Button).PerformClick))
        ' The queued click can only run when messages are pumped, so it lands while this direct
        ' click's density loop is still running, as a user's second click would.
        Click(d, "Button8")
        ' Here w_c3 is 25.0 and Linalool's is 50.0, matching won_chem's 0.25 and 0.5 times 100,
        ' and w_c8 is 160.0 from the density row for Vanillin and ERP-A.
        Same("12|Vanillin|-|ERP-A|K-1|25|25.0|2|sweet  |160.0", Db("wfragrance", "select class||'|'||wname||'|'||class2||'|'||w_tx1||'|'||w_tx2||'|'||w_v2||'|'||w_c3||'|'||m_cur||'|'||w_tx6||'|'||w_c8 from n_won_gen where wcode='100001'"), "won_gen, chem, cost, spec, ERPc, density")
        ' Slips: null names, codes and numbers stopped the copies at that row.
        Same("Linalool||-|0|50.0|0.0|0.0|22.0", Db("wfragrance", "select n.wname||'|'||n.wname2||'|'||n.w_tx2||'|'||n.w_v2||'|'||n.w_c3||'|'||n.w_c10||'|'||n.w_cost2||'|'||s.w_cost7 from n_won_gen n, n_won_spec s where s.wcode=n.wcode and n.wcode='100003'"), "null won_gen, chem, cost fields")
        ' One spec row gathers won_gen's 'memo tx2', won_cost's 21 and wonspec's 'bp 285'.
        Same("memo tx2|21.0|bp 285", Db("wfragrance", "select w_memo1||'|'||w_cost6||'|'||w_memo3 from n_won_spec where wcode='100001'"), "gen-> spec, cost, spec->nspec")
        ' Slip: null fields wrote the previous row's text.
        Same("||", Db("wfragrance", "select w_memo3||'|'||w_memo4||'|'||w_memo6 from n_won_spec where wcode='100002'"), "null wonspec fields")
        ' Slip: Button6 updated n_won_spec, which has no w_tx columns.
        Same("allergen| A-1 Citric acid|F-9|11|Maker Co|12.5 -> 15000", Db("wfragrance", "select class2||'|'||wname||'|'||w_tx1||'|'||w_v3||'|'||w_tx7||'|'||w_tx8 from n_won_gen where wcode='500001'"), "additive, price, KFDA")
        ' Additive serial 1 is expected under code 500001 and serial 2 under 500002, so the CAS
        ' number lands in 500001's spec row.
        Same("77-92-9", Db("wfragrance", "select w_fx4 from n_won_spec where wcode='500001'"), "additive-> spec")
        ' Slip: a null text column stopped the copy.
        Same("Malic acid|", Db("wfragrance", "select wname||'|'||w_fx1 from n_won_spec where wcode='500002'"), "null additive fields")
    End Sub

    ''' <summary>
    ''' Covers the master, mix, semi-product, label and history conversions, then reruns the recipe
    ''' weighting on one master row.
    ''' </summary>
    <Fact> Public Sub Products()
        ' Chr(31), the unit separator, is what the expected t_recipe strings put between fields.
        Dim us = Chr(31), d = Open()
        ' D100012001 has a NULL m_no, which the master copy is expected to fail on and log.
        Db("P_fragrance", "drop table n_master; drop table n_mix;" &
           "insert into m_master(m_code,m_title,m_date,m_no,s_no) values('B100012001','Peach','2005-03-01',1,1),('B100016001','Peach 2','2006-01-01',1,0),('C100012001','Plum','2005-03-01',1,0),('D100012001','Pear','2005-03-01',NULL,0);" &
           "insert into n_product values('B10001','Peach flavor',5000,'향료','검토',0,0,'홍길동','2005-03-01','2001',1.2,95,1000,40,10,20);" &
           "insert into n_product(pcode,pname,no_test) values('C10001',NULL,0);" &
           "insert into mix values('B10001M12001','Peach mix',2,'300011','-','-',100,1,0,1,100),('B10001M12001','Peach mix',2,'300011','-','-',100,1,0,1,100),('B10001S12001','sub',1,'300012',NULL,NULL,10,1,0,1,100);" &
           "insert into recipe(rcode,wonno,W11,W12,Q11,Q12) values('B10001M1P2001',2,'300011','669042',60,40),('B10001M1P20012',2,NULL,NULL,55,45);" &
           "insert into semi_recipe(semi_code,semi_name,s_by,s_date,s_wonno,s_yield,w11,w12,q11,q12) values('A00001','Semi base','홍길동','2005-03-01',2,98,'300011','669042',70,30);" &
           "insert into huga(pcode,L1,l2,L5,p1) values('B10001','Peach label','line2','L5 text','p one'),('C10001',NULL,NULL,NULL,NULL);")
        Click(d, "B_nmaster", "B_N_mix", "B_mmaster_trans")
        ' Slips: a failed insert kept the previous row's count and was not logged.
        Check(CType(Part(d, "T_4"), TextBox).Text.Contains("D100012001"), "failed master insert logged")
        ' mix holds the B10001M12001 row twice, so one insert into n_mix is expected to fail and
        ' appear in T_4.
        Click(d, "B_mix_trans")
        Check(CType(Part(d, "T_4"), TextBox).Text.Contains("insert into n_mix"), "failed Mix insert logged in T_4")
        Click(d, "B_semirecipe", "B_semimix", "B_pinfotrans", "Button1", "B_tans_smix", "B_semiqq", "B_semipinfo", "Button3", "B_noHistory")
        Same("Peach|2005-03-01|Peach flavor|5000.0|40.0|홍길동|Peach label|L5 text|2.0|1", Db("P_fragrance", "select m_title||'|'||rdate||'|'||p_name||'|'||p_price||'|'||no_box||'|'||s15||'|'||s0||'|'||s2||'|'||m_eval||'|'||s_no from n_master where mcode='B100012001'"), "master, pinfo, huga")
        ' Slips: null fields wrote the previous product's name, or repeated lines of the label texts.
        Same("-", Db("P_fragrance", "select p_name from n_master where mcode='C100012001'"), "null pname")
        ' Each label line is expected once, ending with vbCrLf.
        Same("line2" & vbCrLf & "|p one" & vbCrLf, Db("P_fragrance", "select s9||'|'||s10 from n_master where mcode='B100012001'"), "huga lines")
        ' C10001's null label fields come out as '-'.
        Same("-|-", Db("P_fragrance", "select s0||'|'||s2 from n_master where mcode='C100012001'"), "null L1, L5")
        ' The semi master is built from semi_recipe A00001 under code A000012001 with class 반제품.
        Same("3.0|반제품|Semi base", Db("P_fragrance", "select (select m_eval from n_master where mcode='B100016001')||'|'||p_class||'|'||p_name from n_master where mcode='A000012001'"), "6000 ->e_val, semi master")
        ' The sub mix B10001S12001 becomes code 300012, amount 10, then 1 and 0 from its mix row.
        Same("|300012,10,1,0", Db("P_fragrance", "select s_recipe from n_master where mcode='B100012001'"), "S_recipe")
        ' t_recipe holds one group per raw code, each opened by '|': the code, a blank, the Q
        ' values 60 and 55 from both recipe rows, then four zeros.
        Same("2|Peach mix|300011|2|" & "|300011" & us & us & "60" & us & "55" & us & "0" & us & "0" & us & "0" & us & "0|669042" & us & us & "40" & us & "45" & us & "0" & us & "0" & us & "0" & us & "0", Db("P_fragrance", "select t_wonno||'|'||m_name||'|'||woncode||'|'||no_mix||'|'||t_recipe from n_mix where mcode='B10001M12001'"), "Mix, T_recipe")
        ' The semi recipe gives m_tyield 98.0, and each of its groups carries '-' in the second
        ' field and q11 or q12 (70, 30) after it.
        Same("98.0|2|" & "|300011" & us & "-" & us & "70" & us & "0" & us & "0" & us & "0" & us & "0" & us & "0|669042" & us & "-" & us & "30" & us & "0" & us & "0" & us & "0" & us & "0" & us & "0", Db("P_fragrance", "select m_tyield||'|'||t_wonno||'|'||t_recipe from n_mix where mcode='A00001M12001'"), "semi mix and recipe")
        ' Slip: the last product's count was never written.
        Same("2|1", Db("P_fragrance", "select group_concat(no_test,'|') from (select no_test from n_product where pcode in ('B10001','C10001') order by pcode)"), "No_History")
        ' tw_recipe is expected to rewrite this row's t_wonno from -1 to 3.
        Db("P_fragrance", "update n_master set t_wonno=-1 where mcode='B100012001'")
        Click(d, "tw_recipe")
        ' Worked: amounts 10, 60 and 40 sum to 110, so 10/110 is 9.090909, 60/110 is 54.54546 and
        ' 40/110 is 36.36364 percent.
        Same("3||300012,9.090909|300011,54.54546|669042,36.36364", Db("P_fragrance", "select t_wonno||'|'||t_recipe from n_master where mcode='B100012001'"), "Tw_recipe")
    End Sub

    <Fact> Public Sub Users()
        Dim d = Open()
        ' An old user with two last tasks; B_p10 is expected to join them into p20 as ten
        ' comma-separated slots.
        Db("Use", "insert into insa(serial,sabun,name,team,p1,last_task1,last_task2) values(2,'old','옛 사용자','fragrance',1,'B10001','C10001')")
        Click(d, "B_p10")
        Same("B10001,C10001,,,,,,,,", Db("Use", "select p20 from insa where serial=2"), "P10")
    End Sub

    ''' <summary>Logs in and opens the tool from the main window's menu.</summary>
    Private Function Open() As WindowsApplication1.dbTrans
        ' The menu item is found by its name in TS_Menu's drop-down, so renaming it breaks every
        ' test.
        CType(Part(LogIn(), "TS_Menu"), ToolStripMenuItem).DropDownItems("DB변경ToolStripMenuItem").PerformClick()
        ' DoEvents lets the menu handler show the form before Forms.dbTrans is read.
        Application.DoEvents()
        Return Forms.dbTrans
    End Function

    ''' <summary>
    ''' PerformClick runs each handler synchronously, so every button finishes before the next is
    ''' clicked.
    ''' </summary>
    Private Sub Click(ByVal d As WindowsApplication1.dbTrans, ByVal ParamArray buttons As String())
        For Each b In buttons
            CType(Part(d, b), Button).PerformClick()
        Next
    End Sub

End Class
