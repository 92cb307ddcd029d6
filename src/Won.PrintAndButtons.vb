' Manages the raw-material form's buttons, activation and printing. One button scans every product
' recipe in n_master with sales above zero, builds a usage string and saves it to N_set. The print
' button previews a one-page specification sheet. A_Print lays out the page by setting shared grid
' state (Xn widths, Xp cumulative column edges, X_no, Y_no, y_Spc, nY) and filling the Ts cell
' array, then calls D_Txt per row and D_Box per table. D_multiLine wraps text and leaves nY below
' its last line; these helpers read only that shared state, so it must be set before each call.
Imports System.Data.OleDb
Imports System.Math
Imports Microsoft.Office.Interop
Partial Public Class Won
    ''' <summary>
    ''' Builds En_won, a comma list of raw-material codes used by products with p_sales above zero,
    ''' where each repeat of a listed code adds an "A" after it; the count query only feeds the
    ''' progress caption.
    ''' </summary>
    Private Sub B_Create_Teamwon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Create_Teamwon.Click
        ' MsgBox returns 2 for Cancel, which ends the routine before any connection opens.
        If MsgBox("수분 소요되는 작업입니다. 계속 하시겠습니까 ? ", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Database 작업") = 2 Then Exit Sub
        ' Starts with a space, so any code InStr finds sits at position 2 or later and r_num > 1
        ' means the code is already listed.
        Dim En_won As String = " "
        coNn = New OleDbConnection(Sql_P)
        coNn.Open()
        sQL = "select COUNT(mCODE) AS TNO from n_master where p_sales > 0 "
        coMm = New OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader()
        If tB.Read() Then
            No_pro = tB.Item("tno")

            sQL = "select T_Recipe from n_master where p_sales >  0 "
            coMm = New OleDbCommand(sQL, coNn)
            tB = coMm.ExecuteReader()
            G_Wuse.Items.Clear()
            Dim r_num As Short
            Dim j As Short
            Dim w_vw(), w_vx() As String
            While tB.Read()
                ' sN is not reset here, so the caption counter continues from whatever value it
                ' held before the call.
                sN = sN + 1
                MultiText = tB.Item("T_Recipe")
                M_wonNo(0) = 0
                ' T_Recipe holds "|"-separated entries, each a code then a quantity split by ",";
                ' a value of two characters or fewer gives no entries, and entries of three
                ' characters or fewer are skipped but still counted in M_wonNo(0).
                If Len(MultiText) > 2 Then
                    w_vw = Split(MultiText, "|")
                    M_wonNo(0) = w_vw.Length
                    For j = 0 To w_vw.Length - 1
                        If Len(w_vw(j)) > 3 Then
                            w_vx = Split(w_vw(j), ",")
                            If w_vx.Length > -1 Then
                                W_Code(0, j) = w_vx(0)
                            End If
                            If w_vx.Length > 1 Then
                                W_Qu_X(0, 1, j) = w_vx(1)
                            End If
                        End If
                    Next j
                End If

                ' DoEvents lets the form repaint so the progress caption updates during the long
                ' scan.
                Application.DoEvents()
                Me.Text = "검색 (" & sN & "/" & No_pro & ")  "
                ' Entry 0 of each recipe is not added; from entry 1 a new code is appended as
                ' ",code" and a repeat gets an "A" at every occurrence, e.g. entries 1 to 3 being
                ' W1, W2, W1 give " ,W1,W2" and then " ,W1A,W2".
                For j = 1 To M_wonNo(0) - 1
                    r_num = InStr(En_won, W_Code(0, j))
                    If r_num > 1 Then
                        En_won = Replace(En_won, W_Code(0, j), W_Code(0, j) & "A")
                    Else
                        En_won = En_won & "," & W_Code(0, j)
                    End If
                Next j
            End While
        End If
        ' The update runs even when the count query returns no row, writing the timestamp and the
        ' current En_won into the N_set row with id 101.
        sQL = "update N_set set "
        sQL = sQL & " edate=?"
        sQL = sQL & ",etwon=?"
        sQL = sQL & " where id =101"
        coMm = New OleDbCommand(sQL, coNn)
        ' OleDb binds ? placeholders by position, so these two AddWithValue calls must stay in the
        ' same order as edate and etwon in the SQL.
        coMm.Parameters.AddWithValue("@edate", CStr(Now()))
        coMm.Parameters.AddWithValue("@etwon", En_won)
        coMm.ExecuteNonQuery()
        tB.Close()
        coNn.Close()
        Me.Cursor = Cursors.Default
        MsgBox("작업이 완료되었습니다")
        Dis_ProWon(2)
    End Sub
    '원료 서식 출력
    Public Sub A_Print(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles dspectoPrint.PrintPage
        ' Draws the whole page in one PrintPage call: header table, title, approval box, footer,
        ' text sections, inspection table and frame; e.HasMorePages is never set, so the preview
        ' has one page.
        Dim bY_line, bx_g, by_g As Short
        Dim bX_line As Single
        Dim i As Short
        ' bY_line is where the 48-unit approval block starts, counted in cTc units from the left
        ' margin; e.g. a page X_width of 190 units gives 142.
        bY_line = (X_width / cTc - 48)
        bx_g = 26 : by_g = bx_g ' box line x 길이
        printFont = New Font("굴림", 12)
        y_Spc = 25.5
        X_no = 3
        Y_no = 4
        ' Header grid: X_no = 3 gives two text columns, and Xp holds each column's left edge as a
        ' running sum of Xn, so with Xp(1) = 0 this gives Xp(2) = 25 and Xp(3) = 55.
        Xn(2) = 25 : Xn(3) = 30
        Xp(1) = 0
        For i = 2 To 20
            Xp(i) = Xp(i - 1) + Xn(i)
        Next i

        nY = mT

        '-----------------------------------------------------------
        A_c(1) = 1 : A_c(2) = 1
        ' Each header row is written into Ts(column, row), then D_Txt with S_no set to that row
        ' draws and clears it; A_c = 1 left-aligns both columns.
        Ts(1, 1) = "Code No"
        Ts(2, 1) = W_Tx(1)
        S_no = 1
        D_Txt(1, e)
        Ts(1, 2) = "개정코드"
        Ts(2, 2) = "A"
        S_no = 2
        D_Txt(1, e)
        Ts(1, 3) = "제/개정일"
        Ts(2, 3) = T_edate.Text
        S_no = 3
        D_Txt(1, e)
        Ts(1, 4) = "페이지"
        Ts(2, 4) = "1/1"
        S_no = 4
        D_Txt(1, e)
        ' Frames the four header rows with silver lines between rows and a right edge at Xp(3),
        ' because X_no is below 4 and Xp(1) is 0.
        D_Box(e, 0, 1, 1)

        '------------------------------------------------------------
        printFont = New Font(Font_Name, 16)
        ' The title sits 70 units right of the margin and 30 points below the header top.
        CuX = mL + 70 * cTc
        CuY = nY + 30
        TxT = "원료 규격서"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        printFont = New Font(Font_Name, Font_Size)
        '-----------------------------------------------------------------
        CuX = mL + (bY_line + 1) * cTc
        CuY = mT + 3 * cTc
        TxT = "결"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        CuX = mL + (bY_line + 1) * cTc : CuY = mT + (bx_g - 12) * cTc
        TxT = "재"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        ' Signature headings start 8.5 units into the block and are spaced 14 units apart,
        ' matching the three 14-unit cells drawn below.
        bX_line = mL + (bY_line + 8.5) * cTc
        CuX = bX_line
        CuY = mT + 3
        TxT = "작 성"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        bX_line = mL + (bY_line + 8.5 + 14) * cTc
        CuX = bX_line
        CuY = mT + 3
        TxT = "검 토"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        bX_line = mL + (bY_line + 8.5 + 28) * cTc
        CuX = bX_line
        CuY = mT + 3
        TxT = "승 인"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)

        ' The rectangles form the approval grid: full-width header band, 6-unit label column,
        ' 42-unit signature area under a 6-unit heading row, a 14-unit middle cell whose sides
        ' divide the three columns, and a 6-unit bottom strip.
        e.Graphics.DrawRectangle(Pens.Black, mL + 0, mT, X_width, bx_g * cTc)
        e.Graphics.DrawRectangle(Pens.Black, mL + bY_line * cTc, mT + 0, 6 * cTc, bx_g * cTc)
        e.Graphics.DrawRectangle(Pens.Black, mL + (bY_line + 6) * cTc, mT + 6 * cTc, 42 * cTc, 20 * cTc)
        e.Graphics.DrawRectangle(Pens.Black, mL + (bY_line + 20) * cTc, mT + 0, 14 * cTc, bx_g * cTc)
        e.Graphics.DrawRectangle(Pens.Black, mL + (bY_line + 6) * cTc, mT + (bx_g - 6) * cTc, 42 * cTc, 6 * cTc)


        '--------------------------------------------------------------------------
        printFont = New Font(Font_Name, 8)
        Dim strFormatString As String = "SPMS-08-004"
        ' The footer sits 10 points below Y_Height and carries the form number, the print date as
        ' yy.MM.dd, the user name, the company and the paper size.
        CuY = mT + Y_Height + 10 : CuX = mL + 0
        TxT = strFormatString & "             출도: " & Format(Now(), "yy.MM.dd") & " ,  " & User_name

        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        CuX = mL + 120 * cTc
        TxT = Company_Name
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        CuX = mL + 155 * cTc
        TxT = "A4(210*297㎜)"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        nY = nY + 15
        ' Font_Name and Font_Size are shared, so this reset also sets the title and body fonts
        ' used by later print runs.
        Font_Name = "굴림" : Font_Size = 12
        printFont = New Font(Font_Name, Font_Size)

        ' Each body section draws a label at the margin, then its text 25 units right through
        ' D_multiLine, which leaves nY below its last line, then adds one row gap.
        nY = sY_Body : y_Spc = 25 : bX_line = 25
        CuY = nY : CuX = mL
        TxT = "● 원료명 "
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        ' A value of one character or less draws nothing and leaves nY unchanged, so the next
        ' label lands only one row lower.
        D_multiLine(Won_Name, bX_line, nY, e)
        nY = nY + y_Spc

        CuY = nY : CuX = mL
        TxT = "● 성상"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        D_multiLine(W_Tx(6), bX_line, nY, e)
        nY = nY + y_Spc

        CuY = nY : CuX = mL
        TxT = "● 풍미"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        D_multiLine(W_Tx(5), bX_line, nY, e)
        nY = nY + y_Spc

        CuY = nY : CuX = mL
        TxT = "● 성분"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        D_multiLine(w_Memo(3), bX_line, nY, e)
        nY = nY + y_Spc

        CuY = nY : CuX = mL
        TxT = "● 공정"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        D_multiLine(w_Memo(4), bX_line, nY, e)
        nY = nY + y_Spc

        CuY = nY : CuX = mL
        TxT = "● 보관"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        D_multiLine(w_Memo(5), bX_line, nY, e)

        '---------------------------------------------------------------------------------
        X_no = 4 : Y_no = 10
        ' Inspection grid: three text columns with edges at Xp = 1, 41, 106 and 166; because Xp(1)
        ' is not 0, D_Box draws no vertical line at the right edge.
        Xn(2) = 40 : Xn(3) = 65 : Xn(4) = 60
        Xp(1) = 1
        For i = 2 To 20
            Xp(i) = Xp(i - 1) + Xn(i)
        Next i
        nY = nY + 20
        Dim Ry As Single : Ry = nY

        Ts(1, 1) = "  검 사 항 목" : A_c(1) = 1
        Ts(2, 1) = "  규       격" : A_c(2) = 1
        Ts(3, 1) = "  검 사 방 법" : A_c(3) = 1
        S_no = 1
        D_Txt(1, e)
        ' Y_no becomes the last row from 11 to 20 whose texts total more than four characters, or
        ' stays 10, so at least ten item rows are printed.
        For i = 11 To 20

            If Len(WwT(i) & WwT(i) & WwM(i)) > 4 Then
                Y_no = i
            End If
        Next i
        ' Item i goes on table row i + 1 because row 1 holds the column headings.
        For i = 1 To Y_no
            Ts(1, i + 1) = WwT(i)
            Ts(2, i + 1) = WwR(i)
            Ts(3, i + 1) = WwM(i)
            S_no = i + 1
            D_Txt(1, e)
        Next i
        ' nY returns to the table top so D_Box aligns with the rows D_Txt drew, and Y_no grows by
        ' one to include the heading row.
        nY = Ry
        Y_no = Y_no + 1
        D_Box(e, 1, 1, 1)


        ' Redraws the header frame and, when User_option(6) is 1, a frame around the body from
        ' just below the header down to Y_Height.
        bY_line = (X_width / cTc - 48)
        bx_g = 26 : by_g = bx_g ' box line x 길이
        e.Graphics.DrawRectangle(Pens.Black, mL + 0, mT, X_width, bx_g * cTc)
        If User_option(6) = 1 Then
            e.Graphics.DrawRectangle(Pens.Black, mL + 0, mT + bx_g * cTc + 4, X_width, Y_Height - bx_g * cTc)
        End If

    End Sub
    ''' <summary>
    ''' Draws a table whose top is nY, with Y_no rows of height y_Spc and column edges Xp(1..X_no);
    ''' the heading row gets a doubled underline, b_line adds a line above the last row, x_line adds
    ''' column separators and c_line adds silver row lines.
    ''' </summary>
    Private Sub D_Box(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal b_line As Integer, ByVal c_line As Integer, ByVal x_line As Integer)
        Dim Bx As Single
        Dim Bz As Single
        Dim pl, bL As Short
        Bx = mL + Xp(1) * cTc
        Bz = mL + X_width - Xp(1) * cTc
        ' Grids with fewer than four entries end at their last column edge; wider ones span the
        ' page width, inset on the right by Xp(1).
        If X_no < 4 Then
            Bz = mL + Xp(X_no) * cTc
        End If
        e.Graphics.DrawLine(Pens.Black, Bx, nY + y_Spc, Bz, nY + y_Spc)
        e.Graphics.DrawLine(Pens.Black, mL + Xp(1) * cTc, nY + y_Spc + 1, Bz, nY + y_Spc + 1)

        If b_line = 1 Then
            e.Graphics.DrawLine(Pens.Black, Bx, nY + (Y_no - 1) * y_Spc, Bz, nY + (Y_no - 1) * y_Spc)
            e.Graphics.DrawLine(Pens.Black, Bx, nY + y_Spc, Bz, nY + y_Spc)
        End If
        If x_line = 1 Then
            For pl = 2 To X_no - 1
                e.Graphics.DrawLine(Pens.Black, mL + Xp(pl) * cTc, nY, mL + Xp(pl) * cTc, nY + Y_no * y_Spc)
            Next pl
            ' Only a grid starting at 0 gets a vertical line at its right edge.
            If Xp(1) = 0 Then
                e.Graphics.DrawLine(Pens.Black, mL + Xp(X_no) * cTc, nY, mL + Xp(X_no) * cTc, nY + Y_no * y_Spc)
            End If

        End If
        e.Graphics.DrawLine(Pens.Black, Bx, nY, Bz, nY)
        If c_line = 1 Then
            Dim Out_line As New Pen(Color.Silver, 1)
            ' Silver lines run from below the second row to the top of the last row; e.g. Y_no =
            ' 11 and y_Spc = 25 give lines at nY + 50 through nY + 250.
            For bL = nY + y_Spc * 2 To nY + (Y_no - 1) * y_Spc Step y_Spc

                e.Graphics.DrawLine(Out_line, Bx, bL, Bz, bL)
            Next bL
        End If
        e.Graphics.DrawLine(Pens.Black, Bx, nY + Y_no * y_Spc, Bz, nY + Y_no * y_Spc)
    End Sub
    ''' <summary>
    ''' Draws row S_no of the current grid from Ts, one cell for each column 1 to X_no - 1, and
    ''' empties each cell afterwards so its text cannot reappear on a later row.
    ''' </summary>
    Private Sub D_Txt(ByVal cl As Short, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim cK_x As Integer
        Dim cK As Integer
        If S_no < 1 Then S_no = 1
        For cK = 1 To X_no - 1
            ' A_c = 1 anchors text left at the column start, and 3 anchors it right at the next
            ' column's start; any other value keeps the previous position and alignment.
            Select Case A_c(cK)
                Case 1
                    ft.Alignment = StringAlignment.Near 'ft = .Near, .Center, .Far
                    CuX = mL + Xp(cK) * cTc
                Case 3
                    ft.Alignment = StringAlignment.Far
                    CuX = mL + Xp(cK + 1) * cTc
            End Select
            CuY = nY + (S_no - 1) * y_Spc : TxT = Ts(cK, S_no)
            ' cl = 1 whitens the cell area first, inset one point from the top and bottom of the
            ' row.
            If cl = 1 Then
                e.Graphics.FillRectangle(Brushes.White, mL + Xp(cK) * cTc - 2, CuY + 1, (Xp(cK + 1) - Xp(cK + 0)) * cTc + 2, y_Spc - 2)
            End If
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY + 3, ft)
            Ts(cK, S_no) = ""
        Next cK
    End Sub
    ''' <summary>
    ''' Draws TxX from vertical position bmy, one line per CrLf-separated segment, splitting
    ''' segments longer than 100 characters at a space; nY is set below each drawn line, and at most
    ''' 51 lines are drawn.
    ''' </summary>
    Public Sub D_multiLine(ByVal TxX As String, ByVal bx2 As Integer, ByVal bmy As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ft.Alignment = StringAlignment.Near  'ft = .Near, .Center, .Far
        Dim BL_Txt, bl_out As String
        Dim w1, bW As Integer
        Dim cK, bk As Short
        bW = Len(TxX) : BL_Txt = TxX : bl_out = 0
        If bW > 1 Then
            Do
                ' Finds the first CrLf, and w1 then reaches through the LF; e.g. "ab" & vbCrLf &
                ' "cd" gives w1 = 4, draws "ab " and keeps "cd".
                bl_out = bl_out + 1 : cK_Find = 0
                For cK = 1 To bW
                    If Mid(BL_Txt, cK, 2) = vbCrLf Then
                        w1 = cK + 1
                        cK_Find = 1 : GoTo lbl_out
                    End If
                Next cK
lbl_out:
                If cK_Find = 0 Then w1 = bW
                ' A segment over 100 characters is cut before the last space between positions 99
                ' and 40, so the remainder begins with that space; with no space in that range,
                ' the whole segment is drawn on one line.
                If w1 > 100 Then
                    For bk = 99 To 40 Step -1
                        If Mid(BL_Txt, bk, 1) = " " Then
                            w1 = bk - 1 : GoTo lbl_out1
                        End If
                    Next bk
                End If
lbl_out1:
                Dim str_use As String
                str_use = Microsoft.VisualBasic.Left(BL_Txt, w1)
                Dim str_out As String
                str_out = Replace(str_use, vbCrLf, " ")
                CuX = mL + 5 + bx2 * cTc : CuY = bmy : TxT = str_out
                e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY, ft)
                bmy = bmy + y_Spc : nY = bmy
                BL_Txt = Microsoft.VisualBasic.Right(BL_Txt, bW - w1)
                bW = Len(BL_Txt)

                ' Past 280 units down, drawing restarts at sY_Body, though nY keeps the position
                ' reached before the restart.
                If bmy > 280 * cTc Then
                    bmy = sY_Body
                End If
            Loop While (bW >= 1 And bl_out <= 50)
        End If
    End Sub
    ''' <summary>
    ''' N_Won_Code carries a code handed to this form: more than five characters loads and shows
    ''' that material, and resetting it to a space stops later activations from reloading it.
    ''' </summary>
    Private Sub Won_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim i As Short
        If Len(N_Won_Code) > 5 Then
            Won_Code = N_Won_Code
            Tab_detail.Visible = True
            B_finduseP.Enabled = True : B_regist_wonno.Enabled = True
            B_won_Delete.Enabled = True : B_Save.Enabled = True : B_Print.Enabled = True
            Read_Dis_Wongen()
            Read_Dis_wonspec()
            Dis_Cost()
            Me.Text = Won_Code & " " & Won_Name
            N_Won_Code = " "
        End If

        ' Both lists are rebuilt on every activation: nine currency entries from slots 2 to 10,
        ' and a delivery-term list where index 0 means none.
        With C_cur
            .Items.Clear()
            For i = 2 To 10
                .Items.Add(Cu_Txt(i) & " :" & Cu_Cur(i))
            Next i
        End With
        With C_FOB
            .Items.Clear()
            .Items.Add("없음")
            .Items.Add("FOB : " & Cu_Fob(1))
            .Items.Add("CNF : " & Cu_Fob(2))
            .Items.Add("ExW : " & Cu_Fob(3))
        End With
    End Sub
    Private Sub Won_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 20 : Me.Left = 150
    End Sub
    Private Sub Tab_detail_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tab_detail.MouseClick
        ' Tab index 4 loads a web page for the current material, with its code and name appended
        ' as query values.
        sX = Tab_detail.SelectedIndex
        If sX = 4 Then
            aa = New Uri(My.Settings.List, "frims_won.asp?wcode=").ToString & Won_Code & "&wname=" & Won_Name
            Web_won.Navigate(aa)
        End If
    End Sub
    Private Sub B_regist_wonno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_regist_wonno.Click

        ' A material must be selected first, meaning a code of at least six characters.
        If Len(Won_Code) < 6 Then
            MsgBox("먼저 유사한 원료를 선택하십시요")
        Else
            Msg = "먼저 유사한 원료를 선택 후 하시면"
            Msg = Msg & vbCrLf & "선택 원료의 정보가 복사되므로 더 편리합니다"
            Msg = Msg & vbCrLf & "원료명을 입력하십시요"
            aa = InputBox(Msg, "원료 등록")
            Dim users_Setting As String
            ' The price prompt appears even when the name prompt was cancelled; Val turns
            ' non-numeric input into 0, and the same figure fills all five cost slots.
            users_Setting = InputBox("원료 예상단가를 입력하시요", "원료단가")
            CoST(1, 1) = Val(users_Setting) ' string 을 숫자로 변환
            CoST(2, 1) = Val(users_Setting) ' string 을 숫자로 변환
            CoST(3, 1) = Val(users_Setting) ' string 을 숫자로 변환
            CoST(4, 1) = Val(users_Setting) ' string 을 숫자로 변환
            CoST(5, 1) = Val(users_Setting) ' string 을 숫자로 변환
            If Len(aa) > 0 Then
                ' MsgBox returns 1 for OK, and only then is the material registered.
                sN = MsgBox(aa & "를 등록합니다", MsgBoxStyle.OkCancel, "원료 등록")
                If sN = 1 And Len(aa) > 0 Then
                    Cursor = Cursors.WaitCursor
                    ' Change the mouse cursor.
                    Won_Name = aa
                    w_vVal(3) = 6
                    W_Tx(1) = "-"

                    Regist_n_won_gen() : Regist_n_won_spec() : regist_n_nutrition()
                    Read_Dis_Wongen() : Read_Dis_wonspec() : Dis_Cost()
                    ' Appends the new material to Lw_Name as an eight-field "|" record (code,
                    ' W_Tx(1), 10, name, W_Tx(4) twice, name twice), then refreshes the list with
                    ' Dis_ProWon(1).
                    No_won = No_won + 1
                    aa = Won_Code
                    aa = aa & "|" & W_Tx(1)
                    aa = aa & "|" & 10
                    aa = aa & "|" & Won_Name
                    aa = aa & "|" & W_Tx(4)
                    aa = aa & "|" & W_Tx(4)
                    aa = aa & "|" & Won_Name
                    aa = aa & "|" & Won_Name
                    Lw_Name(No_won) = aa
                    Dis_ProWon(1)
                    Tab_detail.Visible = False
                    Me.Cursor = Cursors.Default
                    ' Change the mouse cursor.
                    MsgBox("원료 등록 완료", MsgBoxStyle.Information, "원료 등록")
                Else
                    MsgBox("원료명이 짧거나 취소되었습니다")
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Shows a notice only; no record is changed.
    ''' </summary>
    Private Sub B_won_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_won_Delete.Click
        Msg = "원료를 삭제하면 해당 원료를 사용한 모든 제품의 정보가 "
        Msg = Msg & vbCrLf & "복원이 불가능하게 손상이 되어"
        Msg = Msg & vbCrLf & "삭제기능은 구현하지 않았읍니다"
        Msg = Msg & vbCrLf & "원료 삭제 대신 단종으로 변경하십시요"

        MsgBox(Msg, MsgBoxStyle.Information, "원료 삭제 ???")
    End Sub

    Private Sub B_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Save.Click
        ' Saves the material, then its name and price, sets M_wonrefresh to 1, and recomputes the
        ' cost display, in that order.
        Save_won() : Save_NamePrice() : M_wonrefresh = 1 : Dis_Cost()
    End Sub
    Private Sub B_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_close.Click
        Me.Close()
    End Sub
    Private Sub B_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Print.Click
        Try

            ' Binding dspectoPrint makes the preview call A_Print for its page; any exception
            ' while loading the preview is reported in a message box titled with the form caption.
            PrintPreviewDialog1.Document = dspectoPrint
            PrintPreviewDialog1.Width = 600 : PrintPreviewDialog1.Height = 700

            PrintPreviewDialog1.ShowDialog()

        Catch ex As Exception
            MsgBox("An error occurred while trying to load the " + _
                   "document for Print Preview. ", , Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Has no Handles clause; it opens a visible Excel instance with a new workbook, leaves it open
    ''' for the user, and clears only the local sheet reference.
    ''' </summary>
    Private Sub B_Excel_List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Excel_Open As New Excel.Application()
        Dim Excel_Book As Excel.Workbook = Excel_Open.Workbooks.Add()
        Dim Excel_Sheet As Excel.Worksheet = CType(Excel_Book.Worksheets(1), Excel.Worksheet)
        Excel_Open.Visible = True
        With Excel_Sheet
        End With
        Excel_Sheet = Nothing
    End Sub

End Class
