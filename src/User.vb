''' <summary>
''' Lets a user view, edit, add and delete user records in the insa table through OleDb. It works
''' through shared variables coNn, coMm, tB and sQL, which it does not declare, and each handler
''' opens a new connection into coNn and closes it when done. Dis_UserList fills G_userlist, and
''' clicking a row loads that record into the text boxes, keyed by serial. The save, delete and
''' register handlers write to the table, then call Dis_UserList so the list shows the change. Each
''' activation of the form reloads the list and sets which editing controls are enabled from
''' User_level.
''' </summary>
Public Class User

    ''' <summary>
    ''' Has no Handles clause in this class; it only reloads the list.
    ''' </summary>
    Private Sub B_Listuser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Dis_UserList()


    End Sub

    Private Sub G_userlist_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles G_userlist.MouseClick
        Dim selSerial As String
        Dim pp As ListViewItem
        Me.Cursor = Cursors.WaitCursor
        pp = G_userlist.GetItemAt(e.X, e.Y)
        ' An item's Text is its first column, which Dis_UserList fills with serial, so this is the
        ' record key.
        selSerial = pp.Text
        If Len(selSerial) > 0 Then
            coNn = New OleDb.OleDbConnection(Sql_U)
            coNn.Open()
            ' OleDb binds ? placeholders by position, not by name.
            sQL = "select * from insa where serial=?"
            coMm = New OleDb.OleDbCommand(sQL, coNn)
            coMm.Parameters.AddWithValue("?", selSerial)
            tB = coMm.ExecuteReader
            If tB.Read Then
                ' T_serial keeps the key that B_SaveUser_Click and B_deleteuser_Click later use to
                ' pick the row.
                T_serial.Text = tB.Item("serial")
                T_uname.Text = tB.Item("name")
                T_uid.Text = tB.Item("sabun")
                T_upass.Text = tB.Item("pass")
                T_ucompany.Text = tB.Item("company")
                T_uteam.Text = tB.Item("team")
                T_uwon.Text = tB.Item("won_tb")
                T_upower.Text = tB.Item("p1")

            End If
        End If
        tB.Close()
        coNn.Close()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub B_SaveUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SaveUser.Click
        coNn = New OleDb.OleDbConnection(Sql_U)
        coNn.Open()
        ' The AddWithValue calls below must match the placeholder order exactly: name, sabun,
        ' pass, team, won_tb, company, p1, and serial last for the where clause.
        sQL = "update insa set"
        sQL = sQL + " name=?"
        sQL = sQL + " ,sabun=?"
        sQL = sQL + " ,pass=?"
        sQL = sQL + " ,team = ?"
        sQL = sQL + " ,won_tb = ?"
        sQL = sQL + " ,company = ?"
        sQL = sQL + " ,p1 = ?"
        sQL = sQL + " where serial =?"
        coMm = New OleDb.OleDbCommand(sQL, coNn)
        coMm.Parameters.AddWithValue("?", T_uname.Text)
        coMm.Parameters.AddWithValue("?", T_uid.Text)
        coMm.Parameters.AddWithValue("?", T_upass.Text)
        coMm.Parameters.AddWithValue("?", T_uteam.Text)
        coMm.Parameters.AddWithValue("?", T_uwon.Text)
        coMm.Parameters.AddWithValue("?", T_ucompany.Text)
        coMm.Parameters.AddWithValue("?", T_upower.Text)
        ' Changing T_serial by hand changes which row is updated.
        coMm.Parameters.AddWithValue("?", T_serial.Text)
        coMm.ExecuteNonQuery()
        coNn.Close()
        MsgBox("변경저장 완료")
        Dis_UserList()

    End Sub

    Sub Dis_UserList()
        Me.Cursor = Cursors.WaitCursor
        coNn = New OleDb.OleDbConnection(Sql_U)
        coNn.Open()
        ' A level above 7 (e.g. 8) lists every team, while 7 or below lists only User_Team's rows.
        If User_level > 7 Then
            sQL = "select * from insa "
        Else
            sQL = "select * from insa where team =?"
        End If
        sQL = sQL + " order by team,p1 desc"
        coMm = New OleDb.OleDbCommand(sQL, coNn)
        ' The parameter is added only in the filtered case, matching the single ? placed in that
        ' branch.
        If Not User_level > 7 Then
            coMm.Parameters.AddWithValue("?", User_Team)
        End If
        tB = coMm.ExecuteReader
        WNo = 0
        G_userlist.Items.Clear()
        Do While tB.Read
            ' The column order is serial, sabun, name, p1, team, and serial must stay first
            ' because the row click reads it from the item's Text.
            Dim strarray(4) As String
            strarray(0) = tB.Item("serial")
            strarray(1) = tB.Item("sabun")
            strarray(2) = tB.Item("name")
            strarray(3) = tB.Item("p1")
            strarray(4) = tB.Item("team")
            Dim pp As New ListViewItem(strarray)

            G_userlist.Items.Add(pp)
        Loop
        tB.Close()
        coNn.Close()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub B_deleteuser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_deleteuser.Click
        Dim ss As Int16
        Msg = T_uname.Text + " 님을 삭제 하겠습니까 ?"
        ss = MsgBox(Msg, vbYesNo, "사용자 삭제")
        ' MsgBox returns 6 for Yes, so any other answer leaves before the connection opens.
        If ss <> 6 Then Exit Sub

        coNn = New OleDb.OleDbConnection(Sql_U)
        coNn.Open()

        sQL = "delete from insa where serial =?"
        coMm = New OleDb.OleDbCommand(sQL, coNn)
        coMm.Parameters.AddWithValue("?", T_serial.Text)
        ' The delete runs through ExecuteReader, and the reader is closed right away.
        tB = coMm.ExecuteReader
        tB.Close()
        coNn.Close()
        Msg = " 사용자 삭제 완료 "
        MsgBox(Msg)
        Dis_UserList()
    End Sub

    Private Sub B_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_close.Click
        Me.Close()
    End Sub

    Private Sub B_Reg_User_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Reg_User.Click
        Dim i, ii As Int16

        aa = InputBox("새 ID를  입력하십시요", "사용자 등록")
        ' An ID of two characters or fewer adds nothing, yet the password notice and refresh at
        ' the end still run.
        If Len(aa) > 2 Then
            sN = MsgBox(aa + " 등록합니다", vbOKCancel, "사용자 등록")
            If sN = vbOK Then
                coNn = New OleDb.OleDbConnection(Sql_U)
                coNn.Open()

                ' The new serial is the highest existing serial plus one, so a max of 41 gives 42.
                ' On an empty table sN keeps vbOK, which is 1.
                sQL2 = " select serial from insa order by serial desc"
                coMm = New OleDb.OleDbCommand(sQL2, coNn)
                tB = coMm.ExecuteReader
                If tB.Read Then
                    sN = tB.Item("serial") + 1
                End If
                tB.Close()

                ' Values map as: name and sabun get the entered ID, pass '0000', p20 '-', date
                ' from Now, access 0, p1 2, op_1 to op_15 from User_option, op_16 Font_Name and
                ' op_17 '-'.
                sQL2 = " insert into insa ("
                sQL2 += "serial,name,team,company,won_tb,sabun,pass,p20,[date],[access],p1"
                For i = 1 To 15
                    sQL2 += ",op_" + CStr(i)
                Next
                sQL2 += ",op_16,op_17"
                sQL2 += ") values ("
                sQL2 += CStr(sN)
                sQL2 += ",?"
                sQL2 += ",?"
                sQL2 += ",?"
                sQL2 += ",?"
                sQL2 += ",?"
                sQL2 += ",'0000','-'"
                sQL2 += ",?"
                sQL2 += ",0,2"

                For ii = 1 To 15
                    ' These option values go into the SQL text as literals, so they are not bound
                    ' as parameters.
                    sQL2 += "," + CStr(User_option(ii))
                Next
                sQL2 += ",?,'-'"

                sQL2 += ")"
                coMm = New OleDb.OleDbCommand(sQL2, coNn)
                coMm.Parameters.AddWithValue("?", aa)
                coMm.Parameters.AddWithValue("?", User_Team)
                coMm.Parameters.AddWithValue("?", Company_Name)
                coMm.Parameters.AddWithValue("?", Won_tb)
                coMm.Parameters.AddWithValue("?", aa)
                coMm.Parameters.AddWithValue("?", CStr(Now))
                coMm.Parameters.AddWithValue("?", Font_Name)
                coMm.ExecuteNonQuery()

                coNn.Close()
                Me.Cursor = Cursors.Default
            End If

        End If
        MsgBox("암호는 0000 입니다, 변경후 사용하십시요")
        Dis_UserList()

    End Sub

    Private Sub User_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dis_UserList()
        ' A level of 6 or 7 can edit, but Dis_UserList still shows such a user only their own
        ' team.
        If User_level > 5 Then
            B_Reg_User.Enabled = True
            B_deleteuser.Enabled = True
            B_SaveUser.Enabled = True
            G_userlist.Enabled = True
        Else
            B_Reg_User.Enabled = False
            B_deleteuser.Enabled = False
            B_SaveUser.Enabled = False
            G_userlist.Enabled = False

        End If

    End Sub

    Private Sub G_userlist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles G_userlist.SelectedIndexChanged

    End Sub

End Class
