' Loads one record, keyed by Won_Code, from the n_won_gen, n_won_spec and n_nutrition tables over
' OleDb into shared arrays, then copies those arrays into the form's text boxes and the G_Price,
' G_spec and G_Nutrient grids. Dis_Cost renders the loaded prices in the chosen currency, and
' Save_NamePrice writes names and prices back while shifting older prices down the CoST columns.
' The connection, command, reader, SQL and scratch string fields (coNn, coMm, tB, sQL, aa) are
' shared and reassigned by each method. Read_Dis_Wongen must run before Read_Dis_wonspec and
' Dis_Cost, because they read Won_Name, w_cVal, CoST and Md_Currency that it sets.
Option Explicit On
Imports System.Data.OleDb
Imports WindowsApplication1.main

Partial Public Class Won
    'แก้ไขรายชื่อวัตถุดิบ
    '*******************************************************
    Private Sub Read_Dis_Wongen()
        Dim y As Short
        ' Codes shorter than five characters leave every field and control unchanged.
        If Len(Won_Code) < 5 Then Exit Sub
        '-----------------------------------------
        'อ่านข้อมูลทั่วไปของวัตถุดิบ
        coNn = New OleDb.OleDbConnection(Sql_W)
        coNn.Open()
        sQL = "select * from n_won_gen where wcode =?"
        coMm = New OleDbCommand(sQL, coNn)
        coMm.Parameters.AddWithValue("@wcode", Won_Code)
        tB = coMm.ExecuteReader
        If tB.Read = True Then
            T_edate.Text = Microsoft.VisualBasic.Left(tB("rdate"), 10)
            Label_eby.Text = tB("eby") & "-" & Microsoft.VisualBasic.Left(tB("edate"), 10)
            T_class1.Text = tB("class")
            T_class2.Text = tB("class2")

            Won_Name = LTrim(tB("wname"))
            With G_Price
                .Item(1, 0).Value = Won_Name
                .Item(1, 1).Value = LTrim(tB("wname2"))
                .Item(1, 2).Value = LTrim(tB("wname3"))
                .Item(1, 3).Value = tB("wname4")
                .Item(1, 4).Value = tB("wname5")
            End With 'G_Price
            '
            For y = 1 To 6
                aa2 = "w_V" & Trim(Str(y))
                ' Columns w_V1 to w_V6 are read, but only values 1, 2, 3, 5 and 6 are shown below.
                w_vVal(y) = tB(aa2)
            Next
            '
            For y = 1 To 16
                aa2 = "w_c" & Trim(Str(y))
                w_cVal(y) = tB(aa2)
            Next
            '
            cts = w_cVal(3) : cfat = w_cVal(4)
            'ข้อความ สำหรับฉลาก
            For y = 1 To 8
                aa2 = "w_tx" & Trim(Str(y))
                W_Tx(y) = tB(aa2)
            Next y
            'ค่าของเงิน และวิธีขน
            Md_Currency = tB("m_cur")
            Md_fob = tB("m_fob")

            For y = 1 To 5
                aa = "w_COST" & Trim(Str(y))
                CoST(y, 1) = tB(aa)
                ' Column 1 of CoST holds the current prices (w_COST1 to 5). Column 4 keeps a copy
                ' as the baseline that Save_NamePrice compares edits against. Columns 2 and 3 are
                ' filled from n_won_spec.
                CoST(y, 4) = CoST(y, 1)
            Next y
            '
            Won_Price = CoST(1, 1)
        End If
        tB.Close()
        '
        coNn.Close()
        '
        aa = New Uri(My.Settings.List, "frims_won.asp?wcode=").ToString & Won_Code & "&wname=" & Won_Name
        Web_won.Navigate(aa)
        '
        Text = Won_Code & " : " & Won_Name
        T_tx1.Text = W_Tx(1)
        T_tx2.Text = W_Tx(2)
        T_tx3.Text = W_Tx(3)
        T_tx4.Text = W_Tx(4)
        T_tx5.Text = W_Tx(5)
        T_tx6.Text = W_Tx(6)
        T_tx7.Text = W_Tx(7)
        T_tx8.Text = W_Tx(8)
        '
        Tc_va1.Text = w_vVal(1)
        Tc_va2.Text = w_vVal(2)
        Tc_va3.Text = w_vVal(3)
        TC_va5.Text = w_vVal(5)
        Tc_va6.Text = w_vVal(6)
    End Sub

    '-------------------
    Public Sub Read_Dis_wonspec()
        Dim y As Short
        Dim d As Integer
        ' Indices 1 to 30 of the spec arrays are reset to a single space, so entries left over
        ' from a previous record do not show.
        For y = 11 To 40
            WwT(y - 10) = " " : WwR(y - 10) = " " : WwM(y - 10) = " "
        Next
        '
        For y = 1 To 14
            Nu_Pt(y) = 0 : Nu_Vita(y) = 0 : Nu_Mine(y) = 0
        Next
        '
        '-----------------------------------------
        'อ่านข้อมูลทั่วไปของวัตถุดิบ
        coNn = New OleDb.OleDbConnection(Sql_W)
        coNn.Open()
        '
        'นำข้อมูลเพิ่มเติม ของวัตถุดิบมาแสดง
        '------------------------------------
        sQL = "select * from n_won_spec where wcode =?"
        coMm = New OleDbCommand(sQL, coNn)
        coMm.Parameters.AddWithValue("@wcode", Won_Code)
        tB = coMm.ExecuteReader
        If tB.Read = True Then
            For y = 1 To 10
                ' Trim turns the number into text without the leading space that Str adds, so the
                ' column becomes w_memo1 and so on.
                aa = "w_memo" & Trim(y)
                w_Memo(y) = tB(aa)
            Next y
            '--
            'คุณสมบัติทางเคมี อื่นๆของแป้ง
            'w_fx6 เคมี+แรง ; W_fx7 แป้งที่นำเข้า น้ำมันที่ใช้ฯลฯ
            For y = 1 To 11
                aa = "w_fx" & Trim(y)
                W_Fx(y) = tB(aa)
            Next y
            'cost5,6 = ราคาเสนอ,  7,8 = รับจริง ,9,10 = กำหนดจ่าย
            For y = 1 To 5
                ' w_COST6 to 10 go to CoST column 2 and w_COST11 to 15 to column 3, which are the
                ' same columns Save_NamePrice writes back.
                aa = "w_COST" & Trim(Str(y + 5))
                CoST(y, 2) = tB(aa)
                aa = "w_COST" & Trim(Str(y + 10))
                CoST(y, 3) = tB(aa)
            Next y
        End If
        'สารอาหาร
        '--------
        sQL = "select * from n_nutrition where wcode =?"
        coMm = New OleDbCommand(sQL, coNn)
        coMm.Parameters.AddWithValue("@wcode", Won_Code)
        tB = coMm.ExecuteReader
        If tB.Read = True Then
            Nu_Pt(1) = tB("calorie")
            ' Dry matter is 100 minus water. For water 12, cts is 88, Nu_Pt(2) is 88, and
            ' Nu_Pt(12) gives back 12.
            cts = (100 - tB("water"))
            Nu_Pt(2) = cts
            Nu_Pt(3) = tB("cabo")
            Nu_Pt(4) = tB("sugar")
            Nu_Pt(5) = tB("dietary")
            Nu_Pt(6) = tB("protein")
            '--
            Nu_Pt(7) = tB("fat")
            Nu_Pt(8) = tB("satfat")
            Nu_Pt(9) = tB("transfat")
            Nu_Pt(10) = tB("chol")
            Nu_Pt(11) = tB("ash")
            Nu_Pt(12) = 100 - cts
            '--
            For y = 1 To 13
                aa = "vita_" & Trim(Str(y))
                ' Null vitamin or mineral columns become 0, so the grid never receives DBNull.
                Nu_Vita(y) = 0 : If Not IsDBNull(tB(aa)) Then Nu_Vita(y) = tB(aa)
                aa = "mine_" & Trim(Str(y))
                Nu_Mine(y) = 0 : If Not IsDBNull(tB(aa)) Then Nu_Mine(y) = tB(aa)
            Next y
            tB.Close()
        Else
            '---------------------------------------
            sQL2 = " insert into n_nutrition ("
            sQL2 &= "wcode" ' 1
            sQL2 &= ",wname"
            sQL2 &= ",water"
            sQL2 &= ",calorie"
            sQL2 &= ",cabo"
            sQL2 &= ",protein"
            sQL2 &= ",fat"
            sQL2 &= ",ash"
            sQL2 &= ",satfat"
            sQL2 &= ",chol"
            sQL2 &= ",dietary"
            sQL2 &= ",sugar"
            sQL2 &= ",mine_1,mine_2,mine_3,mine_4,mine_5,mine_6,mine_7,mine_8,mine_9,mine_10"
            sQL2 &= ",mine_11,mine_12,mine_13,mine_14,mine_15"
            sQL2 &= ",vita_1,vita_2,vita_3,vita_4,vita_5,vita_6,vita_7,vita_8,vita_9,vita_10"
            sQL2 &= ",vita_11,vita_12,vita_13,vita_14,vita_15,vita_16,vita_17,vita_18,vita_19"
            sQL2 &= ") values ("
            sQL2 &= "?"
            sQL2 &= ",?"
            sQL2 &= ",100,0,0,0,0,0,0,0,0,0"
            For y = 1 To 15
                sQL2 &= ",0"
            Next
            For y = 1 To 19
                sQL2 &= ",0"
            Next
            sQL2 &= ")"
            coMm = New OleDbCommand(sQL2, coNn)
            coMm.Parameters.AddWithValue("@wcode", Won_Code)
            coMm.Parameters.AddWithValue("@wname", Won_Name)
            y = coMm.ExecuteNonQuery
            For d = 1 To 17
                Nu_Pt(1) = 0
            Next
        End If
        coNn.Close()
        '
        T_memo1.Text = w_Memo(1)
        T_memo2.Text = w_Memo(2)
        T_memo3.Text = w_Memo(3)
        T_memo4.Text = w_Memo(4)
        T_memo5.Text = w_Memo(5)
        T_memo7.Text = w_Memo(7)
        T_memo8.Text = w_Memo(8)
        T_memo9.Text = w_Memo(9)
        '
        y = 1
        ' Memo 6 packs the spec table. Entries are separated by "|", and inside an entry Chr(31)
        ' separates name, requirement and method. For example, "Colour" Chr(31) "White" Chr(31)
        ' "Visual" fills WwT, WwR and WwM. Entries of six characters or fewer are skipped, and an
        ' entry with fewer than three fields goes whole into WwT.
        aa = w_Memo(6)
        If Len(aa) > 1 Then
            Dim Aa_split() As String = Split(aa, "|")
            For y = 0 To Aa_split.Length - 1
                If Len(Aa_split(y)) > 6 Then
                    Aa_split(y) = Replace(Aa_split(y), Chr(31), "|")
                    Dim hRs As String() = Split(Aa_split(y), "|")
                    If hRs.Length > 2 Then
                        WwT(y) = hRs(0) : WwR(y) = hRs(1) : WwM(y) = hRs(2)
                    Else
                        WwT(y) = Aa_split(y)
                    End If
                End If
            Next
        End If
        '
        With G_spec
            ' Only indices 1 to 20 reach the grid, one grid row per index.
            For y = 1 To 20
                aa = Trim(WwT(y))
                ' A two-character numeric prefix above 10 is stripped. "12Protein" becomes
                ' "Protein", but "05Ash" stays as it is because Val gives 5.
                If Val(Microsoft.VisualBasic.Left(aa, 2)) > 10 Then
                    aa = Microsoft.VisualBasic.Right(aa, Len(aa) - 2)
                End If
                aa = Trim(aa) : If aa = "?" Then aa = " "
                '
                WwT(y) = aa
                .Item(0, y - 1).Value = WwT(y)
                ' Values shorter than two characters after trimming are shown as a single space.
                If Len(LTrim(WwR(y))) < 2 Then WwR(y) = " "
                .Item(1, y - 1).Value = WwR(y)
                If Len(LTrim(WwM(y))) < 2 Then WwM(y) = " "
                .Item(2, y - 1).Value = WwM(y)
            Next
        End With
        '
        With G_Nutrient
            ' Rows 0 to 11 take w_cVal(5 to 16) in column 1 and Nu_Pt(1 to 12) in column 5. Rows
            ' 12 to 24 take vitamins 1 to 13 in column 1 and minerals 1 to 13 in column 5.
            For y = 0 To 11
                .Item(1, y).Value = w_cVal(y + 5) ' เพิ่มความชื้น
                .Item(5, y).Value = Nu_Pt(y + 1)
            Next
            For y = 1 To 13
                .Item(1, y + 11).Value = Nu_Vita(y)
                .Item(5, y + 11).Value = Nu_Mine(y)
            Next
        End With '
        Me.Cursor = Cursors.Default
    End Sub
    '-----------------------------------
    Private Sub Dis_Cost()
        Dim sC As String
        Dim y As Short
        ' Currency codes start at 2, matching the combo index plus 2 set in
        ' C_cur_SelectedIndexChanged.
        If Md_Currency < 2 Then Md_Currency = 2
        C_cur.Text = Cu_Txt(Md_Currency) & " : " & Cu_Cur(Md_Currency)
        C_FOB.Text = Cu_Fob(Md_fob)
        If Md_Currency = 2 Then
            ' Currency 2 is shown without decimals and others with two. The third format section
            ' shows zero as a blank, and negatives are shown without a sign.
            sC = "##,##0;##,##0; "
        Else
            sC = "##,##0.00;##,##0.00; "
        End If
        ' X is the currency rate times the FOB factor. A price of 100 with rate 35 and factor 1.1
        ' gives 3850 in column 3.
        Dim X As Single = Cu_Cur(Md_Currency) * Cu_Fob(Md_fob)
        With G_Price
            For y = 0 To 4
                .Item(3, y).Value = CoST(y + 1, 1) * X
                .Item(4, y).Value = Format(CoST(y + 1, 1), sC)
                ' The Tag keeps the unformatted price that Save_NamePrice reads, since the
                ' displayed text is rounded.
                .Item(4, y).Tag = CoST(y + 1, 1)
                .Item(5, y).Value = Format(CoST(y + 1, 2), sC)
            Next
        End With
    End Sub
    '---------------
    Private Sub TF_supply_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TF_supply.KeyPress
        ' Chr(13) is the Enter key, so pressing Enter in the box runs the search.
        If e.KeyChar = Chr(13) Then Search_Won()
    End Sub

    Private Sub TF_class_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TF_class.KeyPress
        If e.KeyChar = Chr(13) Then Search_Won()
    End Sub

    Private Sub G_Nutrient_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles G_Nutrient.CellEndEdit
        Dim cb, cc, cw, cf, cp, rd As Single
        With G_Nutrient
            ' Row 1 of column 5 is dry matter; rows 2, 5 and 6 hold carbohydrate, protein and fat.
            ' With dry 88, carbohydrate 70, protein 10 and fat 2, the remainder cc is 6, energy is
            ' 70*4+10*4+2*9 = 338, and water is 12.
            cts = Val(.Item(5, 1).Value)  'สิ่งแห้ง
            cw = 100 - cts
            cb = Val(.Item(5, 2).Value)
            cp = Val(.Item(5, 5).Value)
            cfat = Val(.Item(5, 6).Value)  ' ฟัท
            cc = cts - cb - cp - cfat
            cf = cb * 4 + cp * 4 + cfat * 9  'พลังงาน
            ' If row 0 of column 1 is 0, the floating division gives Infinity rather than raising
            ' an error.
            rd = 342.3 / Val(.Item(1, 0).Value) * cts / 100 '' ความหนาแน่น

            .Item(2, 10).Value = rd ' ความหนาแน่น
            'สำหรับแสดงปริมาณ
            If Val(.Item(1, 2).Value) < Val(.Item(1, 1).Value) Then
                .Item(1, 2).Value = .Item(1, 1).Value
            End If
            If Val(.Item(1, 4).Value) < Val(.Item(1, 3).Value) Then
                .Item(1, 4).Value = .Item(1, 3).Value
            End If
            '
            .Item(6, 0).Value = cf ' พลังงาน ต่อ 100 g
            .Item(5, 10).Value = cc
            .Item(5, 11).Value = cw ' น้ำ
        End With
    End Sub

    Private Sub B_changeprice_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Save_won()
    End Sub

    Public Sub Save_NamePrice()
        Dim y As Short
        ' The command is created before the SQL so parameters can be added while the text is
        ' built. OleDb binds ? marks by position, so the order of AddWithValue calls must match
        ' the order of the ? marks.
        coNn = New OleDbConnection(Sql_W) : coNn.Open()
        coMm = New OleDbCommand("", coNn)
        With G_Price
            Won_Name = .Item(1, 0).Value
            If Len(Won_Name) < 1 Then Won_Name = "-"
            ' Name 3 shorter than two characters is saved as "-", and an empty main name is saved
            ' as "-".
            aa = .Item(1, 2).Value : If Len(aa) < 2 Then aa = "-"
            '---------------------------------------
            sQL = "update n_won_gen set"
            sQL &= " wNAME=?" : coMm.Parameters.AddWithValue("@wname", Won_Name)
            sQL &= ",wNAME2=?" : coMm.Parameters.AddWithValue("@wname2", .Item(1, 1).Value & "")
            sQL &= ",wNAME3=?" : coMm.Parameters.AddWithValue("@wname3", aa)
            sQL &= ",wNAME4=?" : coMm.Parameters.AddWithValue("@wname4", .Item(1, 3).Value & "")
            sQL &= ",wNAME5=?" : coMm.Parameters.AddWithValue("@wname5", .Item(1, 4).Value & "")
            For y = 1 To 5
                ' The cell's Tag holds the exact price shown, since currency 2 is shown rounded.
                aa = .Item(4, y - 1).Tag
                ' Commas are removed first, since Val stops at a comma: "1,250" would read as 1.
                aa = Replace(aa, ",", "")
                sQL &= ",w_COST" & Trim(Str(y)) & "=" & Val(aa)
                ' A changed price shifts the history down one column. With a baseline of 100,
                ' column 2 at 90 and column 3 at 80, saving 110 leaves column 3 at 90, column 2 at
                ' 100 and baseline 110. An unchanged price leaves all columns as they are.
                If CSng(Val(aa)) <> CoST(y, 4) Then 'ราคาเดิม
                    CoST(y, 3) = CoST(y, 2) ''ราคา ซื้อ แพงกว่า
                    CoST(y, 2) = CoST(y, 4) ''ราคา นำไปคำนวณ
                    CoST(y, 4) = Val(aa)
                End If
            Next
            ' Currency and FOB are written as literal numbers, not as parameters.
            sQL &= ",M_CUR=" & Md_Currency
            sQL &= ",M_FOB=" & Md_fob
        End With
        sQL &= " where wcode =?" : coMm.Parameters.AddWithValue("@wcode", Won_Code)
        coMm.CommandText = sQL : coMm.ExecuteNonQuery()
        '
        '---------------------------------------
        coMm = New OleDbCommand("", coNn)
        sQL = "update n_won_spec set"
        sQL &= " wNAME=?" : coMm.Parameters.AddWithValue("@wname", Won_Name)
        For y = 1 To 5
            ' Columns 2 and 3 go back to the same w_COST6 to 15 columns they were read from.
            sQL &= ",w_COST" & Trim(Str(y + 5)) & "=" & CoST(y, 2) 'ราคาแพง
            sQL &= ",w_COST" & Trim(Str(y + 10)) & "=" & CoST(y, 3) '
        Next
        sQL &= " where wcode =?" : coMm.Parameters.AddWithValue("@wcode", Won_Code)
        coMm.CommandText = sQL : coMm.ExecuteNonQuery()
        '
        coNn.Close()
    End Sub

    Private Sub C_cur_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C_cur.SelectedIndexChanged
        ' A SelectedIndex of -1 gives 1 here, which Dis_Cost then raises to 2.
        Md_Currency = C_cur.SelectedIndex + 2
        Dis_Cost()
    End Sub

    Private Sub C_FOB_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C_FOB.SelectedIndexChanged
        Md_fob = C_FOB.SelectedIndex
        Dis_Cost()
    End Sub

    Private Sub B_ch_curr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_ch_curr.Click
        mySet.Show()
    End Sub
    Private Sub B_Find_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Find.Click
        Search_Won()
    End Sub

    Private Sub B_New_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_New.Click
        Dis_ProWon(1)
    End Sub

    Private Sub B_inP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_inP.Click
        Dis_ProWon(0)
    End Sub

End Class
