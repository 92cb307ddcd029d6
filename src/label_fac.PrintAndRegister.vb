' Prints product labels from the values typed into the form and keeps related records in an OleDb
' database: print settings, usage texts, products, permits and a per-product print history. The
' print button and both preview buttons reset Pg_No and hand docToPrint to a dialog. The dialog
' then raises PrintPage, handled by A_Print, which counts pages through Pg_No and draws every text
' twice, offset sideways by T_plusleft. The handlers share the fields coNn, coMm, tB, sQL and
' sQL2, each opening its own connection from Sql_L1 and overwriting what the last handler left.
' Every database write except the history update is preceded by an InputBox code check.
Partial Public Class label_fac
    Private Sub B_print_Click(sender As System.Object, e As System.EventArgs) Handles B_print.Click
        ' Pg_No must start at 0 for each run because A_Print counts pages from it to set
        ' HasMorePages; an earlier preview would otherwise leave it at its last page number.
        Pg_No = 0
        PrintDialog1.AllowSomePages = True
        PrintDialog1.ShowHelp = True
        PrintDialog1.Document = docToPrint
        Dim result As DialogResult = PrintDialog1.ShowDialog
        If result = DialogResult.OK Then
            docToPrint.PrintController = New Printing.StandardPrintController ' a preview leaves its own controller here
            docToPrint.Print()
            coNn = New OleDb.OleDbConnection(Sql_L1) : coNn.Open()
            ' vals holds parameter values in placeholder order. OleDb matches ? placeholders by
            ' position, not by name, so the history text is inserted ahead of the id below to
            ' follow "history = ? ... where id = ?".
            Dim vals As New List(Of Object) From {CDbl(T_sn.Text)}
            sQL = "select * from code where id = ?"
            coMm = New OleDb.OleDbCommand(sQL, coNn)
            coMm.Parameters.AddWithValue("?", vals(0))
            tB = coMm.ExecuteReader : If tB.Read Then
                ' The new entry, built from T_code0, T_code1 and T_code3 after a marker, goes in
                ' front of what T_won5 already holds, so the newest print is listed first.
                T_won5.Text = " ■ " & T_code0.Text & " : " & T_code1.Text & " (" & T_code3.Text & ") " & T_won5.Text
                sQL = " update [code] set  history = ?"
                sQL += " where id = ?"
                vals.Insert(0, T_won5.Text)
            End If
            coMm = New OleDb.OleDbCommand(sQL, coNn)
            For Each v As Object In vals : coMm.Parameters.AddWithValue("?", v) : Next
            coMm.ExecuteNonQuery()
            tB.Close() : coNn.Close()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Called once per page by docToPrint. Each call advances Pg_No and asks for more pages until
    ''' Pg_No reaches NCP. With NCP = 3 the calls see Pg_No 1, 2 and 3, setting HasMorePages True,
    ''' True, False, so three pages come out.
    ''' </summary>
    Sub A_Print(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles docToPrint.PrintPage
        Dim pocX As Object, tila_sivu, pocY As Single
        Dim i0 As Short = 0
        ' T_ncopy must hold a number that fits a Short; a value below 1 falls back to 2.
        Dim NCP As Short = T_ncopy.Text
        If NCP < 1 Then NCP = 2
        Dim Mmx0, MaxX As Single
        ' Mmx0 and MaxX both equal cTc, the factor that turns positions typed into the form into
        ' drawing units; horizontal offsets use Mmx0 and vertical ones mostly use MaxX.
        Mmx0 = cTc
        MaxX = cTc
        Pg_No += 1

        If Pg_No < NCP Then e.HasMorePages = True Else e.HasMorePages = False

        ' Each pass computes positions only from the form and never from ii, so every pass draws
        ' at the same coordinates.
        For ii = 1 To NCP
            pocX = T_left.Text * cTc
            by1 = T_top0.Text * cTc
            ' plusleft is the sideways gap between the two copies: each text below is drawn at
            ' tila_sivu and again at tila_sivu + plusleft.
            Dim plusleft As Short = T_plusleft.Text * cTc
            ' strx joins T_won0 with T_won2 and T_won1, adding each only when it is longer than
            ' two characters. This is the same test used before drawing them, so CountLine sees
            ' the lines that will be printed.
            strx = T_won0.Text
            If Len(T_won2.Text) > 2 Then strx &= vbCrLf & T_won2.Text
            If Len(T_won1.Text) > 2 Then strx &= vbCrLf & T_won1.Text
            CountLine(strx)
            If CN > 10 Then i0 -= 2 * MaxX
            ' ie and Iee come from CN as read after CountLine. CN up to 8 gives ie 0 and Iee 2; CN
            ' 9 gives ie 1 and Iee 2; CN 10 gives ie 2 and Iee 0; above 10 gives ie 3 and Iee 0.
            ' Longer text therefore shrinks the gap under the first title and lifts the multi-line
            ' block.
            Dim ie As Short = 0
            If CN = 9 Then ie = 1
            If CN = 10 Then ie = 2
            If CN > 10 Then ie = 3
            Dim Iee As Short = 0
            If CN <= 9 Then Iee = 2
            Font_Name = T_fontname1.Text : Font_Size = T_fontsize1.Text
            If ck_bold1.Checked Then
                printFont = New System.Drawing.Font(Font_Name, Font_Size, FontStyle.Bold)
            Else
                printFont = New System.Drawing.Font(Font_Name, Font_Size, FontStyle.Regular)
            End If
            ' Vertical offsets are kept in i0 relative to by1, and each section reloads i0 from
            ' its own T_top box.
            i0 = T_top1.Text * MaxX
            TxT = T_name6.Text

            ' Center alignment makes tila_sivu the middle of each title line rather than its left
            ' edge, 37 * Mmx0 right of pocX.
            ft.Alignment = StringAlignment.Center

            pocY = by1 + i0
            tila_sivu = pocX + 37 * Mmx0
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, tila_sivu, pocY, ft)

            tila_sivu = pocX + 37 * Mmx0 + plusleft
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, tila_sivu, pocY, ft)

            strx = T_name1.Text
            TxT = strx

            ' The second title sits 5 + Iee rows below the first: 7 * MaxX when CN is 9 or less, 5
            ' * MaxX otherwise.
            pocY = by1 + i0 + (5 + Iee) * MaxX
            tila_sivu = pocX + 37 * Mmx0
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, tila_sivu, pocY, ft)
            tila_sivu = pocX + 37 * Mmx0 + plusleft
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, tila_sivu, pocY, ft)

            Font_Name = T_fontname2.Text : Font_Size = T_fontsize2.Text

            If Ck_bold2.Checked Then
                printFont = New System.Drawing.Font(Font_Name, Font_Size, FontStyle.Bold)
            Else
                printFont = New System.Drawing.Font(Font_Name, Font_Size, FontStyle.Regular)
            End If
            ' From here on, Near alignment makes tila_sivu the left edge of the text, 5 * Mmx0 in
            ' from pocX.
            ft.Alignment = StringAlignment.Near

            '4
            MaxT = T_maxT.Text
            ' MaxT and bmy are form-level values set before each Print_MultiLine call. T_won0 gets
            ' T_maxT and the later blocks get T_maxT2. With CN = 11, ie = 3 moves this block up by
            ' 3 * cTc.
            i0 = t_top2.Text * MaxX - ie * cTc
            bmy = by1 + i0
            tila_sivu = pocX + 5 * Mmx0
            Print_MultiLine(T_won0.Text, tila_sivu, bmy, e)

            tila_sivu = pocX + 5 * Mmx0 + plusleft
            Print_MultiLine(T_won0.Text, tila_sivu, bmy, e)
            strx = T_won2.Text
            MaxT = T_maxT2.Text
            ' bmy is reloaded from T_bmy before each optional block and raised by 2, so T_won2 and
            ' T_won1 both start from T_bmy + 2 as set in this method.
            bmy = T_bmy.Text
            If Len(strx) > 2 Then
                bmy += 2
                tila_sivu = pocX + 5 * Mmx0
                Print_MultiLine(strx, tila_sivu, bmy, e)
                tila_sivu = pocX + 5 * Mmx0 + plusleft
                Print_MultiLine(strx, tila_sivu, bmy, e)
            End If
            bmy = T_bmy.Text
            '5
            Font_Name = T_fontname3.Text : Font_Size = T_fontsize3.Text
            ' This font is built without a style argument, so T_won1 is drawn regular whatever the
            ' bold boxes say.
            printFont = New System.Drawing.Font(Font_Name, Font_Size)
            strx = T_won1.Text
            If Len(strx) > 2 Then
                bmy += 2
                tila_sivu = pocX + 5 * Mmx0
                Print_MultiLine(strx, tila_sivu, bmy, e)
                tila_sivu = pocX + 5 * Mmx0 + plusleft
                Print_MultiLine(strx, tila_sivu, bmy, e)
            End If
            ' ================================================================================================
            Font_Name = T_fontname4.Text : Font_Size = T_fontsize4.Text
            If Ck_bold3.Checked Then
                printFont = New System.Drawing.Font(Font_Name, Font_Size, FontStyle.Bold)
            Else
                printFont = New System.Drawing.Font(Font_Name, Font_Size, FontStyle.Regular)
            End If

            i0 = T_top4.Text * MaxX
            ' T_name3 is printed between a fixed Korean prefix and a kg unit.
            TxT = "내용량:" & T_name3.Text & "㎏"
            pocY = by1 + i0
            tila_sivu = pocX + 5 * Mmx0
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, tila_sivu, pocY, ft)
            tila_sivu = pocX + 5 * Mmx0 + plusleft
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, tila_sivu, pocY, ft)

            '6
            Font_Name = T_fontname5.Text : Font_Size = T_fontsize5.Text
            printFont = New System.Drawing.Font(Font_Name, Font_Size, FontStyle.Regular)
            i0 = T_top5.Text * MaxX

            pocY = by1 + i0
            tila_sivu = pocX + 5 * Mmx0
            TxT = T_code0.Text
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, tila_sivu, pocY, ft)
            tila_sivu = pocX + 5 * Mmx0 + plusleft
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, tila_sivu, pocY, ft)

            ' Every dash in T_code1 becomes a dot (start 1, count -1), so "a-b-c" prints as
            ' "a.b.c". It is drawn on the same row as T_code0, 36 * Mmx0 further right.
            strx = Replace(T_code1.Text, "-", ".", 1, -1)
            TxT = "제조일:" & strx
            tila_sivu = pocX + 5 * Mmx0 + 36 * Mmx0
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, tila_sivu, pocY, ft)
            tila_sivu = pocX + 5 * Mmx0 + 36 * Mmx0 + plusleft
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, tila_sivu, pocY, ft)

            ' common
            TxT = T_common.Text
            ' T_common reuses the section 6 font at its own T_top6 row.
            i0 = T_top6.Text * MaxX

            pocY = by1 + i0
            tila_sivu = pocX + 5 * Mmx0
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, tila_sivu, pocY, ft)
            tila_sivu = pocX + 5 * Mmx0 + plusleft
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, tila_sivu, pocY, ft)

        Next ii

    End Sub

    Private Sub g_kfda_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles g_kfda.MouseClick
        With g_kfda
            ' Grid rows are 0-based while KFDA_T, kFDA_N and KFDA_L are filled from index 1, so
            ' row r maps to slot r + 1. With no current cell Y is -1, giving 0, which the range
            ' check skips.
            i = .CurrentCellAddress.Y + 1
            If i > 0 And i < 100 Then
                T_Idkfda.Text = KFDA_T(i)
                T_use0.Text = kFDA_N(i)
                T_use1.Text = KFDA_L(i)
            End If
        End With
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub L_product_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L_product.SelectedIndexChanged
    End Sub


    Private Sub B_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_preview.Click
        Try
            ' Preview renders by raising PrintPage just as printing does, so the page count must
            ' restart here too.
            Pg_No = 0
            PrintPreviewDialog1.Document = docToPrint
            PrintPreviewDialog1.Width = 500
            PrintPreviewDialog1.Height = 700
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MsgBox("An error occurred while trying to load the document for Print Preview. ", , Me.Text)
        End Try
    End Sub

    Private Sub B_saveSet_Click(sender As System.Object, e As System.EventArgs) Handles B_saveSet.Click
        ' Any input other than the fixed code exits before the database is opened.
        aa = InputBox("암호를 입력하십시요", "제품저장", "")
        If aa <> "873" Then Exit Sub
        coNn = New OleDb.OleDbConnection(Sql_L1) : coNn.Open()
        Dim vals As New List(Of Object)
        ' Settings live in the single setv row with id 1, and the update is built only when that
        ' row is found.
        sQL = "select * from setv where id = 1"
        coMm = New OleDb.OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader : If tB.Read Then

            sQL = " update [setv] set "

            ' Each clause appends one ? and adds its value to vals in the same statement, keeping
            ' placeholders and values in matching order. CDbl throws on non-numeric text, so every
            ' numeric box must hold a number.
            sQL = sQL & " n10 = ?" : vals.Add(CDbl(T_top0.Text))
            sQL = sQL & ",n11 = ?" : vals.Add(CDbl(T_left.Text))
            sQL = sQL & ",n12 = ?" : vals.Add(CDbl(T_plusleft.Text))

            sQL = sQL & ",n13 = ?" : vals.Add(CDbl(T_maxT.Text))
            sQL = sQL & ",n14 = ?" : vals.Add(CDbl(T_maxT2.Text))
            sQL = sQL & ",n15 = ?" : vals.Add(CDbl(T_top1.Text))
            sQL = sQL & ",n16 = ?" : vals.Add(CDbl(t_top2.Text))
            sQL = sQL & ",n17 = ?" : vals.Add(CDbl(T_top3.Text))

            sQL = sQL & ",n18 = ?" : vals.Add(CDbl(T_top4.Text))
            sQL = sQL & ",n19 = ?" : vals.Add(CDbl(T_top5.Text))
            sQL = sQL & ",n20 = ?" : vals.Add(CDbl(T_top6.Text))

            sQL = sQL & ",n21 = ?" : vals.Add(CDbl(T_fontsize1.Text))
            sQL = sQL & ",n22 = ?" : vals.Add(CDbl(T_fontsize2.Text))
            sQL = sQL & ",n23 = ?" : vals.Add(CDbl(T_fontsize3.Text))

            sQL = sQL & ",n24 = ?" : vals.Add(CDbl(T_fontsize4.Text))
            sQL = sQL & ",n25 = ?" : vals.Add(CDbl(T_fontsize5.Text))
            sQL = sQL & ",n26 = ?" : vals.Add(CDbl(T_fontsize6.Text))

            ' Bold flags are written as literal 1 or 0, so they add no placeholder and nothing to
            ' vals.
            If ck_bold1.Checked Then
                sQL += ",n27 = 1"
            Else
                sQL += ",n27 = 0"
            End If
            If Ck_bold2.Checked Then
                sQL += ",n28 = 1"
            Else
                sQL += ",n28 = 0"
            End If
            If Ck_bold3.Checked Then
                sQL += ",n29 = 1"
            Else
                sQL += ",n29 = 0"
            End If

            sQL = sQL & ",c10 = ?" : vals.Add(T_fontname1.Text)
            sQL = sQL & ",c11 = ?" : vals.Add(T_fontname2.Text)
            sQL = sQL & ",c12 = ?" : vals.Add(T_fontname3.Text)
            sQL = sQL & ",c13 = ?" : vals.Add(T_fontname4.Text)
            sQL = sQL & ",c14 = ?" : vals.Add(T_fontname5.Text)
            sQL = sQL & ",c15 = ?" : vals.Add(T_fontname6.Text)

            sQL = sQL & ",c16 = ?" : vals.Add(T_common.Text)

            sQL += " where id = 1"

        End If
        coMm = New OleDb.OleDbCommand(sQL, coNn)
        For Each v As Object In vals : coMm.Parameters.AddWithValue("?", v) : Next
        coMm.ExecuteNonQuery()
        tB.Close() : coNn.Close()
        MsgBox("인쇄설정 변경저장 완료")
    End Sub

    Private Sub B_saveKFDA_Click(sender As System.Object, e As System.EventArgs) Handles B_saveKFDA.Click
        aa = InputBox("암호를 입력하십시요", "제품저장", "")
        If aa <> "873" Then Exit Sub
        coNn = New OleDb.OleDbConnection(Sql_L1) : coNn.Open()
        ' vals starts with the id; InsertRange below puts T_use0 and T_use1 in front of it to
        ' follow the order won, kfda, id.
        Dim vals As New List(Of Object) From {CDbl(T_Idkfda.Text)}
        sQL = "select * from kfda where id = ?"
        coMm = New OleDb.OleDbCommand(sQL, coNn)
        coMm.Parameters.AddWithValue("?", vals(0))
        tB = coMm.ExecuteReader : If tB.Read Then

            sQL = " update [kfda] set "
            sQL = sQL & " won = ?"
            sQL = sQL & ",kfda = ?"
            sQL = sQL & " where id = ?"
            vals.InsertRange(0, New Object() {T_use0.Text, T_use1.Text})

        End If
        coMm = New OleDb.OleDbCommand(sQL, coNn)
        For Each v As Object In vals : coMm.Parameters.AddWithValue("?", v) : Next
        coMm.ExecuteNonQuery()
        tB.Close()

        With g_kfda
            ' After saving, the grid and the three 1-based arrays are rebuilt from every kfda row
            ' so later grid clicks read the saved text. Table row n lands in grid row n - 1 and
            ' array slot n.
            .RowCount = 100
            ' These locals shadow the class fields inside the block and run on the still-open
            ' coNn.
            Dim sQL = "select * from kfda "
            Dim coMm = New OleDb.OleDbCommand(sQL, coNn)
            Dim tB = coMm.ExecuteReader : No_KFDA = 0
            While tB.Read()
                No_KFDA += 1 : KFDA_T(No_KFDA) = tB.Item("id")
                kFDA_N(No_KFDA) = tB.Item("won")
                KFDA_L(No_KFDA) = tB.Item("kfda")
                .Item(0, No_KFDA - 1).Value = KFDA_T(No_KFDA)
                .Item(1, No_KFDA - 1).Value = tB.Item("app")
                .Item(2, No_KFDA - 1).Value = kFDA_N(No_KFDA)
                .Item(3, No_KFDA - 1).Value = KFDA_L(No_KFDA)
            End While : tB.Close()
        End With
        coNn.Close()
        MsgBox("KFDA 사용기준 변경저장 완료")
    End Sub

    Private Sub B_RegistPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_RegistPro.Click
        aa = InputBox("암호를 입력하십시요", "제품 등록", "")
        If aa <> "873" Then Exit Sub
        coNn = New OleDb.OleDbConnection(Sql_L1) : coNn.Open()

        ' The highest id is read first, and the new product gets that id + 1 (57 becomes 58). With
        ' an empty table no row is read and nothing is inserted.
        sQL2 = "select id from code order by id desc"
        coMm = New OleDb.OleDbCommand(sQL2, coNn)
        tB = coMm.ExecuteReader : If tB.Read() Then
            Dim Lasid As Integer = tB.Item("id")
            Lasid += 1
            sQL2 = " insert into [code] ("
            sQL2 &= "id,pcode,kname,pname,code_s,code_m,company,caution,lot"
            ' [begin] is bracketed because BEGIN is an SQL keyword. Lasid, today's date
            ' (yyyy-MM-dd) and net 10 go into the text directly, and '-' fills the other fixed
            ' columns.
            sQL2 &= ",hno,huganame,[begin],net,history"
            sQL2 &= ") values ("


            sQL2 &= Lasid

            sQL2 &= ",'-'"
            sQL2 &= ",?"
            sQL2 &= ",?"
            sQL2 &= ",?"
            sQL2 &= ",?"
            sQL2 &= ",?"
            sQL2 &= ",'-'"
            sQL2 &= ",'-'"
            sQL2 &= ",?"
            sQL2 &= ",'-'"
            sQL2 &= ",'" & Format(Now, "yyyy-MM-dd") & "'"
            sQL2 &= ",10"
            sQL2 &= ",'-'"
            sQL2 &= ")"

            coMm = New OleDb.OleDbCommand(sQL2, coNn)
            ' Values follow the ? order: kname and pname both take T_newhuga1, then come code_s,
            ' code_m and company, and hno goes last through CDbl.
            coMm.Parameters.AddWithValue("?", T_newhuga1.Text)
            coMm.Parameters.AddWithValue("?", T_newhuga1.Text)
            coMm.Parameters.AddWithValue("?", T_newHuga2.Text)
            coMm.Parameters.AddWithValue("?", T_newHuga3.Text)
            coMm.Parameters.AddWithValue("?", T_newHuga5.Text)
            coMm.Parameters.AddWithValue("?", CDbl(T_newHuga4.Text))

            Dim r As Short = coMm.ExecuteNonQuery
            ' When no row is inserted, the SQL text that ran is shown.
            If r = 0 Then MsgBox(sQL2, MsgBoxStyle.Exclamation, "신제품 등록 실패")
        End If : tB.Close()
        coNn.Close()
        ss_main.SelectedIndex = 0
        Me.Cursor = Cursors.Default
        MsgBox("신제품 등록 완료")
    End Sub

    Private Sub B_registHuga_Click(sender As System.Object, e As System.EventArgs) Handles B_registHuga.Click
        aa = InputBox("암호를 입력하십시요", "허가 등록", "")
        If aa <> "873" Then Exit Sub
        coNn = New OleDb.OleDbConnection(Sql_L1) : coNn.Open()

        ' The row with the highest id supplies both the next id and the next hno; a last hno of
        ' 120 gives 121. + binds before &, so the sum is worked out before it joins the text.
        sQL2 = "select id,hno from huga order by id desc"
        coMm = New OleDb.OleDbCommand(sQL2, coNn)
        tB = coMm.ExecuteReader : If tB.Read Then
            Dim Lasid As Integer = tB.Item("id")
            Lasid += 1
            sQL2 = " insert into [huga] ("
            sQL2 &= "id,hno,huganame,ingre,use,code_m"
            sQL2 &= ") values ("
            sQL2 &= Lasid

            sQL2 &= "," & tB.Item("hno") + 1

            sQL2 &= ",?" 'huganame

            sQL2 &= ",'-'"
            sQL2 &= ",'-'"
            sQL2 &= ",?"
            sQL2 &= ")"

            coMm = New OleDb.OleDbCommand(sQL2, coNn)
            ' Values fill huganame and then code_m, in placeholder order.
            coMm.Parameters.AddWithValue("?", T_rHuga2.Text)
            coMm.Parameters.AddWithValue("?", T_rhuga3.Text)

            Dim r As Short = coMm.ExecuteNonQuery
            If r = 0 Then MsgBox(sQL2, MsgBoxStyle.Exclamation, "허가 등록 실패")
        End If : tB.Close()
        coNn.Close()

        ss_main.SelectedIndex = 0
        Me.Cursor = Cursors.Default
        MsgBox("허가 등록 완료")
    End Sub

    Private Sub T_searchHuga_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles T_searchHuga.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.Cursor = Cursors.WaitCursor
            coNn = New OleDb.OleDbConnection(Sql_L1) : coNn.Open()
            Dim n As Integer = 0
            sQL = "select * from huga where "

            ' The term is wrapped in % on both sides, so LIKE matches it anywhere in huganame.
            sQL &= " huganame like ?"

            sQL &= " order by hno desc"
            coMm = New OleDb.OleDbCommand(sQL, coNn)
            coMm.Parameters.AddWithValue("?", "%" & T_searchHuga.Text & "%")
            tB = coMm.ExecuteReader
            With L_product
                .Items.Clear()
                Dim sn As Long
                Do While tB.Read
                    ' The first column shows the id plus 50000 (id 37 shows 50037), and the third
                    ' column is a fixed label.
                    sn = 50000 + tB.Item("id")
                    Dim ITs() As String = {sn, tB.Item("huganame"), "품목신고", tB.Item("hno"), tB.Item("code_m")}
                    lvt = New ListViewItem(ITs)
                    .Items.Add(lvt)

                    ' n counts items already added, so the loop stops after the 201st item.
                    n += 1 : If n > 200 Then Exit Do
                Loop
            End With
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub T_code3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_code3.KeyPress
        If e.KeyChar = Chr(13) Then

            If Val(T_code3.Text) > 0 Then
                ' The quotient T_code3 / T_name3 is halved and rounded up for whole quotients: 10
                ' gives Int(5.5) = 5, and 11 gives 6. This matches A_Print drawing each text twice
                ' side by side. T_name3 must be a non-zero number.
                T_ncopy.Text = Int((Val(T_code3.Text) / Val(T_name3.Text) + 1) / 2)
            End If
        End If
    End Sub

    Private Sub B_Preview2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Preview2.Click
        Try
            ' Same steps as B_preview_Click, including the Pg_No reset.
            Pg_No = 0
            PrintPreviewDialog1.Document = docToPrint
            PrintPreviewDialog1.Width = 500
            PrintPreviewDialog1.Height = 700
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MsgBox("An error occurred while trying to load the document for Print Preview. ", , Me.Text)
        End Try
    End Sub


    Private Sub T_code3_TextChanged(sender As System.Object, e As System.EventArgs) Handles T_code3.TextChanged
    End Sub


End Class
