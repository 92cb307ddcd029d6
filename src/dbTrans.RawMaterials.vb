' Copies records from the won_gen, won_chem and won_cost tables into n_won_gen and n_won_spec
' through four button handlers that share form-level connection, command, reader and SQL text
' fields. B_wontrans inserts one n_won_gen row for each won_gen row and fills most numeric columns
' with placeholder 1s. B_wonchem and B_ch_cost then overwrite those columns with UPDATE statements
' keyed on wcode, so they change only codes that already exist in the target tables. B_newspec
' creates n_won_spec, whose w_cost6 to w_cost15 columns B_ch_cost later updates. Each loop shows a
' running count in t1 and the current statement in t3.
Partial Public Class dbTrans
    Private Sub B_wontrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_wontrans.Click
        ' Any runtime error jumps to label 100, which leaves the loop, closes the reader and
        ' connection, and shows sQL2, so the message box shows the failing INSERT after an error
        ' and the last INSERT after a normal run.
        On Error GoTo 100
        Me.Cursor = Cursors.WaitCursor
        coNn = New OleDb.OleDbConnection(Sql_W) : coNn.Open()
        Dim Eror_occur As Short
        sQL = "select * from won_gen order by wcode"
        coMm = New OleDb.OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader
        WNo = 0
        Do While tB.Read
            WNo += 1
            t1.Text = WNo 'Textbox로 표시
            t2.Text = tB.Item("wname") & ""
            ' Builds a 49-column INSERT whose values are appended below strictly by position, so
            ' adding or removing one value shifts every later column.
            sQL2 = " insert into n_won_gen ("
            sQL2 += "wcode"
            sQL2 += ",class"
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

            ' Doubling single quotes is the SQL escape, so a code such as O'K is stored unchanged.
            sQL2 += ("'" & Replace(tB.Item("wcode") & "", "'", "''") & "'")
            ' class takes the numeric prefix of c_sort as quoted text, e.g. 12b gives '12', and a
            ' null gives '0'.
            If Not IsDBNull(tB.Item("c_sort")) Then
                sQL2 += (",'" & Val(tB.Item("c_sort")) & "'")
            Else : sQL2 += (",'0'")
            End If
            Dim regby As String
            Dim wby As String
            Dim w_tx1 As String
            Dim w_tx5 As String
            Dim w_tx9 As String
            Dim W_tx10 As String
            ' A null name is stored as an empty text. A single quote becomes ’, so stored names
            ' differ from the source.
            Dim wname As String = Replace(tB.Item("wname") & "", "'", "’")
            Dim wname2 As String = Replace(tB.Item("wname2") & "", "'", "’")
            Dim wname3 As String = Replace(tB.Item("wname3") & "", "'", "’")
            Dim wname4 As String = Replace(tB.Item("wname4") & "", "'", "’")
            Dim wname5 As String = Replace(tB.Item("wname5") & "", "'", "’")
            sQL2 += (",'" & wname & "'")  '제품명.
            sQL2 += (",'" & wname2 & "'")  '제품명.
            sQL2 += (",'" & wname3 & "'")  '제품명.
            sQL2 += (",'" & wname4 & "'")  '제품명.
            sQL2 += (",'" & wname5 & "'")  '제품명.
            ' Quotes in the creator and editor names become spaces, and a null, empty or
            ' one-character value becomes '-'.
            If Not IsDBNull(tB.Item("reg_by")) Then
                regby = Replace(tB.Item("reg_by"), "'", " ")
                If Len(regby) < 2 Then regby = "-"
            Else : regby = "-"
            End If
            If Not IsDBNull(tB.Item("w_by")) Then
                wby = Replace(tB.Item("w_by"), "'", " ")
                If Len(wby) < 2 Then wby = "-"
            Else : wby = "-"
            End If
            sQL2 += ",'" & regby & "'"
            sQL2 += ",'" & wby & "'"
            ' Dates go in as the reader value's string form inside quotes, and the server parses
            ' them.
            sQL2 += (",'" & tB.Item("reg_date") & "'")
            sQL2 += (",'" & tB.Item("w_date") & "'")
            ' These seven 1s fill M_cur, M_Fob and w_cost1 through w_cost5 as placeholders, which
            ' B_ch_cost later overwrites from won_cost.
            sQL2 += ",1" 'cur
            sQL2 += ",1" 'fob
            sQL2 += ",1" 'cost

            sQL2 += ",1" 'cost2
            sQL2 += ",1" 'cost3
            sQL2 += ",1" 'cost4
            sQL2 += ",1" 'cost5

            ' By position this 2 fills w_v1, pack_unit fills w_v2, wuse1 fills w_v3, and the next
            ' three 1s fill w_v4 to w_v6.
            sQL2 += ",2" 'KG
            ' pack_unit and wuse1 are inserted unquoted as numbers; a null goes in as 0.
            sQL2 += "," & Val(tB.Item("pack_unit") & "")
            sQL2 += "," & Val(tB.Item("wuse1") & "") '년간사용량.
            sQL2 += ",1" '매출점유율.
            sQL2 += ",1" '매출전망.
            sQL2 += ",1" '수입여부

            ' By position these seventeen 1s fill W_c1 through W_c17, whatever their trailing
            ' labels say, and B_wonchem later replaces W_c3 and W_c10 through W_c15.
            sQL2 += ",1" 'w_c13
            sQL2 += ",1" 'w_c14
            sQL2 += ",1" 'w_c15
            sQL2 += ",1" 'w_c16
            sQL2 += ",1" 'w_c17
            sQL2 += ",1" 'w_c18
            sQL2 += ",1" 'w_c19
            sQL2 += ",1" 'w_c20
            sQL2 += ",1" 'w_c21

            sQL2 += ",1" 'w_c22
            sQL2 += ",1" 'w_c23
            sQL2 += ",1" 'w_c24
            sQL2 += ",1" 'w_c25
            sQL2 += ",1" 'w_c26
            sQL2 += ",1" 'w_c27
            sQL2 += ",1" 'w_c28
            sQL2 += ",1" 'w_c29


            ' Each text field shorter than two characters becomes '-', but w_tx1, w_tx5 and w_tx9
            ' turn quotes into spaces while w_tx3 and w_tx10 turn them into ’.
            If Not IsDBNull(tB.Item("w_tx1")) Then
                w_tx1 = Replace(tB.Item("w_tx1"), "'", " ")
                If Len(w_tx1) < 2 Then w_tx1 = "-"
            Else : w_tx1 = "-"
            End If
            Dim w_tx3 As String = Replace(tB.Item("w_tx3") & "", "'", "’") 'I. C. D. 코드.
            If Len(w_tx3) < 2 Then w_tx3 = "-"
            If Not IsDBNull(tB.Item("w_tx5")) Then
                w_tx5 = Replace(tB.Item("w_tx5"), "'", " ")
                If Len(w_tx5) < 2 Then w_tx5 = "-"
            Else : w_tx5 = "-"
            End If
            If Not IsDBNull(tB.Item("w_tx9")) Then
                w_tx9 = Replace(tB.Item("w_tx9"), "'", " ")
                If Len(w_tx9) < 2 Then w_tx9 = "-"
            Else : w_tx9 = "-"
            End If
            W_tx10 = Replace(tB.Item("w_tx10") & "", "'", "’")
            If Len(W_tx10) < 2 Then W_tx10 = "-"

            ' By position the eight text values fill w_tx1 to w_tx8: source w_tx10 goes to w_tx1,
            ' w_tx3 goes to w_tx2, w_tx1 goes to w_tx4, w_tx5 stays in w_tx5 and w_tx9 goes to
            ' w_tx7, and the other three get '-'.
            sQL2 += (",'" & W_tx10 & "'")
            sQL2 += (",'" & w_tx3 & "'")

            sQL2 += (",'-'")
            sQL2 += (",'" & w_tx1 & "'")
            sQL2 += (",'" & w_tx5 & "'")
            sQL2 += (",'-'")
            sQL2 += (",'" & w_tx9 & "'")

            sQL2 += (",'-')")

            ' Showing the statement and calling DoEvents lets the form repaint and stay responsive
            ' during a long copy.
            t3.Text = sQL2
            Application.DoEvents()

            coMm2 = New OleDb.OleDbCommand(sQL2, coNn)
            ' ExecuteNonQuery returns the number of rows affected, and an INSERT that reports 0
            ' has its text appended to T_4 for inspection.
            Eror_occur = coMm2.ExecuteNonQuery
            If Eror_occur = 0 Then
                T_4.Text = T_4.Text & sQL2
            End If
        Loop
