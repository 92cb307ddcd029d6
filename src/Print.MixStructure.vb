' Prints a mix-structure table onto a print page, with a header row, one row per mixer ingredient,
' one per semi-product, and a totals row when there are several items. Print_Mix_Structure fills
' the shared Ts grid one row at a time. It sets S_no to that row and calls D_Txt, while summing
' weighted cost and yield for the totals. Column positions Xp, row count Y_no and the table top nY
' are class state that D_Box then reads to draw the grid, so the rows are filled first. Md_Vol = 1
' switches both labels and values to a volume layout.
Partial Public Class Print
    Private Sub D_Box(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal b_line As Integer, ByVal c_line As Integer, ByVal x_line As Integer)
        Dim xp1, xp2 As Single
        Dim i, p1, p2, d As Short
        Dim Ps As Pen
        ' The right edge mirrors the left inset Xp(1) * cTc back from X_width, so the table sits
        ' centred.
        xp1 = mL + Xp(1) * cTc : xp2 = mL + X_width - Xp(1) * cTc
        ' With fewer than four columns the table ends at the last column position instead of
        ' spanning the width.
        If X_no < 4 Then
            xp2 = mL + Xp(X_no) * cTc
        End If
        e.Graphics.DrawLine(Pens.Black, xp1, nY + y_Spc, xp2, nY + y_Spc)
        ' A second stroke one unit lower doubles the header underline.
        e.Graphics.DrawLine(Pens.Black, mL + Xp(1) * cTc, nY + y_Spc + 1, xp2, nY + y_Spc + 1)
        If b_line = 1 Then
            ' This rule separates the totals row when Y_no is 2 + P_Total; with Y_no = 2 it falls
            ' on the header line.
            e.Graphics.DrawLine(Pens.Black, xp1, nY + (Y_no - 1) * y_Spc, xp2, nY + (Y_no - 1) * y_Spc)
            e.Graphics.DrawLine(Pens.Black, xp1, nY + y_Spc, xp2, nY + y_Spc)
        End If
        If x_line = 1 Then
            ' Only interior boundaries get vertical rules; the outer sides stay open.
            For i = 2 To X_no - 1
                e.Graphics.DrawLine(Pens.Black, mL + Xp(i) * cTc, nY, mL + Xp(i) * cTc, nY + Y_no * y_Spc)
            Next
            If Xp(1) = 0 Then e.Graphics.DrawLine(Pens.Black, mL + Xp(X_no) * cTc, nY, mL + Xp(X_no) * cTc, nY + Y_no * y_Spc)
        End If
        e.Graphics.DrawLine(Pens.Black, xp1, nY, xp2, nY)
        If c_line = 1 Then
            Ps = New Pen(Color.Silver, 1)
            ' Bounds and step are rounded to Short, so light rules run from below the first data
            ' row to the top of the last row at whole-unit positions.
            p1 = CShort(nY + y_Spc * 2) : p2 = CShort(nY + (Y_no - 1) * y_Spc) : d = CShort(y_Spc)
            For i = p1 To p2 Step d
                e.Graphics.DrawLine(Ps, xp1, i, xp2, i)
            Next
        End If
        e.Graphics.DrawLine(Pens.Black, xp1, nY + Y_no * y_Spc, xp2, nY + Y_no * y_Spc)
    End Sub

    Public Sub Print_Mix_Structure(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim i As Short
        Dim S_amt, S_yld As Single
        ' Two rows (header plus one) unless there are several items; then header, P_Total item
        ' rows and a totals row.
        X_no = 10 : Y_no = 2 + 0
        If P_Total > 1 Then Y_no = 2 + P_Total
        ' The name column is 35 wide and each other column 17.6, e.g. Xp(3) = 53.6 and Xp(11) =
        ' 194.4.
        Xp(1) = 1 : Xp(2) = Xp(1) + 35
        For i = 2 To 10
            Xp(i + 1) = Xp(i) + 17.6
            A_c(i) = 3
        Next
        Ts(1, 1) = "배합/원료명" : A_c(1) = 1
        If Md_Vol = 1 Then ' vol
            Ts(2, 1) = "용량ml" : Ts(3, 1) = "비 중 " : Ts(4, 1) = "O.R(%)"
            Ts(5, 1) = "중량 g" : Ts(6, 1) = "구성비" : Ts(7, 1) = "kg단가"
            Ts(8, 1) = "수  율" : Ts(9, 1) = "원료비"
        Else
            Ts(2, 1) = "중량 g" : Ts(3, 1) = "구성비"
            Ts(4, 1) = "kg단가" : Ts(5, 1) = "배합수율" : Ts(6, 1) = "제품수율"
            Ts(7, 1) = "수 율" : Ts(8, 1) = "kg단가" : Ts(9, 1) = "원료비"
        End If
        S_no = 1 : Call D_Txt(1, e)
        S_amt = 0 : S_yld = 0
        For i = 1 To P_mixNo 'mixer
            X = i : CuY = nY + Dy + y_Spc * i
            ' Keeps the weight-fraction divisions below from dividing by zero.
            If P_wt = 0 Then P_wt = 1
            ' Cost share is kg price times weight fraction, e.g. 2000 × 300 / 1000 = 600.
            S_amt = S_amt + M_kgcost(X) * M_Wt(X) / P_wt
            Ts(1, i + 1) = Strings.Left(M_Name(X), 20)
            If Md_Vol = 1 Then ' vol
                Ts(2, i + 1) = Format(M_Vol(X), "0.00")
                Ts(3, i + 1) = Format(M_Density(X), "0.000")
                Ts(4, i + 1) = Format(M_OverRun(X), "0.00")
                Ts(5, i + 1) = Format(M_Wt(X), "0.000")
                Ts(6, i + 1) = Format(M_Wt(X) / P_wt * 100, "0.000")
                Ts(7, i + 1) = Format(M_kgcost(X), "0.00")
                ' Effective yield scales the ingredient yield by the product yield, e.g. 90 × 95 /
                ' 100 = 85.5.
                Ts(8, i + 1) = Format(M_Yield(X) * P_yield / 100, "0.00")
            Else
                Ts(2, i + 1) = Format(M_Wt(X), "0.000")
                Ts(3, i + 1) = Format(M_Wt(X) / P_wt * 100, "0.000")
                Ts(4, i + 1) = Format(M_kgcost(X), "0.00")
                Ts(5, i + 1) = Format(M_Yield(X), "0.00")
                Ts(6, i + 1) = Format(P_yield, "0.00")
                Ts(7, i + 1) = Format(M_Yield(X) * P_yield / 100, "0.00")
                ' Yield-adjusted kg price, e.g. 2000 / 85.5 × 100 = 2339.18.
                Ts(8, i + 1) = Format(M_kgcost(X) / (M_Yield(X) * P_yield / 100) * 100, "0.00")
            End If
            ' Weighted effective yield, summed for the totals row.
            S_yld = S_yld + M_Yield(X) * P_yield / 100 * M_Wt(X) / P_wt
            Ts(9, i + 1) = Format(M_Cost(X), "0.00") : S_no = i + 1 : Call D_Txt(1, e)
        Next
        If P_Semi > 0 Then
            For i = 1 To P_Semi  'semi
                ' Semi-product rows continue in Ts after the mixer rows.
                X = i + P_mixNo
                CuY = nY + Dy + y_Spc * i : If P_wt = 0 Then P_wt = 1
                S_amt = S_amt + S_kgcost(i) * W_Qu_X(31, 4, i) / P_wt
                Ts(1, X + 1) = Strings.Left(W_Cmt(31, i), 20)
                If Md_Vol = 1 Then ' vol
                    Ts(2, X + 1) = Format(W_Qu_X(31, 1, i), "0.00")
                    Ts(3, X + 1) = Format(W_Qu_X(31, 3, i), "0.000")
                    Ts(4, X + 1) = Format(W_Qu_X(31, 2, i), "0.00")
                    Ts(5, X + 1) = Format(W_Qu_X(31, 4, i), "0.000")
                    Ts(6, X + 1) = Format(W_Qu_X(31, 5, i), "0.000")
                    Ts(7, X + 1) = Format(S_kgcost(i), "0.00")
                    Ts(8, X + 1) = Format(P_yield, "0.00")
                Else
                    Ts(2, X + 1) = Format(W_Qu_X(31, 4, i), "0.000")
                    Ts(3, X + 1) = Format(W_Qu_X(31, 5, i), "0.000")
                    Ts(4, X + 1) = Format(S_kgcost(i), "0.00")
                    ' Semi-products carry no mix yield; only P_yield applies.
                    Ts(5, X + 1) = "-"
                    Ts(6, X + 1) = Format(P_yield, "0.00")
                    Ts(7, X + 1) = Format(P_yield, "0.00")
                    Ts(8, X + 1) = Format(S_kgcost(i) / P_yield * 100, "0.00")
                End If
                S_yld = S_yld + P_yield * W_Qu_X(31, 4, i) / P_wt

                ' Cost from kg price, weight and P_yield, e.g. 1000 × 500 / 10 / 100 = 500.
                Ts(9, X + 1) = Format(S_kgcost(i) * W_Qu_X(31, 4, i) / 10 / P_yield, "0.00") : S_no = X + 1 : Call D_Txt(1, e)
            Next
        End If
        If P_Total > 1 Then
            ' Totals go in row 2 + P_Total, the last row counted by Y_no.
            Ts(1, 2 + P_Total) = "합  계"
            If Md_Vol = 1 Then ' vol
                Ts(2, 2 + P_Total) = Format(P_vol, "0.00")
                Ts(3, 2 + P_Total) = ""
                Ts(4, 2 + P_Total) = ""
                Ts(5, 2 + P_Total) = Format(P_wt, "0.000")
                Ts(6, 2 + P_Total) = "100.000"
                Ts(7, 2 + P_Total) = Format(S_amt, "0.00")
                Ts(8, 2 + P_Total) = Format(S_yld, "0.00")
            Else
                Ts(2, 2 + P_Total) = Format(P_wt, "0.000")
                Ts(3, 2 + P_Total) = "100.000"
                Ts(4, 2 + P_Total) = Format(S_amt, "0.00")
                Ts(5, 2 + P_Total) = ""
                Ts(6, 2 + P_Total) = ""
                Ts(7, 2 + P_Total) = Format(S_yld, "0.00")
                ' Total cost over total weighted yield gives the mix's yield-adjusted kg price.
                Ts(8, 2 + P_Total) = Format(S_amt / S_yld * 100, "0.00")
            End If
            Ts(9, 2 + P_Total) = Format(P_WonRYO, "0.00")
            S_no = 2 + P_Total : Call D_Txt(0, e)
        End If
        ' The grid is drawn after every row is printed, then nY moves past the table so the next
        ' block starts below it.
        Call D_Box(e, 1, 1, 1) : nY = CInt(nY + Y_no * y_Spc)

    End Sub
End Class
