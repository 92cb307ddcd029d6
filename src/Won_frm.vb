' Fills list views with ingredient records read from OleDb databases, inserts a new ingredient
' into three tables, and scans product recipes for one ingredient code. Dis_ProWon picks one of
' three sources by mode: arrays filled by the Anal_ and Read_Won calls, the n_won_gen table, or a
' code list stored in N_set. Regist_n_won_gen derives Won_Code, which Regist_n_won_spec and
' regist_n_nutrition then insert without deriving it themselves, so it has to run first. Every
' method works through the shared coNn, coMm, tB and sQL variables, opening and closing its own
' connection.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Partial Public Class Won
    ''' <summary>
    ''' Row buffer, rebuilt for each ListViewItem that a method adds.
    ''' </summary>
    Dim s_buf() As String
    ''' <summary>
    ''' md chooses the source: 0 uses the in-memory arrays, 1 lists recent n_won_gen rows, and 2
    ''' lists the codes held in N_set row 101. Any other value leaves the list empty and shows 0.
    ''' </summary>
    Public Sub Dis_ProWon(ByRef md As Short)
        Me.Cursor = Cursors.WaitCursor
        ' WNo starts from zero on every call and is shown in T_wonNo at the end, whatever the
        ' mode.
        WNo = 0

        G_wonlist.Items.Clear()
        Dim ck As String
        ck = Nothing
        Dim ck2 As String
        ck2 = Nothing
        Select Case md
            Case 0              '# 원료 종합
                ' The loop below reads row 0 of W_Code and the count M_wonNo(0), starting at index
                ' 1, after these calls have run. The third column is always a blank.
                Anal_P_TotalWon_List()
                Anal_P_TotalWon_Use(0)
                Read_Won(0)

                Dim n, i As Short
                n = 0
                For i = 1 To M_wonNo(n)
                    s_buf = New String() {W_Code(n, i), W_ERPc(i), " ", W_Name2(i), W_Spec(i), W_Suppl(i)}
                    lvt = New ListViewItem(s_buf)
                    G_wonlist.Items.Add(lvt)
                Next
                WNo = M_wonNo(0)
            Case 1          '전체 원료 리스트
                coNn = New System.Data.OleDb.OleDbConnection(Sql_W)
                coNn.Open()
                ' Descending wcode puts the highest codes first, so the row cap below keeps the
                ' newest.
                sQL = "select * from n_won_gen order by wcode desc"
                coMm = New System.Data.OleDb.OleDbCommand(sQL, coNn)
                tB = coMm.ExecuteReader
                Do While tB.Read()
                    WNo = WNo + 1
                    ' If w_tx1 has fewer than 2 characters, the list shows "-". If w_tx8 has fewer
                    ' than 3, it shows a space.
                    ck = tB("w_tx1")
                    If Len(ck) < 2 Then ck = "-"
                    ck2 = tB("w_tx7")
                    If Len(ck2) < 3 Then ck2 = " "
                    Dim ck3 As String
                    ck3 = tB("w_tx8")
                    If Len(ck3) < 3 Then ck3 = " "
                    s_buf = New String() {tB.Item("wcode"), ck, tB.Item("w_v3"), tB.Item("wname"), tB.Item("rby"), tB("rdate"), ck3}
                    lvt = New ListViewItem(s_buf)
                    G_wonlist.Items.Add(lvt)
                    ' WNo is raised before each row is added, so the loop stops when row 31 is in:
                    ' WNo is 31, which is above 30. The list and T_wonNo then both show 31.
                    If WNo > 30 Then GoTo rr
                Loop
rr:
                tB.Close()
                coNn.Close()
            Case 2              '# 소분류 원료
                coNn = New System.Data.OleDb.OleDbConnection(Sql_P)
                coNn.Open()


                ' Takes the etwon text from the product database. If no row 101 exists, MultiText
                ' keeps whatever value it held before.
                sQL = "select * from N_set where id =101"
                coMm = New System.Data.OleDb.OleDbCommand(sQL, coNn)
                tB = coMm.ExecuteReader
                If tB.Read() Then
                    MultiText = tB.Item("etwon")
                End If
                tB.Close()
                coNn.Close()


                coNn = New System.Data.OleDb.OleDbConnection(Sql_W)
                coNn.Open()
                ' Text of 2 characters or less counts as empty, and nothing is listed.
                If Len(MultiText) > 2 Then
                    Dim el() As String
                    Dim j, jk As Short
                    Dim sFind2 As String
                    Dim wc As String
                    el = Split(MultiText, ",")
                    ' A bubble sort puts longer entries first and repeats passes until one makes
                    ' no swap. For {"100002","100001xxx"}, lengths 6 and 9, the two swap.
                    Do
                        cHange = 0
                        For j = 0 To el.Length - 2
                            If Len(el(j)) < Len(el(j + 1)) Then
                                cHange = 1
                                sFind2 = el(j)
                                el(j) = el(j + 1)
                                el(j + 1) = sFind2
                            End If
                        Next
                    Loop While cHange = 1

                    ' The count is taken before filtering. Entries that are skipped (too short,
                    ' not found, or 300000) still count, so T_wonNo can be larger than the number
                    ' of rows shown.
                    WNo = el.Length

                    For j = 0 To el.Length - 1
                        If Len(el(j)) > 3 Then
                            ' Only the first six characters are used as the code. The characters
                            ' after them only affect the length shown in the third column.
                            wc = Microsoft.VisualBasic.Left(el(j), 6)
                            sQL = " select * from n_won_gen where wcode='" & Replace(wc, "'", "''") & "'"
                            coMm = New System.Data.OleDb.OleDbCommand(sQL, coNn)
                            tB = coMm.ExecuteReader
                            ' Code 300000 is never listed, even when it exists in n_won_gen.
                            If tB.Read() = True And wc <> "300000" Then
                                ck = tB("w_tx1")
                                If Len(ck) < 2 Then ck = "-"
                                ck2 = tB("w_tx7")
                                If Len(ck2) < 3 Then ck2 = " "
                                ' The third column is the entry length minus 5. A plain
                                ' 6-character code shows 1, and "100001xxx" shows 4.
                                jk = Len(el(j)) - 5

                                s_buf = New String() {wc, ck, jk, tB.Item("wname"), tB.Item("w_tx4"), ck2}
                                lvt = New ListViewItem(s_buf)
                                G_wonlist.Items.Add(lvt)
                            End If
                        End If
                    Next
                End If
                tB.Close()
                coNn.Close()
        End Select
        T_wonNo.Text = WNo
        Me.Cursor = Cursors.Default
    End Sub      '제품사용
    ''' <summary>
    ''' Inserts one new n_won_gen row under the next free code. It inserts nothing when the table is
    ''' empty, because the new code is derived from the highest existing wcode.
    ''' </summary>
    Public Sub Regist_n_won_gen()
        Me.Cursor = Cursors.WaitCursor
        coNn = New System.Data.OleDb.OleDbConnection(Sql_W)
        coNn.Open()
        sQL2 = "select Wcode from n_won_gen order by wcode desc"
        coMm = New System.Data.OleDb.OleDbCommand(sQL2, coNn)
        tB = coMm.ExecuteReader
        Dim i As Short
        Dim aa3 As Integer
        If tB.Read() Then
            aa = tB("wcode")
            ' The test compares strings. A leading "2" to "9" means the whole code is incremented
            ' as a number, so "300123" becomes "300124". Any other first character is kept, and
            ' the last five digits are incremented with zero padding, so "100045" becomes
            ' "100046".
            If Microsoft.VisualBasic.Left(aa, 1) > "1" And Microsoft.VisualBasic.Left(aa, 1) <= "9" Then
                aa3 = Val(aa) + 1
                Won_Code = Trim(Str(aa3))
            Else
                aa2 = Microsoft.VisualBasic.Right(aa, 5)
                aa3 = Val(aa2) + 1
                Won_Code = Microsoft.VisualBasic.Left(aa, 1) & Format(aa3, "00000")
            End If


            ' Apostrophes in the shared Won_Name become ’, so the five name columns need no quote
            ' doubling. Later methods read this changed name.
            Won_Name = Replace(Won_Name, "'", "’")

            sQL2 = " insert into n_won_gen ("
            sQL2 = sQL2 & "wcode"
            sQL2 = sQL2 & ",class,class2"
            sQL2 = sQL2 & ",wname,wname2,wname3,wname4,wname5"
            sQL2 = sQL2 & ",rby"
            sQL2 = sQL2 & ",eby"
            sQL2 = sQL2 & ",rdate"
            sQL2 = sQL2 & ",edate"
            sQL2 = sQL2 & ",M_cur"
            sQL2 = sQL2 & ",M_Fob"
            sQL2 = sQL2 & ",w_cost1,w_cost2,w_cost3,w_cost4,w_cost5"
            sQL2 = sQL2 & ",w_v1,w_v2,w_v3,w_v4,w_v5,w_v6"
            sQL2 = sQL2 & ",W_c1"
            sQL2 = sQL2 & ",W_c2"
            sQL2 = sQL2 & ",W_c3"
            sQL2 = sQL2 & ",W_c4"
            sQL2 = sQL2 & ",W_c5"
            sQL2 = sQL2 & ",W_c6"
            sQL2 = sQL2 & ",W_c7"
            sQL2 = sQL2 & ",W_c8"
            sQL2 = sQL2 & ",W_c9"
            sQL2 = sQL2 & ",W_c10"
            sQL2 = sQL2 & ",W_c11"
            sQL2 = sQL2 & ",W_c12"
            sQL2 = sQL2 & ",W_c13"
            sQL2 = sQL2 & ",W_c14"
            sQL2 = sQL2 & ",W_c15"
            sQL2 = sQL2 & ",W_c16"
            sQL2 = sQL2 & ",W_c17"
            sQL2 = sQL2 & ",w_tx1"
            sQL2 = sQL2 & ",w_tx2"
            sQL2 = sQL2 & ",w_tx3"
            sQL2 = sQL2 & ",w_tx4"
            sQL2 = sQL2 & ",w_tx5"
            sQL2 = sQL2 & ",w_tx6"
            sQL2 = sQL2 & ",w_tx7"
            sQL2 = sQL2 & ",w_tx8"
            sQL2 = sQL2 & ") values ("
            sQL2 = sQL2 & "'" & Won_Code & "'"
            sQL2 = sQL2 & ",'" & Replace(T_class1.Text, "'", "''") & "'"
            sQL2 = sQL2 & ",'" & Replace(T_class2.Text, "'", "''") & "'"
            sQL2 = sQL2 & ",'" & Won_Name & "'"
            sQL2 = sQL2 & ",'" & Won_Name & "'"
            sQL2 = sQL2 & ",'" & Won_Name & "'"
            sQL2 = sQL2 & ",'" & Won_Name & "'"
            sQL2 = sQL2 & ",'" & Won_Name & "'"
            sQL2 = sQL2 & ",'" & Replace(User_name, "'", "''") & "'"
            sQL2 = sQL2 & ",'" & Replace(User_name, "'", "''") & "'"
            ' Both dates go in as quoted text, formatted by the current culture settings.
            sQL2 = sQL2 & ",'" & Now() & "'"
            sQL2 = sQL2 & ",'" & Now() & "'"
            ' Numeric values are joined unquoted, so their text form also follows the current
            ' culture.
            sQL2 = sQL2 & "," & Md_Currency
            sQL2 = sQL2 & "," & Md_fob
            sQL2 = sQL2 & "," & CoST(1, 1)
            sQL2 = sQL2 & "," & CoST(2, 1)
            sQL2 = sQL2 & "," & CoST(3, 1)
            sQL2 = sQL2 & "," & CoST(4, 1)
            sQL2 = sQL2 & "," & CoST(5, 1)
            For i = 1 To 6
                sQL2 = sQL2 & "," & w_vVal(i)
            Next

            ' The sixteen w_cVal values fill W_c1 to W_c16. The literal 1 after them goes into
            ' W_c17.
            For i = 1 To 16
                sQL2 = sQL2 & "," & w_cVal(i)
            Next
            sQL2 = sQL2 & ",1"

            ' Slot 1 is forced to "-", overwriting the caller's value. This matches the "-" that
            ' Dis_ProWon shows for a short w_tx1.
            W_Tx(1) = "-"
            For i = 1 To 8
                sQL2 = sQL2 & ",'" & Replace(W_Tx(i), "'", "''") & "'"
            Next
            sQL2 = sQL2 & ")"

            Application.DoEvents()
            coMm = New System.Data.OleDb.OleDbCommand(sQL2, coNn)
            ' ExecuteNonQuery returns the number of rows affected. A zero count brings up the
            ' failure box.
            i = coMm.ExecuteNonQuery
            If i = 0 Then MsgBox(sQL, vbExclamation, "원료 등록 실패")
        End If
        tB.Close()
        coNn.Close()
        Me.Cursor = Cursors.Default
    End Sub     '원료 등록
    ''' <summary>
    ''' Inserts the spec row for the Won_Code and Won_Name left by Regist_n_won_gen. The fixed
    ''' column order must line up with the loops below: 10 memos, 12 fx values, then five costs each
    ''' from CoST columns 2 and 3.
    ''' </summary>
    Public Sub Regist_n_won_spec()
        coNn = New System.Data.OleDb.OleDbConnection(Sql_W)
        coNn.Open()
        Dim i As Short

        sQL2 = " insert into n_won_spec ("
        sQL2 = sQL2 & "wcode"
        sQL2 = sQL2 & ",wname"
        sQL2 = sQL2 & ",w_memo1"
        sQL2 = sQL2 & ",w_memo2"
        sQL2 = sQL2 & ",w_memo3"
        sQL2 = sQL2 & ",w_memo4"
        sQL2 = sQL2 & ",w_memo5"
        sQL2 = sQL2 & ",w_memo6"
        sQL2 = sQL2 & ",w_memo7"
        sQL2 = sQL2 & ",w_memo8"
        sQL2 = sQL2 & ",w_memo9"
        sQL2 = sQL2 & ",w_memo10"
        sQL2 = sQL2 & ",w_fx1"
        sQL2 = sQL2 & ",w_fx2"
        sQL2 = sQL2 & ",w_fx3"
        sQL2 = sQL2 & ",w_fx4"
        sQL2 = sQL2 & ",w_fx5"
        sQL2 = sQL2 & ",w_fx6"
        sQL2 = sQL2 & ",w_fx7"
        sQL2 = sQL2 & ",w_fx8"
        sQL2 = sQL2 & ",w_fx9"
        sQL2 = sQL2 & ",w_fx10"
        sQL2 = sQL2 & ",w_fx11"
        sQL2 = sQL2 & ",w_fx12"
        sQL2 = sQL2 & ",w_cost6"
        sQL2 = sQL2 & ",w_cost7"
        sQL2 = sQL2 & ",w_cost8"
        sQL2 = sQL2 & ",w_cost9"
        sQL2 = sQL2 & ",w_cost10"
        sQL2 = sQL2 & ",w_cost11"
        sQL2 = sQL2 & ",w_cost12"
        sQL2 = sQL2 & ",w_cost13"
        sQL2 = sQL2 & ",w_cost14"
        sQL2 = sQL2 & ",w_cost15"
        sQL2 = sQL2 & ") values ("
        sQL2 = sQL2 & "'" & Won_Code & "'"
        sQL2 = sQL2 & ",'" & Replace(Won_Name, "'", "''") & "'"

        For i = 1 To 10
            ' Memo and fx entries shorter than 2 characters are replaced with "-" in the shared
            ' arrays themselves, not only in the SQL.
            If Len(w_Memo(i)) < 2 Then w_Memo(i) = "-"
            sQL2 = sQL2 & ",'" & Replace(w_Memo(i), "'", "''") & "'"
        Next
        For i = 1 To 12
            If Len(W_Fx(i)) < 2 Then W_Fx(i) = "-"
            sQL2 = sQL2 & ",'" & Replace(W_Fx(i), "'", "''") & "'"
        Next
        For i = 1 To 5
            ' CoST(1..5,2) go into w_cost6 to w_cost10, and CoST(1..5,3) into w_cost11 to
            ' w_cost15.
            sQL2 = sQL2 & "," & CoST(i, 2)
        Next
        For i = 1 To 5
            sQL2 = sQL2 & "," & CoST(i, 3)
        Next
        sQL2 = sQL2 & ")"
        coMm = New System.Data.OleDb.OleDbCommand(sQL2, coNn)
        i = coMm.ExecuteNonQuery
        If i = 0 Then MsgBox(sQL, vbExclamation, "원료 등록 실패")
        coNn.Close()
        Me.Cursor = Cursors.Default
    End Sub    '원료Specification
    ''' <summary>
    ''' Inserts a nutrition row for the new code in which only water is nonzero.
    ''' </summary>
    Public Sub regist_n_nutrition()
        coNn = New System.Data.OleDb.OleDbConnection(Sql_W)
        coNn.Open()
        Dim i As Short

        sQL2 = " insert into n_nutrition ("
        sQL2 = sQL2 & "wcode"
        sQL2 = sQL2 & ",wname"
        sQL2 = sQL2 & ",water"
        sQL2 = sQL2 & ",calorie"
        sQL2 = sQL2 & ",cabo"
        sQL2 = sQL2 & ",protein"
        sQL2 = sQL2 & ",fat"
        sQL2 = sQL2 & ",ash"
        sQL2 = sQL2 & ",satfat"
        sQL2 = sQL2 & ",chol"
        sQL2 = sQL2 & ",dietary"
        sQL2 = sQL2 & ",sugar"
        sQL2 = sQL2 & ",mine_1,mine_2,mine_3,mine_4,mine_5,mine_6,mine_7,mine_8,mine_9,mine_10"
        sQL2 = sQL2 & ",mine_11,mine_12,mine_13,mine_14,mine_15"
        sQL2 = sQL2 & ",vita_1,vita_2,vita_3,vita_4,vita_5,vita_6,vita_7,vita_8,vita_9,vita_10"
        sQL2 = sQL2 & ",vita_11,vita_12,vita_13,vita_14,vita_15,vita_16,vita_17,vita_18,vita_19"
        sQL2 = sQL2 & ") values ("
        sQL2 = sQL2 & "'" & Won_Code & "'"
        sQL2 = sQL2 & ",'" & Replace(Won_Name, "'", "''") & "'"

        ' These ten values line up with water through sugar: water gets 100 and the other nine get
        ' 0.
        sQL2 = sQL2 & ",100,0,0,0,0,0,0,0,0,0"

        ' Fifteen zeros for mine_1 to mine_15, then nineteen for vita_1 to vita_19. The counts
        ' must match the column list above.
        For i = 1 To 15
            sQL2 = sQL2 & ",0"
        Next
        For i = 1 To 19
            sQL2 = sQL2 & ",0"
        Next
        sQL2 = sQL2 & ")"
        coMm = New System.Data.OleDb.OleDbCommand(sQL2, coNn)
        i = coMm.ExecuteNonQuery
        If i = 0 Then MsgBox(sQL, vbExclamation, "원료 등록 실패")
        coNn.Close()
        Me.Cursor = Cursors.Default
    End Sub  '원료 영양소

    ''' <summary>
    ''' Shared by two buttons. The filter defaults to t_wonno &gt; 0. R_state1 switches it to
    ''' p_sales &gt; 0, and R_state2 to m_eval &gt; 2; if both are checked, R_state2 wins. The count
    ''' query only sizes the progress bar.
    ''' </summary>
    Private Sub B_StartFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_StartFind.Click, B_finduseP.Click
        Me.Tab_detail.SelectedIndex = 3
        ck_stop = 0
        B_StartFind.Visible = False
        B_Processing.Visible = True
        coNn = New System.Data.OleDb.OleDbConnection(Sql_P)
        coNn.Open()
        Dim un As String, nP As Integer
        sN = 0
        un = "where t_wonno > 0"
        If R_state1.Checked = True Then un = "where p_sales > 0 "
        If R_state2.Checked = True Then un = "where m_eval > 2 "

        sQL = "select COUNT(mCODE) AS TNO from n_master " & un
        coMm = New System.Data.OleDb.OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader
        If tB.Read() Then

            No_pro = tB("tno")
            sQL = "select * from n_master " & un
            sQL = sQL & " order by p_class,p_name"
            coMm = New System.Data.OleDb.OleDbCommand(sQL, coNn)
            tB = coMm.ExecuteReader
            G_Wuse.Items.Clear()


            Do While tB.Read()
                ' The last four characters of mcode are kept. Their last two form the start of the
                ' product label.
                aa = Microsoft.VisualBasic.Right(tB.Item("mcode"), 4)
                MultiText = tB.Item("T_Recipe")
                Dim sFind(), sFindw() As String
                Dim j As Short


                If Len(MultiText) > 2 Then
                    '2.  해당코드 중량 체크 입니다..
                    sFind = Split(MultiText, "|")
                    M_wonNo(0) = sFind.Length
                    For j = 0 To sFind.Length - 1
                        If Len(sFind(j)) > 3 Then
                            sFindw = Split(sFind(j), ",")
                            If sFindw.Length > -1 Then W_Code(0, j) = sFindw(0)
                            If sFindw.Length > 1 Then W_Qu_X(0, 1, j) = sFindw(1)
                        End If
                    Next
                    For j = 1 To M_wonNo(0) - 1
                        If Won_Code = W_Code(0, j) Then
                            sN = sN + 1
                            Dim vol, vol2, vol3, v4 As Single
                            Dim buf_p As String
                            ' Quantity 0.25 and p_weight 200 give vol2 = 50. With no_box 20, vol3
                            ' = 1000. With p_price2 5000, v4 = 50*100000/5000 = 1000. Format
                            ' rounds each value to text before it is stored back as Single.
                            vol = Format(W_Qu_X(0, 1, j), "0.000 ")
                            vol2 = W_Qu_X(0, 1, j) * tB.Item("p_weight")
                            vol3 = Format(vol2 * tB.Item("no_box"), "#,##0.00 ")
                            v4 = Format((vol2 * 100000) / tB.Item("p_price2"), "#,##0.00 ")
                            buf_p = Microsoft.VisualBasic.Right(aa, 2) & "-" & tB.Item("m_title") & " " & tB.Item("m_title2")
                            s_buf = New String() {sN, tB.Item("p_class"), tB.Item("p_name"), buf_p, vol, vol2, vol3, v4}
                            lvt = New ListViewItem(s_buf)
                            G_Wuse.Items.Add(lvt)
                        End If
                    Next
                End If
                ' Progress is products read out of No_pro, as a percentage.
                nP = nP + 1 : B_Processing.Value = (nP / No_pro) * 100

                ' DoEvents lets a B_stop click set ck_stop, which is checked on the next line.
                Application.DoEvents()
                Me.Text = "검색 !   총:" & No_pro & "제품 中 " & sN & " 제품사용"
                If ck_stop = 1 Then GoTo rrt
                ' The prompt appears after each product while the match count stands at exactly
                ' 300. Cancel returns 2 and ends the scan.
                If sN = 300 Then
                    If MsgBox("계속할까요 ?", MsgBoxStyle.OkCancel, "원료검색") = 2 Then GoTo rrt
                End If
            Loop
        End If
' Every exit path lands here, closes the reader and connection, and restores the buttons.
rrt:
        tB.Close()
        coNn.Close()
        B_StartFind.Visible = True
        B_Processing.Visible = False
        Me.Cursor = Cursors.Default
        MsgBox("검색 종료")
    End Sub
    Private Sub B_stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_stop.Click
        ' Sets the flag that the scan loop checks after each product.
        ck_stop = 1
    End Sub
    Private Sub B_usewon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_usewon.Click
        ' Shows the N_set code list in G_wonlist.
        Call Dis_ProWon(2)
    End Sub
End Class
