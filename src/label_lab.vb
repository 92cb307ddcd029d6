' Lays out and prints small labels, up to 14 positions per sheet, from a list of entries that each
' hold a name, a code and a storage text. Entries come from one table of a Jet (Access) database
' through Read_sample, picked by three team buttons, or from edits in the grid. They are kept in
' the Sname, Scode and Storage arrays at indices 1 to 50. The layout is loaded from a
' pipe-separated settings file on Load and written back by B_save. Lstart, Llast and OP_mini
' choose which sheet positions are used and whether labels run in one or two columns. Re_Text and
' Re_Pset refresh the grid and position panels after each change, and A_Print draws the page.
Imports System.IO
Imports System.Data.OleDb
Public Class label_lab
    Dim coNn As OleDbConnection
    Dim sQL As String

    Dim coMm As OleDbCommand
    Dim tB As OleDbDataReader

    Dim Sql_L1 As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + main.DB_dir2 + "sample.mdb" + ";" + "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
    ''' <summary>
    ''' Shared entry arrays, used from index 1. Read_sample, the clear and fill buttons, and grid
    ''' edits write them. Re_Text shows them and A_Print prints them. B_clear2 reads up to index 50
    ''' + K_Row - 1, which is why they are sized well above 50.
    ''' </summary>
    Dim Sname(150), Scode(150), Storage(150) As Object
    Dim S_team As String
    ''' <summary>
    ''' First and last sheet positions (1 to 14) to print. Re_Text, Re_Pset and A_Print each reload
    ''' them from T_first and T_last with Val, so a non-numeric box counts as 0.
    ''' </summary>
    Public Llast, Lstart As Integer
    ''' <summary>
    ''' 0 means one column of labels (positions 1 to 5 by default in Re_Option); any other value
    ''' means the two-column layout with positions 1 to 14.
    ''' </summary>
    Dim OP_mini As Integer
    Dim rstr, gstr As String
    Dim i, j As Integer
    Public No_Printed, Pg_No As Integer
    ''' <summary>
    ''' Declared WithEvents so A_Print's Handles clause receives its PrintPage event. Both preview
    ''' and print use this one document.
    ''' </summary>
    WithEvents docToPrint As New Printing.PrintDocument
    Private Sub label_lab_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim STRl As String
        Dim pa(6, 6) As Int16
        Dim cel(6, 6) As String

        Me.Left = 0
        Me.Top = 0
        OP_mini = 1
        ' This text is what A_Print draws as the fourth (date) line.
        T_year.Text = Format(Now, "yyyy.MM")
        STRl = "c:\frims\Frims.txt"

        ' Any error from here on, such as a missing file, a short settings part or a non-numeric
        ' field, jumps to L0. Text boxes assigned before the error keep their new values and the
        ' rest keep their designer values.
        On Error GoTo L0

        Using aFile As StreamReader = File.OpenText(STRl)
            ' Each ReadLine overwrites main.MultiText, so only the file's last line is parsed.
            Do While aFile.Peek >= 0
                main.MultiText = aFile.ReadLine()
            Loop
        End Using

        ' The settings line is split on "|" into parts, and part j fills column j of pa and cel.
        ' Within a part, fields 1 to 3 are numbers and fields 4 and 5 are a font name and an
        ' alignment text. Parts of 3 characters or fewer, such as the empty piece after the
        ' trailing "|", are skipped.
        If Len(main.MultiText) > 2 Then
            Dim ch() As String = Split(main.MultiText, "|")
            For j = 0 To ch.Length - 1
                If Len(ch(j)) > 3 Then
                    Dim cx() As String = Split(ch(j), ",")
                    ' pa is Int16, so each numeric field is converted on assignment; a non-numeric
                    ' field raises an error and ends parsing at L0.
                    If cx.Length > -1 Then pa(1, j) = cx(0)
                    If cx.Length > 0 Then pa(2, j) = cx(1)
                    If cx.Length > 1 Then pa(3, j) = cx(2)
                    If cx.Length > 2 Then cel(1, j) = cx(3)
                    If cx.Length > 3 Then cel(2, j) = cx(4)

                End If
            Next
        End If

        T_top.Text = pa(1, 0)
        T_left.Text = pa(2, 0)

        ' Part 1's first field replaces the value just set from part 0. B_save writes T_left into
        ' both places, so after a save they are equal.
        T_left.Text = pa(1, 1)
        T_leftplus.Text = pa(2, 1)

        T_topCell1.Text = pa(1, 2)
        T_fontsize1.Text = pa(2, 2)
        T_fontname1.Text = cel(1, 2)
        T_align1.Text = cel(2, 2)

        T_topCell2.Text = pa(1, 3)
        T_fontsize2.Text = pa(2, 3)
        T_fontname2.Text = cel(1, 3)
        T_align2.Text = cel(2, 3)

        T_topCell3.Text = pa(1, 4)
        T_Fontsize3.Text = pa(2, 4)
        t_fontname3.Text = cel(1, 4)
        T_align3.Text = cel(2, 4)

        T_topcell4.Text = pa(1, 5)
        T_fontsize4.Text = pa(2, 5)
        T_fontname4.Text = cel(1, 5)
        T_align4.Text = cel(2, 5)

        If pa(3, 2) = 1 Then
            Ck_bold1.Checked = True
        Else
            Ck_bold1.Checked = False
        End If

        If pa(3, 3) = 1 Then
            Ck_bold2.Checked = True
        Else
            Ck_bold2.Checked = False
        End If

        If pa(3, 4) = 1 Then
            Ck_bold3.Checked = True
        Else
            Ck_bold3.Checked = False
        End If

        If pa(3, 5) = 1 Then
            Ck_date.Checked = True
        Else
            Ck_date.Checked = False
        End If

L0:
        ' Re_Text fills rows only up to the RowCount in effect when it runs. Rows added by the
        ' next line stay empty until the following Re_Text.
        Re_Text()
        G_list.RowCount = 50
    End Sub

    ''' <summary>
    ''' Loads a team's entries from the table named by s_team. The cursor is reset here because the
    ''' team buttons set a wait cursor before calling. Fields are read as Object, so a database null
    ''' is stored as it is and passed on to Re_Text and A_Print.
    ''' </summary>
    Public Sub Read_sample(ByRef s_team As String)
        coNn = New OleDbConnection(Sql_L1)
        coNn.Open()

        Dim coMm As OleDbCommand
        ' Doubling any "]" keeps the whole name inside one bracketed identifier. Rows come newest
        ' id first, so entry 1 is the row with the highest id.
        Dim sQL As String = "select name,code1,storage from [" & Replace(s_team, "]", "]]") & "] order by id desc "

        coMm = New OleDbCommand(sQL, coNn)

        Dim TB2 As OleDbDataReader = coMm.ExecuteReader

        i = 0
        ' At most 49 rows are loaded, into entries 1 to 49. Entries above the last row read are
        ' cleared up to entry 50, so none is left from an earlier, longer list.
        Do Until Not (TB2.Read() And i < 49)
            i = i + 1
            Scode(i) = TB2.Item("code1")
            Sname(i) = TB2.Item("name")
            Storage(i) = TB2.Item("storage")
            ' Common abbreviations in names are spelled out before display and printing. For
            ' example, "Van. Fla." becomes "Van. Flavor".
            Sname(i) = Replace((Sname(i)), "Fla.", "Flavor")
            Sname(i) = Replace((Sname(i)), "Ess.", "Essence")
            Sname(i) = Replace((Sname(i)), "Ext.", "Extract")
            Sname(i) = Replace((Sname(i)), "Pow.", "Powder")
            Sname(i) = Replace((Sname(i)), "Comp.", "Compound")
        Loop
        For j = i + 1 To 50
            Scode(j) = ""
            Sname(j) = ""
            Storage(j) = ""
        Next j
        TB2.Close()
        coNn.Close()
        Cursor = Cursors.Default
    End Sub
    Sub set_clr()
    End Sub

    ''' <summary>
    ''' Copies rows of main's arrays for set sX into grid columns 0 to 4, starting at grid row
    ''' main.yTy. For example, with yTy = 2, item 1 goes to row 2 and item 3 to row 4. W_Cost is
    ''' indexed by item only, not by set.
    ''' </summary>
    Sub Dis_List(ByRef sX As Short)   ' 견적내용 리스트로 디스플레이
        Dim td As Integer
        Dim i_g As Short
        With G_list
            td = 0
            For i_g = 1 To main.M_wonNo(sX)
                td = i_g - 1 + main.yTy
                .Item(0, td).Value = main.W_iN(sX, i_g)
                .Item(1, td).Value = main.W_Add(sX, i_g)
                .Item(2, td).Value = main.W_Add2(sX, i_g)
                .Item(3, td).Value = main.W_Cost(i_g)
                .Item(4, td).Value = main.Cw_Cost(sX, i_g)
            Next i_g
        End With

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rewrites grid row i-1 with its number and entry i for i from 1 to RowCount-1, so grid rows
    ''' always mirror the arrays. It then shades the 14 position panels. A panel is white only when
    ''' its position lies in Lstart..Llast. For example, with first 3 and last 5, only panels 3, 4
    ''' and 5 are white.
    ''' </summary>
    Private Sub Re_Text()
        Dim c_start As Integer
        With G_list
            For i = 1 To G_list.RowCount - 1
                .Item(0, i - 1).Value = i
                .Item(1, i - 1).Value = Sname(i)
                .Item(2, i - 1).Value = Scode(i)
                .Item(3, i - 1).Value = Storage(i)
            Next
        End With

        Lstart = Val(T_first.Text)
        Llast = Val(T_last.Text)
        c_start = Val(T_Sstart.Text) - 1

        If Lstart > 1 Or Llast < 1 Then
            PL1.BackColor = Color.Gray
        Else
            PL1.BackColor = Color.White
        End If

        If Lstart > 2 Or Llast < 2 Then
            Pl2.BackColor = Color.Gray
        Else
            Pl2.BackColor = Color.White
        End If

        If Lstart > 3 Or Llast < 3 Then
            Pl3.BackColor = Color.Gray
        Else
            Pl3.BackColor = Color.White
        End If

        If Lstart > 4 Or Llast < 4 Then
            Pl4.BackColor = Color.Gray
        Else
            Pl4.BackColor = Color.White
        End If

        If Lstart > 5 Or Llast < 5 Then
            Pl5.BackColor = Color.Gray
        Else
            Pl5.BackColor = Color.White
        End If

        If Lstart > 6 Or Llast < 6 Then
            Pl6.BackColor = Color.Gray
        Else
            Pl6.BackColor = Color.White
        End If

        If Lstart > 7 Or Llast < 7 Then
            pl7.BackColor = Color.Gray
        Else
            pl7.BackColor = Color.White
        End If

        If Lstart > 8 Or Llast < 8 Then
            pl8.BackColor = Color.Gray
        Else
            pl8.BackColor = Color.White
        End If

        If Lstart > 9 Or Llast < 9 Then
            pl9.BackColor = Color.Gray
        Else
            pl9.BackColor = Color.White
        End If

        If Lstart > 10 Or Llast < 10 Then
            pl10.BackColor = Color.Gray
        Else
            pl10.BackColor = Color.White
        End If

        If Lstart > 11 Or Llast < 11 Then
            pl11.BackColor = Color.Gray
        Else
            pl11.BackColor = Color.White
        End If

        If Lstart > 12 Or Llast < 12 Then
            pl12.BackColor = Color.Gray
        Else
            pl12.BackColor = Color.White
        End If

        If Lstart > 13 Or Llast < 13 Then
            pl13.BackColor = Color.Gray
        Else
            pl13.BackColor = Color.White
        End If

        If Lstart > 14 Or Llast < 14 Then
            pl14.BackColor = Color.Gray
        Else
            pl14.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Same panel shading as Re_Text, without touching the grid. It also sets the radio buttons
    ''' from OP_mini so they match the layout chosen by a team button.
    ''' </summary>
    Private Sub Re_Pset()
        Dim c_start As Integer

        Lstart = Val(T_first.Text)
        Llast = Val(T_last.Text)
        c_start = Val(T_Sstart.Text) - 1

        If Lstart > 1 Or Llast < 1 Then
            PL1.BackColor = Color.Gray
        Else
            PL1.BackColor = Color.White
        End If

        If Lstart > 2 Or Llast < 2 Then
            Pl2.BackColor = Color.Gray
        Else
            Pl2.BackColor = Color.White
        End If

        If Lstart > 3 Or Llast < 3 Then
            Pl3.BackColor = Color.Gray
        Else
            Pl3.BackColor = Color.White
        End If

        If Lstart > 4 Or Llast < 4 Then
            Pl4.BackColor = Color.Gray
        Else
            Pl4.BackColor = Color.White
        End If

        If Lstart > 5 Or Llast < 5 Then
            Pl5.BackColor = Color.Gray
        Else
            Pl5.BackColor = Color.White
        End If

        If Lstart > 6 Or Llast < 6 Then
            Pl6.BackColor = Color.Gray
        Else
            Pl6.BackColor = Color.White
        End If

        If Lstart > 7 Or Llast < 7 Then
            pl7.BackColor = Color.Gray
        Else
            pl7.BackColor = Color.White
        End If

        If Lstart > 8 Or Llast < 8 Then
            pl8.BackColor = Color.Gray
        Else
            pl8.BackColor = Color.White
        End If

        If Lstart > 9 Or Llast < 9 Then
            pl9.BackColor = Color.Gray
        Else
            pl9.BackColor = Color.White
        End If

        If Lstart > 10 Or Llast < 10 Then
            pl10.BackColor = Color.Gray
        Else
            pl10.BackColor = Color.White
        End If

        If Lstart > 11 Or Llast < 11 Then
            pl11.BackColor = Color.Gray
        Else
            pl11.BackColor = Color.White
        End If

        If Lstart > 12 Or Llast < 12 Then
            pl12.BackColor = Color.Gray
        Else
            pl12.BackColor = Color.White
        End If

        If Lstart > 13 Or Llast < 13 Then
            pl13.BackColor = Color.Gray
        Else
            pl13.BackColor = Color.White
        End If

        If Lstart > 14 Or Llast < 14 Then
            pl14.BackColor = Color.Gray
        Else
            pl14.BackColor = Color.White
        End If

        If OP_mini = 1 Then
            Op_mini1.Checked = True
        Else
            OP_mini2.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' One handler serves five buttons and picks the action from the lower-cased control name.
    ''' Renaming a button means changing its Case string too. Every branch ends by resetting the
    ''' position range for the current layout and refreshing panels and grid.
    ''' </summary>
    Private Sub B_team1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_team1.Click, B_team3.Click, B_team6.Click, B_clear2.Click, B_Clear.Click
        Cursor = Cursors.WaitCursor
        Select Case LCase(sender.name)
            Case "b_clear"
                OP_mini = 1
                ' With 15 rows, Re_Text shows entries 1 to 14, one for each sheet position.
                G_list.RowCount = 15
                For i = 1 To 50
                    Scode(i) = ""
                    Sname(i) = ""
                    Storage(i) = ""
                Next i
            Case "b_clear2"
                ' Shifts the list up so the clicked entry (main.K_Row) becomes entry 1. For
                ' example, with K_Row = 4, entry 1 receives entry 4 and entry 2 receives entry 5.
                ' Entries 51 and above move down too, so with K_Row above 1 the arrays' upper
                ' entries fill the tail.
                For i = 1 To 50
                    Scode(i) = Scode(i + main.K_Row - 1)
                    Sname(i) = Sname(i + main.K_Row - 1)
                    Storage(i) = Storage(i + main.K_Row - 1)
                Next i
            Case "b_team1"
                ' Only this team uses the single-column layout.
                OP_mini = 0
                G_list.RowCount = 50
                S_team = "sweet"
                Read_sample(S_team)
            Case "b_team3"
                OP_mini = 1
                G_list.RowCount = 50
                S_team = "savory"
                Read_sample(S_team)
            Case "b_team6"
                OP_mini = 1
                G_list.RowCount = 50
                S_team = "fragrance"
                Read_sample(S_team)
        End Select

        Re_Option()
        Re_Pset()
        Re_Text()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Resets the position range to the full range for the layout: 1 to 5 for one column, 1 to 14
    ''' for two.
    ''' </summary>
    Sub Re_Option()
        If OP_mini = 0 Then
            T_first.Text = 1
            T_last.Text = 5
        Else
            T_first.Text = 1
            T_last.Text = 14
        End If
        Re_Pset()
    End Sub

    ''' <summary>
    ''' A start button sets the first position. It also raises the last position when needed so that
    ''' first never exceeds last. For example, bs6 with last 4 gives first 6 and last 6.
    ''' </summary>
    Private Sub Bs8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bs7.Click, Bs8.Click, bs12.Click, bs13.Click, bs14.Click, bs5.Click, bs6.Click, bs2.Click, BS1.Click, Bs9.Click, bs4.Click, Bs10.Click, Bs11.Click, bs3.Click
        Select Case LCase(sender.name)
            Case "bs1"
                T_first.Text = 1
                If Val(T_last.Text) < 1 Then T_last.Text = 1
            Case "bs2"
                T_first.Text = 2
                If Val(T_last.Text) < 2 Then T_last.Text = 2
            Case "bs3"
                T_first.Text = 3
                If Val(T_last.Text) < 3 Then T_last.Text = 3
            Case "bs4"
                T_first.Text = 4
                If Val(T_last.Text) < 4 Then T_last.Text = 4
            Case "bs5"
                T_first.Text = 5
                If Val(T_last.Text) < 5 Then T_last.Text = 5
            Case "bs6"
                T_first.Text = 6
                If Val(T_last.Text) < 6 Then T_last.Text = 6
            Case "bs7"
                T_first.Text = 7
                If Val(T_last.Text) < 7 Then T_last.Text = 7
            Case "bs8"
                T_first.Text = 8
                If Val(T_last.Text) < 8 Then T_last.Text = 8
            Case "bs9"
                T_first.Text = 9
                If Val(T_last.Text) < 9 Then T_last.Text = 9
            Case "bs10"
                T_first.Text = 10
                If Val(T_last.Text) < 10 Then T_last.Text = 10
            Case "bs11"
                T_first.Text = 11
                If Val(T_last.Text) < 11 Then T_last.Text = 11
            Case "bs12"
                T_first.Text = 12
                If Val(T_last.Text) < 12 Then T_last.Text = 12
            Case "bs13"
                T_first.Text = 13
                If Val(T_last.Text) < 13 Then T_last.Text = 13
            Case "bs14"
                T_first.Text = 14
                If Val(T_last.Text) < 14 Then T_last.Text = 14
        End Select

        Re_Pset()
    End Sub

    ''' <summary>
    ''' Mirror of the start buttons: sets the last position and lowers the first when needed. For
    ''' example, be3 with first 5 gives first 3 and last 3.
    ''' </summary>
    Private Sub be1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles be7.Click, be1.Click, Be8.Click, be4.Click, Be9.Click, be11.Click, be10.Click, Be12.Click, Be13.Click, Be14.Click, be6.Click, be5.Click, be2.Click, be3.Click
        Select Case LCase(sender.name)
            Case "be1"
                T_last.Text = 1
                If Val(T_first.Text) > 1 Then T_first.Text = 1
            Case "be2"
                T_last.Text = 2
                If Val(T_first.Text) > 2 Then T_first.Text = 2
            Case "be3"
                T_last.Text = 3
                If Val(T_first.Text) > 3 Then T_first.Text = 3
            Case "be4"
                T_last.Text = 4
                If Val(T_first.Text) > 4 Then T_first.Text = 4
            Case "be5"
                T_last.Text = 5
                If Val(T_first.Text) > 5 Then T_first.Text = 5
            Case "be6"
                T_last.Text = 6
                If Val(T_first.Text) > 6 Then T_first.Text = 6
            Case "be7"
                T_last.Text = 7
                If Val(T_first.Text) > 7 Then T_first.Text = 7
            Case "be8"
                T_last.Text = 8
                If Val(T_first.Text) > 8 Then T_first.Text = 8
            Case "be9"
                T_last.Text = 9
                If Val(T_first.Text) > 9 Then T_first.Text = 9
            Case "be10"
                T_last.Text = 10
                If Val(T_first.Text) > 10 Then T_first.Text = 10
            Case "be11"
                T_last.Text = 11
                If Val(T_first.Text) > 11 Then T_first.Text = 11
            Case "be12"
                T_last.Text = 12
                If Val(T_first.Text) > 12 Then T_first.Text = 12
            Case "be13"
                T_last.Text = 13
                If Val(T_first.Text) > 13 Then T_first.Text = 13
            Case "be14"
                T_last.Text = 14
                If Val(T_first.Text) > 14 Then T_first.Text = 14
        End Select

        Re_Pset()
    End Sub

    Private Sub B_Preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Preview.Click
        Try
            ' Resetting Pg_No before each preview or print gives every run the same starting page
            ' count.
            Pg_No = 0
            PrintPreviewDialog1.Document = docToPrint
            PrintPreviewDialog1.Width = 500
            PrintPreviewDialog1.Height = 700
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception

            MsgBox("An error occurred while trying to load the document for Print Preview. ", , Me.Text)
        End Try
    End Sub

    Private Sub B_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Print.Click
        Dim result As DialogResult
        Pg_No = 0
        ' The page range the user picks is not read by A_Print; the document always produces one
        ' page because HasMorePages is never set.
        PrintDialog1.AllowSomePages = True
        PrintDialog1.ShowHelp = True
        PrintDialog1.Document = docToPrint
        result = PrintDialog1.ShowDialog
        If (result = DialogResult.OK) Then
            docToPrint.PrintController = New Printing.StandardPrintController ' a preview leaves its own controller here
            docToPrint.Print()
        End If
    End Sub

    ''' <summary>
    ''' Draws one sheet. Sheet position i_j in Lstart..Llast prints entry i_j - Lstart + 1, so the
    ''' first used position always takes entry 1. For example, with Lstart 3, position 3 prints
    ''' entry 1 and position 4 prints entry 2. Each label has four lines (name, code, storage,
    ''' date), and each line has its own top offset, font, size, bold flag and alignment.
    ''' </summary>
    Public Sub A_Print(ByVal sender As Object, _
      ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
      Handles docToPrint.PrintPage
        Dim ix_left As Object
        Dim i_j As Integer
        Dim ict, outty, outtx, pTx As Single
        Dim c_start, os_k, os_c, os_y As Short
        Dim ch_left As String
        Dim Col_no As Short = 0

        Lstart = Val(T_first.Text)
        Llast = Val(T_last.Text)
        c_start = Val(T_Sstart.Text) - 1

        For i_j = 1 To 14
            ' main.iX is refreshed only from Lstart on. Positions below Lstart are skipped by the
            ' range test anyway.
            If i_j >= Lstart Then main.iX = Len(Sname(i_j - Lstart + 1)) + Len(Scode(i_j - Lstart + 1)) + Len(Storage(i_j - Lstart + 1))

            ' A position is skipped when it lies outside Lstart..Llast, or when the entry it prints
            ' holds fewer than 2 characters across name, code and storage together.
            If i_j < Lstart Or i_j > Llast Or main.iX < 2 Then
            Else
                ' In the single-column layout every label sits in column 0 and moves down one row
                ' height per position. Position 1 is at row 0 and position 5 at row 4.
                If OP_mini = 0 Then
                    Col_no = 0
                    os_k = i_j - 1
                Else
                    ' Two-column layout. Odd positions get Col_no 0 (left column) and even
                    ' positions get 1 (right column). os_k is the row, (i_j-1)\2. For i_j=4:
                    ' Int(2)*2-4+1 = 1 and os_k = 2-1 = 1, so with height 40 and leftplus 85 the
                    ' label moves 40*cTc down and 85*cTc right.
                    Col_no = Int(i_j / 2) * 2 - i_j + 1
                    os_k = Int(i_j / 2) - Col_no

                End If

                ' Every measurement from the form is multiplied by cTc before drawing. Val gives 0
                ' for non-numeric text, but CDbl and CInt below raise an error on it.
                os_y = Val(T_height.Text) * os_k * cTc
                os_c = Val(T_leftplus.Text) * Col_no * cTc
                ix_left = CDbl(T_left.Text) * cTc

                ict = CDbl(T_top.Text) * cTc
                Font_Name = T_fontname1.Text
                Font_Size = CInt(T_fontsize1.Text)

                If Ck_bold1.Checked Then
                    printFont = New Font(Font_Name, Font_Size, FontStyle.Bold)
                Else
                    printFont = New Font(Font_Name, Font_Size)
                End If

                ' The first character of the alignment box selects Near, Center or Far alignment
                ' and the x shift pTx within the column. With leftplus 85, Center shifts (85-10)/2
                ' = 37.5 and Far shifts 85-14 = 71, each times cTc. Text matching no case keeps
                ' the previous line's pTx and alignment.
                ch_left = Strings.Left(T_align1.Text, 1)
                Select Case ch_left
                    Case "좌", "왼"
                        pTx = 0
                        ft.Alignment = StringAlignment.Near
                    Case "중", "가"
                        pTx = ((Val(T_leftplus.Text) - 10) / 2) * cTc
                        ft.Alignment = StringAlignment.Center
                    Case "우", "오"
                        pTx = ((Val(T_leftplus.Text) - 14)) * cTc
                        ft.Alignment = StringAlignment.Far
                End Select

                ' x is the sheet's left origin plus the alignment shift plus the column offset. y
                ' is the sheet's top, plus the row offset, plus this line's own top offset.
                outtx = ix_left + pTx + os_c
                TxT = Sname(i_j - Lstart + 1)
                outty = ict + os_y + Val(T_topCell1.Text) * cTc

                e.Graphics.DrawString(TxT, printFont, Brushes.Black, outtx, outty, ft)

                Font_Name = T_fontname2.Text
                Font_Size = CInt(T_fontsize2.Text)
                If Ck_bold2.Checked Then
                    printFont = New Font(Font_Name, Font_Size, FontStyle.Bold)
                Else
                    printFont = New Font(Font_Name, Font_Size)
                End If

                ch_left = Strings.Left(T_align2.Text, 1)
                Select Case ch_left
                    Case "좌", "왼"
                        pTx = 0
                        ft.Alignment = StringAlignment.Near
                    Case "중", "가"
                        pTx = ((Val(T_leftplus.Text) - 10) / 2) * cTc
                        ft.Alignment = StringAlignment.Center
                    Case "우", "오"
                        pTx = ((Val(T_leftplus.Text) - 14)) * cTc
                        ft.Alignment = StringAlignment.Far
                End Select

                outtx = ix_left + pTx + os_c
                ' The code line is taken from Scode for the same entry as the name line above, so
                ' the two always print for the same row.
                strx = Scode(i_j - Lstart + 1)

                TxT = (strx)
                outty = ict + os_y + Val(T_topCell2.Text) * cTc
                e.Graphics.DrawString(TxT, printFont, Brushes.Black, outtx, outty, ft)
                Font_Name = t_fontname3.Text
                Font_Size = CInt(T_Fontsize3.Text)
                If Ck_bold3.Checked Then
                    printFont = New Font(Font_Name, Font_Size, FontStyle.Bold)
                Else
                    printFont = New Font(Font_Name, Font_Size)
                End If
                ch_left = Strings.Left(T_align3.Text, 1)

                Select Case ch_left
                    Case "좌", "왼"
                        pTx = 0
                        ft.Alignment = StringAlignment.Near
                    Case "중", "가"
                        pTx = ((Val(T_leftplus.Text) - 10) / 2) * cTc
                        ft.Alignment = StringAlignment.Center
                    Case "우", "오"
                        pTx = ((Val(T_leftplus.Text) - 14)) * cTc
                        ft.Alignment = StringAlignment.Far
                End Select

                outtx = ix_left + pTx + os_c
                ' Storage text uses the third line's font and bold settings and the same alignment
                ' rules.
                TxT = (Storage(i_j - Lstart + 1))
                outty = ict + os_y + Val(T_topCell3.Text) * cTc

                e.Graphics.DrawString(TxT, printFont, Brushes.Black, outtx, outty, ft)

                Font_Name = T_fontname4.Text
                Font_Size = CInt(T_fontsize4.Text)

                ' The date line always uses regular style, and is drawn only when Ck_date is checked.
                printFont = New Font(Font_Name, Font_Size)

                ch_left = Strings.Left(T_align4.Text, 1)
                Select Case ch_left
                    Case "좌", "왼"
                        pTx = 0
                        ft.Alignment = StringAlignment.Near
                    Case "중", "가"
                        pTx = ((Val(T_leftplus.Text) - 10) / 2) * cTc
                        ft.Alignment = StringAlignment.Center
                    Case "우", "오"
                        pTx = ((Val(T_leftplus.Text) - 14)) * cTc
                        ft.Alignment = StringAlignment.Far
                End Select

                outtx = ix_left + pTx + os_c
                ' The date line prints the T_year text as typed, not the current date, so editing
                ' the box changes what prints.
                TxT = T_year.Text
                outty = ict + os_y + Val(T_topcell4.Text) * cTc
                If Ck_date.Checked Then e.Graphics.DrawString(TxT, printFont, Brushes.Black, outtx, outty, ft)

            End If
        Next
    End Sub

    Private Sub G_list_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles G_list.CellEndEdit
        Dim GS As String
        Dim Rx, Cx As Integer

        GS = G_list.CurrentCell.Value

        ' X is the column and Y the row. Rx converts the row to the 1-based entry index used by
        ' Re_Text. Edits in column 0 are not stored and get overwritten by Re_Text.
        Cx = G_list.CurrentCellAddress.X

        Rx = G_list.CurrentCellAddress.Y + 1
        Select Case Cx
            Case 1
                Sname(Rx) = GS
            Case 2
                Scode(Rx) = GS
            Case 3
                Storage(Rx) = GS
        End Select

        Re_Text()
    End Sub

    Private Sub G_list_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles G_list.Click

        ' main.K_Row is the 1-based entry index of the clicked grid row. B_clear2 and B_Fill read
        ' it, so click a row before using either button.
        main.K_Row = G_list.CurrentCellAddress.Y + 1

        If main.K_Row > 0 Then
            B_clear2.Enabled = True
        Else
            B_clear2.Enabled = True
        End If

    End Sub

    Private Sub B_Fill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Fill.Click

        ' Copies the clicked entry into every later entry up to 50. For example, with K_Row = 3,
        ' entries 4 to 50 become copies of entry 3, and Re_Text then shows them.
        For i = main.K_Row + 1 To 50
            Scode(i) = Scode(main.K_Row)
            Sname(i) = Sname(main.K_Row)
            Storage(i) = Storage(main.K_Row)
        Next i
        Re_Text()

    End Sub

    Private Sub Op_mini1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Op_mini1.CheckedChanged

    End Sub

    ''' <summary>
    ''' The first radio button selects the two-column layout; the second, or any other sender,
    ''' selects the single column. Re_Option then resets the position range to match.
    ''' </summary>
    Private Sub Op_mini1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Op_mini1.Click, OP_mini2.Click
        Select Case LCase(sender.name)
            Case "op_mini1"
                OP_mini = 1
            Case Else
                OP_mini = 0
        End Select
        Re_Option()
    End Sub

    ''' <summary>
    ''' Writes the layout as one line of six "|"-ended parts, in the order and field positions that
    ''' Load parses. Parts 0 and 1 pad their unused fields with "0,-,-", so each part is longer than
    ''' 3 characters and is not skipped on load.
    ''' </summary>
    Private Sub B_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_save.Click
        Dim STRI As String = "c:\frims\Frims.txt"
        aa = ""


        aa = aa & T_top.Text & "," & T_left.Text & ",0,-,- |"

        aa = aa & T_left.Text & "," & T_leftplus.Text & ",0,-,- |"
        Dim bold As Integer = 0
        If Ck_bold1.Checked = True Then bold = 1
        '--------
        aa = aa & T_topCell1.Text & "," & T_fontsize1.Text & "," & bold & "," & _
        T_fontname1.Text & "," & T_align1.Text & " |"

        bold = 0
        If Ck_bold2.Checked = True Then bold = 1
        '-----------
        aa = aa & T_topCell2.Text & "," & T_fontsize2.Text & "," & bold & "," & _
            T_fontname2.Text & "," & T_align2.Text & " |"

        bold = 0
        If Ck_bold3.Checked = True Then bold = 1
        '--------------
        aa = aa & T_topCell3.Text & "," & T_Fontsize3.Text & "," & bold & "," & _
            t_fontname3.Text & "," & T_align3.Text & " |"


        bold = 0
        ' Ck_date is stored in the third field of the last part, the same slot Load reads back
        ' into Ck_date.
        If Ck_date.Checked = True Then bold = 1
        '---------------
        aa = aa & T_topcell4.Text & "," & T_fontsize4.Text & "," & bold & "," & _
            T_fontname4.Text & "," & T_align4.Text & " |"

        ' Both branches replace the whole file with the new line. The first ends it with a newline
        ' and the second does not; Load reads the same last line in either case.
        If File.Exists(STRI) Then
            Using Wfile As StreamWriter = File.CreateText(STRI)
                Wfile.WriteLine(aa)
                Wfile.Flush()
            End Using
        Else
            Using sw As StreamWriter = New StreamWriter(STRI)
                sw.Write(aa)
            End Using
        End If
    End Sub
End Class
