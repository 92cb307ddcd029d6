' Sets up and drives printing for a recipe window. Get_Title fills the shared Xn, A_c and Ts
' arrays with column settings and header text for the layout chosen by main.Print_Obj. The button
' handlers reset Pg_No, attach one of several PrintDocument objects (docToPrint, docBrief,
' docHuga, docPspec, doc_Espec) to a print or preview dialog, and show it. Font, line-spacing and
' option flags live in User_option and User_Txtoption. Print_Activated loads them into the
' controls each time the form is activated, and the click handlers write changes back. The tab and
' quantity handlers choose which recipe S_Recipe points at and keep the two quantity boxes
' consistent.
Option Explicit On
Imports Microsoft.Office.Interop
Partial Public Class Print
    Sub Get_Title()
        Dim j, x_Ss As Short
        ' Each case writes X_no and Xn from index 2 upward, and one Ts header and A_c value
        ' (always 1 or 3) per column. If Print_Obj matches no case, nothing is written and the
        ' arrays keep the values from the previous call.
        Select Case main.Print_Obj
            Case 111
                X_no = 7
                Xn(2) = 6
                Xn(3) = 20
                Xn(4) = 20
                Xn(5) = 71
                Xn(6) = 20
                Xn(7) = 39
                Ts(1, 1) = "№" : A_c(1) = 3
                Ts(2, 1) = " Code" : A_c(2) = 1
                Ts(3, 1) = "Price " : A_c(3) = 3
                Ts(4, 1) = " Name" : A_c(4) = 1
                Ts(5, 1) = "Quantity" : A_c(5) = 3
                Ts(6, 1) = " Comment " : A_c(6) = 1
            Case 112
                X_no = 10
                Xn(2) = 50
                Xn(3) = 24
                Xn(4) = 21
                Xn(5) = 20
                Xn(6) = 12
                Xn(7) = 12
                Xn(8) = 12
                Xn(9) = 12
                Xn(10) = 13
                Xn(11) = 13
                Ts(1, 1) = "원     료     명" : A_c(1) = 1
                Ts(2, 1) = " 배합량 " : A_c(2) = 3
                Ts(3, 1) = " 배합비 " : A_c(3) = 3
                Ts(4, 1) = "메모 " : A_c(4) = 3
                Ts(5, 1) = "고형분" : A_c(5) = 3
                ' The A_c values for columns 7 and 8 are set here because their headers are picked
                ' below by Md_Anal and carry no A_c of their own.
                Ts(6, 1) = "감미" : A_c(6) = 3 : A_c(7) = 3 : A_c(8) = 3
                ' Md_Anal 1 and 2 each choose a pair of headers for columns 7 and 8. Any other
                ' value, including 0, falls to Case Else.
                Select Case Md_Anal
                    Case 1
                        Ts(7, 1) = "비중" : Ts(8, 1) = "굴절"
                    Case 2
                        Ts(7, 1) = "탈지" : Ts(8, 1) = "M.F"
                    Case Else
                        Ts(7, 1) = "산미" : Ts(8, 1) = "염미"
                End Select
                Ts(9, 1) = " \/kg" : A_c(9) = 3
            Case 121
                X_no = 8
                Xn(2) = 53
                ' One loop covers two indexes. For x_Ss = 3 it sets Xn(3) and A_c(2), and for x_Ss
                ' = 8 it sets Xn(8) and A_c(7). That gives A_c(2..7) = 3 to match headers
                ' Ts(2..7).
                For x_Ss = 3 To 8
                    Xn(x_Ss) = 20.5
                    A_c(x_Ss - 1) = 3
                Next
                Ts(1, 1) = "Name" : A_c(1) = 1
                Ts(2, 1) = "Test 1" : Ts(3, 1) = " (%)"
                Ts(4, 1) = "Test 2" : Ts(5, 1) = " (%)"
                Ts(6, 1) = "Test 3" : Ts(7, 1) = " (%)"
            Case 131
                X_no = 8
                Xn(2) = 58
                For x_Ss = 3 To 8
                    Xn(x_Ss) = 19.5
                Next
                Ts(1, 1) = "Name" : A_c(1) = 1
                ' The header number is j - 1, so j = 2 yields "Test 1" and j = 7 yields "Test 6".
                For j = 2 To 7
                    Ts(j, 1) = "Test " & j - 1 : A_c(j) = 3
                Next
            Case 211
                X_no = 8
                Xn(2) = 20
                Xn(3) = 50
                Xn(4) = 20
                Xn(5) = 19
                Xn(6) = 19
                Xn(7) = 20
                Xn(8) = 24
                Ts(1, 1) = "CODE" : A_c(1) = 1
                Ts(2, 1) = "원료명" : A_c(2) = 1
                Ts(3, 1) = "배합량" : A_c(3) = 3
                Ts(4, 1) = "KG단가" : A_c(4) = 3
                Ts(5, 1) = "원료비" : A_c(5) = 3
                Ts(6, 1) = "공급처" : A_c(6) = 1
                Ts(7, 1) = "비고(용도,규격)" : A_c(7) = 1
            Case 212
                X_no = 7
                Xn(2) = 20
                Xn(3) = 50
                Xn(4) = 20
                Xn(5) = 19
                Xn(6) = 19
                Xn(7) = 20
                Xn(8) = 34
                Ts(1, 1) = "CODE" : A_c(1) = 1
                Ts(2, 1) = "원료명" : A_c(2) = 1
                Ts(3, 1) = "배합량" : A_c(3) = 3
                Ts(4, 1) = "배합비" : A_c(4) = 3
                Ts(5, 1) = "공급처" : A_c(5) = 1
                Ts(6, 1) = "비고(용도,규격)" : A_c(6) = 1
            Case 231
                X_no = 8
                Xn(2) = 56
                Xn(3) = 15
                Xn(4) = 25
                Xn(5) = 15
                Xn(6) = 15
                Xn(7) = 25
                Xn(8) = 25
                ' Columns 3 to 7 get A_c = 3. Columns 1 and 2 are set to 1 on the lines below.
                For j = 3 To 7
                    A_c(j) = 3
                Next
                Ts(1, 1) = "Name" : A_c(1) = 1
                Ts(2, 1) = "기준" : A_c(2) = 1
                Ts(3, 1) = "원료단가"
                Ts(4, 1) = "환율"
                Ts(5, 1) = "비용"
                Ts(6, 1) = "원화기준"
                Ts(7, 1) = "달러기준"
            Case 232
                X_no = 9
                Xn(2) = 45
                A_c(1) = 1 : A_c(2) = 3
                ' The loop sets A_c(3..8) to 3. The next line then overrides A_c(8) to 1, so only
                ' columns 3 to 7 keep 3.
                For j = 3 To 8
                    Xn(j) = 17 : A_c(j) = 3
                Next
                Xn(9) = 30 : A_c(8) = 1
                Ts(1, 1) = "원 료 명" : Ts(2, 1) = "Kg단가"
                Ts(3, 1) = "원료비" : Ts(4, 1) = "배합비"
                Ts(5, 1) = "g/Ea" : Ts(6, 1) = "Kg/千Box" : Ts(7, 1) = "Kg/1억"
                Ts(8, 1) = "원산지,환율"
        End Select
    End Sub

    Private Sub B_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_print.Click
        ' Pg_No goes back to 0 so page counting starts fresh for every print job. The preview
        ' handlers reset it the same way.
        Pg_No = 0
        Dim result As DialogResult
        ' CK_Title runs for the current recipe before the dialog opens, so the document sees its
        ' result when printing starts.
        CK_Title(S_Recipe)
        PrintDialog1.AllowSomePages = True
        PrintDialog1.ShowHelp = True
        PrintDialog1.Document = docToPrint
        result = PrintDialog1.ShowDialog()
        If (result = Windows.Forms.DialogResult.OK) Then
           docToPrint.PrintController = New Printing.StandardPrintController ' a preview leaves its own controller here
           docToPrint.Print()
        End If
        ' The cursor is reset whether the user printed or cancelled.
        Cursor = Cursors.Default
    End Sub

    Private Sub B_PreView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_PreView.Click
        Try
            Font_Name = T_Fontname.Text
            ' CInt throws on non-numeric text. The Catch below then shows the preview error
            ' message and no preview opens.
            Font_Size = CInt(T_Fontsize.Text)
            ' Kept in User_option(15) and User_Txtoption(1) so the next activation shows the same
            ' size and font.
            User_option(15) = Font_Size : User_Txtoption(1) = Font_Name
            Pg_No = 0
            '화면에 인쇄 미리보기하기
            PrintPreviewDialog1.Document = docToPrint
            PrintPreviewDialog1.Width = 500
            PrintPreviewDialog1.Height = 700
            PrintPreviewDialog1.ShowDialog() '미리보기창 띄우기
        Catch ex As Exception
            ' Handle exceptions here.
            MsgBox("An error occurred while trying to load the document for Print Preview. ", MsgBoxStyle.OkOnly, Me.Text)
        End Try
    End Sub

    Private Sub Tab_Print_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tab_Print.MouseClick
        ' S_Recipe holds the tab index as chosen. sX is a working copy that may be remapped before
        ' it is passed to Read_Won and Calc_Recipe.
        S_Recipe = Tab_Print.SelectedIndex : sX = S_Recipe
        ' Tab 0 takes the totals path and calls its routines with index 0.
        If sX = 0 Then
            Anal_P_TotalWon_List() : Anal_P_TotalWon_Use(1) : Read_Won(0) : Calc_Recipe(0) : Md_g1_Shadow = 1
        Else
            ' Tabs past P_mixNo are shifted to start at 11. For example, with P_mixNo = 3, tab 4
            ' becomes 11 and tab 5 becomes 12, while tabs 1 to 3 keep their own index.
            If sX > P_mixNo Then sX = 10 + sX - P_mixNo
            S_Multi = 1 : Read_Won(sX) : Calc_Recipe(sX)
        End If
    End Sub

    Private Sub B_PrintBrief_Click(sender As System.Object, e As System.EventArgs) Handles B_PrintBrief.Click
        Try
            ' The brief, Huga, Pspec and Espec handlers below differ only in which PrintDocument
            ' they attach. Each then calls CK_Title and shows the same 600x700 preview dialog.
            PrintPreviewDialog1.Document = docBrief
            PrintPreviewDialog1.Width = 600
            PrintPreviewDialog1.Height = 700
            CK_Title(S_Recipe)
            PrintPreviewDialog1.ShowDialog() '미리보기창 띄우기
        Catch ex As Exception
            MsgBox("An error occurred while trying to load the document for Print Preview. ", MsgBoxStyle.OkOnly, Me.Text)
        End Try
    End Sub


    Private Sub B_printHuga_Click(sender As System.Object, e As System.EventArgs) Handles B_printHuga.Click
        Try
            PrintPreviewDialog1.Document = docHuga
            PrintPreviewDialog1.Width = 600
            PrintPreviewDialog1.Height = 700
            CK_Title(S_Recipe)
            PrintPreviewDialog1.ShowDialog() '미리보기창 띄우기
        Catch ex As Exception
            MsgBox("An error occurred while trying to load the document for Print Preview. ", MsgBoxStyle.OkOnly, Me.Text)
        End Try
    End Sub

    Private Sub T_va_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_va.KeyPress
        ' Chr(13) is the Enter key, so the conversion runs only when the user confirms.
        If e.KeyChar = Chr(13) Then
            ' The quantity box is the factor times the recipe total. For example, 2.5 with M_Tquan
            ' = 40 shows "100.00". Val gives 0 for non-numeric text, which yields "0.00".
            Test_vol = CSng(Val(T_va.Text)) : T_qs.Text = Format(CSng(Test_vol * M_Tquan(S_Recipe)), "0.00")
        End If
    End Sub
    ''' <summary>
    ''' This is the inverse of T_va_KeyPress: it divides the entered quantity by the recipe total to
    ''' get the factor and stores it in Test_vol.
    ''' </summary>
    Private Sub T_qs_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_qs.KeyPress
        If e.KeyChar = Chr(13) Then
            ' A zero total is replaced by 100 before dividing, and this replacement stays in
            ' M_Tquan. For example, 50 entered against that total gives a factor of 0.5.
            If M_Tquan(S_Recipe) = 0 Then M_Tquan(S_Recipe) = 100
            T_va.Text = CStr(Val(T_qs.Text) / M_Tquan(S_Recipe))
            Test_vol = CSng(Val(T_va.Text))
        End If
    End Sub

    Private Sub B_Printend_Click(sender As System.Object, e As System.EventArgs) Handles B_Printend.Click
        Me.Close()
    End Sub

    Private Sub Print_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Tab_Print.SelectedIndex = S_Recipe
        ' A saved font name shorter than two characters is replaced with a fixed default font
        ' name.
        If Len(User_Txtoption(1)) < 2 Then User_Txtoption(1) = "굴림"
        Font_Name = User_Txtoption(1) : T_Fontname.Text = Font_Name
        ' User_option(15) is the value B_PreView_Click and B_save_Click store.
        Font_Size = CInt(User_option(15)) : T_Fontsize.Text = CStr(Font_Size)
        ' A spacing factor above 10 is reset to 2.1.
        If User_option(14) > 10 Then User_option(14) = 2.1
        T_linespace.Text = CStr(User_option(14))
        ' y_Spc is the spacing factor times the font size. For example, 2.1 with size 10 gives 21.
        y_Spc = CSng(Val(T_linespace.Text) * Font_Size)

        If User_option(4) > 0 Then Ck_sign.Checked = True Else Ck_sign.Checked = False
        If User_option(5) > 0 Then CK_check.Checked = True Else CK_check.Checked = False
        If User_option(6) > 0 Then Ck_box.Checked = True Else Ck_box.Checked = False
        ' Only values from 111 to 139 are considered, and within those only the four listed values
        ' check a radio button. Any other value leaves the radio buttons as they were.
        If User_option(7) > 110 And User_option(7) < 140 Then
            Select Case User_option(7)
                Case 111 : R_111.Checked = True
                Case 112 : R_112.Checked = True
                Case 121 : R_121.Checked = True
                Case 131 : R_131.Checked = True
            End Select
        End If
        If User_option(8) > 0 Then Ck_t2.Checked = True Else Ck_t2.Checked = False
        If User_option(9) > 0 Then Ck_r2.Checked = True Else Ck_r2.Checked = False

    End Sub

    Private Sub B_printPspec_Click(sender As System.Object, e As System.EventArgs) Handles B_printPspec.Click
        Try
            PrintPreviewDialog1.Document = docPspec
            PrintPreviewDialog1.Width = 600
            PrintPreviewDialog1.Height = 700
            CK_Title(S_Recipe)
            PrintPreviewDialog1.ShowDialog() '미리보기창 띄우기
        Catch ex As Exception
            MsgBox("An error occurred while trying to load the document for Print Preview. ", MsgBoxStyle.OkOnly, Me.Text)
        End Try

    End Sub

    Private Sub B_save_Click(sender As System.Object, e As System.EventArgs) Handles B_save.Click
        ' Val turns non-numeric text into 0, so invalid entries are stored as 0 rather than
        ' raising an error.
        User_option(14) = CSng(Val(T_linespace.Text)) : User_option(15) = CSng(Val(T_Fontsize.Text))
        ' Only these three settings are gathered here before Update_User(6). The checkbox and
        ' radio handlers below write their slots directly when clicked.
        User_Txtoption(1) = T_Fontname.Text : Update_User(6)
    End Sub

    Private Sub Ck_sign_Click(sender As System.Object, e As System.EventArgs) Handles Ck_sign.Click
        ' Each checkbox maps to one User_option slot as 1 or 0. Print_Activated treats any value
        ' above 0 as checked.
        If Ck_sign.Checked = True Then User_option(4) = 1 Else User_option(4) = 0
    End Sub
    Private Sub Ck_box_Click(sender As System.Object, e As System.EventArgs) Handles Ck_box.Click
        If Ck_box.Checked = True Then User_option(6) = 1 Else User_option(6) = 0
    End Sub
    Private Sub CK_check_Click(sender As System.Object, e As System.EventArgs) Handles CK_check.Click
        If CK_check.Checked = True Then User_option(5) = 1 Else User_option(5) = 0
    End Sub

    Private Sub Ck_t2_Click(sender As System.Object, e As System.EventArgs) Handles Ck_t2.Click
        If Ck_t2.Checked = True Then User_option(8) = 1 Else User_option(8) = 0
    End Sub
    Private Sub Ck_r2_Click(sender As System.Object, e As System.EventArgs) Handles Ck_r2.Click
        If Ck_r2.Checked = True Then User_option(9) = 1 Else User_option(9) = 0
    End Sub

    Private Sub R_111_Click(sender As System.Object, e As System.EventArgs) Handles R_111.Click
        ' The radio handlers store the layout code that Print_Activated uses to reselect the
        ' matching button.
        User_option(7) = 111
    End Sub
    Private Sub R_112_Click(sender As System.Object, e As System.EventArgs) Handles R_112.Click
        User_option(7) = 112
    End Sub
    Private Sub R_121_Click(sender As System.Object, e As System.EventArgs) Handles R_121.Click
        User_option(7) = 121
    End Sub
    Private Sub R_131_Click(sender As System.Object, e As System.EventArgs) Handles R_131.Click
        User_option(7) = 131
    End Sub

    Private Sub B_printEspec_Click(sender As System.Object, e As System.EventArgs) Handles B_printEspec.Click
        Try
            PrintPreviewDialog1.Document = doc_Espec
            PrintPreviewDialog1.Width = 600
            PrintPreviewDialog1.Height = 700
            CK_Title(S_Recipe)
            PrintPreviewDialog1.ShowDialog() '미리보기창 띄우기
        Catch ex As Exception
            MsgBox("An error occurred while trying to load the document for Print Preview. ", MsgBoxStyle.OkOnly, Me.Text)
        End Try
    End Sub

    Private Sub B_label_fac_Click(sender As System.Object, e As System.EventArgs) Handles B_label_fac.Click
        ' Show opens the label form without blocking, so this window stays usable while it is
        ' open.
        label_fac.Show()
    End Sub

    Private Sub B_Label_Lab_Click(sender As System.Object, e As System.EventArgs) Handles B_Label_Lab.Click
        label_lab.Show()
    End Sub
End Class
