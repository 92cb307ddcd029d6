' Shows one recipe slot's ingredient rows in grid g_1 and builds cost and composition summaries in
' G_More and G_s, all from shared arrays indexed by recipe slot, ingredient row and quantity
' column. When the user edits g_1, the new value goes back into those arrays, then Calc_Recipe
' runs (some columns also call Sort_Won and Read_Won), and Dis_Recipe redraws the grid. Dis_Recipe
' draws the rows and then calls Dis_P_Anal_CPR for the summaries. While Dis_Recipe fills cells,
' Md_g1_Shadow is 1, and the edit handler returns at once while it holds that value. Dis_Recipe2
' fills g_1 from the separate Rw_ arrays.
Partial Public Class product
    ''' <summary>
    ''' Dis_P_Anal_CPR writes M_Yield and M_Water into these two boxes only when Md_tyield of the
    ''' current slot is 1.
    ''' </summary>
    Friend WithEvents T_Mtyield As System.Windows.Forms.TextBox
    Friend WithEvents T_P_water As System.Windows.Forms.TextBox

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Draws slot sX into g_1, placing ingredient i on row i - 1 + yTy. Entry 201 of the W_Qu_X and
    ''' Cw_ arrays supplies the header row's values.
    ''' </summary>
    Sub Dis_Recipe(ByRef sX As Short)
        ' Stays 1 until the end of the method, so g_1_CellEndEdit ignores these writes.
        Md_g1_Shadow = 1
        Dim i As Short
        Dim Rw As Integer
        Dim W_Cr_insert As Integer

        Rw = 0
        With g_1
            T_wonNo.Text = M_wonNo(sX)
            ' T_Total shows quantity column S_Multi of entry 201, the same entry the header row
            ' reads.
            T_Total.Text = W_Qu_X(sX, S_Multi, 201)
            '서 행  ----------------------------------------------
            If yTy > 1 Then
                ' The header goes on row 0 only when yTy > 1. With yTy = 2, ingredient 1 lands on
                ' row 2 and row 1 is not written here.
                Rw = 0
                .Item(0, Rw).Value = M_wonNo(sX)
                .Item(1, Rw).Value = "서"
                .Item(2, Rw).Value = "형"
                .Item(3, Rw).Value = Title_cost(Md_Cost)
                .Item(4, Rw).Value = Cw_Cost(sX, 201)

                .Item(5, Rw).Value = "ERP"  '--ERP
                .Item(6, Rw).Value = Title_won(Md_Name)
                .Item(7, Rw).Value = "규격,코드"

                ' Grid columns 8 to 13 hold W_Qu_X quantity columns 1 to 6, so grid column c maps
                ' to quantity c - 7; the edit handler uses the same mapping.
                .Item(8, Rw).Value = W_Qu_X(sX, 1, 201)
                .Item(9, Rw).Value = W_Qu_X(sX, 2, 201)
                .Item(10, Rw).Value = W_Qu_X(sX, 3, 201)
                .Item(11, Rw).Value = W_Qu_X(sX, 4, 201)
                .Item(12, Rw).Value = W_Qu_X(sX, 5, 201)

                .Item(13, Rw).Value = W_Qu_X(sX, 6, 201)
                .Item(14, Rw).Value = Cw_Ratio(sX, 201)
                ' Analysis columns start at 16. Md_Anal = 1 fills only 17 and 18 and leaves 16
                ' untouched, while 2 and any other value fill 16 to 19 with different value sets.
                Dim n As Integer = 16
                Select Case Md_Anal
                    Case 1
                        .Item(n + 1, Rw).Value = Cw_Refl(201)
                        .Item(n + 2, Rw).Value = Cw_dens(201)
                    Case 2
                        .Item(n + 0, Rw).Value = Cw_TotS(201)
                        .Item(n + 1, Rw).Value = Cw_Swet(201)
                        .Item(n + 2, Rw).Value = Cw_MSNF(201)
                        .Item(n + 3, Rw).Value = Cw_mFat(201)
                    Case Else
                        .Item(n + 0, Rw).Value = Cw_TotS(201)
                        .Item(n + 1, Rw).Value = Cw_Swet(201)
                        .Item(n + 2, Rw).Value = Cw_Salt(201)
                        .Item(n + 3, Rw).Value = Cw_Acid(201)
                End Select
            End If
            ' Rows past RowCount - 1 end the loop, so the grid must already have M_wonNo + yTy
            ' rows or the last ingredients are not shown.
            For i = 1 To M_wonNo(sX)
                Rw = i - 1 + yTy
                If Rw > .RowCount - 1 Then Exit For
                ' Positions are renumbered 1 to n on every draw to match row order; column 0 shows
                ' this number.
                W_iN(sX, i) = i
                ' W_Add values 0 to 3 colour column 1 PaleGreen and any other value White; for
                ' example 2 gives green and 5 gives white.
                Select Case W_Add(sX, i)
                    Case 0, 1, 2, 3 : W_Cr_insert = 1 'Q,▲,추가, 다음에 삽입
                    Case Else : W_Cr_insert = 0
                End Select
                If W_Cr_insert <> 0 Then
                    .Item(1, Rw).Style.BackColor = Color.PaleGreen
                Else
                    .Item(1, Rw).Style.BackColor = Color.White
                End If  '----------- end colr

                ' Column 2 follows the same pattern with W_Add2, but only values 0 to 2 count.
                Select Case W_Add2(sX, i)
                    Case 0, 1, 2 : .Item(2, Rw).Style.BackColor = Color.PaleGreen
                    Case Else : .Item(2, Rw).Style.BackColor = Color.White
                End Select  '-------------- end colr
                ' Turquoise is set after the colours above, so a row whose code equals
                ' M_wonCode(sX) ends up turquoise whatever its flags are.
                If M_wonCode(sX) = W_Code(sX, i) Then
                    .Item(1, Rw).Style.BackColor = Color.Turquoise
                    .Item(2, Rw).Style.BackColor = Color.Turquoise
                End If
                .Item(0, Rw).Value = W_iN(sX, i)
                .Item(1, Rw).Value = W_Add(sX, i)
                .Item(2, Rw).Value = W_Add2(sX, i)
                .Item(3, Rw).Value = W_Cost(i)
                .Item(4, Rw).Value = Cw_Cost(sX, i)
                ' Md_erp = 0 shows W_ERPc in column 5 and any other value shows W_Code. W_Cost,
                ' W_ERPc and W_Name2 are indexed by row alone, not by slot.
                If Md_erp = 0 Then
                    .Item(5, Rw).Value = W_ERPc(i)
                Else
                    .Item(5, Rw).Value = W_Code(sX, i)
                End If
                .Item(6, Rw).Value = W_Name2(i)
                .Item(7, Rw).Value = Trim(W_Cmt(sX, i))    '명칭 
                ' Slot 0 shows no comment here and shows 0 as the change amount in column 15.
                If sX = 0 Then .Item(7, Rw).Value = ""
                '------------------------ 특별퀀타 -------------
                If W_Code(sX, i) = "300000" Then
                    .Item(1, Rw).Style.BackColor = Color.White
                    .Item(2, Rw).Style.BackColor = Color.White
                    .Item(1, Rw).Value = " "  '미사용 첨가제
                    .Item(2, Rw).Value = " " '특별수량
                    .Item(5, Rw).Value = "━━"   ' 적용기준 
                    .Item(6, Rw).Value = Trim(W_Cmt(sX, i))   '비고
                    .Item(7, Rw).Value = "━━"
                End If
                .Item(8, Rw).Value = W_Qu_X(sX, 1, i)
                .Item(9, Rw).Value = W_Qu_X(sX, 2, i)
                .Item(10, Rw).Value = W_Qu_X(sX, 3, i)
                .Item(11, Rw).Value = W_Qu_X(sX, 4, i)
                .Item(12, Rw).Value = W_Qu_X(sX, 5, i)

                .Item(13, Rw).Value = W_Qu_X(sX, 6, i)
                .Item(14, Rw).Value = Cw_Ratio(sX, i)
                ' Column 15 is W_Qu_K minus W_Qu_X for quantity column S_Multi; for example 12.5
                ' and 10 give 2.5.
                .Item(15, Rw).Value = W_Qu_K(sX, S_Multi, i) - W_Qu_X(sX, S_Multi, i)
                If sX = 0 Then .Item(15, Rw).Value = 0

                ' Analysis values and the package count are written only while CK_view2 is
                ' checked; otherwise those cells keep their earlier contents.
                If CK_view2.Checked = True Then
                    Dim n As Integer = 16
                    Select Case Md_Anal
                        Case 1
                            .Item(n + 1, Rw).Value = Cw_Refl(i)
                            .Item(n + 2, Rw).Value = Cw_dens(i)
                        Case 2
                            .Item(n + 0, Rw).Value = Cw_TotS(i)
                            .Item(n + 1, Rw).Value = Cw_Swet(i)
                            .Item(n + 2, Rw).Value = Cw_MSNF(i)
                            .Item(n + 3, Rw).Value = Cw_mFat(i)
                        Case Else
                            .Item(n + 0, Rw).Value = Cw_TotS(i)
                            .Item(n + 1, Rw).Value = Cw_Swet(i)
                            .Item(n + 2, Rw).Value = Cw_Salt(i)
                            .Item(n + 3, Rw).Value = Cw_Acid(i)
                    End Select
                    strx = ""
                    ' Package count is truncated to one decimal: quantity 25 with package 4 gives
                    ' Int(62.5) / 10 = 6.2. A package value of 1, 0 or below leaves the cell
                    ' empty.
                    If W_Package(i) <> 1 And W_Package(i) > 0 Then strx = Int(W_Qu_X(sX, S_Multi, i) / W_Package(i) * 10) / 10
                    .Item(n + 4, Rw).Value = strx
                End If
            Next
        End With

        ' Works on S_Recipe rather than sX; the two match when the edit handler calls this method.
        Call Dis_P_Anal_CPR()
        Md_g1_Shadow = 0
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Uses slot S_Recipe. After Calc_won_CPR it takes weight-weighted averages over the P_mixNo
    ''' mix rows, fills G_More with yield-scaled cost rows and composition rows, then writes per-row
    ''' cost and yield into G_s.
    ''' </summary>
    Sub Dis_P_Anal_CPR()
        Dim n As Integer
        Dim hap1, hap15 As Single
        Dim Ta11o, ToX, pKg As Single
        Dim Cw_tt, Cw_mt, Cw_mk, Cw_mn, Cw_snf, Cw_mf As Single
        Dim x1, x1p As Single
        Dim i, n2 As Integer
        ' sX is not declared in this method, so this assigns the shared variable of that name.
        sX = S_Recipe
        If Md_Vol = 1 Then
            T_pwt.Text = P_vol
        Else
            T_pwt.Text = P_wt
        End If
        If Md_tyield(sX) = 1 Then
            T_P_water.Text = M_Water(sX)
            T_Mtyield.Text = M_Yield(sX)
            T_MixLoss.Text = M_Loss(sX)
        End If
        ' Calc_won_CPR runs before any sum is taken; the loops below read M_Wt, M_kgcost and T
        ' after it returns.
        Call Calc_won_CPR()
        hap1 = 0
        Cw_mf = 0 : Cw_snf = 0 : Cw_mn = 0 : Cw_mt = 0
        Cw_mk = 0
        Cw_tt = 0
        hap15 = 0
        ToX = 0
        Av_mKg = 0
        ' ToX is the total mix weight and is the divisor for each average below. Weights 300 and
        ' 700 with values 10 and 20 give 0.3 * 10 + 0.7 * 20 = 17.
        For i = 1 To P_mixNo : ToX = ToX + M_Wt(i) : Next
        For i = 1 To P_mixNo
            Av_mKg = Av_mKg + (M_kgcost(i) * M_Wt(i) / ToX)   '평균 KG단가
            ' hap1 divides by P_wt, not ToX, so it is cost per P_wt rather than an average. Costs
            ' 2 and 4 at weights 300 and 700 with P_wt 1000 give 0.6 + 2.8 = 3.4.
            hap1 = hap1 + (M_kgcost(i) * M_Wt(i) / P_wt)    'Kg원가
            hap15 = hap15 + (T(i, 11) * M_Wt(i) / ToX) '고형분
            Cw_tt = Cw_tt + (T(i, 14) * M_Wt(i) / ToX) '산도
            Cw_mk = Cw_mk + (T(i, 12) * M_Wt(i) / ToX) '감미도
            Cw_mn = Cw_mn + (T(i, 13) * M_Wt(i) / ToX) '염도
            Cw_snf = Cw_snf + (T(i, 15) * M_Wt(i) / ToX) '무지방 고형분
            Cw_mf = Cw_mf + (T(i, 16) * M_Wt(i) / ToX) '유지방
        Next

        ' P_Semi rows add to hap1 using quantity column 4 of W_Qu_X slot 31, with the same P_wt
        ' divisor.
        If P_Semi > 0 Then
            For i = 1 To P_Semi
                hap1 = hap1 + (S_kgcost(i) * W_Qu_X(31, 4, i) / P_wt)  '반제품 원가
            Next
        End If
        '원가만 표시---- 상담
        With G_More
            ' Cutting RowCount to 2 and then raising it to 15 leaves rows 2 to 14 as new empty
            ' rows, so rows skipped below stay blank.
            .RowCount = 2
            .RowCount = 15
            n = 0
            ' Cw_mt stays 0 unless Cw_tt is above 0.
            If Cw_tt > 0 Then Cw_mt = hap15 / Cw_tt
            ' Combined yield fraction: M_Yield 90 and P_yield 80 give 0.72, and the second row is
            ' labelled "* 72%".
            Ta11o = (M_Yield(sX) / 100) * (P_yield / 100)
            pKg = (M_Wt(sX) * 10 * M_Yield(sX)) / P_yield / P_Price2
            ' Column 0 holds the label. Columns 1 to 5 hold the K cost, the current cost, their
            ' difference, Av_mKg and hap1.
            n += 0 : .Item(0, n).Value = "KG단가"
            .Item(1, n).Value = M_kgcost_K(sX)
            .Item(2, n).Value = M_kgcost(sX)
            .Item(3, n).Value = M_kgcost(sX) - M_kgcost_K(sX)
            .Item(4, n).Value = Av_mKg
            .Item(5, n).Value = hap1
            ' Each cost is divided by Ta11o, so 3.6 at Ta11o 0.72 shows 5.
            n += 1 : .Item(0, n).Value = "* " & Format(Ta11o * 100, "0") & "%"
            .Item(1, n).Value = M_kgcost_K(sX) / Ta11o
            .Item(2, n).Value = M_kgcost(sX) / Ta11o
            .Item(3, n).Value = (M_kgcost(sX) - M_kgcost_K(sX)) / Ta11o
            .Item(4, n).Value = Av_mKg / Ta11o
            .Item(5, n).Value = hap1 / Ta11o
            ' With p_UpPct 20 and Ta11o 0.72, x1p = 0.72 / 120 * 100 = 0.6. The row is skipped
            ' when p_UpPct is 0 or below, and every later row moves up by one.
            If p_UpPct > 0 Then
                n += 1 : .Item(0, n).Value = "+ " & p_UpPct & " %"
                x1p = Ta11o / (100 + p_UpPct) * 100
                .Item(1, n).Value = M_kgcost_K(sX) / x1p
                .Item(2, n).Value = M_kgcost(sX) / x1p
                .Item(3, n).Value = (M_kgcost(sX) - M_kgcost_K(sX)) / x1p
                .Item(4, n).Value = Av_mKg / x1p
                .Item(5, n).Value = hap1 / x1p
            End If
            ' Skipped when P_wt is exactly 1000. With Ta11o 0.72 and M_Wt 500, x1 = 1.44; column 5
            ' shows P_WonRYO unscaled.
            If P_wt <> 1000 Then
                n += 1 : .Item(0, n).Value = "원료비"
                x1 = Ta11o / M_Wt(sX) * 1000
                .Item(1, n).Value = M_kgcost_K(sX) / x1
                .Item(2, n).Value = M_kgcost(sX) / x1
                .Item(3, n).Value = (M_kgcost(sX) - M_kgcost_K(sX)) / x1
                .Item(4, n).Value = Av_mKg / x1
                .Item(5, n).Value = P_WonRYO
            End If
            n += 1 : .Item(0, n).Value = "원료%"
            .Item(1, n).Value = M_kgcost_K(sX) * pKg / 100
            .Item(2, n).Value = M_kgcost(sX) * pKg / 100
            .Item(3, n).Value = (M_kgcost(sX) - M_kgcost_K(sX)) * pKg / 100
            .Item(4, n).Value = Av_mKg * pKg / 100
            ' Column 5 is P_WonRYO as a percentage of P_Price2.
            .Item(5, n).Value = P_WonRYO / P_Price2 * 100

            ' Column 0 is not written, but this row index is always 2 or more, so the RowCount
            ' reset has already emptied it.
            n += 1 : .Item(1, n).Value = "" : .Item(2, n).Value = "" : .Item(3, n).Value = "" : .Item(4, n).Value = "" : .Item(5, n).Value = "" 'blank
            ' For each composition row, columns 1 and 2 compare T_old and T for sX, column 4 holds
            ' the weighted mix average and column 5 reads row 0 of T.
            Select Case Md_Anal
                Case 1 '물성
                    n += 1 : .Item(0, n).Value = "Density"
                    ' Case 1 scales by 1000 and leaves the difference column empty.
                    .Item(1, n).Value = T_old(sX, 18) * 1000
                    .Item(2, n).Value = T(sX, 18) * 1000
                    .Item(4, n).Value = T_old(sX, 18) * 1000
                    .Item(5, n).Value = T(0, 18) * 1000

                    n += 1 : .Item(0, n).Value = "Refrex "
                    .Item(1, n).Value = T_old(sX, 19) * 1000
                    .Item(2, n).Value = T(sX, 19) * 1000
                    .Item(4, n).Value = T_old(sX, 19) * 1000
                    .Item(5, n).Value = T(0, 19) * 1000

                Case 2 '바잇음료 물성

                    n += 1 : .Item(0, n).Value = "고형분"
                    .Item(1, n).Value = T_old(sX, 11) '소수점 3자리
                    .Item(2, n).Value = T(sX, 11)
                    .Item(3, n).Value = T(sX, 11) - T_old(sX, 11)
                    .Item(4, n).Value = hap15
                    .Item(5, n).Value = T(0, 11)

                    n += 1 : .Item(0, n).Value = "감미도"
                    .Item(1, n).Value = T_old(sX, 12) '소수점 3자리  
                    .Item(2, n).Value = T(sX, 12)    '소수점 3자리  
                    .Item(3, n).Value = T(sX, 12) - T_old(sX, 12)
                    .Item(4, n).Value = Cw_mk
                    .Item(5, n).Value = T(0, 12)

                    n += 1 : .Item(0, n).Value = "MSNF"  'ⓚ무지방 고형분
                    .Item(1, n).Value = T_old(sX, 15) '소수점 2자리  
                    .Item(2, n).Value = T(sX, 15)    '소수점 2자리  
                    .Item(3, n).Value = T(sX, 15) - T_old(sX, 15)
                    .Item(4, n).Value = Cw_snf
                    .Item(5, n).Value = T(0, 15)

                    n += 1 : .Item(0, n).Value = "유지방"
                    .Item(1, n).Value = T_old(sX, 16) '소수점 2자리  
                    .Item(2, n).Value = T(sX, 16)    '소수점 2자리  
                    .Item(3, n).Value = T(sX, 16) - T_old(sX, 16)
                    .Item(4, n).Value = Cw_mf
                    .Item(5, n).Value = T(0, 16)

                Case Else  '일반,음료 물성
                    '----------------- 고형분 감미도
                    n += 1 : .Item(0, n).Value = "고형분"
                    .Item(1, n).Value = T_old(sX, 11) '소수점 3자리
                    .Item(2, n).Value = T(sX, 11)
                    .Item(3, n).Value = T(sX, 11) - T_old(sX, 11)
                    .Item(4, n).Value = hap15
                    .Item(5, n).Value = T(0, 11)

                    n += 1 : .Item(0, n).Value = "감미도"
                    .Item(1, n).Value = T_old(sX, 12) '소수점 3자리  
                    .Item(2, n).Value = T(sX, 12)    '소수점 3자리  
                    .Item(3, n).Value = T(sX, 12) - T_old(sX, 12)
                    .Item(4, n).Value = Cw_mk
                    .Item(5, n).Value = T(0, 12)

                    '----------------- 당산
                    If T(sX, 14) > 0 Then
                        ' The ratio and acid rows appear only when T(sX, 14) is above 0, which
                        ' guards the divisions by it; for example 12 over 0.4 gives 30.
                        n += 1 : .Item(0, n).Value = "당산비"
                        .Item(1, n).Value = T_old(sX, 11) / T_old(sX, 14)
                        .Item(2, n).Value = T(sX, 11) / T(sX, 14)
                        .Item(3, n).Value = (T(sX, 11) - T_old(sX, 11)) / T(sX, 14)
                        .Item(4, n).Value = Cw_mt
                        .Item(5, n).Value = T(0, 11) / T(sX, 14)
                    End If

                    '산도
                    If T(sX, 14) > 0 Then
                        n += 1 : .Item(0, n).Value = "산도"
                        .Item(1, n).Value = T_old(sX, 14) '소수점 2자리  
                        .Item(2, n).Value = T(sX, 14)    '소수점 2자리  
                        .Item(3, n).Value = T(sX, 14) - T_old(sX, 14)
                        .Item(4, n).Value = Cw_tt
                        .Item(5, n).Value = T(0, 14)
                    End If
                    ' This row needs a value above 0.1, not merely above 0.
                    If T(sX, 13) > 0.1 Then
                        n += 1 : .Item(0, n).Value = "염도"
                        .Item(1, n).Value = T_old(sX, 13) '소수점 2자리  
                        .Item(2, n).Value = T(sX, 13)    '소수점 2자리  
                        .Item(3, n).Value = T(sX, 13) - T_old(sX, 13)
                        .Item(4, n).Value = Cw_mn
                        .Item(5, n).Value = T(0, 13)
                    End If

            End Select
        End With
        '--------------------
        With G_s
            ' G_s rows are 0-based, so mix row i goes on row i - 1. P_Semi rows start at P_mixNo +
            ' 1; with P_mixNo 3 the first one is row 4 and row 3 is not written.
            For i = 1 To P_mixNo
                .Item(8, i - 1).Value = M_kgcost(i)
                ' Yield 90 with P_yield 80 shows 72.
                .Item(9, i - 1).Value = (M_Yield(i) * P_yield / 100)
                ' Cost per 1000 of weight: 2.5 at weight 400 gives 1.
                .Item(10, i - 1).Value = (M_kgcost(i) * M_Wt(i) / 1000)
            Next
            If P_Semi > 0 Then
                For i = 1 To P_Semi
                    n2 = i + P_mixNo
                    .Item(8, n2).Value = S_kgcost(i)
                    .Item(9, n2).Value = P_yield
                    .Item(10, n2).Value = S_kgcost(i) * W_Qu_X(31, 4, i) / 1000
                Next
            End If
            ' Totals go on row P_Total + 2, and only when P_Total is above 1.
            If P_Total > 1 Then
                n2 = P_Total + 2
                .Item(8, n2).Value = hap1
                .Item(10, n2).Value = P_WonRYO
            End If

        End With

    End Sub

    ''' <summary>
    ''' Sizes g_1 to Rw_Wno + yTy + 1 rows and fills columns 0 to 6 from the Rw_ arrays, using the
    ''' same row placement as Dis_Recipe. Column 4 gets Rw_Code here, whereas Dis_Recipe puts
    ''' Cw_Cost there. No colours, quantities or flag are set.
    ''' </summary>
    Sub Dis_Recipe2()
        Dim Rn As Integer
        Dim i As Short
        With g_1
            .RowCount = Rw_Wno + yTy + 1
            T_wonNo.Text = Rw_Wno
            For i = 1 To Rw_Wno
                Rn = i - 1 + yTy
                .Item(0, Rn).Value = i
                .Item(1, Rn).Value = Rw_Add(i)
                .Item(2, Rn).Value = Rw_Add2(i)
                .Item(3, Rn).Value = Rw_Cost1(i)
                .Item(4, Rn).Value = Rw_Code(i)
                .Item(5, Rn).Value = RW_ERPc(i)
                .Item(6, Rn).Value = Rw_Name2(i)
            Next
        End With
    End Sub
    '========== grid셀에서 수정 입력=============================
    Private Sub g_1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles g_1.CellEndEdit
        ' Cn is the edited column and Ck_wn the ingredient, found as row + 1 - yTy; with yTy 1,
        ' grid row 3 is ingredient 3. Unless the handler exits early, it ends by redrawing through
        ' Dis_Recipe.
        Dim Ck_wn, Cn As Integer
        Dim Strx As String
        Dim Ta, Ta11o As Single
        Dim sX As Short, jX As Short


        If Md_g1_Shadow = 1 Then Exit Sub
        Md_g1_Shadow = 0
        Strx = g_1.CurrentCell.Value
        Cn = g_1.CurrentCellAddress.X  'Get the column index
        Ck_wn = g_1.CurrentCellAddress.Y + 1 - yTy 'Get the row index
        ' Editing a row past the current count raises M_wonNo to include it. A header row gives
        ' Ck_wn of 0 or less and exits.
        If Ck_wn > M_wonNo(S_Recipe) Then M_wonNo(S_Recipe) = Ck_wn
        Ta = 0 : Ta11o = 0
        If Ck_wn < 1 Then Exit Sub
        Select Case Cn
            Case 0
                ' Positions from the typed number Ta on move up by one before the edited row takes
                ' it. The list is then sorted with key 4, reread and renumbered 1 to M_wonNo.
                Ta = Val(Strx)
                For jJ = 1 To M_wonNo(S_Recipe)
                    ' Typing 2 when positions are 1, 2, 3 makes them 1, 3, 4, and the edited row
                    ' then takes 2.
                    If W_iN(S_Recipe, jJ) >= Ta Then W_iN(S_Recipe, jJ) = W_iN(S_Recipe, jJ) + 1
                Next
                W_iN(S_Recipe, Ck_wn) = Val(Strx)
                ' S_Recipe is passed through the local sX and copied back after each call, so
                ' S_Recipe follows any change a callee makes to its argument.
                sX = S_Recipe : Cn = 4
                Call Sort_Won(sX, Cn) : S_Recipe = sX
                sX = S_Recipe : Call Read_Won(sX) : S_Recipe = sX
                For jJ = 1 To M_wonNo(S_Recipe)
                    W_iN(S_Recipe, jJ) = jJ
                Next
                sX = S_Recipe : Call Calc_Recipe(sX) : S_Recipe = sX
            Case 1
                ' Also copies the flag into every Rw_Add entry whose Rw_Code matches this row's
                ' code, then sorts with key 0 and reloads before recalculating.
                W_Add(S_Recipe, Ck_wn) = Val(Strx)
                For jX = 1 To Rw_Wno
                    If Rw_Code(jX) = W_Code(S_Recipe, Ck_wn) Then Rw_Add(jX) = Val(Strx) '원료추가
                Next
                sX = S_Recipe : Cn = 0 : Call Sort_Won(sX, Cn) : S_Recipe = sX
                sX = S_Recipe : Call Read_Won(sX) : Call Calc_Recipe(sX) : S_Recipe = sX

            Case 3
                ' W_Cost is indexed by row alone and is recalculated without a sort or reload.
                W_Cost(Ck_wn) = Val(Strx)
                Call Calc_Recipe(S_Recipe)
            Case 6
                W_Cmt(S_Recipe, Ck_wn) = Strx
                ' Editing column 6 turns the row into a note row by setting code 300000; no
                ' recalculation follows.
                W_Code(S_Recipe, Ck_wn) = "300000"
                sX = S_Recipe : Call Read_Won(sX) : S_Recipe = sX

            Case 7
                W_Cmt(S_Recipe, Ck_wn) = Strx
                sX = S_Recipe : Call Read_Won(sX) : S_Recipe = sX
                sX = S_Recipe : Call Calc_Recipe(sX) : S_Recipe = sX
            Case 8, 9, 10, 11, 12, 13
                ' The edited column becomes the active S_Multi, which columns 14 and 15 and
                ' T_Total then use. The clamps keep it between 1 and 6.
                S_Multi = Cn - 7
                If S_Multi < 1 Then S_Multi = 1
                If S_Multi > 6 Then S_Multi = 6
                W_Qu_X(S_Recipe, S_Multi, Ck_wn) = Val(Strx)
                W_Quan(S_Recipe, Ck_wn) = Val(Strx)
                sX = S_Recipe : Call Calc_Recipe(sX) : S_Recipe = sX
            Case 14
                ' Column 14 takes a percentage of a base, M_Tquan when Md_Calc is 1 and M_Tank
                ' otherwise; typing 5 with base 2000 stores 100.
                If Md_Calc(S_Recipe) = 1 Then Ta11o = M_Tquan(S_Recipe) * (Val(Strx)) / 100 Else Ta11o = M_Tank(S_Recipe) * (Val(Strx)) / 100
                W_Qu_X(S_Recipe, S_Multi, Ck_wn) = Ta11o
                sX = S_Recipe : Call Calc_Recipe(sX) : S_Recipe = sX

            Case 15  '증감량
                ' The typed value is added to W_Qu_K of the active quantity column.
                W_Qu_X(S_Recipe, S_Multi, Ck_wn) = W_Qu_K(S_Recipe, S_Multi, Ck_wn) + Val(Strx)
                sX = S_Recipe : Call Calc_Recipe(sX) : S_Recipe = sX
        End Select
        ' The redraw also rebuilds G_More and G_s through Dis_P_Anal_CPR.
        Call Dis_Recipe(S_Recipe)
    End Sub
End Class
