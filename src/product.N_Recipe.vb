Imports Excel = Microsoft.Office.Interop.Excel
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Partial Public Class product
    Friend WithEvents T_concept As System.Windows.Forms.TextBox
    Friend WithEvents T_flavor As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil; it is used on codes and names that are not already stripped of apostrophes.
    ''' </summary>
    Private Shared Function Sq(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function

    ''' <summary>
    ''' Refreshes the totals through calc_won_cpr and the two Anal_P_TotalWon calls, packs the
    ''' whole-product recipe and semi-product list into strings, and reads and normalizes the form
    ''' fields into shared variables. It then rewrites the n_master row keyed by P_Code &amp;
    ''' Sel_Now. Only an existing row is updated here; Regist_n_Master inserts rows under the same
    ''' key.
    ''' </summary>
    Public Sub Save_N_Master()
        '--- 신규 제품 Master 등록 2009. 06. 23
        Dim rcp As String
        Dim xi, aX As Short
        Dim xP As Single
        Dim Tt As String
        Dim xj As Short

        calc_won_cpr()
        Anal_P_TotalWon_List()
        aX = 0
        Anal_P_TotalWon_Use(aX)
        '--- Recipe Formation
        If P_mixNo < 1 Then P_mixNo = 1
        rcp = ""
        ' Row 0 of W_Code/W_Qu_X holds the whole-product ingredient list. Each entry becomes
        ' "|code,qty", so ingredients A at 10 and B at 5 give "|A,10|B,5".
        For xi = 1 To M_wonNo(0)
            rcp = rcp & "|" & W_Code(0, xi) & "," & W_Qu_X(0, 1, xi)
        Next xi
        ' With M_wonNo(0) = 0 the loop never runs, and the empty string is stored as "-".
        If Len(rcp) < 1 Then rcp = "-"
        '--- Semi_Recipe Formation ..................
        Tt = ""
        If P_Semi > 0 Then
            For xj = 1 To P_Semi
                ' Row 31 holds semi-products. Quantity column 4 is used by default and column 1
                ' when Md_Vol = 1. Each entry is "|code,qty,col3,col2".
                xP = W_Qu_X(31, 4, xj)
                If Md_Vol = 1 Then xP = W_Qu_X(31, 1, xj)
                Tt = Tt & "|" & W_Code(31, xj) & "," & xP & "," & W_Qu_X(31, 3, xj) & "," & W_Qu_X(31, 2, xj)
            Next xj
        Else
            Tt = "-"
        End If

        '--- Data clearing
        If P_mixNo < 1 Then P_mixNo = 1

        '--- Data clearing - End
        Mix_title = T_mix_name.Text
        If Len(Mix_title) < 1 Then Mix_title = "-"
        ' Apostrophes become the typographic ’ rather than being doubled. That is why m_title and
        ' the other text fields below are quoted in the UPDATE without Sq.
        Mix_title = Replace(Mix_title, "'", "’")

        m_Title2 = T_title2.Text
        If Len(m_Title2) < 1 Then m_Title2 = "-"
        m_Title2 = Replace(m_Title2, "'", "’")

        m_Imitation = "-"
        '---------------------------------------------------
        m_Concept = T_concept.Text
        If Len(m_Concept) < 1 Then m_Concept = "-"
        m_Concept = Replace(m_Concept, "'", "’")

        m_Flavor = T_flavor.Text
        If Len(m_Flavor) < 1 Then m_Flavor = "-"
        m_Flavor = Replace(m_Flavor, "'", "’")

        ' Val returns 0 for non-numeric text, so a blank or invalid entry ends up as 1.
        m_eVal = Val(T_eval.Text)
        If m_eVal < 1 Then m_eVal = 1

        P_sales = Val(T_sales.Text)
        If P_sales < 0 Then P_sales = 0

        P_Price = Val(T_price.Text)
        ' Only an exact 0 is replaced by 1; a negative price passes through unchanged.
        If P_Price = 0 Then P_Price = 1

        P_Price2 = Val(T_price2.Text)
        If P_Price2 = 0 Then P_Price2 = 1

        P_yield = Val(T_pYield.Text)
        If P_yield < 1 Then P_yield = 1

        ' Only slots 0, 9–12 and 14 are taken from the form here. Slots 19 and 20 are built below,
        ' and the remaining slots keep whatever they already held.
        Txt_Huga(0) = TL_form.Text
        Txt_Huga(9) = TL_ingredient.Text
        Txt_Huga(10) = TL_process.Text
        Txt_Huga(11) = TL_nutrient.Text
        Txt_Huga(12) = TL_cook.Text
        Txt_Huga(14) = TL_history.Text
        rstr = ""
        For xi = 1 To 20
            ' Each of the 20 rows is "|  " followed by fields separated by Chr(31), the ASCII unit
            ' separator, so free text containing commas or bars does not break the record.
            rstr = rstr & "|  " & Trim(pWwT(xi)) & Chr(31) & pWwR(xi) & Chr(31) & pWwM(xi)
        Next xi
        Txt_Huga(19) = rstr

        rstr = ""
        For xi = 1 To 10
            ' The same layout is used for up to 10 rows of four fields each, stored in slot 20.
            rstr = rstr & "|  " & Trim(F_Fac(xi)) & Chr(31) & F_Line(xi) & Chr(31) & F_Capa(xi) & Chr(31) & F_Add(xi)
        Next xi
        Txt_Huga(20) = rstr

        coNn = New OleDbConnection(Sql_P)
        coNn.Open()
        '--- 제품 master 존재 유무 파악
        aa = P_Code & Sel_Now
        ' The reader is only used to test whether the key exists; no column of it is read.
        sQL = "select * from n_master where mcode = '" & Sq(aa) & "'"
        coMm = New OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader
        If tB.Read = False Then
            '--- 제품 기본 Master Data 없음 - 추가
        Else
            '--- 제품 master 존재함 - 갱신 ...
            sQL = "update n_master set"
            sQL = sQL & " m_title='" & Mix_title & "'"
            sQL = sQL & ",m_no=" & P_mixNo
            sQL = sQL & ",s_no=" & P_Semi
            sQL = sQL & ",p_price=" & P_Price
            sQL = sQL & ",p_price2=" & P_Price2
            sQL = sQL & ",p_sales=" & P_sales
            sQL = sQL & ",p_sales2=" & P_sales2
            sQL = sQL & ",p_uppct=" & p_UpPct
            sQL = sQL & ",p_erp='" & Sq(P_ERPcode) & "'"
            sQL = sQL & ",m_title2='" & m_Title2 & "'"
            sQL = sQL & ",m_imitation='" & m_Imitation & "'"
            sQL = sQL & ",m_concept='" & m_Concept & "'"
            sQL = sQL & ",m_flavor='" & m_Flavor & "'"
            sQL = sQL & ",m_eval=" & m_eVal
            sQL = sQL & ",eby='" & Sq(User_name) & "'"
            ' Now is turned into text in the current culture's date format before it is quoted.
            sQL = sQL & ",edate='" & Now & "'"
            sQL = sQL & ",md_dollar=" & Md_dollar
            sQL = sQL & ",md_cost=" & Md_Cost
            sQL = sQL & ",md_vol=" & Md_Vol
            sQL = sQL & ",p_wonryo=" & Av_mKg
            sQL = sQL & ",p_yield=" & P_yield
            sQL = sQL & ",p_jeryo=" & P_jeryo
            sQL = sQL & ",p_hajo=" & P_hajo
            sQL = sQL & ",no_box=" & P_NoinBox
            sQL = sQL & ",ca_stroke=" & F_capaC(1)
            sQL = sQL & ",ca_line=" & F_capaC(2)
            sQL = sQL & ",ca_hr=" & F_capaC(3)
            sQL = sQL & ",ca_day=" & F_capaC(4)
            ' All 21 slots, s0 to s20, are written. Blanks become "-" and apostrophes become ’, so
            ' Txt_Huga itself is changed as a side effect.
            For xi = 0 To 20
                If Len(Txt_Huga(xi)) < 1 Then Txt_Huga(xi) = "-"
                Txt_Huga(xi) = Replace(Txt_Huga(xi), "'", "’")
                ' Str puts a leading space before a positive number (Str(5) = " 5"), and Trim
                ' removes it, so the column name is "s5".
                aa = "s" & Trim(Str(xi))
                sQL = sQL & "," & aa & " ='" & Txt_Huga(xi) & "'"
            Next xi
            sQL = sQL & ",t_wonno=" & M_wonNo(0)
            sQL = sQL & ",t_recipe ='" & Sq(rcp) & "'"
            sQL = sQL & ",S_recipe ='" & Sq(Tt) & "'"

            aa = P_Code & Sel_Now
            sQL = sQL & " where mcode='" & Sq(aa) & "'"
            coMm = New OleDbCommand(sQL, coNn)
            ' ExecuteNonQuery returns the number of rows affected. A result of 0 means the key
            ' matched nothing, and the full SQL text is shown to the user.
            Dim N_upd As Short = coMm.ExecuteNonQuery
            If N_upd = 0 Then
                MsgBox(sQL, MsgBoxStyle.Exclamation, "제품 Master 저장 실패")
            End If
        End If
        coNn.Close()

        ' The form cursor is reset here whether or not the update matched a row.
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Writes mix number sX to n_mix, inserting or updating depending on whether its key already
    ''' exists. The key is P_Code &amp; "M" &amp; sX &amp; Sel_Now, so P_Code "P1" with sX = 3 and
    ''' Sel_Now "A" gives "P1M3A".
    ''' </summary>
    Public Sub Save_N_Recipe(ByRef sX As Short)
        Dim xi As Short
        Dim rstr As String = ""

        '--- Recipe Formation
        For xi = 1 To M_wonNo(sX)
            ' Each ingredient record is "|code" followed by its comment and quantity columns 1–6
            ' of W_Qu_X, all separated by Chr(31).
            rstr &= "|" & W_Code(sX, xi) & Chr(31) & W_Cmt(sX, xi)
            rstr &= Chr(31) & W_Qu_X(sX, 1, xi)
            rstr &= Chr(31) & W_Qu_X(sX, 2, xi)
            rstr &= Chr(31) & W_Qu_X(sX, 3, xi)
            rstr &= Chr(31) & W_Qu_X(sX, 4, xi)
            rstr &= Chr(31) & W_Qu_X(sX, 5, xi)
            rstr &= Chr(31) & W_Qu_X(sX, 6, xi)
        Next xi
        ' Apostrophes are swapped for ’ in the packed recipe and both comments. Those values are
        ' then quoted without Sq, while names and codes go through Sq.
        rstr = Replace(rstr, "'", "’")
        M_Comment(sX, 1) = Replace(M_Comment(sX, 1), "'", "’")
        M_Comment(sX, 2) = Replace(M_Comment(sX, 2), "'", "’")

        coNn = New OleDbConnection(Sql_P)
        coNn.Open()
        ' Trim strips the leading space that Str adds, so the mix number has no gap inside the
        ' key.
        aa = P_Code & "M" & Trim(Str(sX)) & Sel_Now
        sQL = "select * from n_mix where mcode = '" & Sq(aa) & "'"
        coMm = New OleDbCommand(sQL, coNn)
        tB = coMm.ExecuteReader
        If tB.Read = False Then
            sQL = " insert into n_mix ("
            sQL &= "mcode"
            sQL &= ",m_name,woncode,M_vol,m_density,m_or"
            sQL &= ",md_tyield,m_loss,m_water,m_tyield"
            sQL &= ",md_calc,md_density,md_add,m_tank"
            sQL &= ",no_digit,no_mix,T_wonno,T_recipe,m_c1,m_c2"

            sQL &= ") values ("
            sQL &= " '" & Sq(aa) & "'"
            sQL &= ",'" & Sq(M_Name(sX)) & "'"
            sQL &= ",'" & Sq(M_wonCode(sX)) & "'"
            ' Volume is stored when Md_Vol = 1 and weight otherwise. IIf evaluates both M_Vol(sX)
            ' and M_Wt(sX) before choosing.
            sQL &= "," & IIf(Md_Vol = 1, M_Vol(sX), M_Wt(sX))
            sQL &= "," & M_Density(sX)
            sQL &= "," & M_OverRun(sX)
            ' A new row starts with md_tyield, m_loss and m_water at 0 and m_tyield at 100. The
            ' update branch instead writes the current M_t_yield, M_Water and M_Loss values.
            sQL &= ",0,0,0,100"
            sQL &= "," & Md_Calc(sX)
            sQL &= "," & Md_A_den(sX)
            sQL &= "," & Md_Add(sX)
            sQL &= "," & M_Tank(sX)
            sQL &= "," & M_Digit(sX)
            sQL &= "," & M_rNo(sX)
            sQL &= "," & M_wonNo(sX)
            sQL &= ",'" & rstr & "'"
            sQL &= ",'" & M_Comment(sX, 1) & "'"
            sQL &= ",'" & M_Comment(sX, 2) & "'"
            sQL &= ")"
        Else
            sQL = " update n_mix set"
            ' The placeholder name is applied only when updating; the insert branch stores
            ' M_Name(sX) as it is, even when empty.
            If Len(M_Name(sX)) < 1 Then M_Name(sX) = "배합 ?"
            sQL &= " m_name= '" & Sq(M_Name(sX)) & "'"
            sQL &= ",woncode ='" & Sq(M_wonCode(sX)) & "'"
            If Md_Vol = 1 Then
                sQL &= ",m_vol =" & M_Vol(sX)
            Else
                sQL &= ",m_vol =" & M_Wt(sX)
            End If
            sQL &= ",no_mix =" & M_rNo(sX)
            sQL &= ",no_digit =" & M_Digit(sX)
            sQL &= ",m_density =" & M_Density(sX)
            sQL &= ",m_OR =" & M_OverRun(sX)
            sQL &= ",m_tank =" & M_Tank(sX)
            sQL &= ",m_tyield =" & M_t_yield(sX)
            sQL &= ",m_water =" & M_Water(sX)
            sQL &= ",M_LOSS =" & M_Loss(sX)
            sQL &= ",md_calc =" & Md_Calc(sX)
            sQL &= ",md_add= " & Md_Add(sX)
            sQL &= ",md_density= " & Md_A_den(sX)
            sQL &= ",m_c1 ='" & M_Comment(sX, 1) & "'"
            sQL &= ",m_c2 ='" & M_Comment(sX, 2) & "'"
            sQL &= ",t_wonno =" & M_wonNo(sX)
            sQL &= ",t_recipe ='" & rstr & "'"
            sQL &= " where mcode='" & Sq(aa) & "'"
        End If

        coMm = New OleDbCommand(sQL, coNn)
        coMm.ExecuteNonQuery()
        ' The existence-check reader is closed only after the write has run on the same
        ' connection.
        tB.Close()
        coNn.Close()

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Inserts a new n_master row from the shared variables and packed recipe strings, then records
    ''' Sel_Now on the n_product row for P_Code. It does not read the form, so fields such as
    ''' Mix_title, P_Price and Txt_Huga must already be filled before the call.
    ''' </summary>
    Public Sub Regist_n_Master()
        '--- 신규 제품 등록
        Dim rstr, Tt As String
        Dim xi, Tsi As Short
        Dim xP As Single
        Dim xj As Short

        ' Unlike Save_N_Master, calc_won_cpr is not called first, so cost values are used as they
        ' currently stand.
        Anal_P_TotalWon_List()
        '--- 원료 set - 0 : 포뮬러 전체 제외, 1 : 포뮬러 전체 포함
        Dim aX As Short = 0
        Anal_P_TotalWon_Use(aX)

        '--- Recipe Formation
        If P_mixNo < 1 Then P_mixNo = 1
        rstr = ""
        ' The format matches Save_N_Master's rcp, but with no ingredients the string stays empty
        ' instead of becoming "-".
        For xi = 1 To M_wonNo(0)
            rstr = rstr & "|" & W_Code(0, xi) & "," & W_Qu_X(0, 1, xi)
        Next xi

        '--- Semi_Recipe Formation ..................
        Tt = ""
        If P_Semi > 0 Then
            For xj = 1 To P_Semi
                xP = W_Qu_X(31, 4, xj)
                If Md_Vol = 1 Then xP = W_Qu_X(31, 1, xj)
                Tt = Tt & "|" & W_Code(31, xj) & "," & xP & "," & W_Qu_X(31, 3, xj) & "," & W_Qu_X(31, 2, xj)
            Next xj
        Else
            Tt = "-"
        End If
        coNn = New OleDbConnection(Sql_P)
        coNn.Open()
        aa = P_Code & Sel_Now
        ' The column list and the values appended below must stay in the same order; each added
        ' column needs a matching value at the same position.
        sQL2 = " insert into n_master ("
        sQL2 &= "mcode"
        sQL2 &= ",p_name,p_name2,p_class,p_price,p_price2"
        sQL2 &= ",p_erp,rby,eby,rdate,edate"
        sQL2 &= ",m_title,m_title2,m_imitation,m_concept,m_flavor,m_eval"
        sQL2 &= ",m_no,s_no,md_dollar,md_cost,md_vol"
        sQL2 &= ",p_sales,p_sales2,p_yield,p_weight,p_water"
        sQL2 &= ",p_uppct,p_wonryo,p_jeryo,p_hajo,no_box,ca_stroke"
        sQL2 &= ",ca_line,ca_hr,ca_day,t_wonno,t_recipe,s_recipe"
        sQL2 &= ",s0,s1,s2,s3,s4"
        sQL2 &= ",s5,s6,s7,s8,s9"
        sQL2 &= ",s10,s11,s12,s13,s14"
        sQL2 &= ",s15,s16,s17,s18,s19,s20"
        sQL2 &= ") values ("
        sQL2 &= "'" & Sq(aa) & "'"
        sQL2 &= ",'" & Sq(P_Name) & "'"
        sQL2 &= ",'" & Sq(P_Name2) & "'"
        sQL2 &= ",'" & Sq(P_class) & "'"
        sQL2 &= "," & P_Price
        sQL2 &= "," & P_Price2
        sQL2 &= ",'" & Sq(P_ERPcode) & "'"
        sQL2 &= ",'" & Sq(User_name) & "'"
        sQL2 &= ",'" & Sq(User_name) & "'"
        sQL2 &= ",'" & Now & "'"
        sQL2 &= ",'" & Now & "'"

        sQL2 &= ",'" & Sq(Mix_title) & "'"
        sQL2 &= ",'" & Sq(m_Title2) & "'"
        sQL2 &= ",'" & Sq(m_Imitation) & "'"
        sQL2 &= ",'" & Sq(m_Concept) & "'"
        sQL2 &= ",'" & Sq(m_Flavor) & "'"
        ' m_eval is always inserted as 2 here; Save_N_Master later overwrites it from T_eval.
        sQL2 &= "," & 2

        sQL2 &= "," & P_mixNo
        sQL2 &= "," & P_Semi
        sQL2 &= "," & Md_dollar
        sQL2 &= "," & Md_Cost
        sQL2 &= "," & Md_Vol

        sQL2 &= "," & P_sales
        sQL2 &= "," & P_sales2
        sQL2 &= "," & P_yield
        sQL2 &= "," & P_wt
        ' p_water always starts at 0.
        sQL2 &= "," & 0

        sQL2 &= "," & p_UpPct
        ' The insert stores P_WonRYO in p_wonryo, while Save_N_Master writes Av_mKg to the same
        ' column.
        sQL2 &= "," & P_WonRYO
        sQL2 &= "," & P_jeryo
        sQL2 &= "," & P_hajo
        sQL2 &= "," & P_NoinBox
        sQL2 &= "," & F_capaC(1)
        sQL2 &= "," & F_capaC(2)
        sQL2 &= "," & F_capaC(3)
        sQL2 &= "," & F_capaC(4)

        sQL2 &= "," & M_wonNo(0)
        sQL2 &= ",'" & Sq(rstr) & "'"
        sQL2 &= ",'" & Sq(Tt) & "'"

        ' Slots 0–20 fill s0–s20 in order. They are quoted with Sq, so apostrophes are doubled
        ' rather than replaced, and blanks stay empty.
        For xi = 0 To 20
            sQL2 &= ",'" & Sq(Txt_Huga(xi)) & "'"
        Next xi
        sQL2 &= ")"

        coMm = New OleDbCommand(sQL2, coNn)
        coMm.ExecuteNonQuery()

        '--- n_product Update  2009. 06.25
        sQL = "update n_product set"
        sQL = sQL & " sel_now='" & Sq(Sel_Now) & "'"
        sQL = sQL & " where pcode='" & Sq(P_Code) & "'"
        coMm = New OleDbCommand(sQL, coNn)
        ' Tsi counts only the n_product rows updated. The failure message below depends on this
        ' count, not on the n_master insert, although it displays the insert SQL.
        Tsi = coMm.ExecuteNonQuery
        tB.Close()
        coNn.Close()
        Cursor = Cursors.Default
        If Tsi = 0 Then
            MsgBox(sQL2, MsgBoxStyle.Exclamation, "제품 Recipe 등록 실패")
        End If
    End Sub

End Class