100:
        ' Both normal loop exit and the error jump arrive here, so cleanup and cursor reset run
        ' either way.
        tB.Close()
        coNn.Close()

        MsgBox(sQL2)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub B_wonchem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_wonchem.Click
        Me.Cursor = Cursors.WaitCursor

        coNn = New OleDb.OleDbConnection(Sql_W) : coNn.Open()
        sQL = "select * from won_chem order by wcode"
        coMm = New OleDb.OleDbCommand(sQL, coNn) : tB = coMm.ExecuteReader
        WNo = 0
        Do While tB.Read
            WNo += 1
            t1.Text = WNo 'Textbox로 표시
            t2.Text = tB.Item("wname") & ""
            ' The key is kept in Won_Code so that the WHERE clause can reuse it after the other
            ' columns are read.
            Won_Code = tB.Item("wcode")
            sQL2 = " update n_won_gen set "
            ' v1, v5 and v6 replace the placeholders in w_v1, w_v5 and w_v6, and a null or
            ' non-numeric value becomes 0 through Val.
            sQL2 += (" w_v1= " & Val(tB.Item("v1") & ""))
            sQL2 += (",w_v5= " & Val(tB.Item("v5") & ""))
            sQL2 += (",w_v6= " & Val(tB.Item("v6") & ""))

            ' Each c value is scaled by 100, e.g. a c10 of 0.25 is stored as w_c3 = 25, and source
            ' and target numbers differ, so c13 goes to w_c15.
            sQL2 += (",w_c3= " & Val(tB.Item("c10") & "") * 100)
            sQL2 += (",w_c10=" & Val(tB.Item("c11") & "") * 100)
            sQL2 += (",w_c11=" & Val(tB.Item("c12") & "") * 100)

            sQL2 += (",w_c12=" & Val(tB.Item("c14") & "") * 100)
            sQL2 += (",w_c13=" & Val(tB.Item("c17") & "") * 100)
            sQL2 += (",w_c14=" & Val(tB.Item("c18") & "") * 100)
            sQL2 += (",w_c15=" & Val(tB.Item("c13") & "") * 100)

            ' Only a row that B_wontrans already inserted with the same wcode changes, otherwise
            ' the UPDATE affects nothing and no message is given.
            sQL2 += (" where wcode='" & Replace(Won_Code, "'", "''") & "'")
            t3.Text = sQL2
            Application.DoEvents()

            ' With no error handler, a failing UPDATE raises an exception out of this handler
            ' before the Close calls below run.
            coMm2 = New OleDb.OleDbCommand(sQL2, coNn) : coMm2.ExecuteNonQuery()

        Loop
        tB.Close()
        coNn.Close()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub B_ch_cost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ch_cost.Click
        Me.Cursor = Cursors.WaitCursor

        coNn = New OleDb.OleDbConnection(Sql_W) : coNn.Open()
        Dim Eror_occur As Short
        sQL = "select * from won_cost order by wcode"
        coMm = New OleDb.OleDbCommand(sQL, coNn) : tB = coMm.ExecuteReader
        WNo = 0
        Do While tB.Read
            WNo += 1
            t1.Text = WNo 'Textbox로 표시
            Won_Code = tB.Item("wcode")
            ' The first UPDATE writes currency, FOB and cost_11 to cost_15 over the placeholder 1s
            ' that B_wontrans wrote.
            sQL2 = " update n_won_gen set "
            sQL2 += (" M_cur= " & Val(tB.Item("currency") & ""))
            sQL2 += (",M_fob= " & Val(tB.Item("fob") & ""))
            sQL2 += (",w_cost1= " & Val(tB.Item("cost_11") & ""))

            sQL2 += (",w_cost2= " & Val(tB.Item("cost_12") & ""))
            sQL2 += (",w_cost3= " & Val(tB.Item("cost_13") & ""))
            sQL2 += (",w_cost4= " & Val(tB.Item("cost_14") & ""))
            sQL2 += (",w_cost5= " & Val(tB.Item("cost_15") & ""))

            sQL2 += (" where wcode='" & Replace(Won_Code, "'", "''") & "'")
            t3.Text = sQL2
            Application.DoEvents()

            coMm2 = New OleDb.OleDbCommand(sQL2, coNn)
            Eror_occur = coMm2.ExecuteNonQuery

            ' The second UPDATE sends cost_21 to cost_25 to w_cost6 to w_cost10 and cost_31 to
            ' cost_35 to w_cost11 to w_cost15 in n_won_spec, which must already hold a row for the
            ' code.
            sQL2 = " update n_won_spec set "
            sQL2 += (" w_cost6= " & Val(tB.Item("cost_21") & ""))
            sQL2 += (",w_cost7= " & Val(tB.Item("cost_22") & ""))
            sQL2 += (",w_cost8= " & Val(tB.Item("cost_23") & ""))
            sQL2 += (",w_cost9= " & Val(tB.Item("cost_24") & ""))
            sQL2 += (",w_cost10= " & Val(tB.Item("cost_25") & ""))

            sQL2 += (",w_cost11= " & Val(tB.Item("cost_31") & ""))
            sQL2 += (",w_cost12= " & Val(tB.Item("cost_32") & ""))
            sQL2 += (",w_cost13= " & Val(tB.Item("cost_33") & ""))
            sQL2 += (",w_cost14= " & Val(tB.Item("cost_34") & ""))
            sQL2 += (",w_cost15= " & Val(tB.Item("cost_35") & ""))
            sQL2 += (" where wcode='" & Replace(Won_Code, "'", "''") & "'")
            ' t3 puts the row count of the first UPDATE before the second statement, so a leading
            ' 0 means n_won_gen had no row for this code.
            t3.Text = Eror_occur & " " & sQL2
            Application.DoEvents()

            coMm2 = New OleDb.OleDbCommand(sQL2, coNn)
            Eror_occur = coMm2.ExecuteNonQuery

        Loop
        tB.Close()
        coNn.Close()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub B_newspec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_newspec.Click
        ' It uses its own connection, coNn2, and does not touch the shared reader connection.
        coNn2 = New OleDb.OleDbConnection(Sql_W) : coNn2.Open()
        sQL = "CREATE TABLE n_won_spec("
        ' wcode is the clustered primary key, so each code may appear once, and if the constraint
        ' name PK_Product is already used in the schema the CREATE fails.
        sQL += "wcode varchar(8)"
        ' The name, memo and fx columns are NOT NULL with no defaults, so every insert must supply
        ' them, while the ten cost columns allow nulls.
        sQL += ",wname NVarChar(60) NOT NULL"
        sQL += ",w_memo1 ntext NOT NULL"
        sQL += ",w_memo2 ntext NOT NULL"
        sQL += ",w_memo3 ntext NOT NULL"
        sQL += ",w_memo4 ntext NOT NULL"
        sQL += ",w_memo5 ntext NOT NULL"
        sQL += ",w_memo6 ntext NOT NULL"
        sQL += ",w_memo7 ntext NOT NULL"
        sQL += ",w_memo8 ntext NOT NULL"
        sQL += ",w_memo9 ntext NOT NULL"
        sQL += ",w_memo10 ntext NOT NULL"
        sQL += ",w_fx1 NVarChar(80) NOT NULL"
        sQL += ",w_fx2 NVarChar(80) NOT NULL"
        sQL += ",w_fx3 NVarChar(20) NOT NULL"
        sQL += ",w_fx4 NVarChar(20) NOT NULL"
        sQL += ",w_fx5 NVarChar(20) NOT NULL"
        sQL += ",w_fx6 NVarChar(20) NOT NULL"
        sQL += ",w_fx7 NVarChar(20) NOT NULL"
        sQL += ",w_fx8 NVarChar(20) NOT NULL"
        sQL += ",w_fx9 NVarChar(20) NOT NULL"
        sQL += ",w_fx10 NVarChar(20) NOT NULL"
        sQL += ",w_fx11 NVarChar(20) NOT NULL"
        sQL += ",w_fx12 NVarChar(20) NOT NULL"
        sQL += ",w_COST6  real"
        sQL += ",w_COST7  real"
        sQL += ",w_COST8  real"
        sQL += ",w_COST9  real"
        sQL += ",w_COST10  real"
        sQL += ",w_COST11  real"
        sQL += ",w_COST12  real"
        sQL += ",w_COST13  real"
        sQL += ",w_COST14  reaL"
        sQL += ",w_COST15  REAL"


        sQL += ",CONSTRAINT [PK_Product] PRIMARY KEY CLUSTERED (wcode))"

        coMm2 = New OleDb.OleDbCommand(sQL, coNn2)
        ' Finally closes the connection even when CREATE fails, e.g. because the table exists, and
        ' the exception then propagates and skips the completion message.
        Try
            coMm2.ExecuteNonQuery()
        Finally
            coNn2.Close()
        End Try
        MsgBox("Table 작성완료")
    End Sub

End Class
