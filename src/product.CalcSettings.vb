' Handles a product form's recipe controls: searching the material list, inserting a material row
' into the current recipe, building a profile table in the G_temp grid, and reacting to tank size,
' calculation options, yield, mix loss, currency and view settings. Most handlers change arrays
' indexed by the current recipe slot S_Recipe, then call Calc_Recipe before Dis_Recipe so results
' are recomputed before they are shown, often setting Md_g1_Shadow to 1 first. Clicking the
' product list either lists a class from the database through Dis_pClass_List or loads one
' product. Material names are loaded on demand through Read_Total_Wonlist whenever fewer than ten
' are held.
Imports System.Math
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
Partial Public Class product
    Sub Won_search()
        ' The upper-cased copy only serves the emptiness test; matching below uses the original
        ' text.
        aa = UCase(Search_won)
        If Len(aa) < 1 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        ' Loads the material list on demand when fewer than ten entries are held.
        If No_won < 10 Then Call Read_Total_Wonlist()
        WNo = 0 : Ls_Code = ""
        List_won.Items.Clear()
        aa = Search_won
        Dim m As Short, ax() As String
        If Len(aa) > 0 Then
            For m = 1 To No_won
                ' CompareMethod.Text makes the match case-insensitive; each Lw_Name entry is a
                ' "|"-separated record that needs at least six fields.
                sN = InStr(1, Lw_Name(m), aa, CompareMethod.Text)
                If sN > 0 Then
                    WNo = WNo + 1
                    ax = Split(Lw_Name(m), "|")
                    ' Fields 5 and 4 are placed in swapped order in the list columns.
                    lvt = New ListViewItem(New String() {ax(0), ax(1), ax(2), ax(3), ax(5), ax(4)})
                    List_won.Items.Add(lvt)
                    ' The first match's code becomes the default selection in Ls_Code.
                    If WNo = 1 Then Ls_Code = Trim(ax(0))
                    ' The check runs after the add, so at most 101 matches are listed.
                    If WNo > 100 Then Exit For
                End If

            Next m
        End If
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub Won_Insert(ByVal Won_Code As String, ByVal K_Row As Integer)
        Dim j As Short, i As Integer = 0

        sX = S_Recipe '작업라인위치
        ' Clamping to 1 keeps the K_Row - 1 index used for W_Add at 0 or above.
        If K_Row < 1 Then K_Row = 1

        ' Walks from the top down so each row is copied before it is overwritten; with M_wonNo = 3
        ' and K_Row = 2, row 3 moves to 4 and row 2 to 3, freeing row 2.
        For i = M_wonNo(sX) + 1 To K_Row Step -1
            W_Code(sX, i) = W_Code(sX, i - 1)
            ' The moved row's position number grows by one along with it.
            W_iN(sX, i) = W_iN(sX, i - 1) + 1
            W_Add(sX, i) = W_Add(sX, i - 1)
            W_Quan(sX, i) = W_Quan(sX, i - 1)
            For jJ = 1 To 6
                W_Qu_K(sX, jJ, i) = W_Qu_K(sX, jJ, i - 1)
                W_Qu_X(sX, jJ, i) = W_Qu_X(sX, jJ, i - 1)
            Next jJ
            W_Cmt(sX, i) = W_Cmt(sX, i - 1)

        Next i
        M_wonNo(sX) = M_wonNo(sX) + 1
        W_Code(sX, K_Row) = Won_Code
        W_iN(sX, K_Row) = K_Row
        ' W_Name and W_Name2 are indexed by row only and are blanked rather than shifted.
        W_Name(K_Row) = ""
        W_Name2(K_Row) = ""
        ' The new row takes its W_Add value from the row above it.
        W_Add(sX, K_Row) = W_Add(sX, K_Row - 1)
        W_Quan(sX, K_Row) = 0
        For j = 1 To 6
            W_Qu_X(sX, j, K_Row) = 0
            W_Qu_K(sX, j, K_Row) = 0
        Next j
        W_Cmt(sX, K_Row) = ""
        ' Re-reads the slot's materials before it is redrawn with the new row.
        Call Read_Won(sX)
        Md_g1_Shadow = 1
        Call Dis_Recipe(sX)

    End Sub

    Private Sub B_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_close.Click
        Tab_wonadd.Visible = False
    End Sub

    Sub Tmp_Profile()
        '온도프로파일 초기화
        Se(1) = 0 : Fp(1) = 0
        Se(2) = 3.59 : Fp(2) = 0.21
        Se(3) = 6.85 : Fp(3) = 0.4
        Se(4) = 10.84 : Fp(4) = 0.65
        Se(5) = 15.83 : Fp(5) = 0.95
        Se(6) = 19.8 : Fp(6) = 1.23
        Se(7) = 22.58 : Fp(7) = 1.37
        Se(8) = 25.64 : Fp(8) = 1.68
        Se(9) = 28.51 : Fp(9) = 1.77
        Se(10) = 32.22 : Fp(10) = 1.99
        Se(11) = 35.14 : Fp(11) = 2.15
        Se(12) = 37.86 : Fp(12) = 2.33
        Se(13) = 43.72 : Fp(13) = 2.71
        Se(14) = 45.6 : Fp(14) = 2.82
        Se(15) = 50.02 : Fp(15) = 3.13
        Se(16) = 54.74 : Fp(16) = 3.47
        Se(17) = 59.46 : Fp(17) = 3.81
        Se(18) = 64.55 : Fp(18) = 4.22
        Se(19) = 69.74 : Fp(19) = 4.6
        Se(20) = 75.91 : Fp(20) = 5.07
        Se(21) = 82.35 : Fp(21) = 5.65
        Se(22) = 88.67 : Fp(22) = 6.11
        Se(23) = 95.94 : Fp(23) = 6.76
        Se(24) = 102.7 : Fp(24) = 7.38
        Se(25) = 111.3 : Fp(25) = 8.06
        Se(26) = 121 : Fp(26) = 9.02
        Se(27) = 131.6 : Fp(27) = 9.93
        Se(28) = 143.1 : Fp(28) = 10.9
        Se(29) = 153.8 : Fp(29) = 11.69
        Se(30) = 165.6 : Fp(30) = 12.72
        Se(31) = 181.7 : Fp(31) = 13.8

        Dim aaa As Single, No As Short, G_row As Short
        Dim s, K_Ph, G_plus As Single, iG_II As Short, ss As Single, hh As Single
        Dim Wkk As Single, tNo As Single

        ' With T(S_Recipe, 9) below 1 no table is built and the grid is left as it was.
        If T(S_Recipe, 9) < 1 Then Exit Sub
        With G_temp
            .RowCount = 105
            iG_II = 1 : tNo = T(S_Recipe, 11)
            hh = T(S_Recipe, 9)
            ' The same quotient that s gives at G_row 0.
            ss = T(S_Recipe, 9) / (100 - T(S_Recipe, 11)) * 100
            For G_row = 0 To 99

                ' G_row runs 0 to 99, so 100 - G_row is at least 1.
                K_Ph = (100 - tNo) * (100 - G_row) / 100
                s = hh / K_Ph * 100
                If s < 181.7 Then
                    For No = 1 To 30
                        ' Scales s by the ratio Fp/Se at the upper end of the bracket it falls in,
                        ' not by interpolating between ends; with hh = 10 and tNo = 40 at G_row 0,
                        ' K_Ph = 60 and s = 16.67, which lies between Se(5) and Se(6), giving aaa
                        ' = 1.23 / 19.8 * 16.67, about 1.04.
                        If s > Se(No) And s <= Se(No + 1) Then aaa = Fp(No + 1) / Se(No + 1) * s
                    Next No
                Else
                    ' Above the last table entry a fixed factor is applied instead.
                    aaa = 0.0759493670886076 * s
                End If
                Wkk = T(S_Recipe, 13) * 2.37 / K_Ph
                ' Row 1 holds the starting total; G_plus becomes the next whole number above it, 2
                ' in the example above.
                If G_row = 0 Then
                    .Item(0, 1).Value = Wkk + aaa
                    .Item(1, 1).Value = 0
                    .Item(2, 1).Value = 0
                    G_plus = Int(aaa + Wkk) + 1
                End If

                ' Each time the total passes the threshold a row records it, the G_row reached and
                ' that value scaled by (100 - tNo) / 100.
                If aaa + Wkk > G_plus Then
                    iG_II = iG_II + 1
                    .Item(0, iG_II).Value = Format(G_plus, "- 0.00")
                    .Item(1, iG_II).Value = Format(G_row, "0.0 ")
                    .Item(2, iG_II).Value = Format(G_row * (100 - tNo) / 100, "0.0 ")
                    ' Thresholds step by 1 below 20, by 5 from 20 to 50 and by 20 above that.
                    Select Case G_plus
                        Case 0 To 19
                            G_plus = G_plus + 1
                        Case 20 To 50
                            G_plus = G_plus + 5
                        Case Else
                            G_plus = G_plus + 20
                    End Select
                End If
                ' Ends the table once the threshold passes 50, even before G_row reaches 99.
                If G_plus > 50 Then Exit For
            Next G_row
            ' Summary rows sit one blank row below the last threshold, and RowCount trims the grid
            ' just past them.
            .Item(0, iG_II + 2).Value = "S.E" : .Item(1, iG_II + 2).Value = Format(T(S_Recipe, 9), "0.00 ")
            .Item(0, iG_II + 3).Value = "Sugar:" : .Item(1, iG_II + 3).Value = Format(ss, "0.00 ")

            .RowCount = iG_II + 4
        End With
    End Sub


    Private Sub T_Tank_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_Tank.KeyPress
        Dim Loop_No As Short
        Dim md_g, j, MD_Tn As Single
        MD_Tn = Val(T_Tank.Text)
        ' Only the Enter key commits the value.
        If e.KeyChar = Chr(13) Then
            ' Rescaling is offered only for a positive value that differs from the stored tank
            ' size.
            If MD_Tn > 0 And MD_Tn <> M_Tank(S_Recipe) Then
                Msg = "작업Tank 용량조정에 맞추어 배합량을 수정하겠습니까 ?"
                j = MsgBox(Msg, vbQuestion + vbYesNo, "배합량 수정")
                ' Answering No skips the scaling but still stores the new size and recalculates.
                If j = vbNo Then GoTo Md_escape
                Md_Tank = MD_Tn
                ' Quantities scale by new size over old; going from 1000 to 1500 gives 1.5, so 200
                ' becomes 300.
                md_g = MD_Tn / M_Tank(S_Recipe)
                ' Covers rows 1 through M_wonNo + 1; W_Qu_K is not scaled.
                For Loop_No = 1 To M_wonNo(S_Recipe) + 1
                    W_Quan(S_Recipe, Loop_No) = W_Quan(S_Recipe, Loop_No) * md_g
                    W_Qu_X(S_Recipe, 1, Loop_No) = W_Qu_X(S_Recipe, 1, Loop_No) * md_g
                    W_Qu_X(S_Recipe, 2, Loop_No) = W_Qu_X(S_Recipe, 2, Loop_No) * md_g
                    W_Qu_X(S_Recipe, 3, Loop_No) = W_Qu_X(S_Recipe, 3, Loop_No) * md_g
                    W_Qu_X(S_Recipe, 4, Loop_No) = W_Qu_X(S_Recipe, 4, Loop_No) * md_g
                    W_Qu_X(S_Recipe, 5, Loop_No) = W_Qu_X(S_Recipe, 5, Loop_No) * md_g
                    W_Qu_X(S_Recipe, 6, Loop_No) = W_Qu_X(S_Recipe, 6, Loop_No) * md_g
                Next Loop_No
            End If
