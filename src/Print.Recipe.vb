' Prints one page of a recipe report each time docToPrint raises PrintPage, with the layout picked
' by a code that the radio buttons set. The page counter Pg_No, the lines-per-page box and the
' ingredient count M_wonNo(sX) decide which slice of ingredients goes on this page and whether
' another page follows. Each row's cells are written as formatted strings into Ts(column, row) and
' drawn by D_Txt, and D_Box draws the frame. On the last page a totals row is added, followed by
' optional comment and analysis text drawn through D_multiLine. The selected recipe sX, the layout
' code, the font and the drawing position are fields shared with those helper routines, so their
' values at each call matter.
Imports System.Drawing.Printing
Partial Public Class Print
    Public Sub A_Print(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles docToPrint.PrintPage

        Dim X As Short
        Dim y As Integer
        Dim LnT, Pg_Last As Integer
        Dim j As Integer
        Dim qty As Single
        Dim TotYield As Single 'Total Yield
        Dim kok2 As Single
        Dim CKkok As String
        Dim Note_Txt As String
        Dim L1 As Single

        sX = S_Recipe

        ' S_Multi is clamped to 1..M_rNo(sX) so that W_Qu_X(sX, S_Multi, X) below reads an
        ' existing set. With M_rNo = 3, a value of 0 becomes 1 and a value of 5 becomes 3.
        If S_Multi < 1 Then S_Multi = 1
        If S_Multi > M_rNo(sX) Then S_Multi = M_rNo(sX)

        ' Each checked button overwrites Print_Obj in turn, so if several were checked the last
        ' test would win. The hundreds digit (1 or 2) later selects which comment checkboxes and
        ' which note ranges apply.
        If R_111.Checked = True Then Print_Obj = 111
        If R_112.Checked = True Then Print_Obj = 112
        If R_121.Checked = True Then Print_Obj = 121
        If R_131.Checked = True Then Print_Obj = 131


        If R_211.Checked = True Then Print_Obj = 211
        If R_212.Checked = True Then Print_Obj = 212
        If R_231.Checked = True Then Print_Obj = 231
        If R_232.Checked = True Then
            Print_Obj = 232
            ' Layout 232 runs these two routines first and then switches sX to 0. Its rows
            ' therefore read slot 0 (W_Quan(0, X), Cw_Ratio(0, 201)) and not the selected recipe.
            Anal_P_TotalWon_List()
            Anal_P_TotalWon_Use(1)
            sX = 0
        End If


        If Print_Obj > 110 And Print_Obj < 140 Then
            ' Only the 111–131 layouts are stored back into User_option(7).
            If User_option(7) <> Print_Obj Then User_option(7) = Print_Obj
        End If
        ' The mix checkbox is tested after the 232 branch, so it overrides both S_Recipe and the 0
        ' set there. Because sX = 30 fails every sX < 30 test, the name/cost line and the totals
        ' row are skipped.
        If CK_inmix.Checked Then sX = 30
        CK_Title(sX)
        Get_Title()
        D_isoTitle(1, Recipe_Title, T_2, 1, e)


        ' The yield is scaled by P_yield, and the per-kg cost is spread over it. Example: M_Yield
        ' 90 and P_yield 100 give TotYield 90, so kgcost 1000 becomes kok2 ≈ 1111.1. A p_UpPct of
        ' 10 then makes CKkok ≈ 1222.2.
        TotYield = M_Yield(sX) / 100 * P_yield
        kok2 = M_kgcost(sX) / TotYield * 100
        CKkok = Format((kok2 * (1 + p_UpPct / 100)), Fm_Cost)

        nY = sY_Body
        CuX = mL + 10
        CuY = nY
        If sX < 30 Then
            TxT = M_Name(sX)

            e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)
            If Print_Obj > 110 And Print_Obj < 139 Then
                TxT = "원료비 : " + Format(T(sX, 10), Fm_Cost)
                ' Below 100% yield the yield-adjusted cost kok2 is printed. At 100% or more only
                ' the yield figure is shown.
                If TotYield < 100 Then
                    TxT = TxT + " ,   " + Format(TotYield, "0") + "% 수율 : " + Format(kok2, Fm_Cost)
                Else
                    TxT = TxT + " , 수율 : " + Format(TotYield, "0")
                End If
                If p_UpPct > 0 Then TxT = TxT & " ,  + " & p_UpPct & "% : " & CKkok
                CuX = mL + 160
                CuY = nY
                e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)

            End If
        End If
        ' The date and author text is placed 44·cTc in from the right edge of the printable width.
        CuX = (mL + X_width) - 44 * cTc
        CuY = nY


        ' Only the first 10 characters of Mix_date are printed. The author is appended only when
        ' Mix_by is longer than one character.
        TxT = Microsoft.VisualBasic.Left(Mix_date, 10)
        If Len(Mix_by) > 1 Then TxT = TxT + " : " + Mix_by
        e.Graphics.DrawString(TxT, printFont, Brushes.Black, CuX, CuY)

        If CK_r4.Checked = True Then
            ' The mix structure block starts 15 units below the header line.
            nY = nY + 15
            Print_Mix_Structure(e)
        End If

        ' Lines per page is kept at least 1, since the ingredient count is divided by it; a blank
        ' or zero box prints one row a page.
        LnT = Val(T_linePg.Text)
        If LnT < 1 Then LnT = 1
        ' y_Spc is the row pitch used for every row position on this page, computed as the
        ' line-space factor times Font_Size.
        y_Spc = Val(T_linespace.Text) * Font_Size
        nY = nY + 10


        ' Pages needed for the ingredient list: 25 ingredients at 10 lines per page gives Int(2.5)
        ' + 1 = 3.
        Pg_Last = Int(M_wonNo(sX) / LnT) + 1

        Font_Name = T_Fontname.Text
        ' Font_Size is limited to 4..20 before the font is built.
        Font_Size = Val(T_Fontsize.Text)

        If Font_Size < 4 Then Font_Size = 4

        If Font_Size > 20 Then Font_Size = 20
        printFont = New Font(Font_Name, Font_Size)

        ' Pg_No carries over between PrintPage calls and is increased here. It has to be 0 before
        ' the first page so that page 1 shows rows 1..LnT.
        Pg_No = Pg_No + 1

        ' Setting HasMorePages to True makes the PrintDocument raise PrintPage again for the next
        ' page.
        If Pg_No < Pg_Last Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If


        ' j..y is this page's ingredient range. With LnT 10 on page 3, j = 21 and y = 30. If there
        ' are only 25 ingredients, y is cut to 25 and Y_no = 25 − 20 + 2 = 7. A full page gives
        ' Y_no = LnT + 1. Y_no later sets how far below the table the notes start.
        j = LnT * (Pg_No - 1) + 1
        y = j + LnT - 1


        If y > M_wonNo(sX) Then

            y = M_wonNo(sX)
            Y_no = y - LnT * (Pg_No - 1) + 2
        Else
            Y_no = y - LnT * (Pg_No - 1) + 1
        End If


        Get_Title()


        ' Xp is built as a running sum of Xn starting from 1. For example, Xn(2) = 5 and Xn(3) =
        ' 10 give Xp = 1, 6, 16.
        Xp(1) = 1
        For X = 2 To 20
            Xp(X) = Xp(X - 1) + Xn(X)

        Next X

        nY = nY + 20
        L1 = nY
        ' sT = j − 1 maps ingredient X to local row X + 1 − sT, so the first ingredient on the
        ' page lands in row 2 and the loop never writes row 1. Example: j = 11 gives sT = 10, and
        ' ingredient 11 goes to row 2.
        sT = j - 1

        S_no = 1

        D_Txt(1, e)

        For X = j To y

            ' Rows with code "300000" have their supplier and spec blanked before any layout reads
            ' them.
            If W_Code(sX, X) = "300000" Then W_Suppl(X) = " " : W_Spec(X) = " "
            ' Columns 2–5 are reset for every row. Layouts that fill them only conditionally (121,
            ' 131, or 231, which fills nothing) therefore do not show text left from an earlier
            ' row or page.
            Ts(2, X + 1 - sT) = " " : Ts(3, X + 1 - sT) = " " : Ts(4, X + 1 - sT) = " " : Ts(5, X + 1 - sT) = " "

            Select Case Print_Obj ' Bom list

                Case 111
                    Ts(1, X + 1 - sT) = CStr(X) '번호
                    Ts(2, X + 1 - sT) = W_ERPc(X)   '코드
                    Ts(3, X + 1 - sT) = Format(W_Cost(X), Fm_Cost) ' 단가
                    Ts(4, X + 1 - sT) = w_nameCB(X) ' 원료명

                    ' Quantities come from set S_Multi, already clamped above, and are scaled by
                    ' Test_vol.
                    Ts(5, X + 1 - sT) = Format(W_Qu_X(sX, S_Multi, X) * Test_vol, cH)  '투입량
                    Ts(6, X + 1 - sT) = Microsoft.VisualBasic.Left(W_Spec(X), 20)  '규격박스 출력

                Case 112
                    Ts(1, X + 1 - sT) = w_nameCB(X) ' 원료명

                    Ts(2, X + 1 - sT) = Format(W_Qu_X(sX, S_Multi, X) * Test_vol, cH)  '투입량
                    Ts(3, X + 1 - sT) = Format(Cw_Ratio(sX, X), "#,##0.000;(#,##0.000); ")
                    Ts(4, X + 1 - sT) = " "

                    Ts(5, X + 1 - sT) = Format(Cw_TotS(X), "#,##0.0;(#,##0.0); ") 'total solid
                    Ts(6, X + 1 - sT) = Format(Cw_Swet(X), "#,##0.0;(#,##0.0); ")

                    ' Md_Anal chooses which pair of values goes into columns 7 and 8: 1 and 2 each
                    ' select a pair, and any other value selects acid and salt.
                    Select Case Md_Anal
                        Case 1
                            Ts(7, X + 1 - sT) = Format(Cw_dens(X), "#,##0.000;(#,##0.000); ")
                            Ts(8, X + 1 - sT) = Format(Cw_Refl(X), "#,##0.000;(#,##0.000); ")
                        Case 2
                            Ts(7, X + 1 - sT) = Format(Cw_MSNF(X), "#,##0.0;(#,##0.0); ")
                            Ts(8, X + 1 - sT) = Format(Cw_mFat(X), "#,##0.0;(#,##0.0); ")
                        Case Else
                            Ts(7, X + 1 - sT) = Format(Cw_Acid(X), "#,##0.0;(#,##0.0); ")
                            Ts(8, X + 1 - sT) = Format(Cw_Salt(X), "#,##0.0;(#,##0.0); ")
                    End Select

                    Ts(9, X + 1 - sT) = Format(Cw_Cost(sX, X), Fm_Cost) '원가


                Case 121
                    Ts(1, X + 1 - sT) = w_nameCB(X) ' 원료명
                    If sX < 30 Then
                        If M_rNo(sX) > 0 Then
                            Ts(2, X + 1 - sT) = Format(W_Qu_X(sX, 1, X) * Test_vol, cH)  '투입량 총중량비
                            ' Index 201 holds the set total, which the totals row labels 합계. The
                            ' percent column is filled only when the scaled total is not already
                            ' 100. Example: 30 of a 150 total prints 20.
                            If W_Qu_X(sX, 1, 201) * Test_vol <> 100 Then Ts(3, X + 1 - sT) = Format(W_Qu_X(sX, 1, X) / W_Qu_X(sX, 1, 201) * 100, cH)
                        End If
                        If M_rNo(sX) > 1 Then
                            Ts(4, X + 1 - sT) = Format(W_Qu_X(sX, 2, X) * Test_vol, cH)  '투입량
                            If W_Qu_X(sX, 2, 201) * Test_vol <> 100 Then Ts(5, X + 1 - sT) = Format(W_Qu_X(sX, 2, X) / W_Qu_X(sX, 2, 201) * 100, cH)
                        End If

                        If M_rNo(sX) > 2 Then
                            Ts(6, X + 1 - sT) = Format(W_Qu_X(sX, 3, X) * Test_vol, cH)  '투입량
                            If W_Qu_X(sX, 3, 201) * Test_vol <> 100 Then Ts(7, X + 1 - sT) = Format(W_Qu_X(sX, 3, X) / W_Qu_X(sX, 3, 201) * 100, cH)
                        End If
                    Else
                        ' For the mix (sX ≥ 30) only quantities are printed and no percent columns
                        ' are filled. Each set column appears only when M_rNo(sX) shows that set
                        ' exists.
                        Ts(2, X + 1 - sT) = Format(W_Qu_X(sX, 1, X) * Test_vol, cH)  '투입량 총중량비
                        If M_rNo(sX) > 1 Then Ts(4, X + 1 - sT) = Format(W_Qu_X(sX, 2, X) * Test_vol, cH)  '투입량
                        If M_rNo(sX) > 2 Then Ts(6, X + 1 - sT) = Format(W_Qu_X(sX, 3, X) * Test_vol, cH)  '투입량
                    End If
                    If W_Cost(X) > 0 Then
                        S_no = X + 1 - sT
                        CuY = nY + (S_no - 1) * y_Spc + 20
                        CuX = 60 * cTc

                        TxT = Format(W_Cost(X), Fm_Cost)
                    End If

                Case 131
                    Ts(1, X + 1 - sT) = w_nameCB(X) ' 원료명
                    ' Up to six sets are shown side by side. The column for set k is filled only
                    ' when M_rNo(sX) ≥ k.
                    If M_rNo(sX) > 0 Then Ts(2, X + 1 - sT) = Format(W_Qu_X(sX, 1, X) * Test_vol, cH)  '투입량
                    If M_rNo(sX) > 1 Then Ts(3, X + 1 - sT) = Format(W_Qu_X(sX, 2, X) * Test_vol, cH)  '투입량
                    If M_rNo(sX) > 2 Then Ts(4, X + 1 - sT) = Format(W_Qu_X(sX, 3, X) * Test_vol, cH)  '투입량
                    If M_rNo(sX) > 3 Then Ts(5, X + 1 - sT) = Format(W_Qu_X(sX, 4, X) * Test_vol, cH)  '투입량
                    If M_rNo(sX) > 4 Then Ts(6, X + 1 - sT) = Format(W_Qu_X(sX, 5, X) * Test_vol, cH)  '투입량
                    If M_rNo(sX) > 5 Then Ts(7, X + 1 - sT) = Format(W_Qu_X(sX, 6, X) * Test_vol, cH)  '투입량

                    If W_Cost(X) > 0 Then
                        S_no = X + 1 - sT
                        CuY = nY + (S_no - 1) * y_Spc + 20
                        CuX = 60 * cTc
                        TxT = Format(W_Cost(X), Fm_Cost)
                    End If

                Case 211

                    Ts(1, X + 1 - sT) = W_ERPc(X)   '코드
                    Ts(2, X + 1 - sT) = w_nameCB(X) ' 원료명

                    Ts(3, X + 1 - sT) = Format(W_Qu_X(sX, S_Multi, X) * Test_vol, cH)  '투입량

                    Ts(4, X + 1 - sT) = Format(W_Cost(X), Fm_Cost) ' 단가
                    Ts(5, X + 1 - sT) = Format(Cw_Cost(sX, X), Fm_Cost) '원가
                    Ts(6, X + 1 - sT) = Microsoft.VisualBasic.Left(W_Suppl(X), 10)
                    Ts(7, X + 1 - sT) = Microsoft.VisualBasic.Left(W_Spec(X), 8)  '규격박스 출력

                Case 212
                    Ts(1, X + 1 - sT) = W_ERPc(X)   '코드
                    Ts(2, X + 1 - sT) = w_nameCB(X) ' 원료명
                    Ts(3, X + 1 - sT) = Format(W_Qu_X(sX, S_Multi, X) * Test_vol, cH)  '투입량
                    Ts(4, X + 1 - sT) = Format(Cw_Ratio(sX, X), "#,##0.000;(#,##0.000); ")
                    Ts(5, X + 1 - sT) = Microsoft.VisualBasic.Left(W_Suppl(X), 10)
                    Ts(6, X + 1 - sT) = Microsoft.VisualBasic.Left(W_Spec(X), 16)  '규격 출력

                Case 231

                Case 232

                    ' qty treats W_Quan(0, X) as a percent of P_wt: 12.5 with P_wt 2 gives 0.25.
                    ' The cost, count and volume columns are all derived from qty.
                    qty = W_Quan(0, X) * P_wt / 100

                    Ts(1, X + 1 - sT) = w_nameCB(X) ' 원료명
                    Ts(2, X + 1 - sT) = Format(W_Cost(X), "#,##0")   '원가
                    Ts(3, X + 1 - sT) = Format(qty * W_Cost(X) / 1000, "0.00")
                    Ts(4, X + 1 - sT) = Format(W_Quan(0, X), "0.000") ' 투입량
                    Ts(5, X + 1 - sT) = Format(qty, "0.000") ' 중량 Kg
                    Ts(6, X + 1 - sT) = Format(qty * P_NoinBox, "0.00") ' 개수

                    Ts(7, X + 1 - sT) = Format(qty * 100000 / P_Price2, "#,##0.0") ' 체적
                    Ts(8, X + 1 - sT) = W_Nation(X)   '원산지

            End Select

            ' Each row's vertical position is nY + (S_no − 1)·y_Spc + Dy. With nY 200, y_Spc 12
            ' and row 3, that is 224 + Dy.
            S_no = X + 1 - sT
            CuY = nY + (S_no - 1) * y_Spc + Dy

            D_Txt(1, e)
        Next X

        nY = L1

        If y > M_wonNo(sX) Then
            D_Box(e, 1, 1, 1)
        Else
            D_Box(e, 0, 1, 1)
        End If

        ' The totals row is written only on the final page and only for a single recipe (sX < 30).
        ' It goes at X = M_wonNo + 1, one row past the last ingredient.
        If Pg_No = Pg_Last And sX < 30 Then

            X = M_wonNo(sX) + 1
            w_nameCB(201) = " 합   계 "
            Select Case Print_Obj
                Case 111
                    Ts(1, X + 1 - sT) = CStr(X)
                    Ts(2, X + 1 - sT) = " "
                    Ts(3, X + 1 - sT) = CKkok
                    Ts(4, X + 1 - sT) = w_nameCB(201)
                    Ts(5, X + 1 - sT) = Format(W_Qu_X(sX, S_Multi, 201) * Test_vol, cH)  '투입량
                    Ts(6, X + 1 - sT) = " "
                Case 112
                    Ts(1, X + 1 - sT) = w_nameCB(201) ' 원료명
                    Ts(2, X + 1 - sT) = Format(W_Qu_X(sX, 1, 201) * Test_vol, cH)  '투입량
                    Ts(3, X + 1 - sT) = Format(Cw_Ratio(sX, 201), "0.0000")   '퍼센트 투입량
                    Ts(5, X + 1 - sT) = Format(Cw_TotS(201), "#,##0.0;(#,##0.0); ") 'total solid
                    Ts(6, X + 1 - sT) = Format(Cw_Swet(201), "#,##0.0;(#,##0.0); ")

                    Select Case Md_Anal
                        Case 1
                            Ts(7, X + 1 - sT) = Format(Cw_dens(201), "#,##0.000;(#,##0.000); ")
                            Ts(8, X + 1 - sT) = Format(Cw_Refl(201), "#,##0.000;(#,##0.000); ")
                        Case 2
                            Ts(7, X + 1 - sT) = Format(Cw_MSNF(201), "#,##0.0;(#,##0.0); ")
                            Ts(8, X + 1 - sT) = Format(Cw_mFat(201), "#,##0.0;(#,##0.0); ")
                        Case Else
                            Ts(7, X + 1 - sT) = Format(Cw_Acid(201), "#,##0.0;(#,##0.0); ")
                            Ts(8, X + 1 - sT) = Format(Cw_Salt(201), "#,##0.0;(#,##0.0); ")
                    End Select

                    Ts(9, X + 1 - sT) = Format(Cw_Cost(sX, 201), Fm_Cost) '원가

                Case 121
                    Ts(1, X + 1 - sT) = w_nameCB(201) ' 원료명
                    If M_rNo(sX) > 0 Then Ts(2, X + 1 - sT) = Format(W_Qu_X(sX, 1, 201) * Test_vol, cH) '투입량
                    ' After each set's total quantity, the percent column is filled with a fixed
                    ' 100.
                    If M_rNo(sX) > 0 Then Ts(3, X + 1 - sT) = Format(100, cH)
                    If M_rNo(sX) > 1 Then Ts(4, X + 1 - sT) = Format(W_Qu_X(sX, 2, 201) * Test_vol, cH) '투입량
                    If M_rNo(sX) > 1 Then Ts(5, X + 1 - sT) = Format(100, cH)
                    If M_rNo(sX) > 2 Then Ts(6, X + 1 - sT) = Format(W_Qu_X(sX, 3, 201) * Test_vol, cH) '투입량
                    If M_rNo(sX) > 2 Then Ts(7, X + 1 - sT) = Format(100, cH)

                Case 131
                    Ts(1, X + 1 - sT) = w_nameCB(201) ' 원료명
                    If M_rNo(sX) > 0 Then Ts(2, X + 1 - sT) = Format(W_Qu_X(sX, 1, 201) * Test_vol, cH) '투입량
                    If M_rNo(sX) > 1 Then Ts(3, X + 1 - sT) = Format(W_Qu_X(sX, 2, 201) * Test_vol, cH) '투입량
                    If M_rNo(sX) > 2 Then Ts(4, X + 1 - sT) = Format(W_Qu_X(sX, 3, 201) * Test_vol, cH) '투입량
                    If M_rNo(sX) > 3 Then Ts(5, X + 1 - sT) = Format(W_Qu_X(sX, 4, 201) * Test_vol, cH) '투입량
                    If M_rNo(sX) > 4 Then Ts(6, X + 1 - sT) = Format(W_Qu_X(sX, 5, 201) * Test_vol, cH)
                    If M_rNo(sX) > 5 Then Ts(7, X + 1 - sT) = Format(W_Qu_X(sX, 6, 201) * Test_vol, cH)
                Case 211
                    Ts(2, X + 1 - sT) = w_nameCB(201) ' 원료명
                    Ts(3, X + 1 - sT) = Format((W_Quan(sX, 201) * Test_vol), cH)
                    Ts(5, X + 1 - sT) = Format(Cw_Cost(sX, 201), Fm_Cost) '원가
                Case 212
                    Ts(2, X + 1 - sT) = w_nameCB(201)
                    Ts(3, X + 1 - sT) = Format((W_Quan(sX, 201) * Test_vol), cH)
                    Ts(4, X + 1 - sT) = Format(Cw_Ratio(sX, 201), "0.000")
                Case 222
                    Ts(2, X + 1 - sT) = w_nameCB(201)
                    Ts(3, X + 1 - sT) = Format((W_Quan(sX, 201) * Test_vol), cH)
                    Ts(4, X + 1 - sT) = Format(Cw_Ratio(sX, 201), "0.0000")

                Case 232
                    Ts(1, X + 1 - sT) = w_nameCB(201)
                    Ts(4, X + 1 - sT) = Format(Cw_Ratio(0, 201), "0.000")
                    Ts(5, X + 1 - sT) = Format(P_wt, cH)

                Case 223, 233, 234
            End Select

            S_no = X + 1 - sT
            D_Txt(0, e)
            Note_Txt = ""
            ' The notes start Y_no rows plus 5 below the table top, which was restored into nY
            ' from L1 above.
            nY = nY + Y_no * y_Spc + 5
            L1 = nY

            ' The 1xx layouts use the Ck_T1/Ck_t3 boxes and the 201–219 layouts use Ck_r1/Ck_r3.
            ' The separator is added only when the first text has more than 2 characters and the
            ' second comment has more than 3.
            If Print_Obj > 110 And Print_Obj < 200 Then
                If Ck_T1.Checked = True Then Note_Txt = Note_Txt + M_Comment(sX, 1)
                If Len(Note_Txt) > 2 And Len(M_Comment(sX, 2)) > 3 Then Note_Txt = Note_Txt + vbCrLf + "-----------------------------" + vbCrLf
                If Ck_t3.Checked = True Then Note_Txt = Note_Txt + M_Comment(sX, 2)
                D_multiLine(Note_Txt, 0, L1, e)
            End If


            If Print_Obj > 200 And Print_Obj < 220 Then
                If Ck_r1.Checked = True Then Note_Txt = Note_Txt + M_Comment(sX, 1)
                If Len(Note_Txt) > 2 And Len(M_Comment(sX, 2)) > 3 Then Note_Txt = Note_Txt + vbCrLf + "-----------------------------" + vbCrLf
                If Ck_r3.Checked = True Then Note_Txt = Note_Txt + M_Comment(sX, 2)
                D_multiLine(Note_Txt, 0, L1, e)
            End If

            ' Note_Txt is cleared and reused for an analysis summary, which is drawn at x offset
            ' 130 beside the comments at offset 0. Both start from L1.
            Note_Txt = ""
            ' The "fragrance" and "flavor" teams get the Density and Refractive lines. Other teams
            ' get each labelled line only when its value is above 0.
            If User_Team = "fragrance" Or User_Team = "flavor" Then
                Note_Txt = Note_Txt + "Density : " + Format(T(sX, 18), "0.000") + vbCrLf
                Note_Txt = Note_Txt + "Refactive : " + Format(T(sX, 19), "0.000") + vbCrLf
            Else
                If T(sX, 11) > 0 Then Note_Txt = Note_Txt + "Total S : " + Format(T(sX, 11), "0.0") + vbCrLf

                ' The B/A line divides T(sX, 11) by T(sX, 14), guarded by T(sX, 14) > 0. Example:
                ' 30 / 0.5 prints 60.0.
                If T(sX, 14) > 0 Then Note_Txt = Note_Txt + "B/A rat : " + Format(T(sX, 11) / T(sX, 14), "0.0") + vbCrLf
                If T(sX, 14) > 0 Then Note_Txt = Note_Txt + "Acidity : " + Format(T(sX, 14), "0.0") + vbCrLf
                If T(sX, 12) > 0 Then Note_Txt = Note_Txt + "Sweetne : " + Format(T(sX, 12), "0.0") + vbCrLf
                If T(sX, 13) > 0 Then Note_Txt = Note_Txt + "Salinity: " + Format(T(sX, 13), "0.0") + vbCrLf
                If T(sX, 15) > 0 Then Note_Txt = Note_Txt + "M.S.N.F : " + Format(T(sX, 15), "0.0") + vbCrLf
                If T(sX, 16) > 0 Then Note_Txt = Note_Txt + "Milk Fat: " + Format(T(sX, 16), "0.0") + vbCrLf
            End If

            If Print_Obj > 110 And Print_Obj < 200 Then
                ' The summary is printed only when the layout-family checkbox (Ck_t2 or Ck_r2) is
                ' on.
                If Ck_t2.Checked = True Then
                    D_multiLine(Note_Txt, 130, L1, e)

                End If
            End If

            If Print_Obj > 200 And Print_Obj < 220 Then
                If Ck_r2.Checked = True Then
                    D_multiLine(Note_Txt, 130, L1, e)

                End If
            End If

        End If
    End Sub
End Class
