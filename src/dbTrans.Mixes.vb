Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Partial Public Class dbTrans
#Region " main transfer "
    ''' <summary>
    ''' For each n_product row, copies its name, prices, yield, class, weight, box count and two
    ''' cost fields onto every n_master row whose mcode starts with that product's pcode. The outer
    ''' reader stays open while an inner reader and update run on the same connection for each
    ''' product.
    ''' </summary>
    Private Sub B_pinfotrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_pinfotrans.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        coNn = New OleDbConnection(Sql_P)
        coNn.Open()

        ' Any failing statement jumps to label 100, which shows the last statement built and
        ' ends the run without reporting it as completed.
        On Error GoTo 100
        sQL = "select * from n_product order by pcode"
        coMm = New OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader
        ' WNo counts products processed and is shown in t1 as progress.
        WNo = 0

        While tB.Read
            WNo = WNo + 1
            t1.Text = WNo
            P_Code = tB.Item("pcode")
            ' The pattern is the product code plus "%", so a pcode of "123456" matches master
            ' codes such as "123456M1" and "123456S20".
            sQL3 = "select * from n_master where mcode like ?"
            coMm3 = New OleDbCommand(sQL3, coNn)
            coMm3.Parameters.AddWithValue("?", P_Code & "%")
            tB3 = coMm3.ExecuteReader
            While tB3.Read
                Dim v_testcode As String
                v_testcode = tB3.Item("mcode")
                aa = tB3.Item("s15")
                ' A null product name becomes "-", so p_name always receives a string.
                Dim aa2 As String = "-"
                Dim vals As New List(Of Object)

                If IsDBNull(tB.Item("pname")) = False Then aa2 = tB.Item("pname")
                ' Straight apostrophes are swapped for a typographic one, so the stored names
                ' contain no single quote.
                aa2 = Replace(aa2, Chr(39), "’")

                ' The SET list and vals are built side by side; positional ? markers bind in the
                ' order parameters are added, so every added clause must push its value at the
                ' same point.
                sQL2 = " update n_master set "
                sQL2 &= " p_name= ?"
                vals.Add(aa2)
                sQL2 &= ",p_price= ?"
                vals.Add(tB.Item("price"))
                sQL2 &= ",p_price2= ?"
                vals.Add(tB.Item("pricefactor"))
                sQL2 &= ",p_yield= ?"
                vals.Add(tB.Item("p_yield"))
                sQL2 &= ",p_class=?"
                vals.Add(tB.Item("class") & "")
                sQL2 &= ",p_weight=?"
                vals.Add(tB.Item("p_wt"))
                ' Only the "ice" team takes no_box from the product; every other team gets the
                ' literal 40, which adds no ? marker and so no value.
                If User_Team = "ice" Then
                    sQL2 &= ",no_box=?"
                    vals.Add(tB.Item("no_box"))
                Else
                    sQL2 &= ",no_box=40"
                End If
                sQL2 &= ",p_jeryo=?"
                vals.Add(tB.Item("c_jeryo"))
                sQL2 &= ",p_hajo=?"
                vals.Add(tB.Item("c_hajo"))

                ' s15 is overwritten from p_by only when the master row's current s15 is shorter
                ' than 2 characters, so an existing longer value is kept.
                If Len(aa) < 2 Then
                    sQL2 &= ",s15=?"
                    vals.Add(tB.Item("p_by") & "")
                End If


                sQL2 &= " where mcode=?"
                vals.Add(v_testcode)
                ' The statement is shown in t3 before it runs, so after a failure the handler's
                ' message matches the last statement built.
                t3.Text = sQL2
                Application.DoEvents()
                coMm2 = New OleDbCommand(sQL2, coNn)
                For Each v As Object In vals
                    coMm2.Parameters.AddWithValue("?", v)
                Next
                coMm2.ExecuteNonQuery()
            End While
            tB3.Close()
        End While
        tB.Close()
        coNn.Close()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        MsgBox("작업 완료")
        Exit Sub

100:
        MsgBox(sQL2)
    End Sub
