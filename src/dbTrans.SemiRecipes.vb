' Batch maintenance handlers that read rows from the product database and write derived rows back,
' sharing form-level connections, commands, readers and recipe arrays with the rest of the class.
' tw_recipe recomputes the recipe of each n_master row flagged with t_wonno = -1 through a fixed
' sequence of helper routines and stores the result from slot 0 of the shared arrays. Button2
' copies one text column from won_gen into n_won_gen by matching wcode. B_semirecipe and B_semimix
' insert n_master and n_mix rows with fixed defaults for each semi_recipe row that has
' ingredients. B_semiqq then fills t_wonno and t_recipe of those n_mix rows, so it finds rows to
' update only after B_semimix has inserted them.
Partial Public Class dbTrans
    Private Sub tw_recipe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tw_recipe.Click
        Dim A4 As Short
        Dim Z(), W_re_current As String
        Dim jj, i, J, k As Short
        Dim RR() As String
        Me.Cursor = Cursors.WaitCursor
        ' These form-level values are set before any helper routine runs; P_IncPro is reset again
        ' for each processed row.
        S_Multi = 1
        P_IncPro = 0
        S_Recipe = 1
        ' The update commands inside the loop reuse this connection while tB3 is still reading
        ' from it.
        coNn3 = New OleDb.OleDbConnection(Sql_P)
        coNn3.Open()

        sQL3 = "select * from n_master "
        coMm3 = New OleDb.OleDbCommand(sQL3, coNn3)
        tB3 = coMm3.ExecuteReader
        WNo = 0
        Do While tB3.Read
            WNo = WNo + 1
            Application.DoEvents()

            ' Only rows still marked -1 are recomputed. The update sets t_wonno to a positive
            ' count or to 0, so a second run skips rows already written. Rows inserted by
            ' B_semirecipe start at 0 and are skipped too.
            If tB3("t_wonno") = -1 Then
                aa = tB3("mcode")
                ' mcode is split into its first 6 and last 4 characters, e.g. "ABC1232001" gives
                ' "ABC123" and "2001". The update key rebuilt from these two parts equals the
                ' original mcode only when it is exactly 10 characters long.
                P_Code = Microsoft.VisualBasic.Left(aa, 6)
                Sel_Now = Microsoft.VisualBasic.Right(aa, 4)
                P_mixNo = tB3("m_no") : P_Semi = tB3("s_no")
                P_Total = P_mixNo + P_Semi
                Md_Vol = tB3("md_vol")
                MultiText = tB3("S_Recipe")
                ' Texts of 2 characters or fewer leave slot 31 of the shared arrays as it was.
                If Len(MultiText) > 2 Then
                    ' Entries are separated by "|" and fields by ",". M_wonNo(31) counts every
                    ' piece, including empty ones. For "|A1,5,2,3" the count is 2: piece 0 is
                    ' skipped because it has 3 characters or fewer. Piece 1 sets
                    ' W_Code(31,1)="A1", W_Qu_X(31,1,1) and W_Qu_X(31,4,1) to "5", W_Qu_X(31,3,1)
                    ' to "2" and W_Qu_X(31,2,1) to "3".
                    Z = Split(MultiText, "|")
                    M_wonNo(31) = Z.Length
                    For J = 0 To Z.Length - 1
                        If Len(Z(J)) > 3 Then
                            RR = Split(Z(J), ",")

                            If RR.Length > -1 Then
                                W_Code(31, J) = RR(0)
                            End If
                            ' Each length check guards the field it reads, so an entry with only a
                            ' code and a quantity leaves columns 3 and 2 of W_Qu_X untouched.
                            If RR.Length > 1 Then
                                W_Qu_X(31, 1, J) = RR(1)
                                W_Qu_X(31, 4, J) = RR(1)
                            End If
                            If RR.Length > 2 Then
                                W_Qu_X(31, 3, J) = RR(2)
                            End If
                            If RR.Length > 3 Then
                                W_Qu_X(31, 2, J) = RR(3)
                            End If
                        End If
                    Next J
                End If
                ' First pass over the main mix slots 1 to P_mixNo; i records P_IncPro so the next
                ' loop can tell whether it grew.
                i = 0 : P_IncPro = 0
                For J = 1 To P_mixNo
                    Call Read_n_recipe(J)
                    Call Read_Won(J)

                Next
                ' Each pass re-reads slots 11 to 10+P_IncPro. The loop stops when a pass leaves
                ' P_IncPro unchanged, so it repeats only while Read_Won keeps raising it.
                Do While P_IncPro > i
                    i = P_IncPro
                    For jj = 1 To P_IncPro
                        k = jj + 10
                        Call Read_Won(k) ' Won 정보
                    Next
                Loop
                If P_IncPro > 0 Then
                    ' Slots are computed from the highest down, e.g. with P_IncPro = 2 the calls
                    ' are Calc_Recipe(12) then Calc_Recipe(11). All of them run before the main
                    ' slots below.
                    For J = P_IncPro To 1 Step -1
                        k = J + 10
                        Call Calc_Recipe(k)
                    Next
                End If
                ' Each main slot is read and computed again, then columns 1 to 25 of T for that
                ' slot are copied into T_old.
                For J = 1 To P_mixNo
                    Call Read_Won(J) ' won cpr 구하기...
                    '2. cpr 가져오기
                    Call Calc_Recipe(J)
                    '5. t_레시피 
                    For jj = 1 To 25
                        T_old(J, jj) = T(J, jj)
                    Next
                Next J
                ' These four routines run in this order after every slot is computed; the result
                ' is then read from slot 0 of M_wonNo, W_Code and W_Qu_X.
                Call Calc_Spec()
                Call Calc_won_CPR()
                Call Anal_P_TotalWon_List()
                Call Anal_P_TotalWon_Use(0)
                ' Builds "|code,qty" for entries 1 to M_wonNo(0), e.g. two entries A/3 and B/4
                ' give "|A,3|B,4".
                W_re_current = ""
                If M_wonNo(0) > 0 Then
                    For J = 1 To M_wonNo(0)
                        W_re_current = W_re_current & "|" & W_Code(0, J) & "," & W_Qu_X(0, 1, J)

                    Next
                    sQL3 = "update n_master set "
                    sQL3 = sQL3 & " t_wonno=" & M_wonNo(0)
                    ' Without entries the row gets t_wonno = 0 and keeps its old t_recipe.
                    sQL3 = sQL3 & ",t_recipe =?"
                Else
                    sQL3 = "update n_master set "
                    sQL3 = sQL3 & " t_wonno=0 "
                End If
                aa = P_Code & Sel_Now
                sQL3 = sQL3 & " where mcode=?"

                coMm3 = New OleDb.OleDbCommand(sQL3, coNn3)
                ' OleDb binds "?" placeholders by position, not by name, so t_recipe must be added
                ' before mcode and only when the SQL contains its placeholder.
                If M_wonNo(0) > 0 Then
                    coMm3.Parameters.AddWithValue("t_recipe", W_re_current)
                End If
                coMm3.Parameters.AddWithValue("mcode", aa)
                ' A4 is the number of rows updated; it is shown together with the SQL text.
                A4 = coMm3.ExecuteNonQuery
                t2.Text = aa
                t3.Text = A4 & " - " & sQL3
            End If

            t1.Text = WNo
        Loop
        tB3.Close()
        coNn3.Close()
        ' The title uses P_Code and Sel_Now from the last processed row, or their earlier values
        ' if no row was flagged.
        Me.Text = P_Name & " : " & Mix_title & " (" & P_Code & "-" & Sel_Now & ")"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' For each n_won_gen row in wcode order, looks up won_gen with the same wcode and copies its
    ''' w_tx11 into w_tx1. Rows without a match are left unchanged.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        coNn = New OleDb.OleDbConnection(Sql_W)
        coNn.Open()
        sQL = "select * from n_won_gen order by wcode"
        coMm = New OleDb.OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader
        WNo = 0
        Do While tB.Read
            WNo = WNo + 1
            t1.Text = WNo
            t2.Text = tB("wname")
            Won_Code = tB("wcode")
            sQL2 = "select w_tx11 from won_gen where wcode=?"
            coMm2 = New OleDb.OleDbCommand(sQL2, coNn)
            coMm2.Parameters.AddWithValue("wcode", Won_Code)
            tB2 = coMm2.ExecuteReader
            If tB2.Read Then
                sQL3 = " update n_won_gen set "
                sQL3 = sQL3 & " w_tx1= ?"
                sQL3 = sQL3 & " where wcode=?"
                t3.Text = sQL3
                coMm3 = New OleDb.OleDbCommand(sQL3, coNn)
                ' Concatenating with "" turns a DBNull w_tx11 into an empty string before it is
                ' bound.
                coMm3.Parameters.AddWithValue("w_tx1", tB2("w_tx11") & "")
                coMm3.Parameters.AddWithValue("wcode", Won_Code)
                coMm3.ExecuteNonQuery()
            End If
            Application.DoEvents()
        Loop
        tB2.Close()
        tB.Close()
        coNn.Close()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Inserts one n_master row for each semi_recipe row with s_wonno &gt; 0. Its mcode is
    ''' semi_code &amp; "2001", which fits the 6+4 key layout tw_recipe splits when semi_code has 6
    ''' characters.
    ''' </summary>
    Private Sub B_semirecipe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_semirecipe.Click
        Me.Cursor = Cursors.WaitCursor
        Dim t_pcode As String
        Dim t_mname As String
        Dim i As Short
        coNn = New OleDb.OleDbConnection(Sql_P)
        coNn.Open()
        sQL = "select * from semi_recipe order by semi_code"
        coMm = New OleDb.OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader
        WNo = 0
        Do While tB.Read
            t_pcode = tB("semi_code") & "2001"
            t_mname = "-"
            If IsDBNull(tB("semi_name")) <> True Then
                t_mname = tB("semi_name")
            End If
            ' Single quotes in the name are replaced by a typographic apostrophe; the name is
            ' still bound as a parameter.
            t_mname = Replace(t_mname, "'", "’")
            Mix_by = tB("s_by")
            Mix_date = tB("s_date")
            If tB("s_wonno") > 0 Then
                WNo = WNo + 1
                t1.Text = WNo
                sQL2 = " insert into n_master ("
                sQL2 = sQL2 & "mcode"
                sQL2 = sQL2 & ",p_name"
                sQL2 = sQL2 & ",p_name2"
                sQL2 = sQL2 & ",p_class"

                sQL2 = sQL2 & ",p_price"
                sQL2 = sQL2 & ",p_price2"
                sQL2 = sQL2 & ",p_erp"
                sQL2 = sQL2 & ",rby"
                sQL2 = sQL2 & ",eby"
                sQL2 = sQL2 & ",rdate"
                sQL2 = sQL2 & ",edate"
                sQL2 = sQL2 & ",m_title"
                sQL2 = sQL2 & ",m_title2"
                sQL2 = sQL2 & ",m_imitation"
                sQL2 = sQL2 & ",m_concept"
                sQL2 = sQL2 & ",m_flavor"
                sQL2 = sQL2 & ",m_eval"
                sQL2 = sQL2 & ",m_no"
                sQL2 = sQL2 & ",s_no"

                sQL2 = sQL2 & ",md_dollar"
                sQL2 = sQL2 & ",md_cost"
                sQL2 = sQL2 & ",md_vol"
                sQL2 = sQL2 & ",p_sales"
                sQL2 = sQL2 & ",p_sales2"
                sQL2 = sQL2 & ",p_yield"
                sQL2 = sQL2 & ",p_weight"
                sQL2 = sQL2 & ",p_water"
                sQL2 = sQL2 & ",p_uppct"
                sQL2 = sQL2 & ",p_wonryo"
                sQL2 = sQL2 & ",p_jeryo"
                sQL2 = sQL2 & ",p_hajo"
                sQL2 = sQL2 & ",no_box"
                sQL2 = sQL2 & ",ca_stroke"
                sQL2 = sQL2 & ",ca_line"
                sQL2 = sQL2 & ",ca_hr"
                sQL2 = sQL2 & ",ca_day"

                sQL2 = sQL2 & ",t_wonno"
                sQL2 = sQL2 & ",t_recipe"
                sQL2 = sQL2 & ",s_recipe"
                sQL2 = sQL2 & ",s0,s1,s2,s3,s4"
                sQL2 = sQL2 & ",s5,s6,s7,s8,s9"
                sQL2 = sQL2 & ",s10,s11,s12,s13,s14"
                sQL2 = sQL2 & ",s15,s16,s17,s18,s19,s20"

                ' Only 8 values are bound. Among the fixed values, m_no is 1, s_no is 0, t_wonno
                ' is 0, and t_recipe, s_recipe and s0 to s20 are "-".
                sQL2 = sQL2 & ") values ("

                sQL2 = sQL2 & "?"
                sQL2 = sQL2 & ",?"
                sQL2 = sQL2 & ",?"

                sQL2 = sQL2 & ",'반제품'"
                sQL2 = sQL2 & ",0,0"
                sQL2 = sQL2 & ",'-'"
                sQL2 = sQL2 & ",?"
                sQL2 = sQL2 & ",?"
                sQL2 = sQL2 & ",?"
                sQL2 = sQL2 & ",?"
                sQL2 = sQL2 & ",?"
                sQL2 = sQL2 & ",'-','-','-','-',2"

                sQL2 = sQL2 & "," & 1
                sQL2 = sQL2 & "," & 0

                sQL2 = sQL2 & ",0"

                sQL2 = sQL2 & ",0"
                sQL2 = sQL2 & ",0"
                sQL2 = sQL2 & ",0,0,0,0,0"
                sQL2 = sQL2 & ",0,0,0,0,0,12"
                sQL2 = sQL2 & ",14,10,20,0,'-', '-'"

                ' Adds 21 "-" values, one for each of the columns s0 to s20.
                For i = 0 To 20
                    sQL2 = sQL2 & ",'-'"
                Next
                sQL2 = sQL2 & ")"

                t3.Text = sQL2
                Application.DoEvents()

                coMm2 = New OleDb.OleDbCommand(sQL2, coNn)
                ' These parameters follow the order of the "?" placeholders: mcode, p_name,
                ' p_name2, rby, eby, rdate, edate, m_title.
                coMm2.Parameters.AddWithValue("mcode", t_pcode)
                coMm2.Parameters.AddWithValue("p_name", t_mname)
                coMm2.Parameters.AddWithValue("p_name2", t_mname)
                coMm2.Parameters.AddWithValue("rby", Mix_by)
                coMm2.Parameters.AddWithValue("eby", Mix_by)
                coMm2.Parameters.AddWithValue("rdate", Mix_date)
                coMm2.Parameters.AddWithValue("edate", Mix_date)
                coMm2.Parameters.AddWithValue("m_title", t_mname)
                ' i is reused to hold the inserted row count; when nothing is inserted, the SQL
                ' text is appended to T_4 for inspection.
                i = coMm2.ExecuteNonQuery
                If i = 0 Then
                    T_4.Text = T_4.Text & sQL2
                End If
            Else
                t1.Text = t_pcode
            End If
        Loop
        tB.Close()
        coNn.Close()
        Me.Cursor = Cursors.Default
        MsgBox("작업 완료")

    End Sub
    'n_mix
    Private Sub B_semimix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_semimix.Click
        ' Inserts one n_mix row per semi_recipe row with s_wonno > 0. Its key is semi_code &
        ' "M12001", which B_semiqq later updates. T_wonno starts at 0 and T_recipe at "-".
        Me.Cursor = Cursors.WaitCursor
        Dim t_mname, t_class, t_mcode, t_md_date, t_wcode As String
        Dim i As Short
        coNn = New OleDb.OleDbConnection(Sql_P)
        coNn.Open()
        sQL = "select * from semi_recipe order by semi_code"
        coMm = New OleDb.OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader
        WNo = 0
        Do While tB.Read
            t_mcode = tB("semi_code") & "M12001"
            t_mname = "-"
            If IsDBNull(tB("semi_name")) <> True Then
                t_mname = tB("semi_name")
            End If
            t_wcode = "100001"
            t_md_date = "-"
            t_class = "-"
            If tB("s_wonno") > 0 Then
                WNo = WNo + 1
                t1.Text = WNo
                sQL2 = " insert into n_mix ("
                sQL2 = sQL2 & "mcode"
                sQL2 = sQL2 & ",m_name"
                sQL2 = sQL2 & ",woncode"
                sQL2 = sQL2 & ",M_vol"
                sQL2 = sQL2 & ",m_density"
                sQL2 = sQL2 & ",m_or"
                sQL2 = sQL2 & ",md_tyield"
                sQL2 = sQL2 & ",m_loss"
                sQL2 = sQL2 & ",m_water"
                sQL2 = sQL2 & ",m_tyield"
                sQL2 = sQL2 & ",md_calc"
                sQL2 = sQL2 & ",md_density"

                sQL2 = sQL2 & ",md_add"
                sQL2 = sQL2 & ",m_tank"
                sQL2 = sQL2 & ",no_digit"
                sQL2 = sQL2 & ",no_mix"

                sQL2 = sQL2 & ",T_wonno"
                sQL2 = sQL2 & ",T_recipe"
                sQL2 = sQL2 & ",m_c1"
                sQL2 = sQL2 & ",m_c2"
                sQL2 = sQL2 & ") values ("


                sQL2 = sQL2 & " ?"
                sQL2 = sQL2 & ",?"
                ' The woncode, m_c1 and m_c2 values are fixed strings built into the SQL text;
                ' only mcode, m_name and m_tyield are bound.
                sQL2 = sQL2 & ",'" & t_wcode & "'"

                sQL2 = sQL2 & "," & 100
                sQL2 = sQL2 & "," & 1
                sQL2 = sQL2 & "," & 0
                sQL2 = sQL2 & ",0"
                sQL2 = sQL2 & ",0"
                sQL2 = sQL2 & ",0"
                sQL2 = sQL2 & ",?"
                sQL2 = sQL2 & ",0"
                sQL2 = sQL2 & ",0"
                sQL2 = sQL2 & ",0"
                sQL2 = sQL2 & ",100"
                sQL2 = sQL2 & ",3"
                sQL2 = sQL2 & ",1"
                sQL2 = sQL2 & ",0"

                sQL2 = sQL2 & ",'-'"
                sQL2 = sQL2 & ",'" & t_md_date & "'"
                sQL2 = sQL2 & ",'" & t_class & "'"
                sQL2 = sQL2 & ")"

                t3.Text = sQL2
                Application.DoEvents()

                coMm2 = New OleDb.OleDbCommand(sQL2, coNn)
                coMm2.Parameters.AddWithValue("mcode", t_mcode)
                coMm2.Parameters.AddWithValue("m_name", t_mname)
                ' m_tyield is filled from the semi_recipe yield. The other numeric columns are
                ' fixed, e.g. M_vol 100, m_density 1, m_tank 100, no_digit 3 and no_mix 1.
                coMm2.Parameters.AddWithValue("m_tyield", tB("s_yield"))
                i = coMm2.ExecuteNonQuery
                If i = 0 Then
                    T_4.Text = T_4.Text & sQL2
                End If
            Else
                t1.Text = t_mcode
            End If
        Loop
        tB.Close()
        coNn.Close()
        Me.Cursor = Cursors.Default
        MsgBox("작업 완료")

    End Sub

    ''' <summary>
    ''' Rebuilds t_recipe of each n_mix semi-product row from the w and q columns of semi_recipe,
    ''' reading rows in descending semi_code order.
    ''' </summary>
    Private Sub B_semiqq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_semiqq.Click
        Dim w_current As String
        Dim NN, H As Short
        Me.Cursor = Cursors.WaitCursor
        coNn2 = New OleDb.OleDbConnection(Sql_P)
        coNn2.Open()
        sQL2 = "select * from semi_recipe order by semi_code desc"
        coMm2 = New OleDb.OleDbCommand(sQL2, coNn2)
        tB2 = coMm2.ExecuteReader
        WNo = 0
        Do While tB2.Read
            WNo = WNo + 1
            t1.Text = WNo
            t2.Text = rpcode(WNo)
            SX = tB2("s_wonno")
            If SX > 0 Then
                w_current = ""
                ' Column names start at 11: with s_wonno = 2 the columns w11, q11, w12 and q12 are
                ' read.
                For H = 1 To SX
                    aa = "w" & Trim(Str(10 + H))
                    aa2 = "q" & Trim(Str(10 + H))

                    ' Each entry is "|" followed by 8 fields joined by Chr(31): the code, "-", the
                    ' quantity and five zeros.
                    w_current = w_current & "|" & tB2(aa) & Chr(31) & "-" & Chr(31) & tB2(aa2) & Chr(31) & 0 & Chr(31) & 0 & Chr(31) & 0 & Chr(31) & 0 & Chr(31) & 0
                Next
                t3.Text = w_current
                ' The count goes into the SQL text directly. The recipe and the key are bound in
                ' placeholder order, and the key semi_code & "M12001" matches a row only if
                ' B_semimix inserted it.
                sQL = " update n_mix set t_wonno=" & SX
                sQL = sQL & ", t_recipe =?"
                sQL = sQL & " where mcode= ?"
                coMm2 = New OleDb.OleDbCommand(sQL, coNn2)
                coMm2.Parameters.AddWithValue("t_recipe", w_current)
                coMm2.Parameters.AddWithValue("mcode", tB2("semi_code") & "M12001")
                NN = coMm2.ExecuteNonQuery
                Application.DoEvents()
            End If
            t1.Text = sN

            ' A zero count is shown in t3 and a non-zero count in T_4. A row with s_wonno of 0 or
            ' less runs no update, so NN still holds the previous row's count.
            If NN = 0 Then
                t3.Text = NN & " " & sQL
            Else
                T_4.Text = NN & " " & sQL
            End If
        Loop
        tB2.Close()
        coNn2.Close()
        Me.Cursor = Cursors.Default
        MsgBox("작업 완료")

    End Sub

End Class
