Imports System.Data.OleDb
''' <summary>
''' Settings form: the constructor fills the grid from arrays declared outside this class, the Save
''' handler copies the edited grid back into those arrays and writes the currency amounts to N_set,
''' and a separate handler changes the user's password.
''' </summary>
Public Class mySet

    Public Sub New()

        ' 이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        Dim i As Int16
        With G_set
            ' Rows 0 to 16 match the labels below. Column 0 holds labels, column 1 holds user
            ' options, and columns 2 and 3 hold names and amounts.
            .RowCount = 17
            .Item(0, 0).Value = "보기기본"
            .Item(0, 1).Value = " -분석"
            .Item(0, 2).Value = " -MF/MSNF"
            .Item(0, 3).Value = "인쇄-서명"
            .Item(0, 4).Value = "  -/"
            .Item(0, 5).Value = "  -테두리"
            .Item(0, 6).Value = "  -형태"
            .Item(0, 7).Value = "  -분석T"
            .Item(0, 8).Value = "  -분석R"
            .Item(0, 9).Value = " (예비) "
            .Item(0, 10).Value = " (예비)"
            .Item(0, 11).Value = " (예비)"
            .Item(0, 12).Value = " (예비)"
            .Item(0, 13).Value = "인쇄-줄간격"
            .Item(0, 14).Value = "인쇄-Fontsize"
            .Item(0, 15).Value = "인쇄-Fontname"
            .Item(0, 16).Value = " (예비문자)"

            ' The options are indexed from 1 while grid rows start at 0, so option i lands in row
            ' i-1. For example, User_option(15) goes to row 14, and rows 15 and 16 take the two
            ' text options.
            For i = 1 To 15
                .Item(1, i - 1).Value = User_option(i)
            Next i
            .Item(1, 15).Value = User_Txtoption(1)
            .Item(1, 16).Value = User_Txtoption(2)

            ' Entries 3 to 10 of Cu_Txt and Cu_Cur fill rows 0 to 7, so rows 8 and 9 of columns 2
            ' and 3 stay empty.
            For i = 1 To 8
                .Item(2, i - 1).Value = Cu_Txt(i + 2)
                .Item(3, i - 1).Value = Cu_Cur(i + 2)
            Next i
            .Item(2, 10).Value = "FOB"
            .Item(2, 11).Value = "CNF"
            .Item(2, 12).Value = "ExW"

            ' Rows 10 to 12 of column 3 hold Cu_Fob(1) to Cu_Fob(3), next to their fixed names in
            ' column 2.
            .Item(3, 10).Value = Cu_Fob(1)
            .Item(3, 11).Value = Cu_Fob(2)
            .Item(3, 12).Value = Cu_Fob(3)
        End With

    End Sub

    Private Sub B_Saveset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Saveset.Click
        Dim i As Int16
        With G_set
            ' This reverses the constructor's mapping, so the row layout there and here must
            ' change together.
            For i = 1 To 15
                User_option(i) = .Item(1, i - 1).Value
            Next i
            User_Txtoption(1) = .Item(1, 15).Value
            User_Txtoption(2) = .Item(1, 16).Value

            ' Val turns cell text into a number, and a blank or non-numeric cell gives 0. The
            ' names in column 2 are never read back.
            Cu_Cur(3) = Val(.Item(3, 0).Value)
            Cu_Cur(4) = Val(.Item(3, 1).Value)
            Cu_Cur(5) = Val(.Item(3, 2).Value)
            Cu_Cur(6) = Val(.Item(3, 3).Value)
            Cu_Cur(7) = Val(.Item(3, 4).Value)
            Cu_Cur(8) = Val(.Item(3, 5).Value)
            Cu_Cur(9) = Val(.Item(3, 6).Value)
            Cu_Cur(10) = Val(.Item(3, 7).Value)

            Cu_Fob(1) = Val(.Item(3, 10).Value)
            Cu_Fob(2) = Val(.Item(3, 11).Value)
            Cu_Fob(3) = Val(.Item(3, 12).Value)


        End With

        ' This runs after the arrays are refreshed, so it sees the edited values.
        Call Update_User(6)

        coNn = New OleDbConnection(Sql_P)
        coNn.Open()

        ' Cu_Cur(3) to Cu_Cur(10) go to columns sv2 to sv9 of the row with id 100, with the values
        ' concatenated into the SQL text.
        sQL = "update N_set set "
        sQL = sQL & " sv2=" & Cu_Cur(3)
        sQL = sQL & ",sv3=" & Cu_Cur(4)
        sQL = sQL & ",sv4=" & Cu_Cur(5)
        sQL = sQL & ",sv5=" & Cu_Cur(6)
        sQL = sQL & ",sv6=" & Cu_Cur(7)
        sQL = sQL & ",sv7=" & Cu_Cur(8)
        sQL = sQL & ",sv8=" & Cu_Cur(9)
        sQL = sQL & ",sv9=" & Cu_Cur(10)

        sQL = sQL & " where id =100"
        coMm = New OleDbCommand(sQL, coNn)
        coMm.ExecuteNonQuery()
        ' This second statement reuses the same open connection and writes the three Cu_Fob values
        ' to sv1 to sv3 of row 101.
        sQL = "update N_set set "
        sQL = sQL & " sv1=" & Cu_Fob(1)
        sQL = sQL & ",sv2=" & Cu_Fob(2)
        sQL = sQL & ",sv3=" & Cu_Fob(3)

        sQL = sQL & " where id =101"
        coMm = New OleDbCommand(sQL, coNn)
        coMm.ExecuteNonQuery()
        MsgBox("변경 저장 완료")
        coNn.Close()
    End Sub
    Private Sub B_changePass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_changePass.Click
        coNn = New OleDbConnection(Sql_U)
        coNn.Open()

        ' Both boxes need at least two characters and must match. Otherwise nothing is written and
        ' no message appears, though the connection still opens and closes.
        If Len(T_pass1.Text) > 1 And Len(T_pass2.Text) > 1 Then
            If T_pass1.Text = T_pass2.Text Then
                sQL = "update insa set"
                sQL = sQL & " pass=?"
                sQL = sQL & " where sabun = ?"

                coMm = New OleDbCommand(sQL, coNn)
                ' OleDb placeholders are positional, so pass must be added before sabun. The
                ' parameter names are ignored.
                coMm.Parameters.AddWithValue("@pass", T_pass1.Text)
                ' This falls back to an empty string when CStr yields Nothing.
                coMm.Parameters.AddWithValue("@sabun", If(CStr(User_sabun), ""))
                coMm.ExecuteNonQuery()
                MsgBox("암호변경 완료")
            End If
        End If

        coNn.Close()
    End Sub

    Private Sub B_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_close.Click
        Close()
    End Sub
End Class
