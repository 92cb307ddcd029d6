' Reads products and their permit records from an OleDb database into the form, derives additive
' label lines from the ingredient text, and writes edited records back. Read_Txt_Product and the
' list click handler fill the text boxes, then call Find_Kfda, which matches T_won0 against the
' kfda arrays loaded once in label_fac_Load and overwrites T_won1. CountLine and Print_MultiLine
' split text into lines of at most MaxT characters. The shared fields coNn, coMm, tB, sQL, hno, aa
' and CN are reused by every method, so each call opens its own connection and closes it before
' returning.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Partial Public Class label_fac
    ''' <summary>
    ''' Parses the comma-separated ingredients in T_won0 and writes one label line per matching kfda
    ''' entry into T_won1. Texts shorter than 2 characters only clear T_won1. Rows 1 to 4 of the
    ''' kfda arrays are skipped by the general search because rows 2, 3 and 4 are the labels for the
    ''' colour and oleoresin rules at the end.
    ''' </summary>
    Public Sub Find_Kfda()
        Dim No_L As Short
        Dim x_Kfda(300), STR_Kfda, XX As String
        Dim Is_comma, NN As Short
        Dim XL, x1, x2 As Short
        Dim xx1, xl1, xl2, i11, Fx As Short
        Dim xno, MX, MX_L, MX1, Mt_L, ichk As String
        STR_Kfda = ""
        xno = T_won0.Text : xl1 = Len(xno)
        If xl1 > 1 Then
            T_won1.Text = "" : No_L = 0 : aa = xno : XL = xl1
            ' Splits on commas into x_Kfda(1..No_L), trimmed and stripped of CR/LF. Example: "설탕,
            ' 정제수" (7 characters) has its comma at 3, which gives "설탕". The rest is " 정제수", which
            ' has no comma and gives "정제수", so No_L = 2. A trailing comma adds no empty entry.
            Do
                NN = 0 : No_L = No_L + 1
                For i = 1 To XL
                    If Mid(aa, i, 1) = "," Then x1 = i : NN = 1 : Exit For
                Next i
                If NN = 0 Then x1 = XL
                MX = Strings.Left(aa, x1)
                ichk = Replace(MX, ",", "") : ichk = Replace(ichk, vbCr, "") : ichk = Replace(ichk, vbLf, "")
                ichk = Trim(ichk)
                aa = Strings.Right(aa, XL - x1) : XL = Len(aa) : x_Kfda(No_L) = ichk '재료명
            Loop While XL >= 1

            For i = 5 To No_KFDA
                MX_L = kFDA_N(i) '성분명
                xl2 = Len(MX_L) : xx1 = 0
                ' Each kFDA_N entry is itself a comma-separated list of names, and xx1 turns to 1
                ' if any one of them matches.
                Do
                    Is_comma = 0
                    For k = 1 To xl2
                        If Mid(MX_L, k, 1) = "," Then x2 = k : Is_comma = 1 : Exit For
                    Next k
                    If Is_comma = 0 Then x2 = xl2
                    Mt_L = Strings.Left(MX_L, x2)
                    MX1 = Replace(Mt_L, ",", "")
                    MX1 = Trim(MX1)
                    MX_L = Strings.Right(MX_L, xl2 - x2) : xl2 = Len(MX_L)
                    ' Rows whose id is below 2 match as a case-insensitive substring of the whole
                    ' ingredient text. All other rows need a parsed ingredient exactly equal to
                    ' the name.
                    If KFDA_T(i) < 2 Then
                        If InStr(1, xno, MX1, vbTextCompare) > 0 Then xx1 = 1
                    Else
                        For i11 = 1 To No_L
                            If x_Kfda(i11) = MX1 Then xx1 = 1
                        Next
                    End If
                Loop While xl2 >= 1
                If xx1 = 1 Then STR_Kfda = STR_Kfda & "" & KFDA_L(i) & vbCrLf '검색된 식품첨가물의 품목번호
            Next
            Dim str1, str2 As String
            str1 = "" : str2 = ""
            ' Colour rule: an ingredient containing "색소" goes to str1 if it also contains "식용색소"
            ' or any digit 1 to 5. Fx sums InStr positions, so any hit makes it positive.
            ' Otherwise it goes to str2 unless it is exactly "카라멜색소". Entries listed below also go
            ' to str2.
            For i11 = 1 To No_L
                aa = x_Kfda(i11) : Fx = 0
                If InStr(1, aa, "색소", vbTextCompare) > 0 Then
                    Fx = Fx + InStr(1, aa, "식용색소", vbTextCompare)
                    Fx = Fx + InStr(1, aa, "1", vbTextCompare)
                    Fx = Fx + InStr(1, aa, "2", vbTextCompare)
                    Fx = Fx + InStr(1, aa, "3", vbTextCompare)
                    Fx = Fx + InStr(1, aa, "4", vbTextCompare)
                    Fx = Fx + InStr(1, aa, "5", vbTextCompare)
                    If Fx > 0 Then
                        str1 = str1 & aa & " "
                    Else
                        If aa <> "카라멜색소" Then str2 = str2 & aa & " "
                    End If
                End If
                If InStr(1, aa, "카로틴", vbTextCompare) > 0 Then str2 = str2 & aa & " "
                If aa = "루틴" Then str2 = str2 & aa & " "
                If aa = "카르민" Then str2 = str2 & aa & " "
                If aa = "수용성안나토" Then str2 = str2 & aa & " "
            Next
            If Len(str1) > 1 Then STR_Kfda = STR_Kfda & "" & str1 & KFDA_L(2) & vbCrLf
            If Len(str2) > 1 Then STR_Kfda = STR_Kfda & "" & str2 & KFDA_L(3) & vbCrLf

            ' Unlike the colour rule, this searches the raw T_won0 text, not the parsed entries.
            XX = InStr(1, xno, "올레오레진", vbTextCompare)
            If XX > 0 Then STR_Kfda = STR_Kfda & "" & KFDA_L(4) & vbCrLf
            T_won1.Text = STR_Kfda
        Else
            T_won1.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Resets the product and permit fields to their placeholder captions, with net defaulting to
    ''' 10, and empties the ingredient, use, caution and history boxes.
    ''' </summary>
    Public Sub Clr_txt()
        T_name0.Text = "제품명"
        T_name1.Text = "코드"
        T_name2.Text = "주코드"
        T_name3.Text = 10
        T_name4.Text = "회사명"
        T_name5.Text = ""

        T_name6.Text = "허가명"
        T_name7.Text = "주코드"
        T_name8.Text = "등록일"
        T_won0.Text = ""
        T_won1.Text = ""
        T_won2.Text = ""
        T_won5.Text = ""
    End Sub
    ''' <summary>
    ''' Counts into the shared CN how many lines strx takes when broken at CRLF or at MaxT
    ''' characters, and refreshes MaxT from T_maxT. Example: with MaxT = 20, 50 characters with no
    ''' CRLF split as 20, 20 and 10, so CN = 3. At most 101 passes run.
    ''' </summary>
    Public Sub CountLine(ByRef strx As String)
        Dim TUyao, TX As String
        Dim XC, Xc1, LN As Short

        TX = strx : MaxT = Val(T_maxT.Text) : XC = Len(TX) : CN = 0
        If XC > 1 Then
            Do : CN = CN + 1 : Xc1 = 0
                ' LN = i + 1 keeps the CRLF inside the current chunk. A chunk ending in CRLF is
                ' cut to MaxT only when it runs more than 6 past it.
                For i = 1 To XC : If Mid(TX, i, 2) = vbCrLf Then LN = i + 1 : Xc1 = 1 : Exit For
                Next i
                If Xc1 = 0 Then LN = XC
                If Xc1 = 1 And LN > MaxT + 6 Then LN = MaxT
                If Xc1 = 0 And LN > MaxT Then LN = MaxT

                TUyao = Strings.Left(TX, LN)

                TUyao = Replace(TUyao, vbCrLf, " ")
                TX = Strings.Right(TX, XC - LN) : XC = Len(TX)
            Loop While XC >= 1 And CN <= 100
        End If
    End Sub
    ''' <summary>
    ''' Loads a product row by id, then its permit row by the row's hno, and finally recomputes
    ''' T_won1 through Find_Kfda. This replaces the "use" text just read from the permit table.
    ''' </summary>
    Public Sub Read_Txt_Product(ByRef S_code As Integer)
        Clr_txt()
        coNn = New OleDbConnection(Sql_L1) : coNn.Open()
        sQL = "select * from code where id = " & S_code
        coMm = New OleDbCommand(sQL, coNn) : tB = coMm.ExecuteReader()
        If tB.Read() Then
            T_sn.Text = tB("id")
            T_name0.Text = tB("kname")
            T_name1.Text = tB("code_s")
            T_name2.Text = tB("code_m")
            T_ERP.Text = tB("pcode")
            ' Codes shorter than 2 characters show as "ERP", and a net below 1 shows as 1. T_code3
            ' copies the net for the lot history entry.
            If Len(T_ERP.Text) < 2 Then T_ERP.Text = "ERP"
            T_name3.Text = tB("net")
            If Val(T_name3.Text) < 1 Then T_name3.Text = 1
            T_code3.Text = T_name3.Text
            T_name4.Text = tB("company")
            hno = tB("hno")
            T_name5.Text = hno
            T_name8.Text = tB("begin")
            T_won2.Text = tB("caution")
            T_won5.Text = tB("history")
            T_newhuga1.Text = tB("kname")
            T_newHuga2.Text = "SK-"
            T_newHuga3.Text = tB("code_M")
            T_newHuga4.Text = tB("hno")
            T_newHuga5.Text = "-"
        End If : tB.Close()
        ' The permit table is joined on its hno column here, whereas the list click handler looks
        ' permit rows up by id.
        If hno > 0 Then
            sQL = "select * from huga where hno = " & hno
            coMm = New OleDbCommand(sQL, coNn) : tB = coMm.ExecuteReader()
            If tB.Read() Then
                Me.T_Hid.Text = tB("id")
                T_name6.Text = tB("huganame")
                T_name7.Text = tB("code_M")
                T_won0.Text = tB("ingre")
                T_won1.Text = tB("use")
            End If : tB.Close()
        Else
        End If
        Find_Kfda()
        coNn.Close()
    End Sub
    ''' <summary>
    ''' Draws TxX line by line at x = bx2, moving bmy down by 1.5 × Font_Size before each line. The
    ''' final bmy goes to T_bmy so the caller can continue below the block. At most 51 lines are
    ''' drawn.
    ''' </summary>
    Public Sub Print_MultiLine(ByVal TxX As String, ByVal bx2 As Integer, ByVal bmy As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim TuYao, TX As String
        Dim XC, LN As Short
        ft.Alignment = StringAlignment.Near
        Dim x0xx As Integer
        TX = TxX : XC = Len(TX) : CN = 0
        If XC > 1 Then
            Do : CN = CN + 1 : cK_Find = 0
                For i = 1 To XC : If Mid(TX, i, 2) = vbCrLf Then LN = i + 1 : cK_Find = 1 : Exit For
                Next i
                ' When a CRLF is found, the chunk is hard-cut at MaxT. The word-break search below
                ' then never runs, because LN is no longer above MaxT.
                If cK_Find = 1 And LN > MaxT Then LN = MaxT
                If cK_Find = 0 Then LN = XC

                ' Without a CRLF, the cut backs off to just before the last space at or before
                ' MaxT. Example: with MaxT = 10, "abc def ghij" has a space at 8, so "abc def" is
                ' drawn and " ghij" follows.
                If LN > MaxT Then
                    LN = MaxT
                    For x0xx = MaxT To 2 Step -1
                        If Mid(TX, x0xx, 1) = " " Then LN = x0xx - 1 : Exit For
                    Next x0xx
                End If
                TuYao = Strings.Left(TX, LN)
                TuYao = Replace(TuYao, vbCrLf, " ")
                bmy = bmy + (Font_Size * 1.5)
                CuX = bx2 : TxT = TuYao : e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, bmy, ft)
                TX = Strings.Right(TX, XC - LN) : XC = Len(TX)
            Loop While XC >= 1 And CN <= 50
        End If
        T_bmy.Text = bmy
    End Sub
    ''' <summary>
    ''' Places the form at the top-left of the screen and stamps the lot date (T_code1) and lot
    ''' number (T_code0) from the current time. It then loads the layout settings from SETV row 1
    ''' and the kfda table.
    ''' </summary>
    Private Sub label_fac_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ss_main.SelectedIndex = 0 : Me.Left = 0 : Me.Top = 0
        Clr_txt()
        T_code1.Text = Format(Now, "yyyy.MM.dd") : T_code0.Text = Format(Now, "yyMdd") '로트번호
        No_pro = 0
        Application.DoEvents() : Me.Cursor = Cursors.WaitCursor
        coNn = New OleDbConnection(Sql_L1) : coNn.Open()
        sQL = "select * from SETV where ID = 1"
        coMm = New OleDbCommand(sQL, coNn) : tB = coMm.ExecuteReader()
        If tB.Read() Then
            T_top0.Text = tB("n10") : T_left.Text = tB("n11") : T_plusleft.Text = tB("n12")
            T_maxT.Text = tB("n13") : T_maxT2.Text = tB("n14")

            T_top1.Text = tB("n15")
            t_top2.Text = tB("n16") : T_top3.Text = tB("n17")
            T_top4.Text = tB("n18") : T_top5.Text = tB("n19") : T_top6.Text = tB("n20")

            T_fontsize1.Text = tB("n21") : T_fontsize2.Text = tB("n22")
            T_fontsize3.Text = tB("n23") : T_fontsize4.Text = tB("n24") : T_fontsize5.Text = tB("n25")
            T_fontsize6.Text = tB("n26")
            ' A stored value of 1 means bold, and any other value clears the check.
            If tB("n27") = 1 Then ck_bold1.Checked = True Else ck_bold1.Checked = False
            If tB("n28") = 1 Then Ck_bold2.Checked = True Else Ck_bold2.Checked = False
            If tB("n29") = 1 Then Ck_bold3.Checked = True Else Ck_bold3.Checked = False
            T_fontname1.Text = tB("c10") : T_fontname2.Text = tB("c11")
            T_fontname3.Text = tB("c12") : T_fontname4.Text = tB("c13")
            T_fontname5.Text = tB("c14") : T_fontname6.Text = tB("c15")
            T_common.Text = tB("c16")
        End If : tB.Close()
        ' Fills the 1-based parallel arrays KFDA_T (id), kFDA_N (names) and KFDA_L (label) that
        ' Find_Kfda reads, and mirrors them in grid rows 0-based. The grid is preset to 100 rows,
        ' which bounds how many records can be shown.
        With Me.g_kfda
            .RowCount = 100
            Dim sQL1 As String = "select * from kfda "
            Dim coMm1 As New OleDbCommand(sQL1, coNn)
            Dim sdr1 As OleDbDataReader = coMm1.ExecuteReader
            No_KFDA = 0
            Do While sdr1.Read
                No_KFDA = No_KFDA + 1
                KFDA_T(No_KFDA) = sdr1("id")
                kFDA_N(No_KFDA) = sdr1("won")
                KFDA_L(No_KFDA) = sdr1("kfda")
                .Item(0, No_KFDA - 1).Value = KFDA_T(No_KFDA)
                .Item(1, No_KFDA - 1).Value = sdr1("app")
                .Item(2, No_KFDA - 1).Value = kFDA_N(No_KFDA)
                .Item(3, No_KFDA - 1).Value = KFDA_L(No_KFDA)
            Loop
            sdr1.Close()

        End With
        coNn.Close() : Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' On Enter, searches code rows whose name or either code contains the typed text, newest hno
    ''' first. On Error Resume Next makes a failing statement be skipped rather than stop the
    ''' handler.
    ''' </summary>
    Private Sub T_search_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_search.KeyPress
        On Error Resume Next
        If e.KeyChar = Chr(13) Then
            Me.Cursor = Cursors.WaitCursor
            coNn = New OleDbConnection(Sql_L1) : coNn.Open()
            Dim S1, S2, S3 As String
            Dim XX As Integer : XX = 0 : sN = 0
            sQL = "select * from code where " & " kname like ? or code_s like ? or code_m like ?"
            sQL = sQL & " order by hno desc"
            coMm = New OleDbCommand(sQL, coNn)
            ' OleDb binds "?" placeholders by position, so the three values follow the order of
            ' the three LIKE clauses.
            coMm.Parameters.AddWithValue("?", "%" & Me.T_search.Text & "%")
            coMm.Parameters.AddWithValue("?", "%" & Me.T_search.Text & "%")
            coMm.Parameters.AddWithValue("?", "%" & Me.T_search.Text & "%")
            tB = coMm.ExecuteReader()
            With Me.L_product
                .Items.Clear()
                Do While tB.Read()
                    ' Display columns: the first 10 characters of the name with spaces removed and
                    ' "후레바" replaced, plus the last 9 characters of each code.
                    S1 = Strings.Left(tB("kname"), 10) : S1 = Replace(S1, " ", "") : S1 = Replace(S1, "후레바", "향 ")
                    S2 = Strings.Right(tB("code_s"), 9) : S3 = Strings.Right(tB("code_m"), 9)
                    Dim str() As String = {tB("id"), S1, S2, tB("hno"), S3, tB("company")}
                    Me.lvt = New ListViewItem(str) : .Items.Add(lvt) : XX = XX + 1
                    ' Stops after the 201st row has been added.
                    If XX > 200 Then Exit Do
                Loop
            End With
            tB.Close() : coNn.Close()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads the id in the clicked row's first column. Values below 50000 are product ids. Larger
    ''' values, minus 50000, are permit ids, which are loaded directly without any product row.
    ''' </summary>
    Private Sub L_product_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles L_product.MouseClick
        Me.Cursor = Cursors.WaitCursor
        Dim Idx As ListViewItem
        Idx = L_product.GetItemAt(e.X, e.Y)
        Dim sID As Long : sID = Idx.Text
        If sID < 50000 Then
            ' Read_Txt_Product starts with Clr_txt, so the id written to T_name0 here is replaced
            ' by the loaded name.
            Me.T_name0.Text = sID : Read_Txt_Product(sID)
        Else
            hno = sID - 50000
            If hno > 0 Then
                coNn = New OleDbConnection(Sql_L1) : coNn.Open()
                sQL = "select * from huga where id = " & hno
                coMm = New OleDbCommand(sQL, coNn) : tB = coMm.ExecuteReader()
                If tB.Read() Then
                    T_Hid.Text = tB("id")
                    T_name6.Text = tB("huganame")
                    T_name5.Text = tB("hno")
                    T_name7.Text = tB("code_M")
                    T_won0.Text = tB("ingre")
                    T_won1.Text = tB("use")
                    T_newhuga1.Text = tB("huganame")
                    T_newHuga2.Text = "SK-"
                    T_newHuga3.Text = tB("code_M")
                    T_newHuga4.Text = tB("hno")
                    T_newHuga5.Text = "-"
                End If : tB.Close()
                coNn.Close()
                Find_Kfda()
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Asks for a fixed code, and only if the current T_sn row exists builds an UPDATE of the
    ''' editable product fields. The list order of prm must match the order of the "?" placeholders.
    ''' </summary>
    Private Sub B_save_p_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_save_p.Click
        aa = InputBox("암호를 입력하십시요", "제품저장", "")
        If aa <> "873" Then Exit Sub
        coNn = New OleDbConnection(Sql_L1) : coNn.Open()
        Dim prm As New List(Of Object)
        sQL = "select * from code where id = ?" : prm.Add(Val(Me.T_sn.Text))
        coMm = New OleDbCommand(sQL, coNn)
        For Each v As Object In prm : coMm.Parameters.AddWithValue("?", v) : Next
        tB = coMm.ExecuteReader()
        If tB.Read() Then
            prm = New List(Of Object)
            sQL = " update [code] set "
            sQL = sQL & " kname = ?" : prm.Add(Me.T_name0.Text)
            sQL = sQL & ",code_s = ?" : prm.Add(Me.T_name1.Text)
            ' Brackets quote column names that could clash with SQL keywords.
            sQL = sQL & ",[begin] = ?" : prm.Add(Me.T_name8.Text)
            sQL = sQL & ",company = ?" : prm.Add(Me.T_name4.Text)
            sQL = sQL & ",code_M = ?" : prm.Add(Me.T_name2.Text)
            sQL = sQL & ",[net] = ?" : prm.Add(Val(Me.T_name3.Text))
            sQL = sQL & ",[Caution] = ?" : prm.Add(Me.T_won2.Text)
            sQL = sQL & " where id = ?" : prm.Add(Val(Me.T_sn.Text))
        End If
        coMm = New OleDbCommand(sQL, coNn)
        For Each v As Object In prm : coMm.Parameters.AddWithValue("?", v) : Next
        coMm.ExecuteNonQuery()
        tB.Close() : coNn.Close() : MsgBox("변경저장 완료")
    End Sub

    ''' <summary>
    ''' Same pattern for the permit row in T_Hid: it saves the name, code and ingredient text, but
    ''' not the use text in T_won1.
    ''' </summary>
    Private Sub B_save_H_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_save_H.Click
        aa = InputBox("암호를 입력하십시요", "허가 변경저장", "")
        If aa <> "873" Then Exit Sub
        coNn = New OleDbConnection(Sql_L1) : coNn.Open()
        Dim prm As New List(Of Object)
        sQL = "select * from huga where id = ?" : prm.Add(Val(T_Hid.Text))
        coMm = New OleDbCommand(sQL, coNn)
        For Each v As Object In prm : coMm.Parameters.AddWithValue("?", v) : Next
        tB = coMm.ExecuteReader()
        If tB.Read() Then
            prm = New List(Of Object)
            sQL = " update [huga] set "
            sQL = sQL & " huganame = ?" : prm.Add(Me.T_name6.Text)
            sQL = sQL & ",code_M = ?" : prm.Add(Me.T_name7.Text)
            sQL = sQL & ",[ingre] = ?" : prm.Add(Me.T_won0.Text)
            sQL = sQL & " where id = ?" : prm.Add(Val(Me.T_Hid.Text))
        End If
        coMm = New OleDbCommand(sQL, coNn)
        For Each v As Object In prm : coMm.Parameters.AddWithValue("?", v) : Next
        coMm.ExecuteNonQuery()
        tB.Close() : coNn.Close() : MsgBox("품목신고 내용 변경저장 완료")
    End Sub

    ''' <summary>
    ''' Prepends a history entry made of the lot number, the lot date and the net in parentheses to
    ''' T_won5, and saves the whole history back to the product row. Newer lots appear first.
    ''' </summary>
    Private Sub B_save_Lot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        coNn = New OleDbConnection(Sql_L1) : coNn.Open()
        Dim prm As New List(Of Object)
        sQL = "select * from code where id = ?" : prm.Add(Val(Me.T_sn.Text))
        coMm = New OleDbCommand(sQL, coNn)
        For Each v As Object In prm : coMm.Parameters.AddWithValue("?", v) : Next
        tB = coMm.ExecuteReader()
        If tB.Read() Then
            Me.T_won5.Text = " ■ " & Me.T_code0.Text & " : " & Me.T_code1.Text & " (" & Me.T_code3.Text & ") " & T_won5.Text
            prm = New List(Of Object)
            sQL = " update [code] set "
            sQL = sQL & " history = ?" : prm.Add(Me.T_won5.Text)
            sQL = sQL & " where id = ?" : prm.Add(Val(Me.T_sn.Text))
        End If
        coMm = New OleDbCommand(sQL, coNn)
        For Each v As Object In prm : coMm.Parameters.AddWithValue("?", v) : Next
        coMm.ExecuteNonQuery()
        tB.Close() : coNn.Close()
    End Sub

End Class
