' Two button handlers rewrite rows of n_won_gen through the shared connection fields coNn, coMm
' and tB, built from Sql_W. Each handler keeps a reader open on a source table and runs its
' updates on the same connection. Button7 puts each row's w_tx3 in front of its wname. Button8
' copies r1, r2, d1 and d2 from each density row into w_c6 to w_c9 of the n_won_gen row found by
' that row's erp value.
Imports System.Data.OleDb

Partial Public Class dbTrans
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Cursor = Cursors.WaitCursor
        coNn = New OleDbConnection(Sql_W)
        coNn.Open()
        sQL = "select * from n_won_gen order by wcode"
        coMm = New OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader
        WNo = 0
        Do Until tB.Read = False
            Dim Won_Code As String = tB("wcode")
            sQL2 = "update n_won_gen set"

            ' Rows whose w_tx3 has two characters or fewer keep their wname unchanged.
            If Len(tB("w_tx3")) > 2 Then
                sQL2 = sQL2 & " wname = ?"

                sQL2 = sQL2 & " where wcode=?"
                coMm = New OleDbCommand(sQL2, coNn)
                ' The new name is a space, w_tx3, a space, then at most the first 75 characters of
                ' the old wname. For example, w_tx3 "ABC" and wname "Steel" give " ABC Steel".
                coMm.Parameters.AddWithValue("@wname", " " & tB("w_tx3") & " " & Strings.Left(tB("wname"), 75))
                coMm.Parameters.AddWithValue("@wcode", Won_Code)
                coMm.ExecuteNonQuery()
                ' T_4 gets the same statement text appended once for each updated row.
                T_4.Text = T_4.Text & sQL2
            End If

        Loop
        tB.Close()
        coNn.Close()
        Me.Cursor = Cursors.Default
        MsgBox("작업 완료")
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Me.Cursor = Cursors.WaitCursor
        ' Both buttons stay off while the loop runs, so a click let through below cannot
        ' replace the shared connection and readers under it.
        Button7.Enabled = False : Button8.Enabled = False

        coNn = New OleDbConnection(Sql_W)
        coNn.Open()
        sQL = "select * from density order by id"


        coMm = New OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader
        WNo = 0
        Do Until tB.Read = False
            WNo += 1
            t1.Text = WNo
            t2.Text = tB("wname")
            aa = tB("erp")
            Dim dd1, dd2, rr1, rr2 As Single
            dd1 = tB("d1")
            dd2 = tB("d2")
            rr1 = tB("r1")
            rr2 = tB("r2")
            ' erp is bound as a LIKE pattern, so any wildcard characters in it widen the match.
            ' Only the first row read back is updated.
            sQL2 = "select * from n_won_gen where w_tx1 like ?"
            coMm2 = New OleDbCommand(sQL2, coNn)
            coMm2.Parameters.AddWithValue("@w_tx1", aa)
            tB2 = coMm2.ExecuteReader
            If tB2.Read = True Then
                Won_Code = tB2("wcode")
                sQL3 = " update n_won_gen set "
                sQL3 = sQL3 & " w_c6= " & rr1
                sQL3 = sQL3 & ",w_c7= " & rr2
                sQL3 = sQL3 & ",w_c8= " & dd1
                sQL3 = sQL3 & ",w_c9= " & dd2
                sQL3 = sQL3 & " where wcode=?"
                t3.Text = sQL3
                coMm3 = New OleDbCommand(sQL3, coNn)
                coMm3.Parameters.AddWithValue("@wcode", Won_Code)
                coMm3.ExecuteNonQuery()
            End If
            ' The inner reader is closed on every pass, before coMm2 opens the next one.
            tB2.Close()
            ' DoEvents lets t1, t2 and t3 repaint between density rows.
            System.Windows.Forms.Application.DoEvents()
        Loop
        tB.Close()
        coNn.Close()
        Button7.Enabled = True : Button8.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
End Class
