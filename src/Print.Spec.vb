' Draws two product specification pages from PrintDocument PrintPage handlers: P_Spec lays out a
' Korean form with a header table, a title frame and an inspection table, and P_Epec lays out an
' English page with two images, labelled fields and item rows. Both work through class-level
' drawing state (printFont, nY, CuX, CuY, TxT, y_Spc and the Ts, A_c, Xn and Xp arrays). The
' helpers D_Txt and D_isoTitle read that state. Before each D_Txt call, a caller must set X_no,
' A_c, Xp, Ts, S_no and nY. D_isoTitle finishes by reloading the font and line spacing from text
' boxes, so anything drawn afterwards uses those values.
Partial Public Class Print
    ''' <summary>
    ''' These initializers run when the instance is created. P_Epec later overwrites Dx and Dx2, so
    ''' a P_Spec page printed after it uses those changed positions.
    ''' </summary>
    Public sX_L2 As Integer = mL + 8 * cTc
    Public Dx As Integer = mL + 5 * cTc
    Public Dx2 As Integer = mL + 10 * cTc

    Public Sub P_Spec(ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles docPspec.PrintPage
        Dim i As Integer

        printFont = New Font("굴림", 12)
        ' Setting Print_Obj to 7 makes D_isoTitle skip its own title and code block, so this
        ' handler draws the title itself.
        Print_Obj = 7
        Recipe_Title = "제품 규격서"
        y_Spc = 25.5
        X_no = 3
        Y_no = 4
        Xn(2) = 25
        Xn(3) = 30
        Xp(1) = 0
        ' Each Xp entry is the previous one plus the matching Xn entry: 0, 25, 55. With X_no 3,
        ' D_Txt draws two columns.
        For i = 2 To 20
            Xp(i) = Xp(i - 1) + Xn(i)
        Next

        ' Each D_Txt call draws row S_no at nY + (S_no - 1) * y_Spc, so row 4 lands 76.5 below nY,
        ' and the call empties the cells it drew.
        nY = mT
        A_c(1) = 1
        A_c(2) = 1
        Ts(1, 1) = "Code No"
        Ts(2, 1) = Txt_Pinfo2(5)
        S_no = 1
        D_Txt(1, e)
        Ts(1, 2) = "개정코드"
        Ts(2, 2) = "A"
        S_no = 2
        D_Txt(1, e)
        Ts(1, 3) = "제/개정일"
        Ts(2, 3) = Txt_Pinfo2(6)
        S_no = 3
        D_Txt(1, e)
        Ts(1, 4) = "페이지"
        Ts(2, 4) = "1/1"
        S_no = 4
        D_Txt(1, e)

        D_Box(e, 0, 1, 1)

        printFont = New Font("굴림", 16)
        CuX = mL + 70 * cTc
        CuY = nY + 30
        TxT = "제품 규격서"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        ' D_isoTitle resets printFont and y_Spc from the text boxes, so both are set again right
        ' after it.
        D_isoTitle(1, Recipe_Title, T_2, 1, e)

        printFont = New Font("굴림", 12)
        y_Spc = 30
        ' Py keeps 30 as the step between the numbered lines after the table, whatever y_Spc holds
        ' by then.
        Py = y_Spc

        nY = sY_Body + 20
        CuX = Dx
        CuY = nY
        TxT = "1. 제 품 명 : " + Txt_Huga(8)

        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)

        nY = nY + y_Spc
        CuX = Dx
        CuY = nY
        TxT = "2. 제품 규격"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        nY = nY + y_Spc

        X_no = 4
        Y_no = 11
        Xn(2) = 30
        Xn(3) = 80
        Xn(4) = 60
        Xp(1) = 5
        For i = 2 To 20
            ' Gives column starts 5, 35, 115 and 175, which are three columns for D_Txt with X_no
            ' 4.
            Xp(i) = Xp(i - 1) + Xn(i)
        Next

        nY = nY + 20
        Dim smY As Single
        ' smY keeps the table top so that D_Box gets that nY after the rows are drawn.
        smY = nY
        Ts(1, 1) = "  검 사 항 목" : A_c(1) = 1
        Ts(2, 1) = "  규       격" : A_c(2) = 1
        Ts(3, 1) = "  검 사 방 법" : A_c(3) = 1
        S_no = 1
        D_Txt(1, e)

        ' Y_no becomes one more than the highest index from 11 to 20 whose joined text is longer
        ' than 4 characters; if none qualify it stays 11, so at least rows 1 to 10 print.
        For i = 11 To 20
            If Len(pWwT(i) + pWwR(i) + pWwM(i)) > 4 Then
                Y_no = i + 1
            End If
        Next

        ' Row 1 holds the header, so data item i goes to table row i + 1. With Y_no 11, rows 2 to
        ' 11 are filled.
        For i = 1 To Y_no - 1
            Ts(1, i + 1) = pWwT(i) : Ts(2, i + 1) = pWwR(i) : Ts(3, i + 1) = pWwM(i)
            S_no = i + 1
            D_Txt(1, e)
        Next
        nY = smY
        D_Box(e, 1, 1, 1)

        ' Skips the header plus the data rows. With Y_no 11 and y_Spc 30, that is 360 below the
        ' table top.
        nY = nY + (Y_no + 1) * y_Spc
        CuX = Dx
        CuY = nY
        TxT = "3. 검사 기록 : 제품 검사일지"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)

        nY = nY + Py
        CuX = Dx
        CuY = nY
        TxT = "4. 샘플 방법 : Random Sampling"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)

        nY = nY + Py
        CuX = Dx
        CuY = nY
        TxT = "5. 포장 단위 : " + Txt_Huga(3)
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)

        nY = nY + Py
        CuX = Dx
        CuY = nY
        TxT = "6. 보관 조건 : " + Txt_Huga(5)
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)

        nY = nY + Py
        CuX = Dx
        CuY = nY
        TxT = "7. 사용 기간 : " + Txt_Huga(6)
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)

    End Sub
    ''' <summary>
    ''' Empty handler. Nothing is prepared before the English page prints.
    ''' </summary>
    Private Sub doc_Espec_BeginPrint(ByVal sender As Object, _
   ByVal e As System.Drawing.Printing.PrintEventArgs) Handles doc_Espec.BeginPrint
    End Sub
    ''' <summary>
    ''' Draws the English specification page. Unlike P_Spec, it takes its line spacing from the text
    ''' box and positions fields in fixed units.
    ''' </summary>
    Public Sub P_Epec(ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles doc_Espec.PrintPage
        Dim img As System.Drawing.Image
        Dim unt As GraphicsUnit = GraphicsUnit.Pixel

        ' Image.FromFile throws if the file is missing or unreadable, and the page then fails
        ' before any text is drawn.
        img = System.Drawing.Image.FromFile("c:\Frims\welvaria.gif")

        Dim xx As Single = 10.0F
        Dim yy As Single = 10.0F
        ' DrawImage uses this as the source region, a 600 by 290 pixel portion of each image. The
        ' first image is drawn at (10, 10) and the second at (10, 1050).
        Dim display_rectangle As New RectangleF(0, 0, xx + 590, yy + 290)
        e.Graphics.DrawImage(img, xx, yy, display_rectangle, unt)


        img = System.Drawing.Image.FromFile("c:\Frims\welvaria_b.jpg")

        yy = 1050.0F
        e.Graphics.DrawImage(img, xx, yy, display_rectangle, unt)

        ' This local shadows the field of the same name, and its value of 50 sets both the value
        ' column and the first item column.
        Dim sX_L2 As Single
        Dim i As Short
        Dim jH As Boolean

        sX_L2 = 50
        ' Val returns 0 for non-numeric text, and then every line below is drawn at the same
        ' height.
        y_Spc = Val(T_linespace.Text) * Font_Size
        printFont = New Font("Arial", 20)
        CuX = 100
        CuY = 200
        TxT = "Product Specification"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)

        printFont = New Font("Arial", 10)
        nY = CuY + 50
        nY = nY + y_Spc
        X_no = 4
        Dx = 100
        CuY = nY
        ' Dx2 becomes mL + 5 + 50 * cTc, and the value column uses it for the rest of the page.
        Dx2 = mL + 5 + sX_L2 * cTc
        TxT = "ITEM"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, Dx, nY)
        TxT = Txt_Huga(8)
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, Dx2, nY)

        nY = nY + y_Spc
        TxT = "TYPE"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, Dx, nY)
        TxT = m_Title2
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, Dx2, nY)

        nY = nY + y_Spc * 2
        TxT = "APPEARANCE"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, Dx, nY)
        TxT = Txt_Huga(0)
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, Dx2, nY)

        nY = nY + y_Spc * 2
        TxT = "SPECIFICATIONS"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, Dx, nY)
        TxT = Txt_Huga(8)

        e.Graphics.DrawString(TxT, printFont, Brushes.Black, Dx2, nY)


        Xn(2) = 40 : Xn(3) = 40 : Xn(4) = 40
        Xp(1) = sX_L2
        For i = 2 To 20
            ' Column starts become 50, 90, 130 and 170.
            Xp(i) = Xp(i - 1) + Xn(i)
        Next
        A_c(1) = 1 : A_c(2) = 1 : A_c(3) = 1

        ' Y_no becomes the last index from 1 to 20 whose joined text is longer than 4. If none
        ' qualifies, it keeps whatever value an earlier print left.
        For i = 1 To 20
            jH = Len(pWwT(i) + pWwR(i) + pWwM(i)) > 4
            If jH = True Then Y_no = i

        Next

        ' Item i goes to Ts row i. Since nY has not moved past the SPECIFICATIONS line, the first
        ' row shares that line's height.
        For i = 1 To Y_no
            Ts(1, i) = pWwT(i) : Ts(2, i) = pWwR(i) : Ts(3, i) = pWwM(i)
            S_no = i
            D_Txt(1, e)
        Next

        ' Moves nY below the last item row before the ingredients label.
        nY = nY + Y_no * y_Spc
        Dx = 100
        CuX = Dx
        CuY = nY
        nY = nY + y_Spc
        TxT = "INGREDIENTS"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, Dx, nY)
        ' The text is passed one line higher than the label's nY.
        D_multiLine(Txt_Huga(9), sX_L2, nY - y_Spc, e)

        nY = nY + y_Spc * 2
        TxT = "NOTE"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, Dx, nY)
        ' Each note value prints only when it is longer than 2 characters. The two later values
        ' move nY down only when they print, so blank entries leave no gap.
        jH = Len(Txt_Huga(7)) > 2

        If jH = True Then
            TxT = Txt_Huga(7)
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, Dx2, nY)
        End If

        jH = Len(Txt_Huga(5)) > 2
        If jH = True Then
            nY = nY + y_Spc
            TxT = Txt_Huga(5)
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, Dx2, nY)
        End If

        jH = Len(Txt_Huga(6)) > 2
        If jH = True Then
            nY = nY + y_Spc
            TxT = Txt_Huga(6)
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, Dx2, nY)
        End If

        ' The closing line always sits at height 900, whatever the content above it.
        nY = 900
        TxT = "We Hereby cetify that above is true and correct"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, Dx2 + 120, nY)

    End Sub

    ''' <summary>
    ''' Draws the page frame, an optional title block, an optional approval grid and an optional
    ''' footer, then reloads the font settings. SignX = X_width / cTc - 48 places the 48-unit grid
    ''' flush with the frame's right edge.
    ''' </summary>
    Private Sub D_isoTitle(ByVal b_line As Short, ByVal T_1 As String, ByVal T_2 As String, ByVal dt As Short, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim Sp As String = ""

        SignX = X_width / cTc - 48
        SignY = 26
        e.Graphics.DrawRectangle(Pens.Black, mL + 0, mT, X_width, SignY * cTc)

        ' Ck_box adds a second frame that starts 4 below the title frame and reaches down to
        ' Y_Height.
        If Ck_box.Checked = True Then
            e.Graphics.DrawRectangle(Pens.Black, mL + 0, mT + SignY * cTc + 4, X_width, Y_Height - SignY * cTc)
        End If
        If Print_Obj <> 7 Then

            printFont = New Font("궁서체", 12)
            CuX = mL + 20
            CuY = mT + 3 * cTc
            e.Graphics.DrawString(T_1, printFont, Brushes.Black, CuX, CuY)
            ' The code text appears only for Print_Obj values from 5 to 229. Otherwise Sp stays
            ' empty and an empty string is drawn.
            If (Print_Obj > 4 And Print_Obj < 230) Then Sp = P_Code + "-" + Sel_Now
            printFont = New Font(Font_Name, 12)
            CuX = mL + 38 * cTc
            CuY = mT + 3 * cTc
            TxT = Sp

            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
            printFont = New Font(Font_Name, 14)
            CuX = mL + 40
            CuY = mT + 11 * cTc
            TxT = T_2
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)

            printFont = New Font(Font_Name, 11)

            CuX = mL + 40
            CuY = mT + 20 * cTc
            TxT = Mix_title
            If (Len(m_Title2) > 1) Then TxT = TxT + " : " + m_Title2

            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        End If

        If Ck_sign.Checked = True Then
            printFont = New Font(Font_Name, 10)
            CuX = mL + (SignX + 1) * cTc
            CuY = mT + 3 * cTc
            TxT = "결"
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
            CuX = mL + (SignX + 1) * cTc
            CuY = mT + (SignY - 12) * cTc
            TxT = "재"
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
            CuX = mL + (SignX + 8.5) * cTc
            CuY = mT + 3
            TxT = "작 성"
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)

            CuX = mL + (SignX + 8.5 + 7 * 2) * cTc
            CuY = mT + 3

            TxT = "검 토"
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
            CuX = mL + (SignX + 8.5 + 7 * 4) * cTc
            CuY = mT + 3
            TxT = "승 인"
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)

            ' The grid is split into a 6-wide label cell and three 14-wide columns (SignX + 6, +
            ' 20 and + 34). The headings are centred roughly at + 8.5, + 22.5 and + 36.5.
            e.Graphics.DrawRectangle(Pens.Black, mL + SignX * cTc, mT + 0, 6 * cTc, SignY * cTc)
            e.Graphics.DrawRectangle(Pens.Black, mL + (SignX + 6) * cTc, mT + 6 * cTc, 42 * cTc, 20 * cTc)

            e.Graphics.DrawRectangle(Pens.Black, mL + (SignX + 20) * cTc, mT + 0, 14 * cTc, SignY * cTc)
            e.Graphics.DrawRectangle(Pens.Black, mL + (SignX + 6) * cTc, mT + (SignY - 6) * cTc, 42 * cTc, 6 * cTc)
            If CK_check.Checked = True Then
                ' The diagonal crosses the middle column from its lower left to its upper right.
                e.Graphics.DrawLine(Pens.Black, mL + (SignX + 6 + 7 * 2) * cTc, mT + (SignY - 6) * cTc, mL + (SignX + 6 + 7 * 4) * cTc, mT + 6 * cTc)
            End If

        End If
        If b_line = 1 Then
            printFont = New Font(Font_Name, 8)
            Sp = " "
            CuX = mL
            CuY = mT + Y_Height + 40
            ' The page number printed is Pg_No + 1.
            TxT = Now() & ",  By: " & User_name & "    Pg:" & CStr(Pg_No + 1)

            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
            CuX = mL + 100 * cTc
            TxT = Company_Name
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)

            CuX = mL + 155 * cTc
            TxT = "A4(210*297㎜)"
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        End If

        Font_Name = T_Fontname.Text
        Font_Size = Val(T_Fontsize.Text)
        ' A size below 5, including the 0 that Val gives for non-numeric text, is raised to 5.
        ' Spacing then scales with it; for example, 1.5 times 10 gives 15.
        If Font_Size < 5 Then Font_Size = 5
        y_Spc = Val(T_linespace.Text) * Font_Size
        printFont = New Font(Font_Name, Font_Size)
    End Sub


    ''' <summary>
    ''' Draws row S_no across columns 1 to X_no - 1 at nY + (S_no - 1) * y_Spc. An S_no below 1 is
    ''' treated as 1.
    ''' </summary>
    Private Sub D_Txt(ByVal cl As Short, _
   ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim i As Integer
        If S_no < 1 Then S_no = 1
        For i = 1 To X_no - 1
            ' An A_c of 1 left-aligns at the column start, and 3 right-aligns at the next column's
            ' start. Any other value keeps the alignment and CuX from the previous column or call.
            Select Case (A_c(i))
                Case 1
                    ft.Alignment = StringAlignment.Near
                    CuX = mL + Xp(i) * cTc
                Case 3
                    ft.Alignment = StringAlignment.Far
                    CuX = mL + Xp(i + 1) * cTc
            End Select
            CuY = nY + (S_no - 1) * y_Spc
            TxT = Ts(i, S_no)
            If cl = 1 Then
                ' With cl 1, the cell is painted white before drawing so the text covers whatever
                ' lies under it.
                e.Graphics.FillRectangle(Brushes.White, mL + Xp(i) * cTc - 2, CuY + 1, (Xp(i + 1) - Xp(i + 0)) * cTc + 2, y_Spc - 2)
            End If

            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY + 3, ft)
            ' Clearing the cell stops a later call with fewer filled cells from reprinting old
            ' text.
            Ts(i, S_no) = ""

        Next
    End Sub

 Public Sub New()
        MyBase.New()

        InitializeComponent()
 
        ' Each pattern is padded with spaces to nine characters.
        S_format(1) = "0.0      "
        S_format(2) = "0.00     "
        S_format(3) = "0.000    "
        S_format(4) = "0.0000   "
        S_format(5) = "0.00000  "
        S_format(6) = "0.000000 "
        S_format(7) = "0.0000000"
        ' A zero test volume becomes 1, so the quantity shown is never scaled to zero.
        If Test_vol = 0 Then Test_vol = 1
        T_va.Text = Test_vol
        T_mtl.Text = M_Tquan(S_Recipe)
        T_qs.Text = Format(Test_vol * M_Tquan(S_Recipe), "0.00")
        Dim i As Short
        ' Tabs 1 to P_mixNo take the mix names. Up to 10 more take include names cut to 8
        ' characters.
        For i = 1 To P_mixNo
            Tab_Print.TabPages(i).Text = M_Name(i)
        Next
        If P_IncPro > 10 Then P_IncPro = 10
        If P_IncPro > 0 Then
            For i = 1 To P_IncPro
                Tab_Print.TabPages(i + P_mixNo).Text = Strings.Left(P_IncName(i), 8)
            Next
        End If
        ' Blanks the remaining tab captions up to index 9. The loop does nothing when the two
        ' counts add up to 9 or more.
        For i = P_IncPro + P_mixNo + 1 To 9
            Tab_Print.TabPages(i).Text = ""
        Next
    End Sub

    ''' <summary>
    ''' WithEvents lets the Handles clauses attach P_Spec to docPspec and P_Epec plus the empty
    ''' BeginPrint handler to doc_Espec.
    ''' </summary>
    Private WithEvents docToPrint As New System.Drawing.Printing.PrintDocument
    Private WithEvents docBrief As New System.Drawing.Printing.PrintDocument
    Private WithEvents docHuga As New System.Drawing.Printing.PrintDocument
    Private WithEvents docTest As New System.Drawing.Printing.PrintDocument
    Private WithEvents docPspec As New System.Drawing.Printing.PrintDocument
    Private WithEvents doc_Espec As New System.Drawing.Printing.PrintDocument

End Class