Md_escape:  M_Tank(S_Recipe) = MD_Tn
            Call Calc_Recipe(S_Recipe)
            Md_g1_Shadow = 1

            Call Dis_Recipe(S_Recipe)
        End If
    End Sub


    ''' <summary>
    ''' Shared handler for the three options, so each click re-reads all three into the slot's flags
    ''' before recalculating.
    ''' </summary>
    Private Sub Op_Calc0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Op_Calc0.Click, Op_Calc1.Click, Op_Calc2.Click
        If Op_Calc0.Checked = True Then Md_Calc(S_Recipe) = 1 Else Md_Calc(S_Recipe) = 0
        If Op_Calc1.Checked = True Then Md_A_den(S_Recipe) = 1 Else Md_A_den(S_Recipe) = 0
        If Op_Calc2.Checked = True Then Md_Add(S_Recipe) = 1 Else Md_Add(S_Recipe) = 0
        Md_g1_Shadow = 1
        Call Calc_Recipe(S_Recipe)
        Call Dis_Recipe(S_Recipe)
    End Sub



    Private Sub T_pYield_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_pYield.KeyPress
        If e.KeyChar = Chr(13) Then
            P_yield = Val(T_pYield.Text)
            ' Yield only changes the analysis display, so no recipe recalculation runs here.
            Call Dis_P_Anal_CPR()
        End If
    End Sub

    Private Sub T_MixLoss_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_MixLoss.KeyPress
        If e.KeyChar = Chr(13) Then
            M_Loss(S_Recipe) = Val(T_MixLoss.Text)
            ' Mix loss feeds the recipe calculation, so it is recomputed before the analysis is
            ' shown.
            Call Calc_Recipe(S_Recipe)
            Call Dis_P_Anal_CPR()
        End If
    End Sub

    Private Sub Op_Dollar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Op_Dollar.Click
        Dim K As Short
        ' Each format string has positive, negative and zero sections, so negatives appear without
        ' a sign and zero as a blank; dollars show two decimals.
        If Op_Dollar.Checked = True Then Md_dollar = 1 : Fm_Cost = "##,##0.00;##,##0.00; " Else Md_dollar = 0 : Fm_Cost = "##,##0;##,##0; "
