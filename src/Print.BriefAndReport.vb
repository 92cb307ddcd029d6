' Two print-page handlers and a text-wrapping helper lay out single-page product documents with
' GDI+ DrawString, moving down the page through the shared field nY, which grows by y_Spc per
' line. P_Brief prints a product summary, a composition table of mixes followed by semi-products
' with a totals row, a table of up to four plants, and contact names. P_huga prints a filing form
' with a two-column ingredient table and hands free-text fields to D_multiLine. Both handlers set
' column offsets and header cells, fill each row and call D_Txt once per row with S_no set to that
' row, then call D_Box.
Partial Public Class Print
    ''-----------------------------------------------------------
    Sub P_Brief(ByVal sender As System.Object, ByVal e As  _
                       System.Drawing.Printing.PrintPageEventArgs) Handles docBrief.PrintPage
        ' Cx is the x for indented detail lines, 7 * cTc to the right of Dx.
        Dim Cx As Single
        Dim L_1 As Single
        ' L_1 is the x offset of the second field on a paired line, such as contents next to
        ' price.
        Cx = mL + 10 * cTc : L_1 = 80 * cTc

        Dx = mL + 3 * cTc
        Recipe_Title = "제품 개요"
        Print_Obj = 5
        D_isoTitle(1, Recipe_Title, T_2, 1, e)
        nY = sY_Body
        CuX = Dx : CuY = nY
        TxT = "1. 제품개요 "
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        nY = nY + y_Spc
        CuX = Cx : CuY = nY
        TxT = "제품성상 : " & Txt_Huga(0)
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, nY)
        nY = nY + y_Spc
        CuX = Cx : CuY = nY
        TxT = "소비자가 : " & P_Price & " (원)"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)

        Dim I As Int32, bx As Int16
        ' The "(ml)" suffix is added only in volume mode (Md_Vol = 1); otherwise aa stays empty.
        aa = "" : If Md_Vol = 1 Then aa = " (ml)"
        TxT = "내 용 량 : " & Txt_Huga(2) & aa
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX + L_1, CuY)
        nY = nY + y_Spc
        CuX = Cx : CuY = nY
        TxT = "식품유형 : " & Txt_Huga(1)
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        ' The packaging line is printed only if the two texts together are longer than 4
        ' characters. When it is skipped, nY does not advance, so no blank line is left.
        If Len(Txt_Huga(3) & Txt_Huga(4)) > 4 Then
            nY = nY + y_Spc
            TxT = "포장단위 : " & Txt_Huga(3)
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, nY)
            TxT = "포장재질 : " & Txt_Huga(4)
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX + L_1, nY)
        End If
        If Len(Txt_Huga(5) & Txt_Huga(6)) > 4 Then
            nY = nY + y_Spc
            TxT = "보관방법 : " & Txt_Huga(5)
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, nY)
            TxT = "유통기간 : " & Txt_Huga(6)
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX + L_1, nY)
        End If
        nY = nY + y_Spc * 1.3
        CuX = Dx : CuY = nY
        TxT = "2. 제품구성"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        nY = nY + y_Spc
        ' Y_no is the index of the totals row. It defaults to 5, which leaves body rows 2 to 4,
        ' and becomes P_Total + 2 when P_Total is above 3. For example, P_Total = 6 puts the
        ' totals in row 8.
        X_no = 8 : Y_no = 5 : If P_Total > 3 Then Y_no = P_Total + 2
        '-------------------------------
        Xp(1) = 5 : Xp(2) = Xp(1) + 16
        Xp(3) = Xp(2) + 47 : Xp(4) = Xp(3) + 18
        Xp(5) = Xp(4) + 18 : Xp(6) = Xp(5) + 18
        Xp(7) = Xp(6) + 23 : Xp(8) = Xp(7) + 18

        '--------
        Ts(1, 1) = "CODE" : A_c(1) = 1
        Ts(2, 1) = "배 합 / 원 료 명" : A_c(2) = 1
        ' Volume mode shows volume, density and overrun columns. Any other Md_Vol value shows kg
        ' price, yield and material cost instead.
        If Md_Vol = 1 Then
            Ts(3, 1) = "용량ml " : A_c(3) = 3
            Ts(4, 1) = "비  중 " : A_c(4) = 3
            Ts(5, 1) = "O.R(%) " : A_c(5) = 3
        Else
            Ts(3, 1) = "Kg단가 " : A_c(3) = 3
            Ts(4, 1) = "수율 " : A_c(4) = 3
            Ts(5, 1) = "원료비 " : A_c(5) = 3
        End If
        Ts(6, 1) = "중량 g " : A_c(6) = 3
        Ts(7, 1) = "구성 % " : A_c(7) = 3
        S_no = 1 : D_Txt(1, e)
        For X = 1 To P_mixNo
            bx = X
            Ts(1, X + 1) = "  -"
            Ts(2, X + 1) = Microsoft.VisualBasic.Left(M_Name(bx), 22)
            If Md_Vol = 1 Then
                Ts(3, X + 1) = Format(M_Vol(bx), "0.0")
                Ts(4, X + 1) = Format(M_Density(bx), "0.000")
                Ts(5, X + 1) = Format(M_OverRun(bx), "0.00")
            Else
                Ts(3, X + 1) = Format(M_kgcost(bx), "0.00")
                ' Yield is scaled by the product yield as a percentage. For example, 90 and 98
                ' give 90*98/100 = 88.2, printed as "88".
                Ts(4, X + 1) = Format(M_Yield(bx) * P_yield / 100, "0")
                ' Material cost is the kg price times grams divided by 1000. For example, 2500 per
                ' kg and 40 g give 100.00.
                Ts(5, X + 1) = Format(M_kgcost(bx) * M_Wt(bx) / 1000, "0.00")
            End If
            Ts(6, X + 1) = Format(M_Wt(bx), "0.0000")
            Ts(7, X + 1) = Format(M_WtPct(bx), "0.000")
            S_no = X + 1 : D_Txt(1, e)
        Next
        If P_Semi > 0 Then
            For bx = 1 To P_Semi
                ' Semi-product rows follow the mix rows, so semi bx lands in row bx + P_mixNo + 1.
                X = bx + P_mixNo
                Ts(1, X + 1) = W_Code2(1, bx)
                Ts(2, X + 1) = W_Cmt(31, bx)
                If Md_Vol = 1 Then
                    Ts(3, X + 1) = Format(W_Qu_X(31, 1, bx), "0.0")
                    Ts(4, X + 1) = Format(W_Qu_X(31, 3, bx), "0.000")
                    Ts(5, X + 1) = Format(W_Qu_X(31, 2, bx), "0.00")
                Else
                    Ts(3, X + 1) = Format(S_kgcost(bx), "0.00")
                    ' Semi rows show the product yield alone, not scaled by a per-item yield.
                    Ts(4, X + 1) = Format(P_yield, "0")
                    Ts(5, X + 1) = Format(S_kgcost(bx) * W_Qu_X(31, 4, bx) / 1000, "0.00")
                End If
                Ts(6, X + 1) = Format(W_Qu_X(31, 4, bx), "0.0000")
                Ts(7, X + 1) = Format(W_Qu_X(31, 5, bx), "0.000")
                S_no = X + 1 : D_Txt(1, e)
            Next
        End If
        ' D_Box runs after the body rows and before the totals row is filled.
        D_Box(e, 1, 0, 1)
        Ts(1, Y_no) = " " : Ts(2, Y_no) = "합      계"
        Ts(3, Y_no) = Format(P_vol, "0.0")
        ' The percentage total is the constant 100.000 and is not summed from the rows.
        Ts(4, Y_no) = " " : Ts(5, Y_no) = " " : Ts(6, Y_no) = Format(P_wt, "0.0000") : Ts(7, Y_no) = Format(100, "0.000")
        S_no = Y_no : D_Txt(0, e)
        ' Skips past the table: Y_no - 1 row heights plus 50 units, then Py2.
        nY = nY + y_Spc * (Y_no - 1) + 50
        nY = nY + Py2
        CuX = Dx : CuY = nY
        TxT = "3. 생산공장"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        nY = nY + y_Spc

        ' The plant table defaults to a header row plus three body rows.
        X_no = 5 : Y_no = 4
        I = 0
        ' I is the last plant whose name is longer than one character. The table grows past its
        ' default 3 body rows only when that plant is past the second.
        For bx = 1 To 4
            If Len(F_Fac(bx)) > 1 Then I = bx
        Next
        If I > 2 Then Y_no = I + 1
        nY = nY
        Xp(1) = 5 : Xp(2) = Xp(1) + 24
        Xp(3) = Xp(2) + 40 : Xp(4) = Xp(3) + 52
        Xp(5) = Xp(4) + 42
        '--------
        Ts(1, 1) = "생산공장" : A_c(1) = 1
        Ts(2, 1) = "생산 LINE / MOULD" : A_c(2) = 1
        Ts(3, 1) = "Capa(Box/日,억원/月)" : A_c(3) = 1
        Ts(4, 1) = "비고" : A_c(4) = 1
        S_no = 1 : D_Txt(1, e)

        ' A cell is assigned only when its source text has more than one character; otherwise it
        ' is not written here.
        For X = 1 To Y_no - 1
            If Len(F_Fac(X)) > 1 Then Ts(1, X + 1) = F_Fac(X)
            If Len(F_Line(X)) > 1 Then Ts(2, X + 1) = F_Line(X)
            If Len(F_Capa(X)) > 1 Then Ts(3, X + 1) = F_Capa(X)
            If Len(F_Add(X)) > 1 Then Ts(4, X + 1) = F_Add(X)
            S_no = X + 1 : D_Txt(1, e)
        Next
        D_Box(e, 0, 0, 1)
        ' Moves past all Y_no rows, then adds one more line of spacing before section 4.
        nY = nY + Y_no * y_Spc
        nY = nY + y_Spc
        CuX = Dx : CuY = nY
        TxT = "4. 입상수 : " & P_NoinBox & " Ea/Box"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        nY = nY + y_Spc
        CuX = Dx : CuY = nY
        TxT = "5. 담 당 자"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        nY = nY + y_Spc
        CuX = Cx : CuY = nY
        TxT = "개발담당 : " & Txt_Huga(15)
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        ' The three contact names sit at 50*cTc steps from Cx on one line.
        CuX = Cx + 50 * cTc : CuY = nY
        TxT = "포장담당 : " & Txt_Huga(16)
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        CuX = Cx + 100 * cTc : CuY = nY
        TxT = "MKT담당 : " & Txt_Huga(17)
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)


    End Sub
    '--------------------------------------------------------
    Sub D_multiLine(ByVal TxX As String, ByVal bx2 As Int32, ByVal bmy As Int32, ByVal e As  _
                            System.Drawing.Printing.PrintPageEventArgs)
        ' Splits TxX at CRLF pairs and draws one line per piece, starting one y_Spc below bmy. It
        ' writes each line's y to the field nY, so callers continue below the last drawn line even
        ' though bmy is passed by value. Text of length 0 or 1 draws nothing.
        ft.Alignment = StringAlignment.Near
        Dim X As String, Y As String, X_1 As Int16, X_2 As Int32, X_3 As Int32
        X = TxX : X_3 = Len(X) : Y = 0
        If X_3 > 1 Then
            Do
                Y = Y + 1 : cK_Find = 0
                For X_1 = 1 To X_3
                    ' X_2 = X_1 + 1 keeps both CR and LF in the piece, and Replace then turns them
                    ' into a space. For example, "abc"+CRLF+"de" gives X_2 = 5, draws "abc " and
                    ' leaves "de".
                    If Mid(X, X_1, 2) = vbCrLf Then X_2 = X_1 + 1 : cK_Find = 1 : Exit For
                Next
                ' With no line break left, the whole remaining text is one piece.
                If cK_Find = 0 Then X_2 = X_3
                If X_2 > 100 Then
                    ' Pieces longer than 100 characters are cut before the last space found from
                    ' position 99 down to 40; the space then starts the remainder. If no space is
                    ' found, the long piece is drawn whole.
                    For X_1 = 99 To 40 Step -1
                        If Mid(X, X_1, 1) = " " Then X_2 = X_1 - 1 : Exit For
                    Next
                End If
                Dim Txt_m As String, Txt3 As String
                Txt_m = Microsoft.VisualBasic.Left(X, X_2)
                Txt3 = Replace(Txt_m, vbCrLf, " ")
                CuX = mL + 5 + bx2 * cTc : bmy = bmy + y_Spc : nY = bmy : CuY = nY
                TxT = Txt3
                e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY, ft)
                X = Microsoft.VisualBasic.Right(X, X_3 - X_2) : X_3 = Len(X)
                ' Past 280*cTc, the next line restarts at sY_Body + y_Spc. The line just drawn
                ' keeps its low position in nY.
                If bmy > 280 * cTc Then bmy = sY_Body
            Loop Until X_3 < 1 Or Y > 50
        End If
    End Sub
    '-----------------------------------------------------------
    Sub P_huga(ByVal sender As System.Object, ByVal e As  _
                       System.Drawing.Printing.PrintPageEventArgs) Handles docHuga.PrintPage


        Dim L_1 As Single
        L_1 = 80 * cTc
        Dx = mL + 3 * cTc
        Dim X1, X2 As Single, bx As Int16, I As Int16
        X1 = mL + 7 * cTc
        X2 = mL + 7 * cTc

        Recipe_Title = "품목 신고"
        Py = y_Spc
        '-------------------------
        JJ = Md_Name
        Md_Name = 3
        Call Read_Won(0)
        Md_Name = JJ
        ' The name one past the last ingredient is set to the totals label. The table loop
        ' compares against it to blank the unused right-hand cell.
        W_Name2(M_wonNo(0) + 1) = "합 계"
        '------------------------
        Print_Obj = 6
        D_isoTitle(1, Recipe_Title, T_2, 1, e)
        nY = sY_Body
        CuX = Dx : CuY = nY
        TxT = "1. 제 품 명 : " & P_Name
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        '-----------------------------
        aa = Txt_Huga(0)
        nY = nY + Py
        CuX = X1 : CuY = nY
        ' Descriptions up to 70 characters take one line. Longer ones break at the last space or
        ' comma between positions 69 and 50, keeping the delimiter on the first line; with none
        ' found, the break falls at 49.
        If Len(aa) < 71 Then
            TxT = "제품성상 : " & aa
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        Else
            bx = 70
            Do
                bx = bx - 1
                If bx < 50 Then Exit Do
            Loop Until Mid(aa, bx, 1) = " " Or Mid(aa, bx, 1) = ","
            TxT = "제품성상 : " & Microsoft.VisualBasic.Left(aa, bx)
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
            nY = nY + Py
            CuX = X1 : CuY = nY
            ' The spaces indent the continuation so it lines up under the value rather than the
            ' label.
            TxT = "           " & Microsoft.VisualBasic.Right(aa, Len(aa) - bx)
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        End If
        nY = nY + y_Spc
        CuX = X2 : CuY = nY
        TxT = "소비자가 : " & P_Price & " (원)"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        aa = "" : If Md_Vol = 1 Then aa = " (ml)"
        TxT = "내 용 량 : " & Txt_Huga(2) & aa
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX + L_1, CuY)
        nY = nY + y_Spc
        CuX = X2 : CuY = nY
        TxT = "식품유형 : " & Txt_Huga(1)
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        If Len(Txt_Huga(3) & Txt_Huga(4)) > 4 Then
            nY = nY + y_Spc
            TxT = "포장단위 : " & Txt_Huga(3)
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, nY)
            TxT = "포장재질 : " & Txt_Huga(4)
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX + L_1, nY)
        End If
        If Len(Txt_Huga(5) & Txt_Huga(6)) > 4 Then
            nY = nY + y_Spc
            TxT = "보관방법 : " & Txt_Huga(5)
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, nY)
            TxT = "유통기간 : " & Txt_Huga(6)
            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX + L_1, nY)
        End If
        '------------------------------------ ㆍ사용방법 :
        nY = nY + 7
        CuY = nY
        ' Each D_multiLine call starts from the nY left by the previous one, so the optional
        ' second text follows the first.
        Call D_multiLine(Txt_Huga(9), 7, nY, e)
        If Len(Txt_Huga(11)) > 3 Then
            Call D_multiLine(Txt_Huga(11), 7, nY, e)
        End If
        '-----------------------------
        nY = nY + 3 * cTc
        nY = nY + y_Spc
        CuX = Dx : CuY = nY
        TxT = "2. 성분 배합 비율(%)"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        nY = nY + Py
        '-------------------------------
        Dim sint As Single
        ' N1 is half the ingredient count, rounded up. For example, 7 ingredients give N1 = 4:
        ' rows hold 1–4 on the left and 5–7 on the right. Index 8 holds the totals label, so row
        ' 5's right cells are blanked.
        sint = 1 : If M_wonNo(0) = Int(M_wonNo(0) / 2) * 2 Then sint = 0
        Dim N1 As Single
        N1 = Int(M_wonNo(0) / 2) + sint
        X_no = 6 : Y_no = N1 + 2
        '--------
        Xp(1) = 7 : Xp(2) = Xp(1) + 50
        Xp(3) = Xp(2) + 25 : Xp(4) = Xp(3) + 15
        Xp(5) = Xp(4) + 50 : Xp(6) = Xp(5) + 20
        '--------
        Ts(1, 1) = "원    료    명" : A_c(1) = 1
        Ts(2, 1) = "배합비(%) " : A_c(2) = 3
        Ts(3, 1) = " " : A_c(3) = 1
        Ts(4, 1) = "원    료    명" : A_c(4) = 1
        Ts(5, 1) = "배합비(%) " : A_c(5) = 3

        S_no = 1 : D_Txt(1, e)
        For I = 1 To N1
            Ts(1, I + 1) = W_Name2(I)
            ' Each amount uses the format picked by that ingredient's W_Format10 entry.
            Ts(2, I + 1) = Format(W_Quan(0, I), S_format(W_Format10(I)))
            If W_Name2(I + N1) <> "합 계" Then
                Ts(4, I + 1) = W_Name2(I + N1)
                Ts(5, I + 1) = Format(W_Quan(0, I + N1), S_format(W_Format10(I + N1)))
            Else
                Ts(4, I + 1) = " " : Ts(5, I + 1) = " "
            End If
            S_no = I + 1 : D_Txt(1, e)
        Next
        Ts(1, Y_no) = "합         계" : Ts(2, Y_no) = " "
        ' The 100 total is formatted with the first ingredient's format.
        Ts(4, Y_no) = " " : Ts(5, Y_no) = Format(100, S_format(W_Format10(1)))
        S_no = Y_no : D_Txt(1, e)
        D_Box(e, 1, 0, 0)
        ' Skips the table's Y_no rows plus one spacing row.
        nY = nY + (Y_no + 1) * y_Spc
        CuX = Dx : CuY = nY
        TxT = "3. 제조 공정"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        nY = nY + 3
        ' The process text is indented 5*cTc, less than the 7*cTc used for section 1's texts.
        Call D_multiLine(Txt_Huga(10), 5, nY, e)
        nY = nY + y_Spc
        CuX = Dx : CuY = nY
        TxT = "4. 기타"
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
        nY = nY + 3 : Call D_multiLine(Txt_Huga(12), 5, nY, e)

    End Sub
End Class
