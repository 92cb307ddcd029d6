' Batch maintenance handlers that read a source table row by row over an OleDb connection and
' write derived values into another table. The Sql_P handlers fill and flag n_master rows and
' count them into n_product. The Sql_W handlers copy additive rows into n_won_gen and n_won_spec,
' then update n_won_gen from 1st. Every handler works through class-level fields (coNn, tB, tB3,
' sQL2, WNo, aa and others) instead of locals, and overwrites them when it starts. OleDb binds ?
' placeholders by position, so in each handler the AddWithValue order must match the placeholder
' order in its SQL text.
Imports System.Data.OleDb
Partial Public Class dbTrans
    ''' <summary>
    ''' Fills s0, s2, s9 and s10 of n_master from huga: each huga row supplies the text for every
    ''' n_master row whose mcode begins with that row's pcode.
    ''' </summary>
    Private Sub B_semipinfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_semipinfo.Click
        Dim j As Short
        Dim Wstr As String
        Dim pcode2 As String
        Dim ll1 As String
        Dim ll5 As String

        Me.Cursor = Cursors.WaitCursor

        ' One connection carries everything: the outer reader tB stays open while the inner reader
        ' and the updates run on it.
        coNn = New OleDbConnection(Sql_P)
        coNn.Open()

        sQL = "select * from huga order by pcode"
        coMm = New OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader
        WNo = 0
        Do While tB.Read
            WNo = WNo + 1
            t1.Text = CStr(WNo)

            P_Code = tB("pcode")

            sQL3 = "select * from n_master where mcode like ?"
            coMm3 = New OleDbCommand(sQL3, coNn)
            ' The trailing % makes this a prefix match, so pcode 'AB12' selects mcodes such as
            ' 'AB12' and 'AB1201'.
            coMm3.Parameters.AddWithValue("@mcode", P_Code & "%")
            tB3 = coMm3.ExecuteReader
            Do While tB3.Read

                pcode2 = tB3("mcode")
                ' All text is rebuilt from the outer huga row tB, so every n_master row matched by
                ' one pcode receives identical values.
                Wstr = ""
                aa2 = ""
                aa = ""
                ll1 = "-"
                ll5 = "-"
                strx = tB("l2") & ""
                ' Only values longer than one character are kept, each followed by CRLF: 'x' is
                ' dropped, and 'ab' adds 'ab' plus CRLF. The order l2, l3, l6, e1, e2 fixes the
                ' line order in s9.
                If Len(strx) > 1 Then aa = aa & strx & vbCrLf
                strx = tB("l3") & ""
                If Len(strx) > 1 Then aa = aa & strx & vbCrLf
                strx = tB("l6") & ""
                If Len(strx) > 1 Then aa = aa & strx & vbCrLf
                strx = tB("e1") & ""
                If Len(strx) > 1 Then aa = aa & strx & vbCrLf
                strx = tB("e2") & ""
                If Len(strx) > 1 Then aa = aa & strx & vbCrLf

                ' Str(1) yields ' 1' with a leading space, so Trim is needed to form the column
                ' name 'p1'.
                For j = 1 To 14
                    Wstr = "p" & Trim(Str(j))

                    strx = tB(Wstr) & ""
                    ' Straight apostrophes become typographic ones only in the p1 to p14 text, not
                    ' in aa, ll1 or ll5.
                    strx = Replace(strx, "'", "’")
                    If Len(strx) > 1 Then aa2 = aa2 & strx & vbCrLf
                Next j

                ll1 = tB("L1") & ""
                ll5 = tB("L5") & ""

                ' Any result shorter than two characters, empty included, is stored as '-'.
                If Len(aa) < 2 Then aa = "-"
                If Len(aa2) < 2 Then aa2 = "-"
                If Len(ll1) < 2 Then ll1 = "-"
                If Len(ll5) < 2 Then ll5 = "-"

                sQL2 = " update n_master set "
                sQL2 += " s0= ?"
                sQL2 += ",s2= ?"
                sQL2 += ",s9= ?"
                sQL2 += ",s10= ?"

                sQL2 += " where mcode=?"

                ' After the For loop j holds 15, so this status line always starts with '15'.
                t3.Text = CStr(j) & " " & sQL2
                Application.DoEvents()

                ' The five values must be added in s0, s2, s9, s10, mcode order to match the
                ' placeholders; the @ names play no part in matching.
                coMm2 = New OleDbCommand(sQL2, coNn)
                coMm2.Parameters.AddWithValue("@s0", ll1)
                coMm2.Parameters.AddWithValue("@s2", ll5)
                coMm2.Parameters.AddWithValue("@s9", aa)
                coMm2.Parameters.AddWithValue("@s10", aa2)
                coMm2.Parameters.AddWithValue("@mcode", pcode2)
                coMm2.ExecuteNonQuery()

            Loop
            ' The inner reader is closed before the outer reader advances, and the next huga row
            ' opens a new one.
            tB3.Close()

        Loop
        tB.Close()

        coNn.Close()

        Me.Cursor = Cursors.Default
        MsgBox("작업 완료")
    End Sub

    ''' <summary>
    ''' Sets m_eval = 3 on n_master rows whose mcode is exactly 10 characters long and whose last
    ''' four characters have a numeric value above 5999; any other mcode is only shown in t1.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim i As Short
        Dim mcode As String
        Me.Cursor = Cursors.WaitCursor

        coNn = New OleDbConnection(Sql_P)
        coNn.Open()

        sQL = "select * from n_master order by mcode"
        coMm = New OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader
        WNo = 0

        Do While tB.Read
            mcode = tB("mcode")

            ' 'ABCDEF6000' gives Val 6000 and is updated; 'ABCDEF5999' and any 9- or 11-character
            ' code are not. Val reads leading digits only, so a suffix '12ab' counts as 12.
            If Len(mcode) = 10 And Val(Strings.Right(mcode, 4)) > 5999 Then

                sQL2 = "update n_master set"


                sQL2 += " m_eval= 3 "


                aa = P_Code & Sel_Now


                sQL2 += " where mcode=?"

                ' Reassigning coMm does not affect tB, which was already obtained from the earlier
                ' command.
                coMm = New OleDbCommand(sQL2, coNn)
                coMm.Parameters.AddWithValue("@mcode", mcode)
                i = coMm.ExecuteNonQuery

                ' A zero row count appends the SQL text to T_4, which collects one copy for each
                ' row that was not updated.
                If i = 0 Then T_4.Text &= sQL2
            Else
                t1.Text = mcode
            End If


        Loop
        tB.Close()

        coNn.Close()

        Me.Cursor = Cursors.Default

        MsgBox("작업 완료")
    End Sub

    ''' <summary>
    ''' Counts n_master rows per six-character mcode prefix and stores each count in
    ''' n_product.no_test for the pcode equal to that prefix.
    ''' </summary>
    Private Sub B_noHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_noHistory.Click
        Me.Cursor = Cursors.WaitCursor

        coNn = New OleDbConnection(Sql_P)
        coNn.Open()

        ' Ordering by mcode keeps the rows of one prefix contiguous, which the run counting below
        ' depends on.
        sQL = "select mcode from n_master order by mcode"
        coMm = New OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader
        WNo = 0

        Dim px As String
        Dim pcode As String
        Dim pcode6 As Object
        ' px holds the prefix of the current run; it starts empty, so the first row only opens a
        ' run.
        px = ""
        Do While tB.Read
            pcode = tB("mcode")
            pcode6 = Strings.Left(pcode, 6)

            ' A new prefix writes the finished run and restarts the count at 1. For mcodes
            ' AAAAAA01, AAAAAA02, BBBBBB01, no_test 2 is written for AAAAAA when BBBBBB01 arrives.
            If pcode6 <> px Then
                ' This check skips the empty starting px; runs whose prefix is shorter than six
                ' characters are counted but never written.
                If Len(px) = 6 Then
                    sQL2 = "update n_product set no_test = " & CStr(WNo)
                    sQL2 += " where pcode=?"
                    coMm = New OleDbCommand(sQL2, coNn)
                    coMm.Parameters.AddWithValue("@pcode", px)
                    coMm.ExecuteNonQuery()
                End If

                WNo = 1
                px = pcode6
            Else
                WNo = WNo + 1
            End If

            t1.Text = pcode

        Loop
        ' The last run has no following prefix to trigger its write, so it is written here; in the
        ' example, BBBBBB gets 1.
        If Len(px) = 6 Then
            coMm = New OleDbCommand("update n_product set no_test = ? where pcode=?", coNn)
            coMm.Parameters.AddWithValue("@no_test", WNo)
            coMm.Parameters.AddWithValue("@pcode", px)
            coMm.ExecuteNonQuery()
        End If
        tB.Close()

        coNn.Close()

        Me.Cursor = Cursors.Default
        MsgBox("작업 완료")
    End Sub

    ''' <summary>
    ''' Copies each additive row from the Sql_W database into a new n_won_gen row, taking names,
    ''' classes and five text fields from the row and filling the remaining columns with fixed
    ''' values.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim i As Short
        Dim wname As String
        Dim wname2 As String
        Dim wname3 As String
        Dim wname4 As String
        Dim wname5 As String


        Me.Cursor = Cursors.WaitCursor

        coNn = New OleDbConnection(Sql_W)
        coNn.Open()

        sQL = "select * from additive order by serial"
        coMm = New OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader
        WNo = 0

        Do While tB.Read
            WNo = WNo + 1
            t1.Text = CStr(WNo)

            t2.Text = tB("name1")

            ' The values list below must match these 50 columns one for one: wcode, 2 classes, 5
            ' names, rby/eby, rdate/edate, 30 numeric columns M_cur through W_c17, then w_tx1 to
            ' w_tx8.
            sQL2 = " insert into n_won_gen ("
            sQL2 += "wcode"
            sQL2 += ",class"
            sQL2 += ",class2"
            sQL2 += ",wname"
            sQL2 += ",wname2"
            sQL2 += ",wname3"
            sQL2 += ",wname4"
            sQL2 += ",wname5"
            sQL2 += ",rby"
            sQL2 += ",eby"
            sQL2 += ",rdate"
            sQL2 += ",edate"

            sQL2 += ",M_cur"
            sQL2 += ",M_Fob"
            sQL2 += ",w_cost1"
            sQL2 += ",w_cost2"
            sQL2 += ",w_cost3"
            sQL2 += ",w_cost4"
            sQL2 += ",w_cost5"

            sQL2 += ",w_v1"
            sQL2 += ",w_v2"
            sQL2 += ",w_v3"
            sQL2 += ",w_v4"
            sQL2 += ",w_v5"
            sQL2 += ",w_v6"

            sQL2 += ",W_c1"
            sQL2 += ",W_c2"
            sQL2 += ",W_c3"
            sQL2 += ",W_c4"
            sQL2 += ",W_c5"
            sQL2 += ",W_c6"
            sQL2 += ",W_c7"
            sQL2 += ",W_c8"
            sQL2 += ",W_c9"
            sQL2 += ",W_c10"
            sQL2 += ",W_c11"
            sQL2 += ",W_c12"
            sQL2 += ",W_c13"
            sQL2 += ",W_c14"
            sQL2 += ",W_c15"
            sQL2 += ",W_c16"
            sQL2 += ",W_c17"

            sQL2 += ",w_tx1"
            sQL2 += ",w_tx2"
            sQL2 += ",w_tx3"
            sQL2 += ",w_tx4"
            sQL2 += ",w_tx5"
            sQL2 += ",w_tx6"
            sQL2 += ",w_tx7"
            sQL2 += ",w_tx8"
            sQL2 += ") values ("
            ' wcode is 500000 plus serial. Str puts a leading space before a positive number and
            ' Trim removes it, so serial 123 becomes '500123'.
            aa = Str(500000 + tB("serial"))
            sQL2 = sQL2 & "'" & Trim(aa) & "'"
            sQL2 = sQL2 & ",?"
            sQL2 = sQL2 & ",?"
            wname = Replace(tB("name1"), "'", "’")
            wname2 = Replace(tB("name2"), "'", "’")
            wname3 = Replace(tB("name3"), "'", "’")
            wname4 = Replace(tB("name4"), "'", "’")
            wname5 = Replace(tB("name5"), "'", "’")


            sQL2 = sQL2 & ",?"
            sQL2 = sQL2 & ",?"
            sQL2 = sQL2 & ",?"
            sQL2 = sQL2 & ",?"
            sQL2 = sQL2 & ",?"


            sQL2 += ",'-'"
            sQL2 += ",'-'"


            ' Now is embedded as a quoted literal, so its text form follows the machine's regional
            ' date settings.
            sQL2 += ",'" & Now & "'"
            sQL2 += ",'" & Now & "'"

            ' Thirty numeric values for M_cur, M_Fob, w_cost1-5, w_v1-6 and W_c1-17, in that
            ' order: the eighth value, 2, lands in w_v1, and every other one is 1.
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",2"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"
            sQL2 += ",1"


            ' w_tx1 gets '-', w_tx2 to w_tx6 take the last five parameters, and w_tx7 and w_tx8
            ' get '-'.
            sQL2 += ",'-'"
            sQL2 = sQL2 & ",?"
            sQL2 = sQL2 & ",?"
            sQL2 = sQL2 & ",?"
            sQL2 = sQL2 & ",?"


            sQL2 = sQL2 & ",?"
            sQL2 += ",'-'"
            sQL2 += ",'-')"


            t3.Text = sQL2
            Application.DoEvents()

            ' Twelve values fill the twelve placeholders by position: class, class2, the five
            ' names, then clas, k_no, assay, f_note and p_form into w_tx2 to w_tx6.
            coMm2 = New OleDbCommand(sQL2, coNn)
            coMm2.Parameters.AddWithValue("@class", tB("sort") & "")
            coMm2.Parameters.AddWithValue("@class2", tB("sort2") & "")
            coMm2.Parameters.AddWithValue("@wname", wname)
            coMm2.Parameters.AddWithValue("@wname2", wname2)
            coMm2.Parameters.AddWithValue("@wname3", wname3)
            coMm2.Parameters.AddWithValue("@wname4", wname4)
            coMm2.Parameters.AddWithValue("@wname5", wname5)
            coMm2.Parameters.AddWithValue("@w_tx2", tB("clas") & "")
            coMm2.Parameters.AddWithValue("@w_tx3", tB("k_no") & "")
            coMm2.Parameters.AddWithValue("@w_tx4", tB("assay") & "")
            coMm2.Parameters.AddWithValue("@w_tx5", tB("f_note") & "")
            coMm2.Parameters.AddWithValue("@w_tx6", tB("p_form") & "")
            i = coMm2.ExecuteNonQuery

            If i = 0 Then T_4.Text &= sQL2
        Loop
        tB.Close()

        coNn.Close()
        ' Shows the last insert statement built instead of a completion message.
        MsgBox(sQL2)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Copies each additive row into a new n_won_spec row with the same 500000-based wcode as
    ''' Button4_Click, so both tables share a wcode for the same serial.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim i As Short

        Me.Cursor = Cursors.WaitCursor

        coNn = New OleDbConnection(Sql_W)
        coNn.Open()

        sQL = "select * from additive order by serial"
        coMm = New OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader
        WNo = 0

        Do While tB.Read
            WNo = WNo + 1
            t1.Text = CStr(WNo)

            t2.Text = tB("name1")

            ' The values below follow these 34 columns: wcode, wname, w_memo1-10, w_fx1-12,
            ' w_cost6-15.
            sQL2 = " insert into n_won_spec ("
            sQL2 += "wcode"
            sQL2 += ",wname"

            sQL2 += ",w_memo1"
            sQL2 += ",w_memo2"
            sQL2 += ",w_memo3"
            sQL2 += ",w_memo4"
            sQL2 += ",w_memo5"
            sQL2 += ",w_memo6"
            sQL2 += ",w_memo7"
            sQL2 += ",w_memo8"
            sQL2 += ",w_memo9"
            sQL2 += ",w_memo10"

            sQL2 += ",w_fx1"
            sQL2 += ",w_fx2"
            sQL2 += ",w_fx3"
            sQL2 += ",w_fx4"
            sQL2 += ",w_fx5"
            sQL2 += ",w_fx6"
            sQL2 += ",w_fx7"
            sQL2 += ",w_fx8"
            sQL2 += ",w_fx9"
            sQL2 += ",w_fx10"
            sQL2 += ",w_fx11"
            sQL2 += ",w_fx12"

            sQL2 += ",w_cost6"
            sQL2 += ",w_cost7"
            sQL2 += ",w_cost8"
            sQL2 += ",w_cost9"
            sQL2 += ",w_cost10"
            sQL2 += ",w_cost11"
            sQL2 += ",w_cost12"
            sQL2 += ",w_cost13"
            sQL2 += ",w_cost14"
            sQL2 += ",w_cost15"

            sQL2 += ") values ("

            aa = Str(500000 + tB("serial"))

            sQL2 = sQL2 & "'" & Trim(aa) & "'"
            sQL2 = sQL2 & ",?"

            ' w_memo1 to w_memo5 get '-'. The next ? is w_memo6, and w_memo7 to w_memo10 get '-'.
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"


            ' aa is reused: its wcode text is already in sQL2, and it now holds five labelled
            ' property lines, each ending in a bare CR, for w_memo6.
            aa = "Mp: " & tB("mp") & vbCr
            aa = aa & "Bp: " & tB("bp") & vbCr
            aa = aa & "Fp: " & tB("fp") & vbCr
            aa = aa & "굴절: " & tB("refrax") & vbCr
            aa = aa & "비중: " & tB("density") & vbCr

            sQL2 = sQL2 & ",?"

            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"

            ' w_fx1 to w_fx7 are parameters; w_fx8 to w_fx12 get '-', and the ten zeros fill
            ' w_cost6 to w_cost15.
            sQL2 = sQL2 & ",?"
            sQL2 = sQL2 & ",?"
            sQL2 = sQL2 & ",?"
            sQL2 = sQL2 & ",?"
            sQL2 = sQL2 & ",?"
            sQL2 = sQL2 & ",?"
            sQL2 = sQL2 & ",?"

            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"

            sQL2 += ",0,0,0,0,0"
            sQL2 += ",0,0,0,0,0"

            sQL2 &= ")"

            t3.Text = CStr(i) & " " & sQL2
            Application.DoEvents()

            coMm2 = New OleDbCommand(sQL2, coNn)
            coMm2.Parameters.AddWithValue("@wname", tB("name1") & "")
            coMm2.Parameters.AddWithValue("@w_memo6", aa)
            ' Strings.Left caps each value at the given length and returns shorter strings whole;
            ' a 25-character cas keeps its first 20 characters.
            coMm2.Parameters.AddWithValue("@w_fx1", Strings.Left(tB("solubility") & "", 80))
            coMm2.Parameters.AddWithValue("@w_fx2", Strings.Left(tB("solubility2") & "", 80))
            coMm2.Parameters.AddWithValue("@w_fx3", Strings.Left(tB("mf") & "", 40))
            coMm2.Parameters.AddWithValue("@w_fx4", Strings.Left(tB("cas") & "", 20))
            coMm2.Parameters.AddWithValue("@w_fx5", Strings.Left(tB("fema") & "", 20))
            coMm2.Parameters.AddWithValue("@w_fx6", Strings.Left(tB("e_no") & "", 20))
            coMm2.Parameters.AddWithValue("@w_fx7", Strings.Left(tB("jecfa") & "", 20))
            i = coMm2.ExecuteNonQuery

        Loop
        tB.Close()

        coNn.Close()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' For each row of 1st, sets w_tx1, w_v3 = 11, w_tx7 and w_tx8 on every n_won_gen row whose
    ''' w_tx3 equals kfda.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Cursor = Cursors.WaitCursor

        coNn = New OleDbConnection(Sql_W)
        coNn.Open()

        sQL = "select * from 1st order by id"
        coMm = New OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader
        WNo = 0

        Do While tB.Read
            WNo = WNo + 1
            t1.Text = CStr(WNo)

            P_Code = tB("kfda")

            ' The inner reader only decides how many times the update runs, because the update
            ' filters on w_tx3 again. With three matching rows, the same statement runs three
            ' times and touches all three each time.
            sQL3 = "select * from n_won_gen where w_tx3 = ?"
            coMm3 = New OleDbCommand(sQL3, coNn)
            coMm3.Parameters.AddWithValue("@w_tx3", P_Code)
            tB3 = coMm3.ExecuteReader
            Do While tB3.Read

                sQL2 = " update n_won_gen set "

                sQL2 &= " w_tx1= ?"

                ' The 11 is concatenated into the SQL text, so it is not a parameter and only four
                ' placeholders remain.
                sQL2 &= ",w_v3= " & 11


                sQL2 &= ",w_tx7= ?"
                sQL2 &= ",w_tx8= ?"


                sQL2 &= " where w_tx3=?"

                t3.Text = sQL2
                Application.DoEvents()

                coMm2 = New OleDbCommand(sQL2, coNn)
                coMm2.Parameters.AddWithValue("@w_tx1", tB("fno") & "")
                coMm2.Parameters.AddWithValue("@w_tx7", tB("maker") & "")
                ' w_tx8 joins price and won, so 10 and 13000 give '10 -> 13000'.
                coMm2.Parameters.AddWithValue("@w_tx8", tB("price") & " -> " & tB("won"))
                coMm2.Parameters.AddWithValue("@w_tx3", P_Code)
                coMm2.ExecuteNonQuery()

            Loop
            tB3.Close()
        Loop
        tB.Close()

        coNn.Close()

        Me.Cursor = Cursors.Default
        MsgBox("작업 완료")
    End Sub
End Class