#End Region
#Region " Mix Table "
    ''' <summary>
    ''' Creates the n_mix table keyed on mcode. The CREATE TABLE statement has no existence check,
    ''' so this step has to run before any insert into n_mix, while the table does not yet exist.
    ''' </summary>
    Private Sub B_N_mix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_N_mix.Click
        coNn2 = New OleDbConnection(Sql_P)

        coNn2.Open()
        sQL = "CREATE TABLE n_mix("
        sQL &= " mcode varchar(14)"
        sQL &= ",m_Name NVarChar(40) NOT NULL"
        sQL &= ",woncode NVarChar(10) NOT NULL"
        sQL &= ",M_vol real"
        sQL &= ",M_density real"
        sQL &= ",M_OR real"
        sQL &= ",Md_tYield real"
        sQL &= ",M_Loss real"
        sQL &= ",M_water real"
        sQL &= ",M_tYield real"
        sQL &= ",Md_Calc smallint"
        sQL &= ",Md_Density smallint"
        sQL &= ",Md_Add smallint"
        sQL &= ",M_tank real"
        sQL &= ",no_digit smallint"
        sQL &= ",no_Mix smallint"
        sQL &= ",T_wonno smallint"
        ' T_recipe, M_c1 and M_c2 are NOT NULL, which is why the transfer below always supplies
        ' '-' or a placeholder string for them.
        sQL &= ",T_recipe ntext not null"
        sQL &= ",M_c1 ntext not null"
        sQL &= ",M_c2 ntext not null"
        sQL &= ",CONSTRAINT [PK_Product] PRIMARY KEY CLUSTERED (mcode))"
        coMm2 = New OleDbCommand(sQL, coNn2)
        coMm2.ExecuteNonQuery()
        MsgBox("Table 작성완료")
    End Sub

    ''' <summary>
    ''' Copies rows from Mix into n_mix, keeping only codes that are 12 characters long with "M" in
    ''' position 7. An example is "123456M12005". Other codes are only echoed in t1.
    ''' </summary>
    Private Sub B_mix_trans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_mix_trans.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        coNn = New OleDbConnection(Sql_P)

        coNn.Open()
        sQL = "select * from Mix order by mcode"
        coMm = New OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader
        ' From here on, a failing statement is skipped and the loop moves on to the next row.
        On Error Resume Next
        WNo = 0

        Dim v_mname As String
        Dim v_c1, v_c2 As String
        Dim v_no_mix As Integer
        Dim v_Woncode As String
        While tB.Read

            Dim v_mcode As String = tB.Item("mcode")
            v_mname = "-"
            If IsDBNull(tB.Item("mname")) = False Then v_mname = tB.Item("mname")
            v_no_mix = 1
            If IsDBNull(tB.Item("no_mix")) = False Then v_no_mix = tB.Item("no_mix")

            ' Missing woncode defaults to "100001", and a missing no_mix defaults to 1.
            v_Woncode = "100001"
            If IsDBNull(tB.Item("woncode")) = False Then
                v_Woncode = tB.Item("woncode")
            End If

            v_c1 = "-"
            If IsDBNull(tB.Item("c1")) = False Then v_c1 = tB.Item("c1")
            v_c1 = Replace(v_c1, Chr(39), "’")
            ' After quote replacement, comments whose trimmed length is under 2 become "-", so the
            ' NOT NULL text columns never get an empty or one-character value.
            If Len(Trim(v_c1)) < 2 Then v_c1 = "-"

            v_c2 = "-"
            If IsDBNull(tB.Item("c2")) = False Then v_c2 = tB.Item("c2")
            v_c2 = Replace(v_c2, Chr(39), "’")
            If Len(Trim(v_c2)) < 2 Then v_c2 = "-"

            If Len(v_mcode) = 12 And Mid(v_mcode, 7, 1) = "M" Then
                WNo = WNo + 1
                t1.Text = WNo
                sQL2 = " insert into n_mix ("
                sQL2 &= "mcode"
                sQL2 &= ",m_name"
                sQL2 &= ",woncode"
                sQL2 &= ",M_vol"
                sQL2 &= ",m_density"
                sQL2 &= ",m_or"
                sQL2 &= ",md_tyield"
                sQL2 &= ",m_loss"
                sQL2 &= ",m_water"
                sQL2 &= ",m_tyield"
                sQL2 &= ",md_calc"
                sQL2 &= ",md_density"
                sQL2 &= ",md_add"
                sQL2 &= ",m_tank"
                sQL2 &= ",no_digit"
                sQL2 &= ",no_mix"
                sQL2 &= ",T_wonno"
                sQL2 &= ",T_recipe"
                sQL2 &= ",m_c1"
                sQL2 &= ",m_c2"
                ' Ten ? markers are bound in this order: mcode, m_name, woncode, M_vol, m_density,
                ' m_or, md_calc, m_tank, m_c1, m_c2. The rest are literals: md_tyield, m_loss and
                ' m_water are 0; m_tyield is 100; md_density and md_add are 0; no_digit is 3;
                ' T_wonno is 0; and T_recipe is '-'.
                sQL2 &= ") values ("
                sQL2 &= " ?"
                sQL2 &= ",?"
                sQL2 &= ",?"
                sQL2 &= ",?"
                sQL2 &= ",?"
                sQL2 &= ",?"
                sQL2 &= ",0"
                sQL2 &= ",0"
                sQL2 &= ",0"
                sQL2 &= ",100"
                sQL2 &= ",?"
                sQL2 &= ",0"
                sQL2 &= ",0"
                sQL2 &= ",?"
                sQL2 &= ",3"
                ' no_mix is written into the SQL text as a number rather than bound, which is safe
                ' here because v_no_mix is an Integer.
                sQL2 &= "," & v_no_mix
                sQL2 &= ",0"
                sQL2 &= ",'-'"
                sQL2 &= ",?"
                sQL2 &= ",?"
                sQL2 &= ")"
                t3.Text = sQL2
                Application.DoEvents()
                coMm2 = New OleDbCommand(sQL2, coNn)
                coMm2.Parameters.AddWithValue("?", v_mcode)
                coMm2.Parameters.AddWithValue("?", v_mname)
                coMm2.Parameters.AddWithValue("?", v_Woncode)
                coMm2.Parameters.AddWithValue("?", tB.Item("volratio"))
                coMm2.Parameters.AddWithValue("?", tB.Item("density"))
                coMm2.Parameters.AddWithValue("?", tB.Item("or"))
                coMm2.Parameters.AddWithValue("?", tB.Item("m_calc"))
                coMm2.Parameters.AddWithValue("?", tB.Item("tankvol"))
                ' The comments are bound as long Unicode text so they fit the ntext columns.
                coMm2.Parameters.Add("?", OleDbType.LongVarWChar).Value = v_c1
                coMm2.Parameters.Add("?", OleDbType.LongVarWChar).Value = v_c2
                Dim sret As Short = 0
                sret = coMm2.ExecuteNonQuery()
                ' When the insert reports 0 rows, its statement is appended to T_4.
                If sret = 0 Then T_4.Text &= sQL2
            Else
                t1.Text = v_mcode
            End If
        End While
        tB.Close()
        coNn.Close()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        MsgBox("작업 완료")
    End Sub