LOOP1:
        ' Calc_end is cleared before every pass, so the whole pass repeats only while it reads 1
        ' afterwards.
        Calc_end = 0
        ' Recalculates every mix slot, then included products stored from slot 11 on.
        For sX = 1 To P_mixNo
            Call Read_Won(sX) : Call Calc_Recipe(sX)
        Next sX
        If P_IncPro > 0 Then
            For K = 1 To P_IncPro
                Call Read_Won(K + 10)
                Call Calc_Recipe(K + 10)
            Next K
        End If
        If Calc_end = 1 Then GoTo LOOP1

        ' The loops reuse sX, so the selected slot is read and recalculated again before it is
        ' shown.
        Call Read_Won(S_Recipe) : Call Calc_Recipe(S_Recipe)
        Call Dis_Recipe(S_Recipe)

    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Call mySet.Show()

    End Sub

    Private Sub CK_view1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CK_view1.Click, CK_view2.Click
        If CK_view1.Checked = True Then User_option(1) = 1 Else User_option(1) = 0
        If CK_view2.Checked = True Then User_option(2) = 1 Else User_option(2) = 0
        ' Saves the view options before the recipe settings are redrawn.
        Call Update_User(6) : Call Dis_Recipe_Set(S_Recipe)
    End Sub

    Private Sub B_P_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_P_search.Click
        Call Search_Product()

    End Sub


    Private Sub L_Product_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles L_Product.MouseClick
        Dim itemAtPosition As ListViewItem = L_Product.GetItemAt(e.X, e.Y)
        Dim ST, cOde As String
        cOde = itemAtPosition.Text
        ' Texts shorter than two characters are ignored before the cursor changes.
        If Len(cOde) < 2 Then Exit Sub
        ST = Strings.Left(cOde, 1)
        Me.Cursor = Cursors.WaitCursor

        ' Entries starting with "|" are class headers; the original text is kept in
        ' Keep_Pclass_stx and the product tab switch is skipped.
        If ST = "|" Then Keep_Pclass_stx = cOde : Call Dis_pClass_List(cOde) : GoTo aa1

        P_Code = itemAtPosition.Text
        ' Longer entries carry the code in their first six characters and the selection in their
        ' last four; short ones read the selection from the product spec.
        If Len(P_Code) > 7 Then
            P_Code = Strings.Left(itemAtPosition.Text, 6)
            Sel_Now = Strings.Right(itemAtPosition.Text, 4)
        Else
            Call Read_P_Spec() : Sel_Now = P_selnow
        End If

        Call Dis_mixHistory() : Call Product_all_read_dis()

        Left_Main.SelectedIndex = 1
