' Copies legacy records into new tables through OleDb, one button per step. Two handlers work on
' the Sql_W database: one inserts an n_won_spec row for each won_gen row, and the other updates
' n_won_gen and n_won_spec from wonspec by code. A third creates n_master on Sql_P, and a fourth
' fills it from m_master, so the table must be created first. Each handler concatenates SQL with
' apostrophes replaced and runs it through a second command on the connection whose reader is
' still open. Progress appears in t1, t3 and T_4.
Imports System.Data.OleDb

Partial Public Class dbTrans
    ''' <summary>
    ''' Each array has upper bound 10000, so it holds 10001 entries, indexes 0 to 10000.
    ''' </summary>
    Dim rpcode(10000) As String
    Public Rp_rNo(10000) As Short
    Dim multi(10000) As String
    Dim wonno(10000) As Integer

    ''' <summary>
    ''' Inserts one n_won_spec row for each won_gen row, in wcode order. Each text field is cleaned
    ''' the same way: apostrophes become spaces, and a result shorter than two characters becomes
    ''' "-". So "O'Neil" is stored as "O Neil" and "A" as "-". Fields are remapped, not copied by
    ''' name: w_tx2 goes to w_memo1, w_memo1 to w_memo7, w_memo3 to w_memo8 and w_memo4 to w_memo10,
    ''' while w_memo2 keeps its own column.
    ''' </summary>
    Private Sub B_chspec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_chspec.Click
        Dim r1 As Short
        Dim z0, z1, z2, z3, z4, Tx As String

        Me.Cursor = Cursors.WaitCursor
        ' The connection, commands, reader and SQL strings are not locals, so every handler reuses
        ' and replaces the same objects.
        coNn = New OleDbConnection(Sql_W)
        coNn.Open()
        sQL = "select * from won_gen order by wcode"
        coMm = New OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader()

        WNo = 0
        ' z0 is set only when wname is not null. A null wname keeps the previous row's name, or
        ' this single space on the first row.
        z0 = " "
        Do While tB.Read
            WNo = WNo + 1
            t1.Text = WNo

            If IsDBNull(tB("wname")) = False Then
                z0 = Replace(tB("wname"), "'", " ")
                If Len(z0) < 2 Then
                    z0 = "-"
                End If
            End If
            t2.Text = z0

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
            If IsDBNull(tB("w_memo1")) = False Then
                z1 = Replace(tB("w_memo1"), "'", " ")
                If Len(z1) < 2 Then
                    z1 = "-"
                End If
            Else
                z1 = "-"
            End If
            If IsDBNull(tB("w_memo2")) = False Then
                z2 = Replace(tB("w_memo2"), "'", " ")
                If Len(z2) < 2 Then
                    z2 = "-"
                End If
            Else
                z2 = "-"
            End If
            If IsDBNull(tB("w_memo3")) = False Then
                z3 = Replace(tB("w_memo3"), "'", " ")
                If Len(z3) < 2 Then
                    z3 = "-"
                End If
            Else
                z3 = "-"
            End If
            If IsDBNull(tB("w_memo4")) = False Then
                z4 = Replace(tB("w_memo4"), "'", " ")
                If Len(z4) < 2 Then
                    z4 = "-"
                End If
            Else
                z4 = "-"
            End If
            If IsDBNull(tB("w_tx2")) = False Then
                Tx = Replace(tB("w_tx2"), "'", " ")
                If Len(Tx) < 2 Then
                    Tx = "-"
                End If
            Else
                Tx = "-"
            End If

            If Len(Tx) < 2 Then Tx = "-"

            sQL2 += "'" & tB("wcode") & "'"
            sQL2 += ",'" & z0 & "'"
            sQL2 += ",'" & Tx & "'"
            sQL2 += ",'" & z2 & "'"
            ' w_memo3 to w_memo6 get the placeholder "-".
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'" & z1 & "'"
            sQL2 += ",'" & z3 & "'"
            sQL2 += ",'-'"
            sQL2 += ",'" & z4 & "'"
            ' These twelve placeholders fill w_fx1 to w_fx12. The ten zeros below fill w_cost6 to
            ' w_cost15, giving 34 values for the 34 listed columns.
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",'-'"
            sQL2 += ",0,0,0,0,0"
            sQL2 += ",0,0,0,0,0"
            sQL2 += ")"

            ' r1 still holds the row count of the previous insert at this point, so t3 shows the
            ' prior result beside the new SQL. On the first row it shows 0.
            t3.Text = r1 & " " & sQL2
            ' DoEvents lets the form repaint its text boxes while this long loop runs on the UI
            ' thread.
            Application.DoEvents()

            coMm2 = New OleDbCommand(sQL2, coNn)
            r1 = coMm2.ExecuteNonQuery
        Loop
        tB.Close()
        coNn.Close()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Copies spec text from wonspec onto existing rows, matching woncode to wcode. s11 goes into
    ''' n_won_gen.w_tx6, with w_c1 reset to 0, and s12, s13, s14 and s16 go into n_won_spec.w_memo3
    ''' to w_memo6. Nothing is inserted, so a code that has no n_won_spec row is only listed in T_4.
    ''' </summary>
    Private Sub B_chnspec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_chnspec.Click
        Dim r1 As Short
        Dim z1, z2, z3, z4, z5 As String

        Me.Cursor = Cursors.WaitCursor
        coNn = New OleDbConnection(Sql_W)
        coNn.Open()
        sQL = "select * from wonspec order by woncode"
        coMm = New OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader()
        ' From here on a failing statement is skipped. For example, a null or empty s11 or s16
        ' raises an error in Left, and the text is then left empty.
        On Error Resume Next
        WNo = 0
        Me.T_4.Text = ""
        Do While tB.Read
            WNo = WNo + 1
            t1.Text = WNo
            ' Appending "" turns a null woncode into an empty string instead of DBNull.
            Won_Code = tB("woncode") & ""
            z1 = LTrim(tB("s11") & "")
            z1 = Replace(z1, "'", " ")
            ' The last character is dropped, and two spaces are appended when stored. For example,
            ' " abc." becomes "abc." after LTrim, then "abc", and w_tx6 receives "abc  ".
            z1 = Strings.Left(z1, Len(z1) - 1)
            sQL2 = " update n_won_gen set "
            sQL2 = sQL2 & " w_tx6= '" & z1 & "  '"
            sQL2 += ", w_c1=0 "
            sQL2 = sQL2 & " where wcode='" & Won_Code & "'"
            coMm2 = New OleDbCommand(sQL2, coNn)
            r1 = coMm2.ExecuteNonQuery

            z2 = LTrim(tB("s12") & "")
            ' In s12, s13 and s16, apostrophes become the typographic ’, so no quote can end the
            ' SQL literal. s11 and s14 get a space instead.
            z2 = Replace(z2, "'", "’")

            z3 = LTrim(tB("s13") & "")
            z3 = Replace(z3, "'", "’")

            If IsDBNull(tB("s14")) = False Then
                z4 = Replace(tB("s14"), "'", " ")
                ' s14 follows the same rule as the other handler: a null value, or one shorter
                ' than two characters, becomes "-".
                If Len(z4) < 2 Then
                    z4 = "-"
                End If
            Else
                z4 = "-"
            End If
            z5 = LTrim(tB("s16") & "")
            z5 = Replace(z5, "'", "’")
            ' As with s11, the last character of s16 is removed.
            z5 = Strings.Left(z5, Len(z5) - 1)
            sQL2 = " update n_won_spec set "
            sQL2 = sQL2 & " w_memo3= '" & z2 & "'"
            sQL2 = sQL2 & ",w_memo4= '" & z3 & "'"
            sQL2 = sQL2 & ",w_memo5= '" & z4 & "'"
            sQL2 = sQL2 & ",w_memo6= '" & z5 & "'"
            sQL2 = sQL2 & " where wcode='" & Won_Code & "'"
            coMm2 = New OleDbCommand(sQL2, coNn)
            r1 = coMm2.ExecuteNonQuery
            ' Only the n_won_spec update is checked. A zero count means no row has this wcode, and
            ' the code is appended to T_4 followed by a comma. Under Resume Next, a failed
            ' ExecuteNonQuery skips the assignment, so r1 keeps the count from the n_won_gen
            ' update.
            If r1 = 0 Then
                T_4.Text = T_4.Text & Won_Code & ","
            End If
            t3.Text = r1 & " " & sQL2
            Application.DoEvents()
        Loop
        tB.Close()
        coNn.Close()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The constructor shows the connection strings Sql_P and Sql_W in T_sql_p and T_sql_w once the
    ''' designer controls exist.
    ''' </summary>
    Sub New()
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        Me.T_sql_p.Text = Sql_P
        Me.T_sql_w.Text = Sql_W
    End Sub

    ''' <summary>
    ''' Creates the empty n_master table in the Sql_P database. The s-column widths here are the
    ''' limits that B_mmaster_trans truncates to: 200 for s0, 80 for s1 to s8 and 20 for s15 to s17.
    ''' Most text columns are NOT NULL with no default, so inserts must supply a value for each, and
    ''' "-" is used.
    ''' </summary>
    Private Sub B_nmaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_nmaster.Click
        coNn2 = New OleDbConnection(Sql_P)
        coNn2.Open()

        sQL = "CREATE TABLE n_master("
        sQL += "mcode varchar(12)"
        sQL += ",p_name NVarChar(60) NOT NULL"
        sQL += ",p_name2 NVarChar(40) NOT NULL"
        sQL += ",p_class NVarChar(15) NOT NULL"
        sQL += ",p_price real"
        sQL += ",p_price2 real"
        sQL += ",p_erp NVarChar(15) NOT NULL"
        sQL += ",rby NVarChar(20) NOT NULL"
        sQL += ",eby NVarChar(20) NOT NULL"
        sQL += ",rdate datetime "
        sQL += ",edate datetime "
        sQL += ",m_title   NVarChar(60) NOT NULL"
        sQL += ",m_title2  NVarChar(20) NOT NULL"
        sQL += ",m_imitation    nvarChar(40) NOT NULL"
        sQL += ",m_concept NVarChar(40) NOT NULL"
        sQL += ",m_flavor  NVarChar(40) NOT NULL"
        sQL += ",m_eval   real"
        sQL += ",m_no smallint"
        sQL += ",s_no smallint"
        sQL += ",md_dollar smallint"
        sQL += ",md_cost smallint"
        sQL += ",md_vol smallint"
        sQL += ",p_sales real"
        sQL += ",p_sales2 real"
        sQL += ",p_yield real"
        sQL += ",p_weight real"
        sQL += ",p_water real"
        sQL += ",p_uppct real"
        sQL += ",p_wonryo real"
        sQL += ",p_jeryo real"
        sQL += ",p_hajo real"
        sQL += ",no_box real"
        sQL += ",ca_stroke real"
        sQL += ",ca_line real"
        sQL += ",ca_hr real"
        sQL += ",ca_day real"
        sQL += ",T_wonNo smallint"
        sQL += ",T_Recipe ntext NOT NULL"
        sQL += ",S_Recipe ntext NOT NULL"
        sQL += ",s0 nvarchar(200) NOT NULL"
        sQL += ",s1 nvarchar(80) NOT NULL"
        sQL += ",s2 nvarchar(80) NOT NULL"
        sQL += ",s3 nvarchar(80) NOT NULL"
        sQL += ",s4 nvarchar(80) NOT NULL"
        sQL += ",s5 nvarchar(80) NOT NULL"
        sQL += ",s6 nvarchar(80) NOT NULL"
        sQL += ",s7 nvarchar(80) NOT NULL"
        sQL += ",s8 nvarchar(80) NOT NULL"
        sQL += ",s9 ntext NOT NULL"
        sQL += ",s10 ntext NOT NULL"
        sQL += ",s11 ntext NOT NULL"
        sQL += ",s12 ntext NOT NULL"
        sQL += ",s13 ntext NOT NULL"
        sQL += ",s14 ntext NOT NULL"
        sQL += ",s15 nvarchar(20) NOT NULL"
        sQL += ",s16 nvarchar(20) NOT NULL"
        sQL += ",s17 nvarchar(20) NOT NULL"
        sQL += ",s18 ntext NOT NULL"
        sQL += ",s19 ntext NOT NULL"
        sQL += ",s20 ntext NOT NULL"
        ' mcode is the clustered primary key, so inserting the same code twice fails.
        sQL += ",CONSTRAINT [PK_Product] PRIMARY KEY CLUSTERED (mcode))"
        coMm2 = New OleDbCommand(sQL, coNn2)
        ' Finally closes the connection even when CREATE TABLE fails, for example when n_master
        ' already exists. The exception still propagates, so the completion message appears only
        ' on success.
        Try
            coMm2.ExecuteNonQuery()
        Finally
            coNn2.Close()
        End Try
        MsgBox("Table 작성완료")
    End Sub
    ''' <summary>
    ''' Copies m_master rows into n_master within the same Sql_P database. A row is copied only when
    ''' its code has exactly ten characters and its last four characters read as a number above
    ''' 1999. Only m_code, m_date, m_title, m_no and s_no come from the source, plus s0 to s20 for
    ''' the "ice" team. Every other column gets a fixed value.
    ''' </summary>
    Private Sub B_mmaster_trans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_mmaster_trans.Click
        Dim r1 As Short
        Dim z0, z1 As String
        Dim z2 As Short
        ' A failure to open the connection or the reader ends the run at label 100. After that a
        ' failing statement does not stop the run. Execution moves on to the next statement, and
        ' the loop carries on with later rows.
        On Error GoTo 100
        Me.Cursor = Cursors.WaitCursor
        coNn = New OleDbConnection(Sql_P)
        coNn.Open()
        sQL = "select * from m_master order by m_code"
        coMm = New OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader()
        On Error Resume Next
        WNo = 0
        Do While tB.Read
            z0 = tB("m_code")
            z1 = "-"
            If IsDBNull(tB("m_title")) = False Then
                z1 = tB("m_title")
            End If
            z1 = Replace(z1, "'", "’")

            ' Example: "AB12342005" has length 10, and Val("2005") is 2005, which is above 1999,
            ' so it is copied. "AB12341998" gives 1998 and is skipped, as is any code of another
            ' length.
            If Len(z0) = 10 And Val(Strings.Right(z0, 4)) > 1999 Then
                WNo = WNo + 1
                t1.Text = WNo
                sQL2 = " insert into n_master ("
                sQL2 += "mcode"
                sQL2 += ",p_name"
                sQL2 += ",p_name2"
                sQL2 += ",p_class"
                sQL2 += ",p_price"
                sQL2 += ",p_price2"
                sQL2 += ",p_erp"
                sQL2 += ",rby"
                sQL2 += ",eby"
                sQL2 += ",rdate"
                sQL2 += ",edate"
                sQL2 += ",m_title"
                sQL2 += ",m_title2"
                sQL2 += ",m_imitation"
                sQL2 += ",m_concept"
                sQL2 += ",m_flavor"
                sQL2 += ",m_eval"
                sQL2 += ",m_no"
                sQL2 += ",s_no"
                sQL2 += ",md_dollar"
                sQL2 += ",md_cost"
                sQL2 += ",md_vol"
                sQL2 += ",p_sales"
                sQL2 += ",p_sales2"
                sQL2 += ",p_yield"
                sQL2 += ",p_weight"
                sQL2 += ",p_water"
                sQL2 += ",p_uppct"
                sQL2 += ",p_wonryo"
                sQL2 += ",p_jeryo"
                sQL2 += ",p_hajo"
                sQL2 += ",no_box"
                sQL2 += ",ca_stroke"
                sQL2 += ",ca_line"
                sQL2 += ",ca_hr"
                sQL2 += ",ca_day"
                sQL2 += ",t_wonno"
                sQL2 += ",t_recipe"
                sQL2 += ",s_recipe"
                sQL2 += ",s0,s1,s2,s3,s4"
                sQL2 += ",s5,s6,s7,s8,s9"
                sQL2 += ",s10,s11,s12,s13,s14"
                sQL2 += ",s15,s16,s17,s18,s19,s20"
                sQL2 += ") values ("
                sQL2 += "'" & tB("m_code") & "'"
                sQL2 += ",'-'"
                sQL2 += ",'-'"
                sQL2 += ",'-'"
                sQL2 += ",0,0"
                sQL2 += ",'-'"
                sQL2 += ",'-'"
                sQL2 += ",'-'"
                ' m_date is written as quoted text into both rdate and edate, so the database
                ' parses its string form.
                sQL2 += ",'" & tB("m_date") & "'"
                sQL2 += ",'" & tB("m_date") & "'"
                sQL2 += ",'" & z1 & "'"
                ' m_title2, m_imitation, m_concept and m_flavor get "-", and m_eval gets 2.
                sQL2 += ",'-','-','-','-',2"
                sQL2 += "," & tB("m_no")
                sQL2 += "," & tB("s_no")
                sQL2 += ",0"
                sQL2 += ",0"
                sQL2 += ",0"
                ' By position, p_sales through p_water get 0 here. On the next lines, p_uppct
                ' through no_box get 0, ca_stroke 12, ca_line 14, ca_hr 10, ca_day 20 and t_wonno
                ' 0, while t_recipe and s_recipe get "-".
                sQL2 += ",0,0,0,0,0"
                sQL2 += ",0,0,0,0,0,12"
                sQL2 += ",14,10,20,0,'-', '-'"
                If User_Team = "ice" Then
                    For z2 = 0 To 20
                        aa2 = ""
                        ' Trim turns the Short into text, so the loop reads the fields "s0"
                        ' through "s20" by name.
                        aa = "s" & Trim(z2)
                        If IsDBNull(tB(aa)) = False Then
                            aa2 = tB(aa)
                            aa2 = Replace(aa2, "'", " ")
                        End If
                        ' Truncation matches the n_master widths: s0 to 200 characters, s1 to s8
                        ' to 80 and s15 to s17 to 20. The ntext fields are kept whole.
                        Select Case z2
                            Case 0
                                strx = Strings.Left(aa2, 200)
                            Case 1 To 8
                                strx = Strings.Left(aa2, 80)
                            Case 15 To 17
                                strx = Strings.Left(aa2, 20)
                            Case Else
                                strx = aa2
                        End Select
                        ' Text shorter than two characters becomes "-", so a null or empty source
                        ' field is stored as "-".
                        If Len(strx) < 2 Then
                            strx = "-"
                        End If
                        sQL2 = sQL2 & ",'" & strx & "'"
                    Next
                Else
                    ' Any team other than "ice" gets "-" in all 21 s columns.
                    For z2 = 0 To 20
                        sQL2 += ",'-'"
                    Next
                End If
                sQL2 += ")"
                t3.Text = sQL2
                Application.DoEvents()
                coMm2 = New OleDbCommand(sQL2, coNn)
                ' A failed insert leaves r1 at 0, so its statement is logged to T_4.
                r1 = 0
                r1 = coMm2.ExecuteNonQuery
                If r1 = 0 Then
                    T_4.Text = T_4.Text & sQL2
                End If
            Else
                ' A skipped code is shown in t1 in place of the running count.
                t1.Text = z0
            End If
        Loop
        tB.Close()
        coNn.Close()
        Me.Cursor = Cursors.Default
        MsgBox("작업 완료")
        Exit Sub
100:    MsgBox(sQL2)
    End Sub

End Class