#End Region
    ''' <summary>
    ''' Fills T_wonno and T_recipe of n_mix rows from Read_OldRecipe, so it expects n_mix to be
    ''' populated already. It first loads every mcode and no_mix into the 1-based arrays rpcode and
    ''' Rp_rNo, then closes the reader before the update pass.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        coNn2 = New OleDbConnection(Sql_P)
        coNn2.Open()

        sQL2 = "select mcode,no_mix from n_mix"
        sQL2 &= " order by mcode desc"
        coMm2 = New OleDbCommand(sQL2, coNn2)
        tB2 = coMm2.ExecuteReader
        WNo = 0
        While tB2.Read
            WNo = WNo + 1
            rpcode(WNo) = tB2.Item("mcode")
            Rp_rNo(WNo) = tB2.Item("no_mix")
            Application.DoEvents()
            t1.Text = WNo
            t2.Text = rpcode(WNo)
        End While
        tB2.Close()

        Dim k As Integer
        Dim LastNo As Short
        LastNo = WNo
        sN = 1
        Do Until sN > LastNo
            aa = rpcode(sN)
            ' For "123456M32005", aa2 is "M3", P_Code is "123456" and Sel_Now is "2005". P_Code
            ' and Sel_Now are assigned before Read_OldRecipe is called.
            aa2 = Mid(aa, 7, 2)
            P_Code = Strings.Left(aa, 6)
            Sel_Now = Strings.Right(aa, 4)
            Application.DoEvents()
            t1.Text = sN & "-" & Rp_rNo(sN)
            t2.Text = aa2
            If Strings.Left(aa2, 1) = "M" Then
                ' Only the digit after "M" is used as the slot number. Val of a non-digit gives 0,
                ' so those rows are skipped.
                sX = Val(Strings.Right(aa2, 1))
                If sX > 0 Then
                    Read_OldRecipe(sX, Rp_rNo(sN))
                    multi(sN) = ""
                    ' Each ingredient in slot sX becomes "|" followed by its code, comment and six
                    ' quantities, joined by Chr(31), the ASCII unit separator. For 2 ingredients
                    ' the result holds two "|"-prefixed groups of 8 fields.
                    For k = 1 To M_wonNo(sX)
                        multi(sN) &= "|" & W_Code(sX, k) _
                        & Chr(31) & W_Cmt(sX, k) _
                        & Chr(31) & W_Qu_X(sX, 1, k) _
                        & Chr(31) & W_Qu_X(sX, 2, k) _
                        & Chr(31) & W_Qu_X(sX, 3, k) _
                        & Chr(31) & W_Qu_X(sX, 4, k) _
                        & Chr(31) & W_Qu_X(sX, 5, k) _
                        & Chr(31) & W_Qu_X(sX, 6, k)
                    Next k
                    ' wonno records the ingredient count. Rows left at 0 are not updated in the
                    ' next loop.
                    wonno(sN) = M_wonNo(sX)
                    t3.Text = multi(sN)
                End If
            End If
            Application.DoEvents()
            sN += 1
        Loop

        For sN = 1 To WNo
            If wonno(sN) > 0 Then
                multi(sN) = Replace(multi(sN), Chr(39), "’")
                ' The count is written into the SQL text as a literal, while the recipe and mcode
                ' are bound.
                sQL = " update n_mix set t_wonno=" & wonno(sN)
                sQL &= ", t_recipe =?"
                sQL &= " where mcode= ?"
                coMm2 = New OleDbCommand(sQL, coNn2)
                coMm2.Parameters.Add("?", OleDbType.LongVarWChar).Value = multi(sN)
                coMm2.Parameters.AddWithValue("?", rpcode(sN))
                k = coMm2.ExecuteNonQuery
                Application.DoEvents()
            End If
            t1.Text = sN
            ' The affected-row count goes to t3 when it is 0 and to T_4 otherwise.
            If k = 0 Then
                t3.Text = k & " " & sQL
            Else
                T_4.Text = k & " " & sQL
            End If
        Next

        tB2.Close()
        coNn2.Close()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        MsgBox("작업 완료")
    End Sub
    ''' <summary>
    ''' For master codes in m_master that are 10 characters long and whose last four characters are
    ''' a number above 1999, this gathers each numbered "S" sub-mix from Mix into one s_recipe
    ''' string on n_master.
    ''' </summary>
    Private Sub B_tans_smix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_tans_smix.Click
        On Error GoTo 100
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        coNn = New OleDbConnection(Sql_P)

        coNn.Open()
        sQL = "select * from m_master order by m_code"
        coMm = New OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader
        WNo = 0

        Do While tB.Read
            Dim v_mcode As String = tB.Item("m_code")
            t1.Text = v_mcode
            ' For example, "1234562005" passes because Right gives "2005" and 2005 is greater than
            ' 1999.
            If Len(v_mcode) = 10 And Val(Strings.Right(v_mcode, 4)) > 1999 Then

                WNo = WNo + 1
                t1.Text = WNo
                Application.DoEvents()

                S_no = 0
                If IsDBNull(tB.Item("s_no")) = False Then S_no = tB.Item("s_no")
                ' S_no gives the number of sub-mixes. Rows with a null or zero value are counted
                ' in WNo but not written.
                If S_no > 0 Then

                    P_Code = Strings.Left(v_mcode, 6)
                    Sel_Now = Strings.Right(v_mcode, 4)
                    sQL3 = " update n_master set s_recipe=?"
                    Dim v_recipe As String = ""

                    For j As Short = 1 To S_no
                        ' With P_Code "123456", j = 2 and Sel_Now "2005", the key looked up is
                        ' "123456S22005".
                        aa = P_Code & "S" & Trim(Str(j)) & Sel_Now
                        sQL2 = "Select * from mix where mcode = ?"
                        coMm2 = New OleDbCommand(sQL2, coNn)
                        coMm2.Parameters.AddWithValue("?", aa)
                        tB2 = coMm2.ExecuteReader
                        If tB2.Read Then
                            ' Each found sub-mix adds "|woncode,volratio,density,or". A missing
                            ' one adds "| -,0,0,0", so the string always has S_no segments, in the
                            ' order of j.
                            v_recipe &= "|" & tB2.Item("woncode") & "," & tB2.Item("volratio") & "," & tB2.Item("density") & "," & tB2.Item("or")
                        Else
                            v_recipe &= "| -,0,0,0"
                        End If
                        tB2.Close()
                    Next
                    sQL3 &= " where mcode =?"
                    t3.Text = sQL3
                    coMm2 = New OleDbCommand(sQL3, coNn)
                    coMm2.Parameters.AddWithValue("?", v_recipe)
                    coMm2.Parameters.AddWithValue("?", v_mcode)
                    ' The update runs through ExecuteReader, and the reader is closed at once so
                    ' the connection can serve the next command.
                    tB2 = coMm2.ExecuteReader
                    tB2.Close()

                End If
            End If
        Loop
        tB.Close()
        coNn.Close()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        MsgBox("작업 완료")
        Exit Sub

100:
        MsgBox(sQL2)
    End Sub
    ''' <summary>
    ''' Uses the Sql_U connection. For every insa row it joins last_task1 through last_task10 with
    ''' commas into p20, so each value has ten fields and nine commas, and it writes that value back
    ''' to the row with the same serial.
    ''' </summary>
    Private Sub B_p10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_p10.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        coNn = New OleDbConnection(Sql_U)
        coNn.Open()

        sQL = "select * from insa"
        coMm = New OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader
        WNo = 0

        While tB.Read
            WNo = WNo + 1
            t1.Text = WNo
            P_Code = tB.Item("serial")
            Dim v_p20 As String
            sQL2 = " update insa set "
            sQL2 &= " p20= ?"
            ' Appending "" makes the first field a string before the other fields are concatenated
            ' onto it.
            v_p20 = tB.Item("last_task1") & ""
            v_p20 &= "," & tB.Item("last_task2")
            v_p20 &= "," & tB.Item("last_task3")
            v_p20 &= "," & tB.Item("last_task4")
            v_p20 &= "," & tB.Item("last_task5")
            v_p20 &= "," & tB.Item("last_task6")
            v_p20 &= "," & tB.Item("last_task7")
            v_p20 &= "," & tB.Item("last_task8")
            v_p20 &= "," & tB.Item("last_task9")
            v_p20 &= "," & tB.Item("last_task10")
            sQL2 &= " where serial=?"
            t3.Text = sQL2
            Application.DoEvents()
            coMm2 = New OleDbCommand(sQL2, coNn)
            coMm2.Parameters.AddWithValue("?", v_p20)
            coMm2.Parameters.AddWithValue("?", tB.Item("serial"))
            coMm2.ExecuteNonQuery()
        End While
        tB.Close()
        coNn.Close()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        MsgBox("작업 완료")
    End Sub

End Class