aa1:    Me.Cursor = Cursors.Default
        ' Both paths restore the cursor and load the material list if needed.
        If No_won < 10 Then Call Read_Total_Wonlist()

    End Sub

    Sub Dis_pClass_List(ByRef stX As String)
        '클릭된 제품 List 를모두 Display 한다.
        Dim i As Short
        coNn = New OleDbConnection(Sql_P) : coNn.Open()
        sQL = "select * from n_product where "
        ' ByRef means the caller's string also loses its "|" characters.
        stX = Replace(stX, "|", "")
        Dim BB() As String = Split(stX, ",")
        ' Expects "pro,class"; a pro of "-" lists the class across all pro values.
        If BB(0) = "-" Then
            sQL = sQL + " class= ?"
            sQL = sQL + " order by pname"
        Else
            sQL = sQL + " pro= ?"
            sQL = sQL + " and class= ?"
            sQL = sQL + " order by pname"
        End If

        coMm = New OleDbCommand(sQL, coNn)
        ' OleDb binds "?" placeholders by position, so parameters must be added in placeholder
        ' order; the names are ignored.
        If BB(0) = "-" Then
            coMm.Parameters.AddWithValue("@class", BB(1))
        Else
            coMm.Parameters.AddWithValue("@pro", BB(0))
            coMm.Parameters.AddWithValue("@class", BB(1))
        End If
        tB = coMm.ExecuteReader()

        With L_Product : .Items.Clear()
            Do While tB.Read()
                ' Takes the first ten characters of p_date, keeps the last eight and turns dashes
                ' into dots.
                aa = Strings.Left(tB.Item("p_date"), 10)
                aa = Strings.Right(aa, 8) : aa = Replace(aa, "-", ".")

                lvt = New ListViewItem(New String() {tB.Item("pcode"), tB.Item("price"), tB.Item("pname"), tB.Item("class"), tB.Item("NO_TEST"), aa})
                .Items.Add(lvt)
                i = i + 1
                ' Stops after the 501st row, and T_Pno shows that count.
                If i > 500 Then Exit Do
            Loop
        End With
        T_Pno.Text = i : tB.Close() : coNn.Close()
    End Sub

End Class
