Option Explicit On
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Module main
    Public lvt As ListViewItem
    ''' <summary>
    ''' The three connection strings below are built from this folder once, when the module is
    ''' initialised, so assigning DB_dir later does not change Sql_P, Sql_U or Sql_W.
    ''' </summary>
    Public DB_dir As String = "c:\Frims\"
    Public DB_dir2 As String = "\\fileserver.example\db_intra\"
    ''' <summary>
    ''' Jet database holding n_master, n_mix and n_product, which are the product header, its mixes
    ''' and the product list.
    ''' </summary>
    Public Sql_P As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DB_dir & "P_fragrance.mdb;Jet OLEDB:Database Password=<P_DB_PASSWORD>"
    ''' <summary>
    ''' Jet database holding the insa user table, written only by Update_User in this module.
    ''' </summary>
    Public Sql_U As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DB_dir & "Use.mdb;Jet OLEDB:Database Password=<USE_DB_PASSWORD>"
    ''' <summary>
    ''' Jet database holding the material tables n_won_gen and n_won_spec, read by Read_Won and
    ''' Read_Total_Wonlist.
    ''' </summary>
    Public Sql_W As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DB_dir & "wfragrance.mdb;Jet OLEDB:Database Password=<W_DB_PASSWORD>"
    ''' <summary>
    ''' First connection, command and reader set. Read_n_Master, Read_n_recipe, Read_P_Spec,
    ''' Read_incPro, Save_Productspec and Update_User each replace these objects, and Read_Won also
    ''' reassigns coMm and sQL, so one of these routines must not be running while another still
    ''' reads through tB.
    ''' </summary>
    Public coNn As OleDbConnection
    Public sQL As String
    Public coMm As OleDbCommand
    Public tB As OleDbDataReader

    Public coNn2 As OleDbConnection
    Public sQL2 As String
    Public coMm2 As OleDbCommand
    Public tB2 As OleDbDataReader

    ''' <summary>
    ''' Third set, used only by Read_Total_Wonlist among the routines shown.
    ''' </summary>
    Public coNn3 As OleDbConnection
    Public sQL3 As String
    Public coMm3 As OleDbCommand
    Public tB3 As OleDbDataReader

    Public No_user As Short
    ''' <summary>
    ''' Read_won_CK reassigns this field with the result of Split, so after that call its length is
    ''' the number of comma-separated parts of the last comment parsed, not 201.
    ''' </summary>
    Public eWord(200) As String
    Public UL_sabun(200) As String, UL_pass(200) As String
    Public User_password As String, User_sabun As String, User_name As String
    Public User_Team As String
    ''' <summary>
    ''' Update_User case 6 writes User_option(1) to User_option(15) into columns op_1 to op_15, and
    ''' the two text options into op_16 and op_17.
    ''' </summary>
    Public User_option(20) As Single, User_Txtoption(2) As String
    ''' <summary>
    ''' Comma-separated list that Update_User case 3 rewrites so the current P_Code stands first.
    ''' </summary>
    Public User_access As Short, User_level As Short, User_20p As String

    Public Company_Name As String
    Public Won_tb As String
    Public MD_View(10) As Short

    ''' <summary>
    ''' Md_dollar = 1 divides material costs by Cu_Cur(3) in Read_won_CK and gives Fm_Cost two
    ''' decimals. Md_Vol = 1 means mix and semi-product amounts are volumes, and Calc_Spec derives
    ''' the weights from them.
    ''' </summary>
    Public Md_dollar As Short, Md_erp As Single, Md_Anal As Integer, Md_Tank As Single
    ''' <summary>
    ''' Md_Name (0 to 4) picks which of the five cached names fills W_Name2. Md_Cost (0 to 4) picks
    ''' which of the five cached cost columns fills W_Cost.
    ''' </summary>
    Public Md_Name As Short, Md_Cost As Short, Md_Auto As Short, Md_Vol As Short, Md_density As Short, Md_Currency As Integer
    Public Md_fob As Short, Md_P_spc As Single, Md_p_top As Single, Md_p_Fsize As Single
    Public Md_P_Fname As String, Md_Boarder As Short, Md_g1_Shadow As Integer

    ''' <summary>
    ''' Per-slot flags read from n_mix. Md_tyield = 0 forces the theoretical yield to 100. Md_Calc =
    ''' 1 makes one row absorb the remainder up to M_Tank. Md_A_den switches that target to tank
    ''' times density. Md_Add &gt; 0 leaves rows with W_Add of 5 or more out of the remainder sum.
    ''' </summary>
    Public Md_tyield(30) As Short, Md_Calc(30) As Short, Md_A_den(30) As Short, Md_Add(30) As Short
    Public MultiText As String

    Public P_grade As Short, P_Produc As String
    Public p_UpPct As Single

    ''' <summary>
    ''' M_wonCode(slot) is the code of the row that Calc_Recipe balances, and M_Tquan is the slot's
    ''' summed quantity.
    ''' </summary>
    Public M_Name(40) As String, M_wonName(40) As String, M_wonCode(40) As String
    Public M_WcNo(40) As Single, M_Wt(40) As Single, M_Tquan(40) As Single, M_kgcost(40) As Single, S_kgcost(40) As Single, M_kgcost_K(40) As Single
    Public M_Vol(40) As Single, M_Density(40) As Single, M_OverRun(40) As Single, M_WtPct(40) As Single, M_PYield(40) As Single
    Public M_tc_yield(30) As Single, M_t_yield(30) As Single, M_Yield(40) As Single, M_Loss(30) As Single
    Public M_Water(30) As Single

    ''' <summary>
    ''' M_Anal(slot) = 1 makes the Anal_ routines treat the slot as one line instead of expanding
    ''' its rows. M_Digit is the slot's decimal count, and 3 is used when the stored value is below
    ''' 1.
    ''' </summary>
    Public M_Cost(40) As Single, M_Ts(40) As Single, M_Tank(30) As Single, M_Anal(30) As Short, M_Digit(30) As Short
    Public M_Comment(30, 5) As String
    ''' <summary>
    ''' T(slot, k) is scratch for Calc_Recipe: 1 is the quantity total, 2 the share total, 9 the
    ''' FpDf sum divided by 100, 10 the unit cost, and 11 to 19 the share-weighted properties.
    ''' T_quan(slot, column) keeps each quantity column's total.
    ''' </summary>
    Public T(30, 30) As Single, T_quan(30, 6) As Single, T_old(30, 25) As Single, W_lock10(20) As Single
    Public Se(32) As Single, Fp(32) As Single

    Public Lw_Name(3000) As String
    ''' <summary>
    ''' In Read_Won a material whose currency index is above 2 gets Cu_Cur(currency) times
    ''' Cu_Fob(fob) as its cost factor.
    ''' </summary>
    Public Cu_Cur(15) As Single, Cu_Fob(15) As Single, Cu_Txt(15) As String
    Public W_Fx(30) As String, W_Tx(30) As String
    Public w_cVal(30) As Single, w_vVal(30) As Single

    ''' <summary>
    ''' W_Code(slot, row) uses rows 1 to M_wonNo(slot). Row M_wonNo + 1 is blanked as a trailer and
    ''' row 201 carries totals.
    ''' </summary>
    Public W_Code(31, 202) As String, W_Code2(1, 100) As String
    ''' <summary>
    ''' W_Qu_X(slot, column, row) has six quantity columns, and S_Multi picks the one Calc_Recipe
    ''' copies into W_Quan. In slot 31 the columns act as 1 volume, 2 overrun %, 3 density, 4
    ''' weight, 5 weight share % and 6 density times 100. W_Qu_K is the copy taken when
    ''' Read_n_recipe loads a mix.
    ''' </summary>
    Public W_Quan(31, 202) As Single, W_Qu_K(31, 6, 202) As Single, W_Qu_X(31, 6, 202) As Single
    ''' <summary>
    ''' W_iN holds each row's load position and is the sort key of Sort_Won mode 4. W_iN2 is the key
    ''' of mode 5. W_Add and W_Add2 come from the material cache and are further sort keys.
    ''' </summary>
    Public W_Add(31, 201) As Single, W_Add2(31, 201) As Short, W_iN(31, 201) As Single, W_iN2(31, 201) As Single
    Public W_Cmt(31, 202) As String
    ''' <summary>
    ''' Work list for the flattened product. Anal_huga_Bind fills it up to 120 entries with the
    ''' count in M_wonNo(10). Anal_P_TotalWon_List fills it with the count in Wno_Huga.
    ''' </summary>
    Public Wwk_Code(202) As String, Wwk_Quan(202) As Single, Wwk_Ratio(202) As Single
    ''' <summary>
    ''' These and the W_ property arrays below are indexed by row only, not by slot, so they hold
    ''' the values of whichever slot Read_won_CK last filled for that row number.
    ''' </summary>
    Public W_Name(202) As String, W_Name2(202) As String, w_nameCB(202) As String, W_ERPc(202) As String
    Public W_Format10(202) As Short

    Public W_Csf(202) As Single, W_Cost(202) As Single, W_Dens(202) As Single, W_Refl(202) As Single, W_TS(202) As Single, W_Sweet(202) As Single, W_MSNF(202) As Single
    Public W_Mfat(202) As Single, W_Fat(202) As Single, W_Salt(202) As Single, W_Acid(202) As Single, W_FpDf(202) As Single
    Public W_Package(202) As Single, W_Deliv(202) As Single, W_Suppl(202) As String
    Public W_Spec(202) As String, W_Nation(202) As String, W_GMO(202) As String, W_Allergy(202) As String
    Public W_KFDA(202) As String, W_Label(202) As String
    ''' <summary>
    ''' Cw_Ratio(slot, row) is the row's percentage of the slot total, and Cw_Cost is that
    ''' percentage times the row's unit cost divided by 100.
    ''' </summary>
    Public Cw_Ratio(31, 202) As Single, Cw_Cost(31, 202) As Single
    ''' <summary>
    ''' Share-weighted properties per row, kept for the last slot Calc_Recipe processed.
    ''' </summary>
    Public Cw_TotS(202) As Single, Cw_Swet(202) As Single, Cw_MSNF(202) As Single, Cw_mFat(202) As Single, Cw_Acid(202) As Single, Cw_Fat(202) As Single
    Public Cw_dens(202) As Single, Cw_Refl(202) As Single, Cw_FpDf(202) As Single, Cw_Salt(202) As Single

    Public Undo_Code(100) As String, Undo_cMT(100) As String
    Public Undo_Quan(6, 100) As Single, Undo_Quan_K(6, 100) As Single, Undo_in(100) As Single

    ''' <summary>
    ''' Material cache in entries 1 to Rw_Wno, searched by Rw_Code. Properties are stored as
    ''' fractions (column value divided by 100) and costs already carry the Rw_CSF factor.
    ''' </summary>
    Public Rw_Code(800) As String, RW_ERPc(800) As String
    Public Rw_Name1(800) As String, Rw_Name2(800) As String, Rw_Name3(800) As String, Rw_Name4(800) As String, Rw_Name5(800) As String
    Public Rw_CSF(800) As Single
    Public Rw_Cost1(800) As Single, Rw_Cost2(800) As Single, Rw_Cost3(800) As Single, Rw_Cost4(800) As Single, Rw_Cost5(800) As Single
    Public Rw_Dens(800) As Single, Rw_Refl(800) As Single, Rw_TS(800) As Single, Rw_Salt(800) As Single
    Public Rw_Swet(800) As Single, Rw_Fat(800) As Single, Rw_MSNF(800) As Single, Rw_Mfat(800) As Single, Rw_FpDf(800) As Single, Rw_Acid(800) As Single
    Public Rw_Pack(800) As Single, Rw_Add(800) As Single, Rw_Add2(800) As Short
    Public Rw_Spec(800) As String, Rw_Label(800) As String, Rw_Suppl(800) As String, Rw_Deliv(800) As Single, Rw_Packa(800) As Single
    Public RW_Nation(800) As String, RW_GMO(800) As String, RW_Allergy(800) As String, Rw_KFDA(800) As String

    Public N_Won_Code As String = " "
    Public WwT(40) As String, WwR(40) As String, WwM(40) As String
    Public pWwT(40) As String, pWwR(40) As String, pWwM(40) As String


    Public CoST(15, 4) As Single, Ts(15, 202) As String, A_c(15) As Integer
    Public cTc As Single = 3.937
    ''' <summary>
    ''' These Integer fields round their products: mT = 15 * 3.937 = 59.055 is stored as 59, sY_Body
    ''' = 59 + 114.173 is stored as 173, X_width becomes 701 and Y_Height becomes 992.
    ''' </summary>
    Public mT As Integer = 15 * cTc, mL As Integer = 15 * cTc
    Public y_Spc As Single = 25
    Public sY_Body As Integer = mT + 29 * cTc, nY As Integer = sY_Body
    Public X_width As Integer = 178 * cTc, Y_Height As Integer = 252 * cTc
    Public Font_Size As Integer = 10, Font_Name As String = "맑은고딕"
    Public Xp(20) As Single, Xn(20) As Single
    Public ft As New StringFormat
    Public Title_won(10) As String, Title_cost(10) As String, S_format(9) As String
    Public yTy As Short = 2, Excel_TxT(100) As String
    ''' <summary>
    ''' P_IncCode(k) and P_IncName(k) describe the nested recipe held in slot k + 10, for k from 1
    ''' to P_IncPro, which is at most 20.
    ''' </summary>
    Public P_mixNo As Integer, P_Semi As Integer, P_Total As Short, P_IncCode(20) As String, P_IncName(20) As String
    Public P_IncPro As Short
    Public S_Recipe As Integer, S_Multi As Integer
    Public sX As Integer
    Public Wno_Huga As Integer
    Public SeMix_Code As String
    Public Mix_date As String, Mix_title As String, Mix_by As String
    Public m_Title2 As String, m_Imitation As String, m_Concept As String, m_Flavor As String, m_eVal As Integer
    Public Mode_Cost As Integer
    Public Search_won As String
    Public P_NoinBox As Short
    Public F_capaC(10) As Single, F_Fac(20) As String, F_Line(20) As String, F_Capa(20) As String, F_Add(20) As String
    Public Txt_Huga(30) As String, Txt_Keep(30) As String
    Public Txt_Pinfo(20) As String, Txt_Pinfo2(20) As String
    ''' <summary>
    ''' Solvent prices that Read_won_CK blends into a material's cost when its comment holds a
    ''' percentage.
    ''' </summary>
    Public Price_IPM As Single, Price_BB As Single, Price_DPG As Single, Price_PG As Single, Price_Alc As Single
    Public P_Wonryo_old As Single, P_WonRYO As Single, Av_mKg As Single
    Public P_jeryo As Single, P_hajo As Single, P_sales As Single, P_sales2 As Single
    Public P2_code As String, sel_p2_Now As String, P2_mixno As Integer
    Public Won_Pic As String, Won_ERP As String, Teamwon_date As String, Teamwon_by As String
    Public M_wonrefresh As Short
    Public CuX As Single, CuY As Single, TxT As String, X_no As Integer, Y_no As Integer
    Public printFont As Font
    Public strx As String, RXX
    ''' <summary>
    ''' Anal_huga sets Huga_analized to 1 when it finishes.
    ''' </summary>
    Public Ck_Stop As Short, Print_Obj As Short, Huga_analized As Short, S_no As Short

    Public aa As String, aa2 As String
    ''' <summary>
    ''' Calc_Spec sets these: P_wt is the summed weight, P_wt2 is the weight before yield, and P_vol
    ''' is the summed volume.
    ''' </summary>
    Public P_wt2 As Single, P_vol As Single, P_wt As Single, P_yield As Single
    Public Mode_Analhuga As Short
    ''' <summary>
    ''' Format string that Read_n_Master sets. Its third section is a blank, so a zero cost prints
    ''' as empty, and its negative section has no sign.
    ''' </summary>
    Public Fm_Cost As String, Cm As String
    Public K_Row As Short, Calc_end As Short, cH As String
    Public xM1 As Single, yM1 As Single
    ''' <summary>
    ''' Flags tested as 1: Huga_yield divides by theoretical yield and rescales slot 0 to 100, and
    ''' Huga_Water removes the water rows in Anal_huga.
    ''' </summary>
    Public Huga_yield As Single, Huga_Water As Single

    Public No_digit As Integer, No_won As Integer, Msg As String, NN As String
    Public P_selnow As String
    Public P_selreg As String
    Public No_History As Integer, P_Code As String, P_Code2 As String
    Public Keep_Pclass_stx As String, P_Name As String, P_Name2 As String, P_major As String, P_date As String, P_class As String
    Public P_ERPcode As String, P_Price As Single, P_Price2 As Single

    ''' <summary>
    ''' In VB.NET the single As Short applies to every name in this list, so iX through sSs are all
    ''' Short. X, n, k, jJ, sN, FrNo and sSs serve as counters or indexes in several routines, so a
    ''' routine that calls another can find them changed.
    ''' </summary>
    Public iX, jJ, k, X, n, sN, WNo, FrNo, sSs As Short, Sel_Now As String, Sel_Reg As String
    ''' <summary>
    ''' cK_Find is the found flag of the list-building loops, and cHange marks a bubble-sort pass
    ''' that swapped something.
    ''' </summary>
    Public rstr As String, cK_Find As Short, cHange As Short
    Public CxX As String, QxX As String, WxX As String

    Public Excel_Line As Short, Find_Recipe As Integer
    Public Sort_Code As String, Won_Name As String, Won_name3 As String
    Public Won_Code As String, Calc_Wcode As String
    Public mP2_name(10) As String, Mix_name As String
    Public KK_code(20) As String
    Public Rw_Wno As Short, Readed As Short, Won_Name2 As String, Won_Price As Single
    Public M_wonNo(31) As Integer, M_rNo(30) As Integer
    Public S_Code As String
    Public Ls_Code As String
    Public Undo_No As Short
    Public Test_vol As Single
    Public SS_Recipe2 As Short
    Public Sp_No As Integer, No_pro As Integer

    Public SS_Recipe As Short
    Public Semi_Mode As Short
    Public KK_recipe As Short

    ''' <summary>
    ''' Prepares slot 0, the flattened list, for display. It can rescale the rows to 100, can remove
    ''' the water rows and scale the rest up, chooses a decimal count per row, reads material data
    ''' and builds P_major from the material labels.
    ''' </summary>
    Public Sub Anal_huga()
        Dim i As Short
        Dim WaterRatio As Single
        Dim Item As String, CurLine As String
        Dim Cnt As Short
        ' Rescaling divides by the current sum: rows of 30 and 20 sum to 50 and become 60 and 40,
        ' with 100 stored in row 201.
        If Huga_yield = 1 Then
            W_Quan(0, 201) = 0
            For i = 1 To M_wonNo(0)
                W_Quan(0, 201) = W_Quan(0, 201) + W_Quan(0, i)
            Next
            For i = 1 To M_wonNo(0)
                W_Quan(0, i) = W_Quan(0, i) / W_Quan(0, 201) * 100
            Next
            W_Quan(0, 201) = 100
        End If
        WaterRatio = 1
        ' If a row carries either of the two codes, its quantity q sets WaterRatio = (100 - q) /
        ' 100 and the row is blanked. With q = 25 the ratio is 0.75, and a row of 30 becomes 40.
        ' If both codes are present, the later row decides the ratio.
        If Huga_Water = 1 Then
            For i = 1 To M_wonNo(0)
                ' A blanked code is a single space, so the packing loop below drops it because it
                ' is not longer than two characters.
                If W_Code(0, i) = "669042" Or W_Code(0, i) = "100001" Then
                    WaterRatio = (100 - W_Quan(0, i)) / 100
                    W_Code(0, i) = " "
                    W_Quan(0, i) = 0
                End If
            Next
            For i = 1 To M_wonNo(0)
                W_Quan(0, i) = W_Quan(0, i) / WaterRatio
            Next
            ' Entries whose code is longer than two characters are packed to the front, and
            ' M_wonNo(0) becomes the kept count.
            Cnt = 0
            For i = 1 To M_wonNo(0)
                If Len(W_Code(0, i)) > 2 Then
                    Cnt = Cnt + 1
                    W_Code(0, Cnt) = W_Code(0, i)
                    W_Quan(0, Cnt) = W_Quan(0, i)
                End If
            Next
            M_wonNo(0) = Cnt
        End If
        ' The decimal count starts at M_Digit(0) and is raised until small quantities keep a
        ' significant digit. With M_Digit(0) = 3, a quantity of 0.0005 gets 4. A quantity of 0
        ' first gets 0 and then passes every later test, so it ends at 8.
        For i = 1 To M_wonNo(0)
            W_Format10(i) = M_Digit(0)
            If W_Quan(0, i) = 0 Then W_Format10(i) = 0
            If W_Quan(0, i) < 1 And W_Format10(i) < 1 Then W_Format10(i) = 1
            If W_Quan(0, i) <= 0.1 And W_Format10(i) < 2 Then W_Format10(i) = 2
            If W_Quan(0, i) <= 0.01 And W_Format10(i) < 3 Then W_Format10(i) = 3
            If W_Quan(0, i) <= 0.001 And W_Format10(i) < 4 Then W_Format10(i) = 4
            If W_Quan(0, i) <= 0.0001 And W_Format10(i) < 5 Then W_Format10(i) = 5
            If W_Quan(0, i) <= 0.00001 And W_Format10(i) < 6 Then W_Format10(i) = 6
            If W_Quan(0, i) <= 0.000001 And W_Format10(i) < 7 Then W_Format10(i) = 7
            If W_Quan(0, i) <= 0.0000001 And W_Format10(i) < 8 Then W_Format10(i) = 8
        Next
        ' Fills W_Label and the other row arrays for the slot 0 codes, from the cache or the
        ' database.
        Read_Won(0)
        For i = 1 To M_wonNo(0)
            ' Labels consisting only of a question mark are treated as empty.
            W_Label(i) = Trim(W_Label(i))
            If W_Label(i) = "?" Then W_Label(i) = ""
        Next
        ' Labels are joined by commas, and a line break starts before an item when the current
        ' line plus that item exceeds 40 characters; the comma is not counted. A line of 35
        ' characters followed by a 6-character item therefore wraps.
        P_major = W_Label(1)
        CurLine = W_Label(1)
        For i = 2 To M_wonNo(0)
            Item = Trim(W_Label(i))
            If Len(CurLine & Item) > 40 Then
                P_major = P_major & "," & vbCrLf & Item
                CurLine = Item
            Else
                P_major = P_major & "," & Item
                CurLine = CurLine & "," & Item
            End If
        Next
        Huga_analized = 1
    End Sub

    ''' <summary>
    ''' Builds the work list in Wwk_Code and Wwk_Ratio, with M_wonNo(10) as its count, then gives
    ''' each entry its share of the product. Mixes with M_Anal = 1 are appended last as single
    ''' lines. Only mixes with a positive M_WtPct contribute, so Calc_Spec must run first.
    ''' </summary>
    Public Sub Anal_huga_Bind()
        M_wonNo(10) = 0
        Dim i As Short
        Dim Fc As String
        Dim j As Short, m As Short
        Dim Yr As Single, Yr2 As Single
        ' Semi-product codes enter first, with no duplicate check and outside the 120 cap.
        If P_Semi > 0 Then
            For i = 1 To P_Semi
                M_wonNo(10) = M_wonNo(10) + 1
                Wwk_Code(M_wonNo(10)) = W_Code(31, i)
            Next
        End If
        For n = 1 To P_mixNo
            If M_WtPct(n) > 0 Then
                If M_Anal(n) = 0 Then
                    For i = 1 To M_wonNo(n)
                        ' A first letter from A to W (after UCase) marks a nested recipe code.
                        ' Digits, X and every other character mark a plain material.
                        Fc = UCase(Left(W_Code(n, i), 1))
                        If Fc >= "A" And Fc < "X" Then
                            ' The slot is the matching P_IncCode index plus 10; if several entries
                            ' match, the last one wins.
                            For j = 1 To P_IncPro
                                If W_Code(n, i) = P_IncCode(j) Then sSs = j + 10
                            Next
                            ' If the nested recipe is not analysed as a unit, its own rows join
                            ' the list, each code only once.
                            If M_Anal(sSs) = 0 Then
                                For j = 1 To M_wonNo(sSs)
                                    cK_Find = 0
                                    For m = 1 To M_wonNo(10)
                                        If W_Code(sSs, j) = Wwk_Code(m) Then cK_Find = 1
                                    Next
                                    If cK_Find = 0 Then
                                        ' The cap of 120 matches the range that is cleared in
                                        ' Wwk_Ratio below.
                                        If M_wonNo(10) < 120 Then
                                            M_wonNo(10) = M_wonNo(10) + 1
                                            Wwk_Code(M_wonNo(10)) = W_Code(sSs, j)
                                        End If
                                    End If
                                Next
                            Else
                                cK_Find = 0
                                For X = 1 To M_wonNo(10)
                                    If W_Code(n, i) = Wwk_Code(X) Then cK_Find = 1
                                Next
                                If cK_Find = 0 Then
                                    If M_wonNo(10) < 120 Then
                                        M_wonNo(10) = M_wonNo(10) + 1
                                        Wwk_Code(M_wonNo(10)) = W_Code(n, i)
                                    End If
                                End If
                            End If
                        Else
                            cK_Find = 0
                            For X = 1 To M_wonNo(10)
                                If W_Code(n, i) = Wwk_Code(X) Then cK_Find = 1
                            Next
                            If cK_Find = 0 Then
                                If M_wonNo(10) < 120 Then
                                    M_wonNo(10) = M_wonNo(10) + 1
                                    Wwk_Code(M_wonNo(10)) = W_Code(n, i)
                                End If
                            End If
                        End If
                    Next
                End If
            End If
        Next
        ' The semi-product codes added at the start are already in the list, so this pass only
        ' adds codes that differ from them.
        If P_Semi > 0 Then
            For n = 1 To P_Semi
                cK_Find = 0
                For i = 1 To M_wonNo(10)
                    If W_Code(31, n) = Wwk_Code(i) Then cK_Find = 1
                Next
                If cK_Find = 0 Then
                    If M_wonNo(10) < 120 Then
                        M_wonNo(10) = M_wonNo(10) + 1
                        Wwk_Code(M_wonNo(10)) = W_Code(31, n)
                    End If
                End If
            Next
        End If
        ' Entries 1 to 120 are cleared because the accumulation below only adds.
        For j = 1 To 120
            Wwk_Ratio(j) = 0
        Next
        ' Each entry sums every matching row as its mix share times its row share, each divided by
        ' the yield factor. A mix at 40% with a row at 10% gives 4. With a theoretical yield of 80
        ' that becomes 5. A material that is 50% of a nested row at 10% in that mix gives 2.
        For j = 1 To M_wonNo(10)
            For n = 1 To P_mixNo
                If M_WtPct(n) > 0 Then
                    Yr = 1
                    ' The yield factor applies only when Huga_yield is 1 and the stored
                    ' theoretical yield is positive; otherwise it is 1.
                    If Huga_yield = 1 And M_t_yield(n) > 0 Then Yr = M_t_yield(n) / 100
                    If M_Anal(n) = 0 Then
                        For i = 1 To M_wonNo(n)
                            Fc = UCase(Left(W_Code(n, i), 1))
                            If Fc >= "A" And Fc < "X" Then
                                For X = 1 To P_IncPro
                                    If W_Code(n, i) = P_IncCode(X) Then sSs = X + 10
                                Next
                                Yr2 = 1
                                If Huga_yield = 1 And M_t_yield(sSs) > 0 Then Yr2 = M_t_yield(sSs) / 100
                                If M_Anal(sSs) = 0 Then
                                    For X = 1 To M_wonNo(sSs)
                                        If Wwk_Code(j) = W_Code(sSs, X) Then
                                            ' Only positive nested shares are summed, but the name
                                            ' is taken from W_Name2 at the nested row's position
                                            ' in every case, so it is whatever Read_won_CK last
                                            ' wrote for that row number.
                                            If Cw_Ratio(sSs, X) > 0 Then Wwk_Ratio(j) = Wwk_Ratio(j) + Cw_Ratio(n, i) * M_WtPct(n) / 100 / Yr * (Cw_Ratio(sSs, X) / 100 / Yr2)
                                            W_Name(j) = W_Name2(X)
                                        End If
                                    Next
                                Else
                                    If Wwk_Code(j) = W_Code(n, i) Then
                                        Wwk_Ratio(j) = Wwk_Ratio(j) + Cw_Ratio(n, i) * M_WtPct(n) / 100 / Yr
                                        W_Name(j) = W_Name2(i)
                                    End If
                                End If
                            Else
                                If Wwk_Code(j) = W_Code(n, i) Then
                                    Wwk_Ratio(j) = Wwk_Ratio(j) + Cw_Ratio(n, i) * M_WtPct(n) / 100 / Yr
                                    W_Name(j) = W_Name2(i)
                                End If
                            End If
                        Next
                    End If
                End If
            Next
            ' A semi-product adds its weight share from column 5 of slot 31, which Calc_Spec sets.
            If P_Semi > 0 Then
                For n = 1 To P_Semi
                    If Wwk_Code(j) = W_Code(31, n) Then
                        Wwk_Ratio(j) = Wwk_Ratio(j) + W_Qu_X(31, 5, n)
                        W_Name(j) = W_Cmt(31, n)
                    End If
                Next
            End If
        Next
        ' A mix analysed as a unit becomes one entry coded "++++" followed by its number, for
        ' example "++++3" for mix 3, with its whole weight share.
        For n = 1 To P_mixNo
            If M_Anal(n) = 1 Then
                If M_wonNo(10) < 120 Then
                    M_wonNo(10) = M_wonNo(10) + 1
                    Wwk_Code(M_wonNo(10)) = "++++" & Trim(Str(n))
                    Wwk_Ratio(M_wonNo(10)) = M_WtPct(n)
                    W_Name(M_wonNo(10)) = M_Name(n)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Recomputes slot sX from the quantity column S_Multi. It balances one row if asked, totals
    ''' the quantities, derives each row's share, cost and weighted properties, stores the totals in
    ''' row 201 and derives the yields. For a nested slot it also writes the results back into the
    ''' material cache.
    ''' </summary>
    Public Sub Calc_Recipe(ByRef sX As Short)
        Application.DoEvents()
        ' DoEvents lets pending UI events run before the slot number is shown in the status label.
        My.Forms.product.L_status.Text = sX
        Dim WonNo As Integer
        Dim i As Short
        Dim SumE As Single, Rest As Single, MaxQ As Single
        Dim Cmt As String
        Dim PosA As Integer, PosB As Integer
        Dim UnitCost As Single
        ' sX is ByRef, so clamping it to 0 to 30 also changes the caller's variable.
        If sX < 0 Then sX = 0
        If sX > 30 Then sX = 30
        ' S_Multi is kept within the six quantity columns.
        If S_Multi < 1 Then S_Multi = 1
        If S_Multi > 6 Then S_Multi = 6
        If M_wonNo(sX) >= 1 Then
            WonNo = M_wonNo(sX)
            For i = 1 To 25
                T(sX, i) = 0
            Next
            ' The chosen column becomes the working quantity for every row.
            For i = 1 To M_wonNo(sX)
                W_Quan(sX, i) = W_Qu_X(sX, S_Multi, i)
            Next
            SumE = 0
            M_WcNo(sX) = 0
            ' Balancing applies only to slots below 11. The row whose code equals M_wonCode is
            ' used; if none matches, the row with the largest quantity is used (the first one on a
            ' tie) and its code becomes M_wonCode.
            If Md_Calc(sX) = 1 And sX < 11 Then
                For X = 1 To WonNo
                    If W_Code(sX, X) = M_wonCode(sX) Then M_WcNo(sX) = X
                Next
                If M_WcNo(sX) = 0 Then
                    MaxQ = 0
                    For X = 1 To WonNo
                        If W_Quan(sX, X) > MaxQ Then
                            M_WcNo(sX) = X
                            MaxQ = W_Quan(sX, M_WcNo(sX))
                            M_wonCode(sX) = W_Code(sX, X)
                        End If
                    Next
                End If
                ' The balancing row is zeroed before summing, so its old value does not count
                ' against the target.
                W_Quan(sX, M_WcNo(sX)) = 0
                W_Qu_X(sX, S_Multi, M_WcNo(sX)) = 0
                SumE = 0
                For X = 1 To WonNo
                    ' With Md_Add > 0, rows whose W_Add is 5 or more are left out of the sum, so
                    ' they do not reduce the remainder.
                    If Md_Add(sX) > 0 Then
                        If W_Add(sX, X) < 5 Then SumE += W_Quan(sX, X)
                    Else
                        SumE += W_Quan(sX, X)
                    End If
                Next
                ' The remainder fills the target. With a tank of 100 and the other rows summing to
                ' 92, the balancing row gets 8. With density mode and a density of 1.05, it gets
                ' 105 - 92 = 13.
                If Md_A_den(sX) = 0 Then
                    Rest = M_Tank(sX) - SumE
                Else
                    Rest = M_Tank(sX) * M_Density(sX) - SumE
                End If
                W_Quan(sX, M_WcNo(sX)) = Rest
                W_Qu_X(sX, S_Multi, M_WcNo(sX)) = Rest
            End If
            For i = 1 To 30
                T(sX, i) = 0
            Next
            ' The total here already includes the balancing row's remainder.
            For i = 1 To WonNo
                T(sX, 1) = T(sX, 1) + W_Quan(sX, i)
            Next
            W_Quan(sX, WonNo + 1) = T(sX, 1)
            If S_Multi > 0 Then
                T_quan(sX, S_Multi) = T(sX, 1)
                If sX < 10 Then W_Qu_X(sX, S_Multi, WonNo + 1) = T(sX, 1)
            End If
            M_Tquan(sX) = T(sX, 1)
            For i = 1 To M_wonNo(sX)
                ' Share in percent: 25 out of a total of 200 gives 12.5.
                Cw_Ratio(sX, i) = W_Quan(sX, i) / M_Tquan(sX) * 100
                Cmt = W_Cmt(sX, i)
                ' A comment holding a backslash or a dollar sign overrides the cost with the
                ' number after the first such character, and the dollar sign wins when both are
                ' present. For example, "lot\1500" gives a cost of 1500; Val stops at the first
                ' character that is not numeric.
                If Len(Cmt) > 1 Then
                    PosA = InStr(1, Cmt, "\", CompareMethod.Text)
                    PosB = InStr(1, Cmt, "$", CompareMethod.Text)
                    If PosA > 0 Then W_Cost(i) = Val(Right(Cmt, Len(Cmt) - PosA))
                    If PosB > 0 Then W_Cost(i) = Val(Right(Cmt, Len(Cmt) - PosB))
                End If
                ' Row cost contributions add up to the slot's unit cost. 60% of a material at 1000
                ' plus 40% at 2500 gives 600 + 1000 = 1600, which becomes M_kgcost.
                Cw_Cost(sX, i) = Cw_Ratio(sX, i) * W_Cost(i) / 100
                ' The properties are cached as fractions, so share times property gives percentage
                ' points. A share of 40 with a property of 0.5 adds 20 to the total in T.
                Cw_TotS(i) = Cw_Ratio(sX, i) * W_TS(i)
                Cw_Swet(i) = Cw_Ratio(sX, i) * W_Sweet(i)
                Cw_Salt(i) = Cw_Ratio(sX, i) * W_Salt(i)
                Cw_Acid(i) = Cw_Ratio(sX, i) * W_Acid(i)
                Cw_MSNF(i) = Cw_Ratio(sX, i) * W_MSNF(i)
                Cw_mFat(i) = Cw_Ratio(sX, i) * W_Mfat(i)
                Cw_FpDf(i) = Cw_Ratio(sX, i) * W_FpDf(i)
                Cw_Refl(i) = Cw_Ratio(sX, i) * W_Refl(i)
                Cw_dens(i) = Cw_Ratio(sX, i) * W_Dens(i)
                T(sX, 2) = T(sX, 2) + Cw_Ratio(sX, i)
                T(sX, 9) = T(sX, 9) + Cw_FpDf(i) / 100
                T(sX, 10) = T(sX, 10) + Cw_Cost(sX, i)
                T(sX, 11) = T(sX, 11) + Cw_TotS(i)
                T(sX, 12) = T(sX, 12) + Cw_Swet(i)
                T(sX, 13) = T(sX, 13) + Cw_Salt(i)
                T(sX, 14) = T(sX, 14) + Cw_Acid(i)
                T(sX, 15) = T(sX, 15) + Cw_MSNF(i)
                T(sX, 16) = T(sX, 16) + Cw_mFat(i)
                T(sX, 17) = T(sX, 17) + Cw_FpDf(i)
                T(sX, 18) = T(sX, 18) + Cw_dens(i)
                T(sX, 19) = T(sX, 19) + Cw_Refl(i)
            Next
        End If
        ' The row after the last is reset to a trailer with code 300000, zero in all six columns
        ' and empty text fields.
        i = M_wonNo(sX) + 1
        W_Code(sX, i) = "300000"
        W_Quan(sX, i) = 0
        For jJ = 1 To 6
            W_Qu_X(sX, jJ, i) = 0
        Next
        W_Name(i) = " "
        W_Name2(i) = ""
        W_ERPc(i) = ""
        W_Cost(i) = 0
        W_Spec(i) = ""
        W_Cmt(sX, i) = ""
        ' Row 201 receives the totals: quantity, share sum, cost and each weighted property.
        i = 201
        W_Qu_X(sX, S_Multi, i) = T(sX, 1)
        W_Qu_X(sX, S_Multi, 201) = T(sX, 1)
        W_Quan(sX, i) = T(sX, 1)
        Cw_Ratio(sX, i) = T(sX, 2)
        Cw_Cost(sX, i) = T(sX, 10)
        Cw_TotS(i) = T(sX, 11)
        Cw_Swet(i) = T(sX, 12)
        Cw_Salt(i) = T(sX, 13)
        Cw_Acid(i) = T(sX, 14)
        Cw_MSNF(i) = T(sX, 15)
        Cw_mFat(i) = T(sX, 16)
        Cw_FpDf(i) = T(sX, 17)
        Cw_Refl(i) = T(sX, 19)
        Cw_dens(i) = T(sX, 18)
        M_kgcost(sX) = T(sX, 10)
        M_Ts(sX) = T(sX, 11)
        ' Theoretical yield is the total from T(sX, 11) divided by (100 - water) times 100. A
        ' total of 24 with 70 water gives 80. A water value of exactly 100 gives 100, which avoids
        ' dividing by zero.
        If M_Water(sX) <> 100 Then
            M_t_yield(sX) = T(sX, 11) / (100 - M_Water(sX)) * 100
        Else
            M_t_yield(sX) = 100
        End If
        ' With water of 100 or more, M_tc_yield keeps its previous value.
        If M_Water(sX) < 100 Then M_tc_yield(sX) = M_Ts(sX) / (100 - M_Water(sX)) * 100
        If Md_tyield(sX) = 0 Then M_t_yield(sX) = 100
        ' Yield after loss: 80 with a loss of 5% gives 76.
        M_Yield(sX) = M_t_yield(sX) - M_t_yield(sX) * M_Loss(sX) / 100
        ' A nested slot looks up its own code in the cache. Rows in other slots that use this code
        ' then read this recipe's cost and properties through Read_won_CK.
        If sX > 10 Then
            Calc_Wcode = P_IncCode(sX - 10)
            FrNo = 0
            For i = 1 To Rw_Wno
                If Calc_Wcode = Rw_Code(i) Then
                    FrNo = i
                    Exit For
                End If
            Next
            If FrNo > 0 Then
                If M_Yield(sX) < 1 Then M_Yield(sX) = 100
                If M_PYield(sX) < 1 Then M_PYield(sX) = 100
                ' Yields below 1 are first treated as 100. A cost of 1600 with a P-yield of 100
                ' and a yield of 80 gives 1600 / 100 * 100 / 80 * 100 = 2000, written to all five
                ' cost columns so that every Md_Cost choice sees the same value.
                UnitCost = T(sX, 10) / M_PYield(sX) * 100 / M_Yield(sX) * 100
                Rw_Cost1(FrNo) = UnitCost
                Rw_Cost2(FrNo) = UnitCost
                Rw_Cost3(FrNo) = UnitCost
                Rw_Cost4(FrNo) = UnitCost
                Rw_Cost5(FrNo) = UnitCost
                Rw_Deliv(FrNo) = 7
                Rw_Pack(FrNo) = 1
                Rw_Add(FrNo) = 1
                Rw_Add2(FrNo) = 1
                ' Totals are divided by 100 to return to the fraction form that Read_Won stores
                ' for materials.
                Rw_TS(FrNo) = T(sX, 11) / 100
                Rw_Swet(FrNo) = T(sX, 12) / 100
                Rw_Salt(FrNo) = T(sX, 13) / 100
                Rw_Acid(FrNo) = T(sX, 14) / 100
                Rw_MSNF(FrNo) = T(sX, 15) / 100
                Rw_Mfat(FrNo) = T(sX, 16) / 100
                Rw_FpDf(FrNo) = T(sX, 17) / 100
                Rw_Dens(FrNo) = T(sX, 18) / 100
                Rw_Refl(FrNo) = T(sX, 19) / 100
                Rw_FpDf(FrNo) = T(sX, 9)
                Rw_Spec(FrNo) = " "
                Rw_Label(FrNo) = " "
                Rw_KFDA(FrNo) = " "
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sums the material cost of the product into P_WonRYO, one term per mix plus one per
    ''' semi-product row. Calc_Recipe and Calc_Spec supply M_kgcost, M_Wt and the semi-product
    ''' weights.
    ''' </summary>
    Public Sub Calc_won_CPR()
        Dim i As Short
        ' A product yield below 1 is treated as 100.
        If P_yield < 1 Then P_yield = 100
        P_WonRYO = 0
        If M_Yield(sX) < 5 Then M_Yield(sX) = 100
        For i = 1 To P_mixNo
            ' A mix yield of 0 is raised to 1 so the division below cannot divide by zero.
            If M_Yield(i) = 0 Then M_Yield(i) = 1
            ' A cost of 2000 per 1000 units with a weight of 500 and yields of 100 gives 1000.
            ' With a mix yield of 80 it gives 1250.
            M_Cost(i) = M_kgcost(i) / 1000 * M_Wt(i) / (M_Yield(i) / 100) / (P_yield / 100)
            P_WonRYO += M_Cost(i)
        Next
        ' Semi-products use their own unit cost and their column 4 weight, and only the product
        ' yield divides them.
        If P_Semi > 0 Then
            For i = 1 To P_Semi
                P_WonRYO += S_kgcost(i) / 1000 * W_Qu_X(31, 4, i) / (P_yield / 100)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Derives weights, volumes and weight shares for the mixes and semi-products. Md_Vol decides
    ''' whether volume or weight is the entered amount. The shares it writes (M_WtPct and column 5
    ''' of slot 31) feed Calc_won_CPR's neighbours in the Anal_ routines.
    ''' </summary>
    Public Sub Calc_Spec()
        P_vol = 0
        P_wt = 0
        P_wt2 = 0
        Dim i As Short
        For i = 1 To P_mixNo
            ' A theoretical yield below 1 is stored back as 100 before P_wt2 divides by it.
            If M_t_yield(i) < 1 Then M_t_yield(i) = 100
            ' Volume mode gives weight = volume * density / (1 + overrun / 100). A volume of 1000
            ' with a density of 1.1 and an overrun of 10 gives 1000.
            If Md_Vol = 1 Then
                P_vol += M_Vol(i)
                M_Wt(i) = M_Vol(i) * M_Density(i) / ((100 + M_OverRun(i)) / 100)
                P_wt += M_Wt(i)
                ' P_wt2 is the weight before yield: 800 at a theoretical yield of 80 adds 1000.
                P_wt2 += M_Wt(i) / M_t_yield(i) * 100
            Else
                P_wt += M_Wt(i)
                P_wt2 += M_Wt(i) / M_t_yield(i) * 100
                ' With a density of 0, the mix volume keeps its previous value but is still added.
                If M_Density(i) > 0 Then M_Vol(i) = M_Wt(i) / M_Density(i) * ((100 + M_OverRun(i)) / 100)
                P_vol += M_Vol(i)
            End If
        Next
        If P_Semi > 0 Then
            For i = 1 To P_Semi
                If Md_Vol = 1 Then
                    P_vol += W_Qu_X(31, 1, i)
                    W_Qu_X(31, 4, i) = W_Qu_X(31, 1, i) * W_Qu_X(31, 3, i) / ((100 + W_Qu_X(31, 2, i)) / 100)
                    P_wt += W_Qu_X(31, 4, i)
                    P_wt2 += W_Qu_X(31, 4, i)
                Else
                    P_wt += W_Qu_X(31, 4, i)
                    P_wt2 += W_Qu_X(31, 4, i)
                    ' A semi-product density of 0 is stored as 1 before it divides.
                    If W_Qu_X(31, 3, i) = 0 Then W_Qu_X(31, 3, i) = 1
                    W_Qu_X(31, 1, i) = W_Qu_X(31, 4, i) / W_Qu_X(31, 3, i) * ((100 + W_Qu_X(31, 2, i)) / 100)
                    P_vol += W_Qu_X(31, 1, i)
                End If
            Next
        End If
        ' An empty product is forced to a total of 1 with mix 1 at weight 1, so the shares below
        ' avoid dividing by zero and mix 1 gets 100%.
        If P_wt = 0 Then
            P_wt = 1
            M_Wt(1) = 1
            M_Vol(1) = 1
        End If
        ' Weight share in percent: 300 out of 1200 gives 25.
        For i = 1 To P_mixNo
            M_WtPct(i) = M_Wt(i) / P_wt * 100
        Next
        If P_Semi > 0 Then
            For i = 1 To P_Semi
                W_Qu_X(31, 5, i) = W_Qu_X(31, 4, i) / P_wt * 100
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reads the product's n_master row for P_Code followed by Sel_Now into the header fields. It
    ''' parses the semi-product records into slot 31, the texts s0 to s20 into Txt_Huga, and two
    ''' packed tables out of Txt_Huga(19) and Txt_Huga(20), then sets the cost format. The
    ''' semi-product rows are priced through Read_Won(31) after the connection is closed.
    ''' </summary>
    Public Sub Read_n_Master()
        Dim i As Integer, j As Integer
        Dim Src As String
        Dim Recs() As String, Vals() As String, Rows() As String, Cols() As String, FRows() As String, FCols() As String
        coNn = New OleDbConnection(Sql_P)
        coNn.Open()
        aa = P_Code & Sel_Now
        sQL = "select * from n_master where mcode = ?"
        coMm = New OleDbCommand(sQL, coNn)
        coMm.Parameters.AddWithValue("?", aa)
        tB = coMm.ExecuteReader()
        ' All the texts start as a single space and keep it when no header row exists.
        For i = 0 To 20
            Txt_Huga(i) = " "
        Next
        If tB.Read() Then
            Mix_title = tB("m_title")
            m_Title2 = tB("m_title2")
            Mix_date = Left(tB("edate"), 10)
            Mix_by = tB("eby")
            P_mixNo = tB("m_no")
            P_Semi = tB("s_no")
            P_Total = P_mixNo + P_Semi
            P_Name2 = tB("p_name2")
            P_Price2 = tB("p_price2")
            P_sales = tB("p_sales")
            P_sales2 = tB("p_sales2")
            P_ERPcode = tB("p_erp")
            m_Imitation = tB("m_imitation")
            m_Concept = tB("m_concept")
            m_Flavor = tB("m_flavor")
            m_eVal = tB("m_eval")
            Md_dollar = tB("md_dollar")
            Md_Cost = tB("md_cost")
            Md_Vol = tB("md_vol")
            P_yield = tB("p_yield")
            p_UpPct = tB("p_uppct")
            P_jeryo = tB("p_jeryo")
            P_hajo = tB("p_hajo")
            P_NoinBox = tB("no_box")
            F_capaC(1) = tB("ca_stroke")
            F_capaC(2) = tB("ca_line")
            F_capaC(3) = tB("ca_hr")
            F_capaC(4) = tB("ca_day")
            Src = tB("S_Recipe")
            ' Records are split by "|" and fields by ",". Record j, for example "ABC1,250,1.02,0",
            ' goes to row j as the code, 250 in columns 1 and 4, density 1.02 in column 3 and
            ' overrun 0 in column 2. Records of three characters or fewer are skipped.
            If Len(Src) > 2 Then
                Recs = Split(Src, "|")
                M_wonNo(31) = Recs.Length
                For j = 0 To Recs.Length - 1
                    If Len(Recs(j)) > 3 Then
                        Vals = Split(Recs(j), ",")
                        If Vals.Length > 0 Then W_Code(31, j) = Vals(0)
                        If Vals.Length > 1 Then W_Qu_X(31, 1, j) = Vals(1)
                        If Vals.Length > 1 Then W_Qu_X(31, 4, j) = Vals(1)
                        If Vals.Length > 2 Then W_Qu_X(31, 3, j) = Vals(2)
                        If Vals.Length > 3 Then W_Qu_X(31, 2, j) = Vals(3)
                    End If
                Next
            End If
            ' The column name comes from Trim(Str(i)), so i = 7 reads column s7.
            For i = 0 To 20
                aa = "s" & Trim(Str(i))
                Txt_Huga(i) = tB(aa)
            Next
        End If
        tB.Close()
        coNn.Close()
        ' Read_Won(31) fills the names and costs of the semi-product rows, which are copied here
        ' as each row's text and unit cost.
        If M_wonNo(31) > 0 Then
            Read_Won(31)
            For i = 1 To M_wonNo(31)
                W_Cmt(31, i) = W_Name2(i)
                S_kgcost(i) = W_Cost(i)
            Next
        End If
        Txt_Pinfo2(1) = Txt_Huga(15)
        Txt_Pinfo2(2) = Txt_Huga(16)
        Txt_Pinfo2(3) = Txt_Huga(17)
        Txt_Pinfo2(5) = P_ERPcode
        Txt_Pinfo2(6) = Mix_date
        For i = 1 To 20
            pWwT(i) = ""
            pWwR(i) = ""
            pWwM(i) = ""
        Next
        ' Rows are split by "|". Inside a row, Chr(31) separates the fields and is turned into "|"
        ' before the second split, so row j gives pWwT(j), pWwR(j) and pWwM(j).
        Src = Txt_Huga(19)
        If Len(Src) > 2 Then
            Rows = Split(Src, "|")
            For j = 0 To Rows.Length - 1
                If Len(Rows(j)) > 3 Then
                    Rows(j) = Replace(Rows(j), Chr(31), "|")
                    Cols = Split(Rows(j), "|")
                    If Cols.Length > 0 Then pWwT(j) = Cols(0)
                    If Cols.Length > 1 Then pWwR(j) = Cols(1)
                    If Cols.Length > 2 Then pWwM(j) = Cols(2)
                End If
            Next
        End If
        For i = 1 To 10
            F_Fac(i) = ""
            F_Line(i) = ""
            F_Capa(i) = ""
            F_Add(i) = ""
        Next
        ' Same layout with four fields, but the whole text must exceed 10 characters.
        Src = Txt_Huga(20)
        If Len(Src) > 10 Then
            FRows = Split(Src, "|")
            For j = 0 To FRows.Length - 1
                If Len(FRows(j)) > 3 Then
                    FRows(j) = Replace(FRows(j), Chr(31), "|")
                    FCols = Split(FRows(j), "|")
                    If FCols.Length > 0 Then F_Fac(j) = FCols(0)
                    If FCols.Length > 1 Then F_Line(j) = FCols(1)
                    If FCols.Length > 2 Then F_Capa(j) = FCols(2)
                    If FCols.Length > 3 Then F_Add(j) = FCols(3)
                End If
            Next
        End If
        ' With Md_dollar, 1234.5 prints as "1,234.50"; otherwise it prints as "1,235".
        If Md_dollar = 1 Then
            Fm_Cost = "##,##0.00;##,##0.00; "
        Else
            Fm_Cost = "##,##0;##,##0; "
        End If
    End Sub

    ''' <summary>
    ''' Loads mix slot sX from n_mix: its settings, yields and rows. It copies each row's six
    ''' columns into W_Qu_K, totals every column in row 201 and sets S_Multi to 1, so the
    ''' Calc_Recipe call at the end uses column 1.
    ''' </summary>
    Public Sub Read_n_recipe(ByRef sX As Short)
        coNn = New OleDbConnection(Sql_P)
        coNn.Open()
        ' Trim(Str(2)) gives "2", so P_Code "P100" with slot 2 and Sel_Now "2005" looks up
        ' "P100M22005".
        aa = P_Code & "M" & Trim(Str(sX)) & Sel_Now
        sQL = "select * from n_mix where mcode = ?"
        coMm = New OleDbCommand(sQL, coNn)
        coMm.Parameters.AddWithValue("?", aa)
        tB = coMm.ExecuteReader()
        Dim RowNo As Short, WonIdx As Short
        Dim Mx As Integer
        Dim Src As String
        Dim Rows() As String, Cols() As String
        If tB.Read() Then
            M_Name(sX) = tB("m_name")
            M_Digit(sX) = tB("no_digit")
            ' The decimal count defaults to 3 when the stored value is below 1.
            If M_Digit(sX) < 1 Then M_Digit(sX) = 3
            Md_tyield(sX) = tB("md_tyield")
            Md_Calc(sX) = tB("md_calc")
            Md_A_den(sX) = tB("md_density")
            Md_Add(sX) = tB("md_add")
            M_Density(sX) = tB("m_density")
            ' The m_vol column holds a volume in volume mode and a weight otherwise.
            If Md_Vol = 1 Then
                M_Vol(sX) = tB("M_vol")
            Else
                M_Wt(sX) = tB("M_vol")
            End If
            M_Water(sX) = tB("m_water")
            M_Loss(sX) = tB("m_loss")
            M_OverRun(sX) = tB("M_or")
            M_Tank(sX) = tB("m_tank")
            M_rNo(sX) = tB("no_mix")
            M_Loss(sX) = tB("m_loss")
            M_Comment(sX, 1) = tB("m_c1")
            M_Comment(sX, 2) = tB("m_c2")
            M_wonCode(sX) = tB("woncode")
            ' This uses the theoretical yield left from an earlier calculation of the slot. A
            ' result below 5 becomes 100.
            M_Yield(sX) = M_t_yield(sX) - M_t_yield(sX) * M_Loss(sX) / 100
            If M_Yield(sX) < 5 Then M_Yield(sX) = 100
            M_wonNo(sX) = tB("t_wonno")
            Src = tB("t_recipe")
            ' Rows are split by "|", and fields are separated by Chr(31), which is turned into "|"
            ' before the second split. A row needs more than six characters and at least seven
            ' fields: the code, a comment and the quantity columns 1 to 6 taken from fields 2 to
            ' 7.
            If Len(Src) > 1 Then
                Rows = Split(Src, "|")
                For RowNo = 0 To Rows.Length - 1
                    If Len(Rows(RowNo)) > 6 Then
                        Rows(RowNo) = Replace(Rows(RowNo), Chr(31), "|")
                        Cols = Split(Rows(RowNo), "|")
                        If Cols.Length > 6 Then
                            W_Code(sX, RowNo) = Cols(0)
                            W_Cmt(sX, RowNo) = ""
                            W_Cmt(sX, RowNo) = Trim(Cols(1))
                            W_Qu_X(sX, 1, RowNo) = Cols(2)
                            W_Quan(sX, RowNo) = Cols(2)
                            W_Qu_X(sX, 2, RowNo) = Cols(3)
                            W_Qu_X(sX, 3, RowNo) = Cols(4)
                            W_Qu_X(sX, 4, RowNo) = Cols(5)
                            W_Qu_X(sX, 5, RowNo) = Cols(6)
                            W_Qu_X(sX, 6, RowNo) = Cols(7)
                        End If
                    End If
                    ' Comments shorter than two characters are stored as empty, and this applies
                    ' to every row position read.
                    If Len(W_Cmt(sX, RowNo)) < 2 Then W_Cmt(sX, RowNo) = ""
                Next
            End If
            For Mx = 1 To 6
                W_Qu_X(sX, Mx, 201) = 0
            Next
            ' Every row records its load position in W_iN, which Sort_Won mode 4 uses to restore
            ' the original order.
            For WonIdx = 1 To M_wonNo(sX)
                W_iN(sX, WonIdx) = WonIdx
                For Mx = 1 To 6
                    W_Qu_K(sX, Mx, WonIdx) = W_Qu_X(sX, Mx, WonIdx)
                    W_Qu_X(sX, Mx, 201) += W_Qu_X(sX, Mx, WonIdx)
                Next
            Next
        End If
        S_Multi = 1
        tB.Close()
        coNn.Close()
        Calc_Recipe(sX)
    End Sub

    ''' <summary>
    ''' Reads the n_product row for P_Code into the product name, price, class, production text and
    ''' selection.
    ''' </summary>
    Public Sub Read_P_Spec()
        coNn = New OleDbConnection(Sql_P)
        coNn.Open()
        sQL = "select * from n_PRODUCT where Pcode = ?"
        coMm = New OleDbCommand(sQL, coNn)
        ' A P_Code of Nothing is sent as an empty string.
        coMm.Parameters.AddWithValue("?", If(P_Code, ""))
        tB = coMm.ExecuteReader()
        If tB.Read() Then
            P_Name = tB("pname")
            P_Price = tB("price")
            P_class = tB("CLASS")
            P_Produc = tB("PRO")
            P_selnow = tB("sel_now")
        End If
        tB.Close()
        coNn.Close()
    End Sub

    ''' <summary>
    ''' Prices and describes every row of slot sX. The first pass caches plain materials read from
    ''' n_won_gen and n_won_spec. The second pass normalises nested recipe codes, registers them in
    ''' P_IncCode and loads new ones through Read_incPro. A last pass runs Read_won_CK on every row
    ''' to copy the cached values into the row arrays.
    ''' </summary>
    Public Sub Read_Won(ByRef sX As Short)
        Dim Cn As OleDbConnection
        Dim Code As String, Code6 As String
        Dim i As Short
        Dim Fc As String
        Dim Rd As OleDbDataReader
        Dim Fob As Integer, Cur As Integer
        ' The cache count is held at 500 before the new entries are appended, and the cache arrays
        ' have room for 800.
        If Rw_Wno >= 500 Then Rw_Wno = 500
        Cn = New OleDbConnection(Sql_W)
        Cn.Open()
        For i = 1 To M_wonNo(sX)
            Code = W_Code(sX, i)
            Fc = UCase(Left(Code, 1))
            ' Codes starting with a digit or X are plain materials.
            If Fc >= "0" And Fc <= "9" Or Fc = "X" Then
                Readed = 0
                ' Read_won_CK raises Readed only when the code is missing from the cache, so only
                ' uncached codes are read. Codes shorter than four characters never raise it and
                ' are never cached.
                Read_won_CK(sX, i)
                If Readed > 0 Then
                    Rw_Wno = Rw_Wno + 1
                    FrNo = Rw_Wno
                    Rw_Code(FrNo) = Code
                    sQL = "select * from n_won_gen where wcode=?"
                    coMm = New OleDbCommand(sQL, Cn)
                    coMm.Parameters.AddWithValue("?", Code)
                    Rd = coMm.ExecuteReader()
                    ' If n_won_gen has no row, the entry's first two names become "$$" and its
                    ' other values keep whatever that cache position held before.
                    If Rd.Read() Then
                        Rw_Name1(FrNo) = Rd("wname")
                        Rw_Name2(FrNo) = Rd("wname2")
                        Rw_Name3(FrNo) = Rd("wname3")
                        Rw_Name4(FrNo) = Rd("wname4")
                        Rw_Name5(FrNo) = Rd("wname5")
                        RW_ERPc(FrNo) = Rd("w_tx1")
                        RW_GMO(FrNo) = Rd("class")
                        RW_Allergy(FrNo) = Rd("class2")
                        Rw_Suppl(FrNo) = Rd("w_tx7")
                        Rw_Spec(FrNo) = Rd("w_tx4")
                        ' An ERP code longer than eight characters keeps only its last eight.
                        If Len(RW_ERPc(FrNo)) > 8 Then RW_ERPc(FrNo) = Right(RW_ERPc(FrNo), 8)
                        If Len(Rw_Suppl(FrNo)) < 2 Then Rw_Suppl(FrNo) = ""
                        If Len(Rw_Spec(FrNo)) < 2 Then Rw_Spec(FrNo) = ""
                        Cur = Rd("m_cur")
                        Fob = Rd("m_fob")
                        RW_Nation(FrNo) = Rd("w_tx8")
                        ' Currency indexes above 2 scale all five costs. A factor of 1300 with a
                        ' FOB value of 1.1 gives 1430, and the factor is also appended to the
                        ' origin text.
                        If Cur > 2 Then
                            Rw_CSF(FrNo) = Cu_Cur(Cur) * Cu_Fob(Fob)
                            RW_Nation(FrNo) = RW_Nation(FrNo) & " : " & Cu_Cur(Cur) & "*" & Cu_Fob(Fob)
                        Else
                            Rw_CSF(FrNo) = 1
                        End If
                        Rw_Cost1(FrNo) = Rd("w_COST1") * Rw_CSF(FrNo)
                        Rw_Cost2(FrNo) = Rd("w_COST2") * Rw_CSF(FrNo)
                        Rw_Cost3(FrNo) = Rd("w_COST3") * Rw_CSF(FrNo)
                        Rw_Cost4(FrNo) = Rd("w_COST4") * Rw_CSF(FrNo)
                        Rw_Cost5(FrNo) = Rd("w_COST5") * Rw_CSF(FrNo)
                        Rw_Deliv(FrNo) = Rd("w_v1")
                        Rw_Pack(FrNo) = Rd("w_v2")
                        Rw_Add(FrNo) = Rd("w_v5")
                        Rw_Add2(FrNo) = Rd("w_v6")
                        ' Density and refraction are the mean of two columns divided by 100: 100
                        ' and 104 give 1.02.
                        Rw_Dens(FrNo) = (Rd("w_c8") + Rd("w_c9")) / 2 / 100
                        Rw_Refl(FrNo) = (Rd("w_c6") + Rd("w_c7")) / 2 / 100
                        Rw_TS(FrNo) = Rd("w_c3") / 100
                        Rw_Swet(FrNo) = Rd("w_c10") / 100
                        Rw_Salt(FrNo) = Rd("w_c11") / 100
                        Rw_Acid(FrNo) = Rd("w_c12") / 100
                        Rw_MSNF(FrNo) = Rd("w_c13") / 100
                        Rw_Mfat(FrNo) = Rd("w_c14") / 100
                        Rw_FpDf(FrNo) = Rd("w_c15") / 100
                    Else
                        Rw_Name1(FrNo) = "$$"
                        Rw_Name2(FrNo) = "$$"
                    End If
                    Rd.Close()
                    sQL = "select * from n_won_spec where wcode=?"
                    coMm = New OleDbCommand(sQL, Cn)
                    coMm.Parameters.AddWithValue("?", Code)
                    Rd = coMm.ExecuteReader()
                    If Rd.Read() Then
                        Rw_Label(FrNo) = Rd("w_memo1")
                        Rw_KFDA(FrNo) = Rd("w_memo2")
                    End If
                    Rd.Close()
                End If
            End If
        Next
        ' Codes starting with a letter from A to W, or with "#", are nested recipes.
        For i = 1 To M_wonNo(sX)
            Code = W_Code(sX, i)
            Code6 = Left(Code, 6)
            Fc = UCase(Left(Code, 1))
            If Fc >= "A" And Fc < "X" Or Fc = "#" Then
                cK_Find = 0
                ' The suffix is the last four characters of the code if the code is longer than
                ' seven, otherwise the last four of the comment. "ABC123#2005" keeps "2005".
                ' "ABC123" with the comment "#2003" becomes "ABC123#2003".
                If Len(Code) > 7 Then
                    Sel_Reg = Right(Code, 4)
                Else
                    Sel_Reg = Right(W_Cmt(sX, i), 4)
                End If
                ' A suffix whose Val is below 2000, including an empty or non-numeric one, becomes
                ' "2001".
                If Val(Sel_Reg) < 2000 Then Sel_Reg = "2001"
                W_Code(sX, i) = Code6 & "#" & Sel_Reg
                W_Cmt(sX, i) = "#" & Sel_Reg
                ' A code already registered reuses its slot (index plus 10).
                If P_IncPro > 0 Then
                    For X = 1 To P_IncPro
                        If Code6 & "#" & Sel_Reg = P_IncCode(X) Then
                            cK_Find = 1
                            sSs = X + 10
                        End If
                    Next
                End If
                If cK_Find = 0 Then
                    P_IncPro = P_IncPro + 1
                    ' Beyond 20 recipes, a message box is shown and index 20 (slot 30) is reused
                    ' for the new code.
                    If P_IncPro > 20 Then
                        P_IncPro = 20
                        MsgBox("반제품수 20개까지 사용가능합니다")
                    End If
                    sSs = P_IncPro + 10
                    P_IncCode(P_IncPro) = Code6 & "#" & Sel_Reg
                End If
                ' An uncached recipe is loaded into its slot by Read_incPro and cached under its
                ' normalised code, with every name set to "● " followed by the recipe name.
                Readed = 0
                Read_won_CK(sX, i)
                If Readed > 0 Then
                    Read_incPro(Code6, sSs, Sel_Reg)
                    Rw_Wno = Rw_Wno + 1
                    FrNo = Rw_Wno
                    Rw_Code(FrNo) = Code6 & "#" & Sel_Reg
                    RW_ERPc(FrNo) = Code6 & "#" & Sel_Reg
                    Rw_Name1(FrNo) = "● " & M_Name(sSs)
                    Rw_Name2(FrNo) = "● " & M_Name(sSs)
                    Rw_Name3(FrNo) = "● " & M_Name(sSs)
                    Rw_Name4(FrNo) = "● " & M_Name(sSs)
                    Rw_Name5(FrNo) = "● " & M_Name(sSs)
                    P_IncName(sSs - 10) = M_Name(sSs)
                End If
            End If
        Next
        Cn.Close()
        ' This pass runs after the cache is complete, so every row of the slot gets its values,
        ' including rows whose codes were already cached.
        For i = 1 To M_wonNo(sX)
            Read_won_CK(sX, i)
        Next
    End Sub

    ''' <summary>
    ''' Looks up row Ck of slot sX in the cache and copies the entry into the row-indexed W_ arrays.
    ''' The last matching entry wins. When nothing matches, it only increments Readed, which
    ''' Read_Won uses to decide that the code must be read.
    ''' </summary>
    Public Sub Read_won_CK(ByRef sX As Short, ByRef Ck As Short)
        Dim Fnd As Short, i As Short, w As Short
        Dim Cmt As String, Pct As String, Solv As String
        Dim SolvPrice As Single
        Dim Fc1 As String
        ' Codes shorter than four characters are ignored entirely.
        If Len(W_Code(sX, Ck)) >= 4 Then
            ' M_wonrefresh = 1 empties the cache once and then clears itself.
            If M_wonrefresh = 1 Then
                Rw_Wno = 0
                M_wonrefresh = 0
            End If
            ' With an empty cache, every code counts as missing.
            If Rw_Wno < 1 Then
                Readed = Readed + 1
            Else
                Fnd = 0
                For i = 1 To Rw_Wno
                    If W_Code(sX, Ck) = Rw_Code(i) Then Fnd = i
                Next
                If Fnd = 0 Then Readed = Readed + 1
                If Fnd > 0 Then
                    W_ERPc(Ck) = RW_ERPc(Fnd)
                    W_Add(sX, Ck) = Rw_Add(Fnd)
                    W_Add2(sX, Ck) = Rw_Add2(Fnd)
                    W_Name(Ck) = Rw_Name4(Fnd)
                    W_Csf(Ck) = Rw_CSF(Fnd)
                    ' Md_Name outside 0 to 4 leaves W_Name2 unchanged, and the first two name
                    ' choices are left-trimmed.
                    Select Case Md_Name
                        Case 0
                            W_Name2(Ck) = LTrim(Rw_Name1(Fnd))
                        Case 1
                            W_Name2(Ck) = LTrim(Rw_Name2(Fnd))
                        Case 2
                            W_Name2(Ck) = Rw_Name3(Fnd)
                        Case 3
                            W_Name2(Ck) = Rw_Name4(Fnd)
                        Case 4
                            W_Name2(Ck) = Rw_Name5(Fnd)
                    End Select
                    If sX = 31 Then W_Cmt(31, Ck) = W_Name2(Ck)
                    If sX = 31 Then W_Code2(1, Ck) = W_ERPc(Ck)
                    Select Case Md_Cost
                        Case 0
                            W_Cost(Ck) = Rw_Cost1(Fnd)
                        Case 1
                            W_Cost(Ck) = Rw_Cost2(Fnd)
                        Case 2
                            W_Cost(Ck) = Rw_Cost3(Fnd)
                        Case 3
                            W_Cost(Ck) = Rw_Cost4(Fnd)
                        Case 4
                            W_Cost(Ck) = Rw_Cost5(Fnd)
                    End Select
                    ' Dollar mode divides by Cu_Cur(3): 13000 divided by 1300 gives 10.
                    If Md_dollar = 1 Then W_Cost(Ck) = W_Cost(Ck) / Cu_Cur(3)
                    If sX = 31 Then S_kgcost(Ck) = W_Cost(Ck)
                    Cmt = W_Cmt(sX, Ck)
                    ' A comment part containing "%" describes dilution. "10% P" blends 10% of the
                    ' material cost with 90% of the PG price, so 5000 and 2000 give 500 + 1800 =
                    ' 2300. Each further such part is applied to the already blended cost.
                    If Len(Cmt) > 2 Then
                        eWord = Split(Cmt, ",")
                        For w = 0 To eWord.Length - 1
                            If Len(eWord(w)) > 2 Then
                                sN = InStr(eWord(w), "%", CompareMethod.Text)
                                If sN > 0 Then
                                    Pct = Trim(Left(eWord(w), sN - 1))
                                    Solv = Trim(Right(eWord(w), Len(eWord(w)) - sN))
                                    ' The first character after "%" picks the solvent and its
                                    ' label. Any other character uses a price of 1 with the label
                                    ' "sol".
                                    Fc1 = Left(Solv, 1)
                                    Select Case Fc1
                                        Case "p", "P"
                                            aa = "PG"
                                            SolvPrice = Price_PG
                                        Case "a", "A"
                                            aa = "Alc"
                                            SolvPrice = Price_Alc
                                        Case "d", "D"
                                            aa = "DPG"
                                            SolvPrice = Price_DPG
                                        Case "i", "I"
                                            aa = "IMP"
                                            SolvPrice = Price_IPM
                                        Case "b", "B"
                                            aa = "BB"
                                            SolvPrice = Price_BB
                                        Case Else
                                            aa = "sol"
                                            SolvPrice = 1
                                    End Select
                                    eWord(w) = Pct & "% " & aa
                                    W_Cost(Ck) = W_Cost(Ck) * Val(Pct) / 100 + SolvPrice * (100 - Val(Pct)) / 100
                                End If
                            End If
                        Next
                        ' The parts are joined back with commas, so "10% P" is stored as "10% PG"
                        ' and parses the same way the next time.
                        W_Cmt(sX, Ck) = eWord(0)
                        If eWord.Length > 0 Then
                            For w = 1 To eWord.Length - 1
                                W_Cmt(sX, Ck) = W_Cmt(sX, Ck) & "," & eWord(w)
                            Next
                        End If
                    End If
                    W_Package(Ck) = Rw_Pack(Fnd)
                    W_TS(Ck) = Rw_TS(Fnd)
                    W_Refl(Ck) = Rw_Refl(Fnd)
                    W_Dens(Ck) = Rw_Dens(Fnd)
                    ' Slot 31 keeps density times 100 in column 6: 1.02 becomes 102.
                    If sX = 31 Then W_Qu_X(31, 6, Ck) = W_Dens(Ck) * 100
                    W_Sweet(Ck) = Rw_Swet(Fnd)
                    W_Salt(Ck) = Rw_Salt(Fnd)
                    W_Acid(Ck) = Rw_Acid(Fnd)
                    W_MSNF(Ck) = Rw_MSNF(Fnd)
                    W_Mfat(Ck) = Rw_Mfat(Fnd)
                    W_Fat(Ck) = Rw_Fat(Fnd)
                    W_FpDf(Ck) = Rw_FpDf(Fnd)
                    W_Deliv(Ck) = Rw_Deliv(Fnd)
                    W_Suppl(Ck) = Rw_Suppl(Fnd)
                    W_Spec(Ck) = Rw_Spec(Fnd)
                    W_Nation(Ck) = RW_Nation(Fnd)
                    W_GMO(Ck) = RW_GMO(Fnd)
                    W_Allergy(Ck) = RW_Allergy(Fnd)
                    W_Label(Ck) = Rw_Label(Fnd)
                    W_KFDA(Ck) = Rw_KFDA(Fnd)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads a nested recipe into slot sx. The name and P-yield come from the n_master row for
    ''' S_Code followed by Sel_reg. The settings and rows come from its first mix in n_mix, parsed
    ''' as in Read_n_recipe. Unlike Read_n_recipe, it builds no column totals and runs no
    ''' calculation; S_Multi is set to 1.
    ''' </summary>
    Public Sub Read_incPro(ByVal S_Code As String, ByVal sx As Short, ByVal Sel_reg As String)
        coNn = New OleDbConnection(Sql_P)
        coNn.Open()
        ' S_Code "ABC123" with Sel_reg "2005" reads the header "ABC1232005" and the mix
        ' "ABC123M12005".
        aa = S_Code & Sel_reg
        sQL = "select * from n_master where mcode = ?"
        coMm = New OleDbCommand(sQL, coNn)
        coMm.Parameters.AddWithValue("?", aa)
        tB = coMm.ExecuteReader()
        Dim RowNo As Short
        Dim Src As String
        Dim Rows() As String, Cols() As String
        If tB.Read() Then
            M_Name(sx) = tB("m_title")
            M_PYield(sx) = tB("p_yield")
        Else
            M_Name(sx) = "----"
            M_PYield(sx) = 100
        End If
        aa = S_Code & "M1" & Sel_reg
        sQL = "select * from n_mix where mcode = ?"
        coMm = New OleDbCommand(sQL, coNn)
        coMm.Parameters.AddWithValue("?", aa)
        tB = coMm.ExecuteReader()
        If tB.Read() Then
            M_Digit(sx) = tB("no_digit")
            If M_Digit(sx) < 1 Then M_Digit(sx) = 3
            Md_Calc(sx) = tB("md_calc")
            Md_A_den(sx) = tB("md_density")
            Md_Add(sx) = tB("mD_add")
            M_Density(sx) = tB("m_density")
            If Md_Vol = 1 Then
                M_Vol(sx) = tB("M_vol")
            Else
                M_Wt(sx) = tB("M_vol")
            End If
            M_Water(sx) = tB("m_water")
            M_Loss(sx) = tB("m_loss")
            M_OverRun(sx) = tB("M_or")
            M_Tank(sx) = tB("m_tank")
            M_rNo(sx) = tB("no_mix")
            M_Loss(sx) = tB("m_loss")
            M_wonCode(sx) = tB("woncode")
            M_Yield(sx) = M_t_yield(sx) - M_t_yield(sx) * M_Loss(sx) / 100
            If M_Yield(sx) < 5 Then M_Yield(sx) = 100
            M_wonNo(sx) = tB("t_wonno")
            Src = tB("t_recipe")
            ' The row format matches Read_n_recipe: fields separated by Chr(31), code, comment,
            ' then six quantity columns.
            If Len(Src) > 1 Then
                Rows = Split(Src, "|")
                For RowNo = 0 To Rows.Length - 1
                    If Len(Rows(RowNo)) > 6 Then
                        Rows(RowNo) = Replace(Rows(RowNo), Chr(31), "|")
                        Cols = Split(Rows(RowNo), "|")
                        If Cols.Length > 6 Then
                            W_Code(sx, RowNo) = Cols(0)
                            W_Cmt(sx, RowNo) = Trim(Cols(1))
                            W_Qu_X(sx, 1, RowNo) = Cols(2)
                            W_Quan(sx, RowNo) = Cols(2)
                            W_Qu_X(sx, 2, RowNo) = Cols(3)
                            W_Qu_X(sx, 3, RowNo) = Cols(4)
                            W_Qu_X(sx, 4, RowNo) = Cols(5)
                            W_Qu_X(sx, 5, RowNo) = Cols(6)
                            W_Qu_X(sx, 6, RowNo) = Cols(7)
                        End If
                    End If
                    If Len(W_Cmt(sx, RowNo)) < 2 Then W_Cmt(sx, RowNo) = ""
                Next
            End If
        End If
        S_Multi = 1
        tB.Close()
        coNn.Close()
    End Sub

    ''' <summary>
    ''' Lists every material whose w_v3 exceeds 4, highest w_v3 first and then by name. Each one is
    ''' stored in Lw_Name(1..No_won) as eight fields joined by "|": code, ERP text, w_v3, name, spec
    ''' text, supplier text, and names 2 and 3.
    ''' </summary>
    Public Sub Read_Total_Wonlist()
        No_won = 0
        coNn3 = New OleDbConnection(Sql_W)
        coNn3.Open()
        Dim Cmd As OleDbCommand
        Dim Qry As String = "select * from n_won_gen where w_v3 >4 order by w_v3 desc,wname"
        Cmd = New OleDbCommand(Qry, coNn3)
        Dim Rd As OleDbDataReader = Cmd.ExecuteReader()
        While Rd.Read()
            No_won = No_won + 1
            aa = Rd("wCODE")
            aa &= "|" & Rd("w_tx1")
            aa &= "|" & Rd("w_v3")
            aa &= "|" & Rd("wNAME")
            aa &= "|" & Rd("w_tx4")
            aa &= "|" & Rd("w_tx7")
            aa &= "|" & Rd("wname2")
            aa &= "|" & Rd("wname3")
            Lw_Name(No_won) = aa
            ' DoEvents after each row keeps the window responsive during a long read.
            Application.DoEvents()
        End While
        Rd.Close()
        coNn3.Close()
    End Sub

    ''' <summary>
    ''' Stores the history count and the current selection in the product's n_product row. A
    ''' selection shorter than three characters is saved as "2001".
    ''' </summary>
    Public Sub Save_Productspec()
        Dim Found As Boolean
        If Len(Sel_Now) < 3 Then Sel_Now = "2001"
        coNn = New OleDbConnection(Sql_P)
        coNn.Open()
        sQL = "select * from n_product where pcode = ?"
        coMm = New OleDbCommand(sQL, coNn)
        coMm.Parameters.AddWithValue("?", If(P_Code, ""))
        tB = coMm.ExecuteReader()
        Found = tB.Read()
        ' The history count is written into the SQL text. The selection and the code go through
        ' "?" placeholders, which OleDb binds in the order the parameters are added.
        If Found Then
            sQL = " update n_product set  "
            sQL = sQL & " no_test =" & No_History
            sQL = sQL & ",sel_now = ?"
            sQL = sQL & " where pcode = ?"
        End If
        coMm = New OleDbCommand(sQL, coNn)
        If Found Then coMm.Parameters.AddWithValue("?", Sel_Now)
        coMm.Parameters.AddWithValue("?", If(P_Code, ""))
        coMm.ExecuteNonQuery()
        tB.Close()
        coNn.Close()
    End Sub

    ''' <summary>
    ''' Reorders rows 1 to M_wonNo(sX) of one slot with bubble sorts. Each swap moves the code,
    ''' comment, W_iN, W_Add, W_Add2, quantity and all six W_Qu_X and W_Qu_K columns together.
    ''' Arrays indexed only by row, such as W_Name and W_Cost, stay in place until Read_won_CK fills
    ''' them again.
    ''' </summary>
    Public Sub Sort_Won(ByRef sX As Short, ByRef Md_Sort As Short)
        Dim i As Short, Sw As Short
        Dim Tmp As String
        Dim Tv As Single
        ' Mode 5 sorts by W_iN2 ascending and is the only mode that also moves W_iN2.
        If Md_Sort = 5 Then
            Do
                cHange = 0
                For i = 1 To M_wonNo(sX) - 1
                    Sw = 0
                    If W_iN2(sX, i + 1) < W_iN2(sX, i) Then Sw = 1
                    If Sw = 1 Then
                        cHange = 1
                        Tmp = W_Code(sX, i)
                        W_Code(sX, i) = W_Code(sX, i + 1)
                        W_Code(sX, i + 1) = Tmp
                        Tmp = W_Cmt(sX, i)
                        W_Cmt(sX, i) = W_Cmt(sX, i + 1)
                        W_Cmt(sX, i + 1) = Tmp
                        Tv = W_iN(sX, i)
                        W_iN(sX, i) = W_iN(sX, i + 1)
                        W_iN(sX, i + 1) = Tv
                        Tv = W_iN2(sX, i)
                        W_iN2(sX, i) = W_iN2(sX, i + 1)
                        W_iN2(sX, i + 1) = Tv
                        Tv = W_Add(sX, i)
                        W_Add(sX, i) = W_Add(sX, i + 1)
                        W_Add(sX, i + 1) = Tv
                        Tv = W_Add2(sX, i)
                        W_Add2(sX, i) = W_Add2(sX, i + 1)
                        W_Add2(sX, i + 1) = Tv
                        Tv = W_Quan(sX, i)
                        W_Quan(sX, i) = W_Quan(sX, i + 1)
                        W_Quan(sX, i + 1) = Tv
                        For k = 1 To 6
                            Tv = W_Qu_X(sX, k, i)
                            W_Qu_X(sX, k, i) = W_Qu_X(sX, k, i + 1)
                            W_Qu_X(sX, k, i + 1) = Tv
                            Tv = W_Qu_K(sX, k, i)
                            W_Qu_K(sX, k, i) = W_Qu_K(sX, k, i + 1)
                            W_Qu_K(sX, k, i + 1) = Tv
                        Next
                    End If
                Next
            Loop While cHange = 1
        End If
        ' Modes 0 and 2 sort by quantity and then by W_Add2, and mode 0 then sorts by W_Add. A
        ' swap happens only on a strict less-than, so each pass keeps the earlier order among
        ' ties. Quantities 3 and 1 with W_Add2 values 0 and 1 end as 3 then 1.
        If Md_Sort = 0 Or Md_Sort = 2 Then
            Do
                cHange = 0
                For i = 1 To M_wonNo(sX) - 1
                    Sw = 0
                    ' A pair is never swapped when its left row carries the code 300000.
                    If W_Quan(sX, i + 1) < W_Quan(sX, i) And W_Code(sX, i) <> "300000" Then Sw = 1
                    If Sw = 1 Then
                        cHange = 1
                        Tmp = W_Code(sX, i)
                        W_Code(sX, i) = W_Code(sX, i + 1)
                        W_Code(sX, i + 1) = Tmp
                        Tmp = W_Cmt(sX, i)
                        W_Cmt(sX, i) = W_Cmt(sX, i + 1)
                        W_Cmt(sX, i + 1) = Tmp
                        Tv = W_iN(sX, i)
                        W_iN(sX, i) = W_iN(sX, i + 1)
                        W_iN(sX, i + 1) = Tv
                        Tv = W_Add(sX, i)
                        W_Add(sX, i) = W_Add(sX, i + 1)
                        W_Add(sX, i + 1) = Tv
                        Tv = W_Add2(sX, i)
                        W_Add2(sX, i) = W_Add2(sX, i + 1)
                        W_Add2(sX, i + 1) = Tv
                        Tv = W_Quan(sX, i)
                        W_Quan(sX, i) = W_Quan(sX, i + 1)
                        W_Quan(sX, i + 1) = Tv
                        For k = 1 To 6
                            Tv = W_Qu_X(sX, k, i)
                            W_Qu_X(sX, k, i) = W_Qu_X(sX, k, i + 1)
                            W_Qu_X(sX, k, i + 1) = Tv
                            Tv = W_Qu_K(sX, k, i)
                            W_Qu_K(sX, k, i) = W_Qu_K(sX, k, i + 1)
                            W_Qu_K(sX, k, i + 1) = Tv
                        Next
                    End If
                Next
            Loop While cHange = 1
            Do
                cHange = 0
                For i = 1 To M_wonNo(sX) - 1
                    Sw = 0
                    If W_Add2(sX, i + 1) < W_Add2(sX, i) And W_Code(sX, i) <> "300000" Then Sw = 1
                    If Sw = 1 Then
                        cHange = 1
                        Tmp = W_Code(sX, i)
                        W_Code(sX, i) = W_Code(sX, i + 1)
                        W_Code(sX, i + 1) = Tmp
                        Tmp = W_Cmt(sX, i)
                        W_Cmt(sX, i) = W_Cmt(sX, i + 1)
                        W_Cmt(sX, i + 1) = Tmp
                        Tv = W_iN(sX, i)
                        W_iN(sX, i) = W_iN(sX, i + 1)
                        W_iN(sX, i + 1) = Tv
                        Tv = W_Add(sX, i)
                        W_Add(sX, i) = W_Add(sX, i + 1)
                        W_Add(sX, i + 1) = Tv
                        Tv = W_Add2(sX, i)
                        W_Add2(sX, i) = W_Add2(sX, i + 1)
                        W_Add2(sX, i + 1) = Tv
                        Tv = W_Quan(sX, i)
                        W_Quan(sX, i) = W_Quan(sX, i + 1)
                        W_Quan(sX, i + 1) = Tv
                        For k = 1 To 6
                            Tv = W_Qu_X(sX, k, i)
                            W_Qu_X(sX, k, i) = W_Qu_X(sX, k, i + 1)
                            W_Qu_X(sX, k, i + 1) = Tv
                            Tv = W_Qu_K(sX, k, i)
                            W_Qu_K(sX, k, i) = W_Qu_K(sX, k, i + 1)
                            W_Qu_K(sX, k, i + 1) = Tv
                        Next
                    End If
                Next
            Loop While cHange = 1
        End If
        If Md_Sort = 0 Then
            Do
                cHange = 0
                For i = 1 To M_wonNo(sX) - 1
                    Sw = 0
                    If W_Add(sX, i + 1) < W_Add(sX, i) And W_Code(sX, i) <> "300000" Then Sw = 1
                    If Sw = 1 Then
                        cHange = 1
                        Tmp = W_Code(sX, i)
                        W_Code(sX, i) = W_Code(sX, i + 1)
                        W_Code(sX, i + 1) = Tmp
                        Tmp = W_Cmt(sX, i)
                        W_Cmt(sX, i) = W_Cmt(sX, i + 1)
                        W_Cmt(sX, i + 1) = Tmp
                        Tv = W_iN(sX, i)
                        W_iN(sX, i) = W_iN(sX, i + 1)
                        W_iN(sX, i + 1) = Tv
                        Tv = W_Add(sX, i)
                        W_Add(sX, i) = W_Add(sX, i + 1)
                        W_Add(sX, i + 1) = Tv
                        Tv = W_Add2(sX, i)
                        W_Add2(sX, i) = W_Add2(sX, i + 1)
                        W_Add2(sX, i + 1) = Tv
                        Tv = W_Quan(sX, i)
                        W_Quan(sX, i) = W_Quan(sX, i + 1)
                        W_Quan(sX, i + 1) = Tv
                        For k = 1 To 6
                            Tv = W_Qu_X(sX, k, i)
                            W_Qu_X(sX, k, i) = W_Qu_X(sX, k, i + 1)
                            W_Qu_X(sX, k, i + 1) = Tv
                            Tv = W_Qu_K(sX, k, i)
                            W_Qu_K(sX, k, i) = W_Qu_K(sX, k, i + 1)
                            W_Qu_K(sX, k, i + 1) = Tv
                        Next
                    End If
                Next
            Loop While cHange = 1
        End If
        ' Mode 4 sorts by W_iN, which restores the order in which Read_n_recipe loaded the rows.
        If Md_Sort = 4 Then
            Do
                cHange = 0
                For i = 1 To M_wonNo(sX) - 1
                    Sw = 0
                    If W_iN(sX, i + 1) < W_iN(sX, i) Then Sw = 1
                    If Sw = 1 Then
                        cHange = 1
                        Tmp = W_Code(sX, i)
                        W_Code(sX, i) = W_Code(sX, i + 1)
                        W_Code(sX, i + 1) = Tmp
                        Tmp = W_Cmt(sX, i)
                        W_Cmt(sX, i) = W_Cmt(sX, i + 1)
                        W_Cmt(sX, i + 1) = Tmp
                        Tv = W_iN(sX, i)
                        W_iN(sX, i) = W_iN(sX, i + 1)
                        W_iN(sX, i + 1) = Tv
                        Tv = W_Add(sX, i)
                        W_Add(sX, i) = W_Add(sX, i + 1)
                        W_Add(sX, i + 1) = Tv
                        Tv = W_Add2(sX, i)
                        W_Add2(sX, i) = W_Add2(sX, i + 1)
                        W_Add2(sX, i + 1) = Tv
                        Tv = W_Quan(sX, i)
                        W_Quan(sX, i) = W_Quan(sX, i + 1)
                        W_Quan(sX, i + 1) = Tv
                        For k = 1 To 6
                            Tv = W_Qu_X(sX, k, i)
                            W_Qu_X(sX, k, i) = W_Qu_X(sX, k, i + 1)
                            W_Qu_X(sX, k, i + 1) = Tv
                            Tv = W_Qu_K(sX, k, i)
                            W_Qu_K(sX, k, i) = W_Qu_K(sX, k, i + 1)
                            W_Qu_K(sX, k, i + 1) = Tv
                        Next
                    End If
                Next
            Loop While cHange = 1
        End If
    End Sub

    ''' <summary>
    ''' Writes part of the current user's insa row, chosen by tk. Case 1 writes access and date,
    ''' cases 2 and 5 write the password, company and user name, case 3 writes the recent-product
    ''' list, and case 6 writes the options. Text values go through "?" placeholders in the order of
    ''' Prm, and numbers are written into the SQL text.
    ''' </summary>
    Public Sub Update_User(ByRef tk As Short)
        coNn = New OleDbConnection(Sql_U)
        coNn.Open()
        Dim i As Short
        Dim Prm As New List(Of Object)
        Select Case tk
            Case 1
                sQL = "update insa set access=" & User_access
                sQL = sQL & ", date =?"
                ' The date is bound with OleDbType.Date explicitly in the loop below.
                Prm.Add(Now)
                sQL = sQL & " where sabun = ?"
                Prm.Add(If(User_sabun, ""))
            Case 2
                sQL = "update insa set pass=?"
                Prm.Add(If(User_password, ""))
                sQL = sQL & ", company =?"
                Prm.Add(If(Company_Name, ""))
                sQL = sQL & ", user =?"
                Prm.Add(If(User_name, ""))
                sQL = sQL & " where sabun = ?"
                Prm.Add(If(User_sabun, ""))
            Case 3
                ' Three passes shrink runs of commas, up to eight in a row, to one. P_Code is then
                ' removed and put first: "A1,B2,A1" with P_Code "B2" becomes "B2,A1,,A1", and the
                ' double comma shrinks on the next call.
                User_20p = Replace(User_20p, ",,", ",")
                User_20p = Replace(User_20p, ",,", ",")
                User_20p = Replace(User_20p, ",,", ",")
                User_20p = Replace(User_20p, P_Code, "")
                User_20p = P_Code & "," & User_20p
                sQL = "update insa set p20=?"
                Prm.Add(User_20p)
                sQL = sQL & " where sabun = ?"
                Prm.Add(If(User_sabun, ""))
            Case 5
                sQL = "update insa set pass=?"
                Prm.Add(If(User_password, ""))
                sQL = sQL & ", company =?"
                Prm.Add(If(Company_Name, ""))
                sQL = sQL & ", user =?"
                Prm.Add(If(User_name, ""))
                sQL = sQL & " where sabun = ?"
                Prm.Add(If(User_sabun, ""))
            Case 6
                sQL = "update insa set op_1=" & User_option(1)
                For i = 2 To 15
                    sQL = sQL & ",op_" & i & " = " & User_option(i)
                Next
                ' Empty text options are replaced by a default font name and by "-".
                If Len(User_Txtoption(1)) < 1 Then User_Txtoption(1) = "굴림"
                If Len(User_Txtoption(2)) < 1 Then User_Txtoption(2) = "-"
                sQL = sQL & ",op_16=?"
                Prm.Add(User_Txtoption(1))
                sQL = sQL & ",op_17=?"
                Prm.Add(User_Txtoption(2))
                sQL = sQL & " where sabun = ?"
                Prm.Add(If(User_sabun, ""))
        End Select
        coMm = New OleDbCommand(sQL, coNn)
        For Each Pv As Object In Prm
            If TypeOf Pv Is Date Then
                coMm.Parameters.Add("?", OleDbType.Date).Value = Pv
            Else
                coMm.Parameters.AddWithValue("?", Pv)
            End If
        Next
        coMm.ExecuteNonQuery()
        coNn.Close()
    End Sub

    ''' <summary>
    ''' Adds to Wwk_Code, counted by Wno_Huga, every material inside the nested recipe Wcode. It
    ''' recurses into nested codes and adds each material once, up to 100 entries.
    ''' </summary>
    Public Sub Anal_TWonlist(ByRef Wcode As String)
        Dim Fc As String = UCase(Left(Wcode, 1))
        ' An unmatched code leaves sSs at P_mixNo, and the walk below runs only when sSs exceeds
        ' 10.
        Dim sSs As Short = P_mixNo
        Dim i As Short, j As Short
        If Fc >= "A" And Fc < "X" Then
            For X = 1 To P_IncPro
                If Wcode = P_IncCode(X) Then sSs = X + 10
            Next
        End If
        If sSs > 10 And M_wonNo(sSs) > 0 Then
            For i = 1 To M_wonNo(sSs)
                Fc = UCase(Left(W_Code(sSs, i), 1))
                ' Nested codes recurse. The nesting must not lead back to a code already being
                ' walked, because no visited set stops the recursion.
                If Fc >= "A" And Fc < "X" Then
                    Won_Code = W_Code(sSs, i)
                    Anal_TWonlist(Won_Code)
                Else
                    cK_Find = 0
                    For j = 1 To Wno_Huga
                        If W_Code(sSs, i) = Wwk_Code(j) Then cK_Find = 1
                    Next
                    If cK_Find = 0 Then
                        ' At 100 entries, new materials are skipped.
                        If Wno_Huga < 100 Then
                            Wno_Huga = Wno_Huga + 1
                            Wwk_Code(Wno_Huga) = W_Code(sSs, i)
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds the code list that Anal_P_TotalWon_Use fills with shares. Semi-products go first, so
    ''' semi-product i is entry i. The registered nested recipe codes follow, then each mix's
    ''' materials once, with nested codes expanded through Anal_TWonlist.
    ''' </summary>
    Public Sub Anal_P_TotalWon_List()
        Wno_Huga = 0
        Dim i As Short
        Dim Fc As String
        Dim j As Short
        If P_Semi > 0 Then
            For i = 1 To P_Semi
                Wno_Huga = Wno_Huga + 1
                Wwk_Code(Wno_Huga) = W_Code(31, i)
            Next
        End If
        If P_IncPro > 0 Then
            For n = 1 To P_IncPro
                Wno_Huga = Wno_Huga + 1
                Wwk_Code(Wno_Huga) = P_IncCode(n)
            Next
        End If
        ' Letter codes in a mix are not added here, because they already entered the list through
        ' P_IncCode.
        For n = 1 To P_mixNo
            If M_wonNo(n) > 0 Then
                For i = 1 To M_wonNo(n)
                    Fc = UCase(Left(W_Code(n, i), 1))
                    If Fc >= "A" And Fc < "X" Then
                        Won_Code = W_Code(n, i)
                        Anal_TWonlist(Won_Code)
                    Else
                        cK_Find = 0
                        For j = 1 To Wno_Huga
                            If W_Code(n, i) = Wwk_Code(j) Then cK_Find = 1
                        Next
                        ' This level has no cap; only Anal_TWonlist stops at 100.
                        If cK_Find = 0 Then
                            Wno_Huga = Wno_Huga + 1
                            Wwk_Code(Wno_Huga) = W_Code(n, i)
                        End If
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Puts the whole product into slot 0 as one list in the order of Wwk_Code, each entry that has
    ''' a share as its share of the product. Each mix line is its mix's weight share times its own
    ''' share, divided by the yield md names, as in Anal_P_TotalWon_Use_Recu. Semi-products add
    ''' their share plainly.
    ''' </summary>
    Public Sub Anal_P_TotalWon_Use(md As Short)
        ' md picks the yield divisor: 0 uses the theoretical yield when Huga_yield is 1, 1 uses
        ' M_Yield, and 2 uses none. Wno_Huga and Wwk_Code must already hold the list from
        ' Anal_P_TotalWon_List.
        Dim i As Short, m As Short, c As Short, d As Short
        Dim Fc As String, Wc As String
        Dim Yr As Single, Q As Single
        For d = 1 To Wno_Huga
            Wwk_Ratio(d) = 0
        Next
        For m = 1 To P_mixNo
            Yr = 1
            If md = 0 And Huga_yield = 1 And M_t_yield(m) > 0 Then Yr = M_t_yield(m) / 100
            If md = 1 Then Yr = M_Yield(m) / 100
            For c = 1 To M_wonNo(m)
                ' A mix share of 40 with a row share of 25 gives 10. With md 1 and a yield of 80
                ' it gives 12.5.
                Q = M_WtPct(m) * Cw_Ratio(m, c) / 100 / Yr
                Wc = W_Code(m, c)
                Fc = UCase(Left(Wc, 1))
                cK_Find = 0
                ' Only codes registered in P_IncCode are expanded. Other letter codes are matched
                ' against the list like materials.
                If Fc >= "A" And Fc < "X" Then
                    For i = 1 To P_IncPro
                        If Wc = P_IncCode(i) Then cK_Find = 1
                    Next
                End If
                If cK_Find = 1 Then
                    sSs = 0
                    Anal_P_TotalWon_Use_Recu(Wc, Q, md)
                Else
                    ' A code that is not in the list contributes nothing.
                    For d = 1 To Wno_Huga
                        If Wc = Wwk_Code(d) Then Wwk_Ratio(d) = Wwk_Ratio(d) + Q
                    Next
                End If
            Next
        Next
        ' Semi-product i stands at entry i of the list.
        For d = 1 To P_Semi
            Wwk_Ratio(d) = Wwk_Ratio(d) + W_Qu_X(31, 5, d)
        Next
        ' Entries with a share of exactly zero are dropped when slot 0 is rebuilt, and row 201
        ' receives the sum of the kept entries.
        M_wonNo(0) = 0
        W_Quan(0, 201) = 0
        For d = 1 To Wno_Huga
            If Wwk_Ratio(d) <> 0 Then
                M_wonNo(0) = M_wonNo(0) + 1
                W_Code(0, M_wonNo(0)) = Wwk_Code(d)
                W_Quan(0, M_wonNo(0)) = Wwk_Ratio(d)
                W_Cmt(0, M_wonNo(0)) = ""
                W_Quan(0, 201) = W_Quan(0, 201) + Wwk_Ratio(d)
            End If
        Next
        ' Every column gets the same values, so Calc_Recipe on slot 0 sees them whatever S_Multi
        ' is.
        For i = 1 To 6
            For d = 1 To M_wonNo(0)
                W_Qu_X(0, i, d) = W_Quan(0, d)
            Next
            W_Qu_X(0, i, 201) = W_Quan(0, 201)
        Next
    End Sub

    ''' <summary>
    ''' Spreads the product share Qa of a nested recipe over its rows and adds each material's part
    ''' to its list entry. It recurses for deeper nested codes.
    ''' </summary>
    Public Sub Anal_P_TotalWon_Use_Recu(ByRef Wcode As String, ByRef Qa As Single, ByRef md As Short)
        Dim Qs As Single
        Dim i As Short
        Dim Fc As String
        Dim c As Short, d As Short
        Dim Yr As Single
        Dim sSs As Short
        If sSs <= 10 Then
            Fc = UCase(Left(Wcode, 1))
            If Fc >= "A" And Fc < "X" Then
                For X = 1 To P_IncPro
                    If Wcode = P_IncCode(X) Then sSs = X + 10
                Next
            Else
                ' A code that does not start with a letter from A to W maps to P_mixNo plus its
                ' last digit: with P_mixNo at 3, a code ending in "2" uses slot 5.
                sSs = Val(Right(Wcode, 1)) + P_mixNo
            End If
            If M_wonNo(sSs) > 0 Then
                ' The recipe is expanded unless it is marked as analysed as a unit while
                ' Mode_Analhuga is not 0.
                If M_Anal(sSs) = 0 Or Mode_Analhuga = 0 Then
                    Yr = 1
                    If Huga_yield = 1 And M_t_yield(sSs) > 0 Then Yr = M_t_yield(sSs) / 100
                    For c = 1 To M_wonNo(sSs)
                        ' A Qa of 10 with a row share of 30 gives 3 under md 2. Under md 1 with a
                        ' yield of 75 it gives 4. Any other md leaves Qs at its previous value.
                        Select Case md
                            Case 0
                                Qs = Qa * Cw_Ratio(sSs, c) / 100 / Yr
                            Case 1
                                Qs = Qa * (Cw_Ratio(sSs, c) / 100) / (M_Yield(sSs) / 100)
                            Case 2
                                Qs = Qa * Cw_Ratio(sSs, c) / 100
                        End Select
                        Fc = UCase(Left(W_Code(sSs, c), 1))
                        If Fc >= "A" And Fc < "X" Then
                            Won_Code = W_Code(sSs, c)
                            Anal_P_TotalWon_Use_Recu(Won_Code, Qs, md)
                        Else
                            cK_Find = 0
                            For d = 1 To Wno_Huga
                                If W_Code(sSs, c) = Wwk_Code(d) Then Wwk_Ratio(d) = Wwk_Ratio(d) + Qs
                            Next
                        End If
                    Next
                Else
                    ' When analysed as a unit, the recipe's share goes to the list entry holding
                    ' its own P_IncCode, so it stays one line.
                    Fc = UCase(Left(Wcode, 1))
                    If Fc >= "A" And Fc < "X" Then
                        For i = 1 To Wno_Huga
                            If Wwk_Code(i) = P_IncCode(sSs - 10) Then Wwk_Ratio(i) = Wwk_Ratio(i) + Qa
                        Next
                    End If
                End If
            End If
        End If
    End Sub

End Module
