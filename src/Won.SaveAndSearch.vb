' Reads, searches and saves records that share the key wcode across the tables n_won_gen,
' n_won_spec and n_nutrition through OleDb, and lays out the form's grids. Search_Won fills
' G_wonlist from n_won_gen using the filter boxes. Clicking a row stores its code in Won_Code and
' runs the read and display routines. Save_won writes the controls back to all three tables for
' that code. The constructor labels the G_Nutrient rows, and Save_won reads those rows by fixed
' index, so the two must stay aligned. The connection, command, SQL text and reader fields (coNn,
' coMm, sQL, tB) are shared by every method.
Imports System.Data.OleDb
Partial Public Class Won
    Dim P_kguse(13) As Single
    Dim Wc_txt(30) As String
    ''' <summary>
    ''' Save_won fills indexes 1 to 9 with memo texts; index 6 holds the packed G_spec grid rather
    ''' than a memo box.
    ''' </summary>
    Dim w_Memo(20) As String
    Dim Nu_Pt(30) As Single
    Dim Nu_Vita(15) As Single
    Dim Nu_Mine(15) As Single

    Private WithEvents dspectoPrint As New Printing.PrintDocument

    ''' <summary>
    ''' Runs three UPDATE statements on one open connection, one per table, each with WHERE wcode =
    ''' Won_Code.
    ''' </summary>
    Public Sub Save_won()
        Dim I, j As Short
        Dim prm As New List(Of Object)
        ' Users below level 2 get a message and nothing is written.
        If User_level < 2 Then
            MsgBox("Level 2 이상의 사용 권한이 필요합니다")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        W_Tx(1) = T_tx1.Text
        W_Tx(2) = T_tx2.Text
        W_Tx(3) = T_tx3.Text
        W_Tx(4) = T_tx4.Text
        W_Tx(5) = T_tx5.Text
        W_Tx(6) = T_tx6.Text
        W_Tx(7) = T_tx7.Text
        W_Tx(8) = T_tx8.Text
        ' Texts shorter than two characters, including empty ones, are stored as "-", so "A" is
        ' saved as "-".
        For j = 1 To 8
            If Len(W_Tx(j)) < 2 Then W_Tx(j) = "-"
        Next
        ' W_Vval(4) is not read from a control here, so the w_V4 column below gets whatever
        ' W_Vval(4) already holds.
        W_Vval(1) = Val(Tc_va1.Text)
        W_Vval(2) = Val(Tc_va2.Text)
        W_Vval(3) = Val(Tc_va3.Text)
        W_Vval(5) = Val(TC_va5.Text)
        W_Vval(6) = Val(Tc_va6.Text)
        ' W_Cval(3) and W_Cval(4) come from value column 5, rows 1 and 6. W_Cval(5) to W_Cval(16)
        ' come from column 1, rows 0 to 11; for example I = 0 puts row 0 into W_Cval(5).
        With G_Nutrient
            W_Cval(3) = Val(.Item(5, 1).Value)
            W_Cval(4) = Val(.Item(5, 6).Value)
            For I = 0 To 11
                W_Cval(I + 5) = Val(.Item(1, I).Value)
            Next
        End With
        coNn = New OleDbConnection(Sql_W)
        coNn.Open()
        sQL = "update n_won_gen set"
        ' The edit time is embedded as the text form of Now, while the user name and the other
        ' texts go through ? placeholders.
        sQL = sQL & " edate='" & Now & "'"
        sQL = sQL & ",eby=?"
        ' Prefixing "" turns a Nothing user name into an empty string before binding.
        prm.Add("" & User_name)
        sQL = sQL & ",rdate=?"
        prm.Add(T_edate.Text)

        ' Numeric columns are concatenated into the SQL text as their string form; only text
        ' values are bound, so prm holds only the ? values, in order.
        For I = 1 To 6
            sQL = sQL & " ,w_V" & Trim(Str(I)) & "=" & W_Vval(I)
        Next
        For I = 3 To 16
            sQL = sQL & " ,w_c" & Trim(Str(I)) & "=" & W_Cval(I)
        Next

        For I = 1 To 8
            sQL = sQL & " ,w_tx" & Trim(Str(I)) & "= ?"
            prm.Add(W_Tx(I))
        Next
        sQL = sQL & " ,class = ?"
        prm.Add(T_class1.Text)
        sQL = sQL & " ,class2 = ?"
        prm.Add(T_class2.Text)
        sQL = sQL & " where wcode =?"
        prm.Add("" & Won_Code)
        ' OleDb binds ? placeholders by position, not by name, so prm must be added in exactly the
        ' order the ?s appear in sQL.
        coMm = New OleDbCommand(sQL, coNn)
        For Each p As Object In prm
            coMm.Parameters.AddWithValue("?", p)
        Next
        ' Clearing prm lets the next statement build its own parameter list from empty.
        prm.Clear()
        coMm.ExecuteNonQuery()

        w_Memo(1) = T_memo1.Text
        w_Memo(2) = T_memo2.Text
        w_Memo(3) = T_memo3.Text
        w_Memo(4) = T_memo4.Text
        w_Memo(5) = T_memo5.Text
        w_Memo(7) = T_memo7.Text
        w_Memo(8) = T_memo8.Text
        w_Memo(9) = T_memo9.Text

        ' Copies the 20 rows of G_spec, columns 0 to 2, into 1-based arrays; G_spec is given 20
        ' rows in the constructor.
        For I = 1 To 20
            With G_spec
                WwT(I) = Trim(.Item(0, I - 1).Value)
                WwR(I) = Trim(.Item(1, I - 1).Value)
                WwM(I) = Trim(.Item(2, I - 1).Value)

            End With
        Next
        rstr = ""
        ' Each row becomes "|" + T + Chr(31) + R + Chr(31) + M, so the result always has 20
        ' segments, even when rows are blank.
        For I = 1 To 20
            rstr = rstr & "|" & Trim(WwT(I)) & Chr(31) & WwR(I) & Chr(31) & WwM(I)
        Next
        If Len(rstr) < 1 Then rstr = "-"
        ' The packed grid is saved as w_memo6 by the memo loop below.
        w_Memo(6) = rstr
        sQL = "update n_won_spec set"
        sQL = sQL & " wname =?"
        ' Won_Name is bound with a leading space added.
        prm.Add(" " & Won_Name)
        For I = 1 To 11
            ' W_Fx is filled outside this method; entries shorter than two characters become "-"
            ' here, in the array itself.
            If Len(W_Fx(I)) < 2 Then W_Fx(I) = "-"
            sQL = sQL & " ,w_fx" & Trim(Str(I)) & "=?"
            prm.Add(W_Fx(I))
        Next
        For I = 1 To 9
            ' Each of the nine memos, including the packed grid, gets "-" if shorter than two
            ' characters, and its apostrophes replaced with ’, before binding.
            If Len(w_Memo(I)) < 2 Then w_Memo(I) = "-"
            w_Memo(I) = Replace(w_Memo(I), "'", "’")
            sQL = sQL & " ,w_memo" & Trim(Str(I)) & "=?"
            prm.Add(w_Memo(I))
        Next


        sQL = sQL & " where wcode =?"
        prm.Add("" & Won_Code)
        coMm = New OleDbCommand(sQL, coNn)
        For Each p As Object In prm
            coMm.Parameters.AddWithValue("?", p)
        Next
        prm.Clear()
        coMm.ExecuteNonQuery()

        ' Column names map to fixed G_Nutrient rows whose labels the constructor writes in column
        ' 4: row 0 calorie through row 11 water.
        sQL = "update n_nutrition set"
        sQL = sQL & " wname =?"
        prm.Add(" " & Won_Name)
        With G_Nutrient
            sQL = sQL & ",water=" & Val(.Item(5, 11).Value)
            sQL = sQL & ",calorie=" & Val(.Item(5, 0).Value)
            sQL = sQL & ",cabo=" & Val(.Item(5, 2).Value)
            sQL = sQL & ",sugar=" & Val(.Item(5, 3).Value)
            sQL = sQL & ",dietary=" & Val(.Item(5, 4).Value)
            sQL = sQL & ",protein=" & Val(.Item(5, 5).Value)
            sQL = sQL & ",fat=" & Val(.Item(5, 6).Value)
            sQL = sQL & ",satfat=" & Val(.Item(5, 7).Value)
            sQL = sQL & ",transfat=" & Val(.Item(5, 8).Value)
            sQL = sQL & ",chol=" & Val(.Item(5, 9).Value)
            sQL = sQL & ",ash=" & Val(.Item(5, 10).Value)

            ' Minerals come from column 5 and vitamins from column 1, both at row 11 + I. For
            ' example, I = 1 reads row 12, which is labelled Na in column 4 and, in the
            ' non-Md_Anal layout, vitamin A in column 0. I = 13 reads row 24.
            For I = 1 To 13
                sQL = sQL & ",mine_" & Trim(Str(I)) & "=" & Val(G_Nutrient.Item(5, 11 + I).Value)
                sQL = sQL & ",vita_" & Trim(Str(I)) & "=" & Val(G_Nutrient.Item(1, 11 + I).Value)
            Next
        End With
        sQL = sQL & " where wcode =?"
        prm.Add("" & Won_Code)
        coMm = New OleDbCommand(sQL, coNn)
        For Each p As Object In prm
            coMm.Parameters.AddWithValue("?", p)
        Next
        prm.Clear()
        coMm.ExecuteNonQuery()
        coNn.Close()
        ' M_wonrefresh is set to 1 only after all three updates have run without throwing.
        System.Windows.Forms.Application.DoEvents()
        M_wonrefresh = 1

        Me.Cursor = Cursors.Default
        MsgBox("저장 완료")
    End Sub
    ''' <summary>
    ''' Pressing Enter (Chr(13)) in any of the three filter boxes runs the search.
    ''' </summary>
    Private Sub TF_name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TF_name.KeyPress, TF_class.KeyPress, TF_supply.KeyPress
        If e.KeyChar = Chr(13) Then
            Search_Won()

        End If
    End Sub

    ''' <summary>
    ''' Lists up to 301 n_won_gen rows that pass the w_v3 threshold and the optional text filters,
    ''' and shows the count in T_wonNo.
    ''' </summary>
    Public Sub Search_Won()
        Dim og1, ck, at As String
        Dim lsUser As ListViewItem
        Dim md As Integer
        Dim prm As New List(Of Object)

        Me.Cursor = Cursors.WaitCursor
        coNn = New OleDbConnection(Sql_W)
        coNn.Open()
        ' Threshold rule: Ck_use2 gives 5, otherwise 10, and ck_use3 overrides either to 0. With
        ' both unchecked, only rows with w_v3 > 10 are listed.
        If Ck_use2.Checked = True Then md = 5 Else md = 10
        If ck_use3.Checked = True Then md = 0

        sQL = "select * from n_won_gen where w_v3 > " & md
        ' The name text is matched as a substring against three name columns and wcode. It is
        ' added four times because each ? is bound separately by position.
        If Len(TF_name.Text) > 0 Then
            sQL = sQL & " and ( wname like ? "
            prm.Add("%" & TF_name.Text & "%")
            sQL = sQL & " or wname2 like ? "
            prm.Add("%" & TF_name.Text & "%")
            sQL = sQL & " or wname3 like ? "
            prm.Add("%" & TF_name.Text & "%")
            sQL = sQL & " or wcode like ?) "
            prm.Add("%" & TF_name.Text & "%")
        End If
        If Len(TF_supply.Text) > 0 Then
            sQL = sQL & " and ( w_tx7  like ? ) "
            prm.Add("%" & TF_supply.Text & "%")
        End If
        If Len(TF_class.Text) > 0 Then
            sQL = sQL & " and ( w_tx2  like ? ) "
            prm.Add("%" & TF_class.Text & "%")
        End If
        ' Rows with the highest w_v3 come first, then rows are sorted by name.
        sQL = sQL & " order by w_v3 desc,wname"


        coMm = New OleDbCommand(sQL, coNn)
        For Each p As Object In prm
            coMm.Parameters.AddWithValue("?", p)
        Next
        tB = coMm.ExecuteReader

        WNo = 0
        G_wonlist.Items.Clear()
        While tB.Read()
            WNo = WNo + 1
            ' Short values are replaced for display: w_tx1 with "-", and w_tx4, w_tx7 and w_tx8
            ' with a blank. w_tx7 needs at least three characters to be kept.
            og1 = tB.Item("w_tx1")
            If Len(og1) < 2 Then og1 = "-"

            aa = tB.Item("w_tx4")
            If Len(aa) < 2 Then aa = " "

            ck = tB.Item("w_tx7")
            If Len(ck) < 3 Then ck = " "

            at = tB.Item("w_tx8")
            If Len(at) < 2 Then at = " "

            ' wcode is the first column, so it becomes the item's Text, which the click handler
            ' reads as the record code.
            Dim str() As String = {tB.Item("wcode"), og1, tB.Item("w_v3"), tB.Item("wname"), aa, ck, at, tB.Item("class"), tB.Item("class2")}
            lsUser = New ListViewItem(str)

            G_wonlist.Items.Add(lsUser)
            ' The check runs after the add, so the loop stops once the 301st item is in the list
            ' and T_wonNo then shows 301.
            If WNo > 300 Then Exit While
        End While
        tB.Close()
        coNn.Close()
        T_wonNo.Text = WNo
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Builds the fixed row layout of G_Price and G_Nutrient that Save_won later reads by index.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Dim I, j, k As Integer
        ' Writes five rows: Title_won(r) in column 0 and Title_cost(r) in column 2, for r = 0 to
        ' 4. r is not declared locally here.
        With G_Price
            .RowCount = 5
            r = 0
            While r < 5
                .Item(0, r).Value = Title_won(r)
                .Item(2, r).Value = Title_cost(r)
                r = r + 1
            End While
        End With

        With G_Nutrient
            .RowCount = 27
            I = 4 : J = 6 : k = 0
            ' The left block uses column 0 for labels and column 2 for units; rows 0 to 4 get
            ' labels only.
            k = 0 : I = 0 : J = 2
            k = k + 0
            .Item(I, k).Value = "분자량"
            k = k + 1
            .Item(I, k).Value = "굴절(min)"
            k = k + 1
            .Item(I, k).Value = "    (max)"
            k = k + 1
            .Item(I, k).Value = "비중(min)"
            k = k + 1
            .Item(I, k).Value = "    (max)"

            ' k starts at 4 so that the first increment places the next label at row 5.
            k = 4 : I = 0 : J = 2
            ' With Md_Anal = 1, 16 labels fill rows 5 to 20. Otherwise, 20 labels fill rows 5 to
            ' 24, with vitamins A to B12 at rows 12 to 24, which Save_won saves as vita_1 to
            ' vita_13.
            If Md_Anal = 1 Then
                k = k + 1
                .Item(I, k).Value = "Melting Pt"
                .Item(J, k).Value = "℃"
                k = k + 1
                .Item(I, k).Value = "Boiling Pt"
                .Item(J, k).Value = "℃"
                k = k + 1
                .Item(I, k).Value = "Flash   Pt"
                .Item(J, k).Value = "℃"
                k = k + 1
                .Item(I, k).Value = "Aroma Thre"
                .Item(J, k).Value = "ppm"
                k = k + 1
                .Item(I, k).Value = "Taste Thre"
                .Item(J, k).Value = "ppm"
                k = k + 1
                .Item(I, k).Value = "Tenacity"
                .Item(J, k).Value = "Day"
                k = k + 1
                .Item(I, k).Value = "R.Time"
                .Item(J, k).Value = ""
                k = k + 1
                .Item(I, k).Value = ""
                .Item(J, k).Value = ""
                k = k + 1
                .Item(I, k).Value = "Origin "
                .Item(J, k).Value = ""

                k = k + 1
                .Item(I, k).Value = "KFDA "
                .Item(J, k).Value = ""
                k = k + 1
                .Item(I, k).Value = " Serial "
                .Item(J, k).Value = ""
                k = k + 1
                .Item(I, k).Value = " Link "
                .Item(J, k).Value = ""
                k = k + 1
                .Item(I, k).Value = "Cas No "
                .Item(J, k).Value = ""
                k = k + 1
                .Item(I, k).Value = "FEMA No "
                .Item(J, k).Value = ""
                k = k + 1
                .Item(I, k).Value = "JECFA "
                .Item(J, k).Value = ""
                k = k + 1
                .Item(I, k).Value = "EU Fl No "
                .Item(J, k).Value = ""
            Else
                k = k + 1
                .Item(I, k).Value = "감미도"
                .Item(J, k).Value = ""
                k = k + 1
                .Item(I, k).Value = "염도"
                .Item(J, k).Value = ""
                k = k + 1
                .Item(I, k).Value = "산도"
                .Item(J, k).Value = ""
                k = k + 1
                .Item(I, k).Value = "MSNF"
                .Item(J, k).Value = "비유지방고형분"
                k = k + 1
                .Item(I, k).Value = "Milk fat"
                .Item(J, k).Value = "유지방"
                k = k + 1
                .Item(I, k).Value = "빙점강하"
                .Item(J, k).Value = "설탕 100"
                k = k + 1
                .Item(I, k).Value = ""
                .Item(J, k).Value = ""
                k = k + 1
                .Item(I, k).Value = "A 비타민"
                .Item(J, k).Value = "mg/100g"
                k = k + 1
                .Item(I, k).Value = "C"
                .Item(J, k).Value = "mg/100g"
                k = k + 1
                .Item(I, k).Value = "D"
                .Item(J, k).Value = "ug/100g"
                k = k + 1
                .Item(I, k).Value = "E"
                .Item(J, k).Value = "mg/100g"
                k = k + 1
                .Item(I, k).Value = "K"
                .Item(J, k).Value = "ug/100g"
                k = k + 1
                .Item(I, k).Value = "B1"
                .Item(J, k).Value = "mg/100g"
                k = k + 1
                .Item(I, k).Value = "B2"
                .Item(J, k).Value = "mg/100g"
                k = k + 1
                .Item(I, k).Value = "B3"
                .Item(J, k).Value = "mg/100g"
                k = k + 1
                .Item(I, k).Value = "B5"
                .Item(J, k).Value = "mg/100g"
                k = k + 1
                .Item(I, k).Value = "B6"
                .Item(J, k).Value = "mg/100g"
                k = k + 1
                .Item(I, k).Value = "B7,Biotin"
                .Item(J, k).Value = "ug/100g"
                k = k + 1
                .Item(I, k).Value = "Folic"
                .Item(J, k).Value = "ug/100g"
                k = k + 1
                .Item(I, k).Value = "B12"
                .Item(J, k).Value = "ug/100g"
            End If
            ' The right block uses column 4 for labels and column 6 for units, filling rows 0 to
            ' 24. Rows 12 to 24 hold the 13 minerals that Save_won saves as mine_1 to mine_13.
            k = 0 : I = 4 : J = 6
            k = k + 0
            .Item(I, k).Value = "●열량 Kcal"
            .Item(J, k).Value = "Kcal/100g"
            k = k + 1
            .Item(I, k).Value = "○고형분"
            .Item(J, k).Value = "g/100g"
            k = k + 1
            .Item(I, k).Value = "●탄수화물"
            .Item(J, k).Value = "g/100g"
            k = k + 1
            .Item(I, k).Value = "  Sugars"
            .Item(J, k).Value = "g/100g"
            k = k + 1
            .Item(I, k).Value = "  (Fiber)"
            .Item(J, k).Value = "g/100g"
            k = k + 1
            .Item(I, k).Value = "●단백질"
            .Item(J, k).Value = "g/100g"
            k = k + 1
            .Item(I, k).Value = "●지방"
            .Item(J, k).Value = "g/100g"
            k = k + 1
            .Item(I, k).Value = "  포화지방"
            .Item(J, k).Value = "g/100g"
            k = k + 1
            .Item(I, k).Value = "  Trans지방"
            .Item(J, k).Value = "g/100g"
            k = k + 1
            .Item(I, k).Value = "  콜레스테롤"
            .Item(J, k).Value = "mg/100g"
            k = k + 1
            .Item(I, k).Value = "●회분"
            .Item(J, k).Value = "g/100g"
            k = k + 1
            .Item(I, k).Value = "○수분"
            .Item(J, k).Value = "g/100g"
            k = k + 1
            .Item(I, k).Value = "Na 나트륨"
            .Item(J, k).Value = "mg/100g"
            k = k + 1
            .Item(I, k).Value = "K  칼륨"
            .Item(J, k).Value = "mg/100g"
            k = k + 1
            .Item(I, k).Value = "Ca 칼슘"
            .Item(J, k).Value = "mg/100g"
            k = k + 1
            .Item(I, k).Value = "P  인"
            .Item(J, k).Value = "mg/100g"
            k = k + 1
            .Item(I, k).Value = "Mg 마그"
            .Item(J, k).Value = "mg/100g"
            k = k + 1
            .Item(I, k).Value = "Fe 철"
            .Item(J, k).Value = "mg/100g"
            k = k + 1
            .Item(I, k).Value = "Zn 아연"
            .Item(J, k).Value = "mg/100g"
            k = k + 1
            .Item(I, k).Value = "Mn 망간"
            .Item(J, k).Value = "mg/100g"
            k = k + 1
            .Item(I, k).Value = "Cu 구리"
            .Item(J, k).Value = "mg/100g"
            k = k + 1
            .Item(I, k).Value = "I  요오드"
            .Item(J, k).Value = "ug/100g"
            k = k + 1
            .Item(I, k).Value = "Cr 크롬"
            .Item(J, k).Value = "ug/100g"
            k = k + 1
            .Item(I, k).Value = "Se 셀레늄"
            .Item(J, k).Value = "ug/100g"
            k = k + 1
            .Item(I, k).Value = "Mo 몰리"
            .Item(J, k).Value = "ug/100g"

        End With

        With G_spec
            ' Twenty rows match the 20-row loops in Save_won, which read every row by index.
            .RowCount = 20
            Dis_ProWon(0)
        End With

    End Sub
    ''' <summary>
    ''' Loads the clicked record into the detail tab and enables the record actions.
    ''' </summary>
    Private Sub G_wonlist_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles G_wonlist.MouseClick
        Me.Cursor = Cursors.WaitCursor
        Dim itt As ListViewItem
        Dim ct As String
        itt = G_wonlist.GetItemAt(e.X, e.Y)
        ct = itt.Text


        ' Codes of one character or less are ignored, so the detail tab and buttons stay as they
        ' were.
        If Len(ct) > 1 Then
            ' Won_Code is set before the read and display calls, and Save_won later uses it as its
            ' WHERE key.
            Won_Code = itt.Text

            Tab_detail.Visible = True
            B_finduseP.Enabled = True
            B_regist_wonno.Enabled = True
            B_won_Delete.Enabled = True
            B_Save.Enabled = True
            B_Print.Enabled = True
            Read_Dis_Wongen()
            Read_Dis_wonspec()
            Dis_Cost()
            ' The title uses Won_Name as it stands after the read calls, since this handler never
            ' sets it.
            Me.Text = Won_Code & " " & Won_Name
        End If

        Me.Cursor = Cursors.Default
    End Sub
End Class
