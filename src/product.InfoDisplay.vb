' Shows a product's stored data on the form and recomputes some derived figures. The data comes
' from price, packing and factory values, one mix's recipe settings, the label list and nutrition
' totals, all held in shared state of the class. Several display routines write defaults or
' clamped values back into that state before showing it, so calling them can change the data. The
' nutrition routine opens a database connection, looks up each material of recipe 0 by code,
' scales its values by the material's ratio and sums them. The button and key handlers change the
' recipe arrays, then call Read_Won, then Calc_Recipe, set Md_g1_Shadow to 1 and finally call
' Dis_Recipe, in that order.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Partial Public Class product
    ''' <summary>
    ''' Fills in missing price, packing and capacity values, then copies them into the packing grid,
    ''' main text boxes, annotation fields, spec grid and factory grid.
    ''' </summary>
    Sub Dis_Pinfo()

        ' P_Price2 is raised to at least 1, and P_Price is then raised to at least P_Price2; for
        ' example, a price of 0 and a price2 of 0 both become 1.
        If P_Price2 < 1 Then P_Price2 = 1

        If P_Price < P_Price2 Then P_Price = P_Price2

        ' These three fields are replaced only when exactly 0, so a negative value survives. The
        ' capacity values below are replaced whenever they are below 1.
        If P_NoinBox = 0 Then P_NoinBox = 40 '20150124
        If P_jeryo = 0 Then P_jeryo = 1
        If P_hajo = 0 Then P_hajo = 1
        If F_capaC(1) < 1 Then F_capaC(1) = 15
        If F_capaC(2) < 1 Then F_capaC(2) = 14
        If F_capaC(3) < 1 Then F_capaC(3) = 10
        If F_capaC(4) < 1 Then F_capaC(4) = 20


        ' Index 4 is not set here, so Txt_Pinfo(4) keeps whatever it held when the loop below
        ' copies indexes 1 to 8.
        Txt_Pinfo(1) = P_NoinBox
        Txt_Pinfo(2) = P_jeryo
        Txt_Pinfo(3) = P_hajo
        Txt_Pinfo(5) = F_capaC(1)
        Txt_Pinfo(6) = F_capaC(2)
        Txt_Pinfo(7) = F_capaC(3)
        Txt_Pinfo(8) = F_capaC(4)

        With G_Pack
            ' Grid row i shows array index i+1, so rows 0 to 7 of columns 1 and 3 take
            ' Txt_Pinfo2(1..8) and Txt_Pinfo(1..8).
            For i As Int16 = 0 To 7
                .Item(1, i).Value = Txt_Pinfo2(i + 1)
                .Item(3, i).Value = Txt_Pinfo(i + 1)
            Next
        End With

        '=============================================================================================================================
        '2] Main
        T_mixno.Text = CStr(P_mixNo)
        T_SeMi.Text = CStr(P_Semi)
        T_pname.Text = P_Name
        T_class.Text = P_class
        T_price.Text = CStr(P_Price)
        T_P_produc.Text = P_Produc
        T_mix_name.Text = Mix_title
        T_title2.Text = m_Title2
        T_concept.Text = m_Concept
        T_flavor.Text = m_Flavor
        T_eval.Text = CStr(m_eVal)
        T_sales.Text = CStr(P_sales)
        T_price2.Text = CStr(P_Price2)
        T_upPct.Text = CStr(p_UpPct)
        T_pYield.Text = CStr(P_yield)
        ' Only the value 1 checks the dollar option; any other value clears it.
        If Md_dollar = 1 Then
            Op_Dollar.Checked = True
        Else
            Op_Dollar.Checked = False
        End If
        ' Txt_Huga(0) goes to the form text, indexes 1 to 8 fill G_pInfo rows 0 to 7, and 9 to 12
        ' and 14 fill the labelled text boxes; index 13 is not used here.
        TL_form.Text = Txt_Huga(0) '주석(form)
        With G_pInfo
            For i As Int16 = 1 To 8
                .Item(1, i - 1).Value = Txt_Huga(i)
            Next
        End With

        TL_ingredient.Text = Txt_Huga(9)  '주석(ingre)
        TL_process.Text = Txt_Huga(10)  '주석(process)
        TL_nutrient.Text = Txt_Huga(11)  '주석(nutrition)
        TL_cook.Text = Txt_Huga(12)  '주석(cook)
        TL_history.Text = Txt_Huga(14) '주석(history)
        ' The spec grid's 10 rows take the 1-based arrays pWwT, pWwR and pWwM at indexes 1 to 10.
        With G_Pspec '20190209 start
            For i As Int16 = 1 To 10
                .Item(0, i - 1).Value = pWwT(i)
                .Item(1, i - 1).Value = pWwR(i)
                .Item(2, i - 1).Value = pWwM(i)
            Next
        End With '20190209 finish
        ' The factory grid also maps array index i to row i-1, with one column each for factory,
        ' line, capacity and the additional value.
        With g_Fac
            For i As Int16 = 1 To 10
                .Item(0, i - 1).Value = F_Fac(i)
                .Item(1, i - 1).Value = F_Line(i)
                .Item(2, i - 1).Value = F_Capa(i)
                .Item(3, i - 1).Value = F_Add(i)

            Next
        End With

    End Sub
    ''' <summary>
    ''' Fills columns 5 to 7 of G_Pack (k_Gw 4 plus 1 to 3). Rows 0 to 2 show per-unit amounts; rows
    ''' 5, 6 and 7 show the F_bol base, then that base times F_bj, then times F_bj and F_bs.
    ''' </summary>
    Sub Dis_pPack()

        ' P_NoinBox is used as a divisor below, so a value below 1 is set to 40 here. F_capaC is
        ' used as it stands; Dis_Pinfo is the routine that defaults it.
        If P_NoinBox < 1 Then P_NoinBox = 40
        ' With the capacities 15, 14, 10 and 20 that Dis_Pinfo defaults, F_bol is 15*14*60 =
        ' 12600, F_bj is 10 and F_bs is 20.
        Dim F_bol As Double = F_capaC(1) * F_capaC(2) * 60
        Dim F_bj As Integer = F_capaC(3)
        Dim F_bs As Integer = F_capaC(4)
        Dim k_Gw As Integer
        With G_Pack
            k_Gw = 4
            .Item(1 + k_Gw, 0).Value = P_jeryo
            .Item(1 + k_Gw, 1).Value = P_hajo
            .Item(2 + k_Gw, 0).Value = 1
            .Item(2 + k_Gw, 1).Value = "1/" & CStr(P_NoinBox)
            .Item(3 + k_Gw, 0).Value = Format(P_jeryo, "0.00  ")
            ' The second row's amount is divided by the box count, and row 2 adds the first row's
            ' amount. For example, a P_hajo of 2 with 40 per box gives 0.05, and 0.05 plus a
            ' P_jeryo of 1 shows "1.05".
            .Item(3 + k_Gw, 1).Value = Format(P_hajo / P_NoinBox, "0.00  ")
            .Item(3 + k_Gw, 2).Value = Format(P_hajo / P_NoinBox + P_jeryo, "0.00  ")

            .Item(1 + k_Gw, 5).Value = Format(F_bol / 1000, "#,##0 ")  '새로변경
            ' Int(x + 0.5) rounds half up for positive values. With F_bol 12600 and 40 per box
            ' this gives 315, then 3150 in row 6 and 63000 in row 7 with the defaults.
            .Item(2 + k_Gw, 5).Value = Format(Int(F_bol / P_NoinBox + 0.5), "#,##0  ")
            .Item(3 + k_Gw, 5).Value = Format(F_bol * P_Price2 / 1000, "#,##0  ")

            .Item(1 + k_Gw, 6).Value = Format(F_bol / 1000 * F_bj, "#,##0  ")
            .Item(2 + k_Gw, 6).Value = Format(Int(F_bol / P_NoinBox + 0.5) * F_bj, "#,##0  ")
            .Item(3 + k_Gw, 6).Value = Format(F_bol * P_Price2 / 1000 * F_bj, "#,##0  ")

            .Item(1 + k_Gw, 7).Value = Format(F_bol / 1000 * F_bj * F_bs, "#,##0  ")
            .Item(2 + k_Gw, 7).Value = Format(Int(F_bol / P_NoinBox + 0.5) * F_bj * F_bs, "#,##0  ")
            .Item(3 + k_Gw, 7).Value = Format(F_bol * P_Price2 / 1000 * F_bj * F_bs, "#,##0  ")

        End With

    End Sub
    ''' <summary>
    ''' Loads the settings of mix sX into the recipe controls, clamps the ratio-column count, sets
    ''' mode checkboxes, grid column visibility and number formats, then calls Dis_tab_Mixname.
    ''' </summary>
    Sub Dis_Recipe_Set(ByRef sX As Int16)

        T_pwt.Text = CStr(P_wt)
        T_Mixdensity.Text = CStr(M_Density(sX))
        T_MixLoss.Text = CStr(M_Loss(sX))
        T_Mtyield.Text = CStr(M_t_yield(sX))
        T_P_water.Text = CStr(M_Water(sX))
        T_nodigit.Value = M_Digit(sX)
        T_Tank.Text = CStr(M_Tank(sX))

        ' M_rNo is clamped to 1..6 and stored back. It decides how many of the columns mT2 to mT6
        ' are shown further down.
        If M_rNo(sX) < 1 Then M_rNo(sX) = 1
        If M_rNo(sX) > 6 Then M_rNo(sX) = 6
        T_mix_rno.Text = CStr(M_rNo(sX))

        ' A comment shorter than 3 characters, including an empty one, is replaced in the state by
        ' a single space.
        If Len(M_Comment(sX, 1)) < 3 Then M_Comment(sX, 1) = " "
        T_Mcomment1.Text = M_Comment(sX, 1)
        If Len(M_Comment(sX, 2)) < 3 Then M_Comment(sX, 2) = " "
        T_Mcomment2.Text = M_Comment(sX, 2)

        ' Md_Anal 1 selects view1 and 2 selects view2; every other value, including 0, selects
        ' view3.
        Select Case Md_Anal
            Case 1
                Rb_view1.Checked = True
            Case 2
                Rb_view2.Checked = True
            Case Else
                RB_view3.Checked = True
        End Select

        If Md_Vol = 1 Then
            Ck_Vol.Checked = True
        Else
            Ck_Vol.Checked = False
        End If
        ' The yield group box is enabled only when this mix's yield flag is exactly 1.
        If Md_tyield(sX) = 1 Then
            Ck_tyield.Checked = True
            Gr_tyield.Enabled = True '20201117
        Else
            Ck_tyield.Checked = False
            Gr_tyield.Enabled = False '20201117
        End If
        Op_Calc0.Checked = (Md_Calc(sX) = 1)
        If Md_A_den(sX) = 1 Then
            Op_Calc1.Checked = True
        Else
            Op_Calc1.Checked = False
        End If
        If Md_Add(sX) = 1 Then
            Op_Calc2.Checked = True
        Else
            Op_Calc2.Checked = False
        End If
        ' Ck_Vol was just set from Md_Vol, so these three panels show only when Md_Vol is 1.
        If Ck_Vol.Checked Then
            GP_mix2.Visible = True
            GP_mix3.Visible = True
            Gp_mix4.Visible = True
        Else
            GP_mix2.Visible = False
            GP_mix3.Visible = False
            Gp_mix4.Visible = False
        End If

        ' With more than one mix, the current-value column is headed with this mix's name; with
        ' one mix or fewer it gets a fixed header.
        If P_mixNo > 1 Then
            Gm_Mean.Visible = True
            G_more_now.HeaderText = M_Name(sX)
        Else
            Gm_Mean.Visible = False
            G_more_now.HeaderText = "현재값"
        End If

        If P_Semi > 0 Then
            GM_pro.Visible = True
        Else
            GM_pro.Visible = False
        End If

        GM_kg.DefaultCellStyle.Format = Fm_Cost
        GM_cost.DefaultCellStyle.Format = Fm_Cost

        ' M_Digit 0 to 4 picks that many decimals, and any other value picks five. The three
        ' sections format positives, negatives in parentheses and zero as a blank; with 2 digits,
        ' -1.5 shows as "(1.50)" and 0 as " ".
        Select Case M_Digit(sX)

            Case 0
                cH = "#,##0;(#,##0); "
            Case 1
                cH = "#,##0.0;(#,##0.0); "
            Case 2
                cH = "#,##0.00;(#,##0.00); "
            Case 3
                cH = "#,##0.000;(#,##0.000); "
            Case 4
                cH = "#,##0.0000;(#,##0.0000); "
            Case Else
                cH = "#,##0.00000;(#,##0.00000); "
        End Select
        GM_ratio.DefaultCellStyle.Format = cH
        GM_delta.DefaultCellStyle.Format = cH
        mt1.DefaultCellStyle.Format = cH
        mT2.DefaultCellStyle.Format = cH
        mT3.DefaultCellStyle.Format = cH
        mT4.DefaultCellStyle.Format = cH
        mT5.DefaultCellStyle.Format = cH
        mT6.DefaultCellStyle.Format = cH
        label_pct.DefaultCellStyle.Format = cH


        ' The ratio column is hidden only when all three hold together: tank is 100, calculation
        ' mode is 1 and density is 1.
        If M_Tank(sX) = 100 And Md_Calc(sX) = 1 And M_Density(sX) = 1 Then
            GM_ratio.Visible = False
        Else
            GM_ratio.Visible = True
        End If

        ' All extra ratio columns are hidden first and then the first M_rNo-1 of them are shown;
        ' for example, M_rNo 4 shows mT2, mT3 and mT4, while mt1 is never hidden here.
        mT2.Visible = False
        mT3.Visible = False
        mT4.Visible = False
        mT5.Visible = False
        mT6.Visible = False

        If M_rNo(sX) > 1 Then mT2.Visible = True
        If M_rNo(sX) > 2 Then mT3.Visible = True
        If M_rNo(sX) > 3 Then mT4.Visible = True
        If M_rNo(sX) > 4 Then mT5.Visible = True
        If M_rNo(sX) > 5 Then mT6.Visible = True

        ' User_option(1) drives the checkbox and four material columns together; User_option(2)
        ' below does the same for five analysis columns.
        If User_option(1) > 0 Then
            CK_view1.Checked = True
            wadd.Visible = True
            wadd2.Visible = True
            GM_kg.Visible = True
            Gm_Code.Visible = True
        Else
            CK_view1.Checked = False
            wadd.Visible = False
            wadd2.Visible = False
            GM_kg.Visible = False
            Gm_Code.Visible = False
        End If

        If User_option(2) > 0 Then
            CK_view2.Checked = True
            Ma1.Visible = True
            Ma2.Visible = True
            Ma3.Visible = True
            Ma4.Visible = True
            Ma7.Visible = True
        Else
            CK_view2.Checked = False
            Ma1.Visible = False
            Ma2.Visible = False
            Ma3.Visible = False
            Ma4.Visible = False
            Ma7.Visible = False
        End If

        ' Only modes 2 and 3 rename the Ma3 and Ma4 headers; mode 1 and other values leave the
        ' headers as they already are.
        Select Case Md_Anal
            Case 1
            Case 2
                Ma3.HeaderText = "MSNF"
                Ma4.HeaderText = "MF"
            Case 3
                Ma3.HeaderText = "염도"
                Ma4.HeaderText = "산도"
        End Select

        Dis_tab_Mixname()

    End Sub
    ''' <summary>
    ''' Resets grid g_1 to 202 rows and clears the arrays of mix sX past its last used material, up
    ''' to slot 100.
    ''' </summary>
    Sub Dis_recipe_CLR(ByRef sX As Int16)
        Dim K As Int32
        Dim i As Int16
        '실제에치콜

        With g_1
            ' Shrinking to 3 rows before growing to 202 removes the rows past the third, so rows 3
            ' and later are added again.
            .RowCount = 3
            .RowCount = 202
            ' When yTy is above 0, the top two rows are shaded. B_delWon subtracts the same yTy
            ' when it turns a grid row into a material index.
            If yTy > 0 Then
                For i = 0 To .ColumnCount - 1
                    .Item(i, 0).Style.BackColor = System.Drawing.SystemColors.ButtonFace
                    .Item(i, 1).Style.BackColor = System.Drawing.SystemColors.ButtonFace
                Next
            End If

        End With

        ' Slots M_wonNo(sX)+1 to 100 are cleared; when M_wonNo(sX) is 100 or more the loop does
        ' not run. The Cw_ and W_Name arrays have no mix index, so every mix shares them.
        For K = M_wonNo(sX) + 1 To 100
            Cw_Cost(sX, K) = 0
            Cw_Ratio(sX, K) = 0

            Cw_Refl(K) = 0
            Cw_dens(K) = 0
            Cw_TotS(K) = 0
            Cw_Swet(K) = 0
            Cw_MSNF(K) = 0
            Cw_mFat(K) = 0
            Cw_Salt(K) = 0
            Cw_Acid(K) = 0


            ' A cleared slot gets the code "300000", a blank name and zero quantity.
            W_Code(sX, K) = "300000"
            W_Name(K) = " "
            W_Quan(sX, K) = 0

            For jJ = 1 To 6
                W_Qu_X(sX, jJ, K) = 0
                W_Qu_K(sX, jJ, K) = 0
            Next
        Next
    End Sub
    ''' <summary>
    ''' Lists recipe 0's materials in g_Label, one row each with label, supplier, origin, GMO,
    ''' allergy and registration data, followed by a total row.
    ''' </summary>
    Sub Dis_pLabel()
        Dim i As Int16
        With g_Label
            .RowCount = 1
            ' The row count is the number of materials plus 2. After the loop, i-1 equals
            ' M_wonNo(0), so the total goes in the row right after the last material; with no
            ' materials it goes in row 0.
            .RowCount = M_wonNo(0) + 2
            For i = 1 To M_wonNo(0)
                .Item(0, i - 1).Value = W_Name2(i)
                .Item(1, i - 1).Value = W_Quan(0, i)
                .Item(2, i - 1).Value = W_Label(i)
                .Item(3, i - 1).Value = W_Suppl(i)
                .Item(4, i - 1).Value = W_Nation(i)
                .Item(5, i - 1).Value = W_GMO(i)
                .Item(6, i - 1).Value = W_Allergy(i)
                .Item(7, i - 1).Value = W_KFDA(i)
            Next
            .Item(0, i - 1).Value = "합계"
            ' The total quantity is read from index 201, past the 200-material range.
            .Item(1, i - 1).Value = W_Quan(0, 201)
            .Item(2, i - 1).Value = " "
            .Item(3, i - 1).Value = " "
        End With
        '20190605 start
        TL_auto_ingre.Text = P_major '20201122
        '20190605 finish
    End Sub
    ''' <summary>
    ''' Builds the nutrition grid for recipe 0 and a text summary scaled to the product weight P_wt.
    ''' </summary>
    Sub Dis_pNutri()
        '///////////////////////////////////////////////////////////////////////////////////
        Dim C1 As OleDbConnection
        Dim i As Int16
        Dim Nu_Txt As String
        Dim isam As Single
        Dim Jwm As Integer

        ' The 33 totals are indexed as follows: 1 to 9 hold calorie, carbohydrate, sugar, dietary
        ' fibre, protein, fat, saturated fat, trans fat and cholesterol; 10 to 20 hold mine_1 to
        ' mine_11; 21 to 33 hold vita_1 to vita_13. Each index i is shown in grid column i+1.
        Dim nu_et(50) As Single
        Dim nu_didi As Single
        ' Jwm shifts material i down to row i+1, so the first material lands in row 2 and rows 0
        ' and 1 hold the totals.
        Jwm = 1
        Dim tB3 As OleDbDataReader
        C1 = New OleDbConnection(Sql_W)
        C1.Open()

        For i = 1 To 50
            nu_et(i) = 0
        Next
        With G_Nutri
            .RowCount = 1
            .RowCount = M_wonNo(0) + 5 '30->100
            For i = 1 To M_wonNo(0)
                Sql = "select * from n_nutrition where wcode=?"
                coMm = New OleDbCommand(Sql, C1)
                ' OleDb binds parameters by position, and appending "" turns a Nothing code into
                ' an empty string.
                coMm.Parameters.AddWithValue("@wcode", W_Code(0, i) & "")
                tB3 = coMm.ExecuteReader
                .Item(0, i + Jwm).Value = W_Name2(i)
                ' The material's first ratio column is divided by 100 to scale the per-100 g
                ' values. A ratio of 12.5 gives 0.125, so 400 kcal per 100 g adds 50 to the
                ' calorie total.
                nu_didi = W_Qu_X(0, 1, i) / 100 '20150305
                .Item(1, i + Jwm).Value = Format(nu_didi * 100, "0.000")
                ' Only the first matching row is used. A material without a row leaves its
                ' nutrient cells empty and adds nothing to the totals.
                If tB3.Read() Then
                    isam = nu_didi * tB3("calorie")
                    .Item(2, i + Jwm).Value = isam

                    nu_et(1) = nu_et(1) + isam
                    isam = nu_didi * tB3("cabo")
                    .Item(3, i + Jwm).Value = isam
                    nu_et(2) = nu_et(2) + isam

                    isam = nu_didi * tB3("sugar") '20171108
                    .Item(4, i + Jwm).Value = isam
                    nu_et(3) = nu_et(3) + isam
                    isam = nu_didi * tB3("dietary")

                    .Item(5, i + Jwm).Value = isam
                    nu_et(4) = nu_et(4) + isam

                    isam = nu_didi * tB3("protein")
                    .Item(6, i + Jwm).Value = isam
                    nu_et(5) = nu_et(5) + isam

                    isam = nu_didi * tB3("fat")
                    .Item(7, i + Jwm).Value = isam
                    nu_et(6) = nu_et(6) + isam
                    isam = nu_didi * tB3("satfat")
                    .Item(8, i + Jwm).Value = isam
                    nu_et(7) = nu_et(7) + isam

                    isam = nu_didi * tB3("transfat")
                    .Item(9, i + Jwm).Value = isam
                    nu_et(8) = nu_et(8) + isam

                    isam = nu_didi * tB3("chol")
                    .Item(10, i + Jwm).Value = isam
                    nu_et(9) = nu_et(9) + isam

                    ' Minerals fill grid columns 11 to 21 and vitamins fill columns 22 to 34, in
                    ' the same order as their totals.
                    For k As Int16 = 1 To 11
                        aa = "mine_" & Trim(Str(k))
                        isam = nu_didi * tB3(aa)
                        .Item(10 + k, i + Jwm).Value = isam
                        nu_et(9 + k) = nu_et(9 + k) + isam
                    Next
                    For k As Int16 = 1 To 13
                        aa = "vita_" & Trim(Str(k))
                        isam = nu_didi * tB3(aa)
                        .Item(21 + k, i + Jwm).Value = isam
                        nu_et(20 + k) = nu_et(20 + k) + isam
                    Next
                End If
            Next
            ' Row 0 holds the per-100 g totals and row 1 holds them times P_wt/100; for example, a
            ' calorie total of 200 with P_wt 250 shows 500.
            .Item(0, 0).Value = "100g 당"
            .Item(0, 1).Value = P_wt & " 당"
            For i = 1 To 33
                .Item(i + 1, 0).Value = nu_et(i)
                .Item(i + 1, 1).Value = nu_et(i) * P_wt / 100
            Next

        End With
        tB.Close()
        C1.Close()
        '20070205 optimizing
        Nu_Txt = "열량 kcal   : " & Format(nu_et(1) * P_wt / 100, "0 g")
        Nu_Txt = Nu_Txt & vbCrLf & "탄수화물    : " & Format(nu_et(2) * P_wt / 100, "0 g") & "   " & Format((nu_et(2) * P_wt / 100) / 3.28, "0") & "%"
        Nu_Txt = Nu_Txt & vbCrLf & "  당 류     : " & Format(nu_et(3) * P_wt / 100, "0 g")
        Nu_Txt = Nu_Txt & vbCrLf & "단백질      : " & Format(nu_et(5) * P_wt / 100, "0 g") & "   " & Format((nu_et(5) * P_wt / 100) / 0.6, "0") & "%"
        Nu_Txt = Nu_Txt & vbCrLf & "지 방       : " & Format(nu_et(6) * P_wt / 100, "0 g") & "   " & Format((nu_et(6) * P_wt / 100) / 0.5, "0") & "%"
        Nu_Txt = Nu_Txt & vbCrLf & "  포화지방  : " & Format(nu_et(7) * P_wt / 100, "0 g") & "   " & Format((nu_et(7) * P_wt / 100) / 0.15, "0") & "%"
        Nu_Txt = Nu_Txt & vbCrLf & "  트랜스지방: " & Format(nu_et(8) * P_wt / 100, "0 g")
        Nu_Txt = Nu_Txt & vbCrLf & "콜레스테롤  : " & Format(nu_et(9) * P_wt / 100, "0 mg") & "   " & Format((nu_et(9) * P_wt / 100) / 3, "0") & "%"
        Nu_Txt = Nu_Txt & vbCrLf & "나트륨      : " & Format(nu_et(10) * P_wt / 100, "0 mg") & "   " & Format((nu_et(10) * P_wt / 100) / 35, "0") & "%"
        '20070501 change
        TL_auto_nutri.Text = Nu_Txt
        '///////////////////////////////////////////////////////////////////////////////////
    End Sub

    ''' <summary>
    ''' Sorts the current recipe with mode 0, reloads and recalculates it, and redraws it with the
    ''' shadow flag set.
    ''' </summary>
    Private Sub B_sort2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_sort2.Click
        Call Sort_Won(S_Recipe, 0)
        Call Read_Won(S_Recipe)
        Call Calc_Recipe(S_Recipe)
        Md_g1_Shadow = 1
        Call Dis_Recipe(S_Recipe)
    End Sub

    Private Sub B_delWon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_delWon.Click
        ' The grid row is turned into a 1-based material index less the header offset; for
        ' example, row 4 with yTy 2 gives K_Row 3.
        K_Row = CShort(g_1.CurrentCellAddress.Y + 1 - yTy)
        Call Won_Delete()
    End Sub
    Private Sub B_unDo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_unDo.Click

        sX = S_Recipe

        ' Undo_No counts the entries on the undo stack. The top entry is appended as a new last
        ' material of the current recipe, with its code, flag, comment and all six ratio columns,
        ' and is then popped.
        If Undo_No > 0 Then
            M_wonNo(sX) = M_wonNo(sX) + 1
            W_Code(sX, M_wonNo(sX)) = Undo_Code(Undo_No)
            W_iN(sX, M_wonNo(sX)) = Undo_in(Undo_No)

            W_Quan(sX, M_wonNo(sX)) = Undo_Quan(1, Undo_No)
            For jJ = 1 To 6
                W_Qu_X(sX, jJ, M_wonNo(sX)) = Undo_Quan(jJ, Undo_No)
            Next
            W_Cmt(sX, M_wonNo(sX)) = Undo_cMT(Undo_No)
            Undo_No = Undo_No - 1
            S_Multi = 1
            ' After the restore, the recipe is sorted with mode 4 and reloaded, recalculated and
            ' redrawn, and the mix spec display is refreshed last.
            Call Sort_Won(S_Recipe, 4)
            Call Read_Won(sX)
            Call Calc_Recipe(sX)
            Md_g1_Shadow = 1
            Call Dis_Recipe(sX)
            Call Dis_P_Mixspec()
        End If
    End Sub

    Private Sub Code_In_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Code_In.KeyPress
        ' Only Enter acts, and only when the picked code is longer than 4 characters; otherwise
        ' the add panel is simply closed.
        If e.KeyChar = Chr(13) Then

            If Len(Ls_Code) > 4 Then
                Won_Code = Ls_Code
                ' The check rejects only when the count is already above 200. The early exit skips
                ' closing the panel and resetting the cursor.
                If M_wonNo(S_Recipe) > 200 Then
                    MsgBox("배합당 최대 원료수가 200개 입니다" & Chr(13) & "원료를 추가할 수 없습니다")
                    Exit Sub
                End If

                ' The new code is written into row K_Row of the current recipe and its comment is
                ' cleared before the reload.
                W_Code(S_Recipe, K_Row) = Won_Code
                W_Cmt(S_Recipe, K_Row) = ""
                Call Read_Won(S_Recipe)
                Call Calc_Recipe(S_Recipe)
                Md_g1_Shadow = 1
                Call Dis_Recipe(S_Recipe)

            End If
            Tab_wonadd.Visible = False
            g_1.Focus()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Each change to the entry text is copied into Search_won and runs the material search again.
    ''' </summary>
    Private Sub Code_In_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Code_In.TextChanged
        Search_won = Code_In.Text
        Call Won_search()
    End Sub

End Class
