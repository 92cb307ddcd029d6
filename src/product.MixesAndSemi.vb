' Event handlers for a product form's mix (recipe) screen. They set how many mixes a product has,
' edit the mix, semi-product, factory and packaging grids, save or delete the product's current
' history entry, search materials and export the recipe grid to Excel. Every handler works on
' form-level arrays indexed by mix number (M_*, W_*). S_Recipe holds the selected mix, S_Multi the
' quantity column and K_Row the clicked row. Mix slot 30 holds a copied recipe and slot 31 the
' semi-product rows. After changing state, most handlers call Read_Won, then Calc_Recipe, then
' Dis_Recipe in that order, so quantities are recalculated before they are shown.
Imports System.Data.OleDb

Partial Public Class product
    ''' <summary>
    ''' On Enter the typed count is clamped to 1..19, so 0 becomes 1 and 25 becomes 19. Each newly
    ''' added mix is seeded from mix 1's settings and materials, with volume and weight reset to 1,
    ''' and is then recalculated.
    ''' </summary>
    Private Sub T_mixno_KeyPress1(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles T_mixno.KeyPress
        If e.KeyChar = Chr(13) Then
            iX = Val(T_mixno.Text)
            If iX < 1 Then iX = 1
            If iX > 19 Then iX = 19
            ' Lowering the count only changes P_mixNo and leaves the data of higher mixes in
            ' place. Raising it again from 2 to 4 re-copies mixes 3 and 4 from mix 1 and
            ' overwrites what they held.
            If iX > P_mixNo Then
                For sX = P_mixNo + 1 To iX
                    M_Comment(sX, 1) = M_Comment(1, 1)
                    M_Comment(sX, 2) = M_Comment(1, 2)
                    M_Digit(sX) = M_Digit(1)
                    M_Density(sX) = M_Density(1)
                    M_OverRun(sX) = M_OverRun(1)
                    M_Vol(sX) = 1
                    M_Wt(sX) = 1
                    M_Water(sX) = M_Water(1)
                    M_Loss(sX) = M_Loss(1)
                    M_Yield(sX) = M_Yield(1)
                    M_Digit(sX) = M_Digit(1)
                    M_Tank(sX) = M_Tank(1)
                    M_Anal(sX) = M_Anal(1)
                    Md_Calc(sX) = Md_Calc(1)
                    Md_Add(sX) = Md_Add(1)
                    M_Density(sX) = M_Density(1)
                    M_wonNo(sX) = M_wonNo(1)
                    ' Only mix 1's material count is copied. Leftover rows beyond it in slot sX
                    ' stay in the arrays but are hidden because M_wonNo(sX) now limits them.
                    For X = 1 To M_wonNo(1)
                        W_Code(sX, X) = W_Code(1, X)
                        W_Quan(sX, X) = W_Quan(1, X)
                        ' Only the currently selected quantity column S_Multi is seeded for the
                        ' new mix. The other columns keep whatever they held before.
                        W_Qu_X(sX, S_Multi, X) = W_Quan(1, X)
                        W_Qu_K(sX, S_Multi, X) = W_Quan(1, X)
                    Next
                    Calc_Recipe(sX)
                Next
            End If
            P_mixNo = iX
            Call Dis_P_Mixspec()
            Call Dis_tab_Mixname()
        End If
    End Sub
    ''' <summary>
    ''' Unused mix slots up to 10 get the default names "M1".."M10". Tab pages then run in this
    ''' order: the mixes, then the included products marked with "●", then blank tabs up to index 9.
    ''' For example, 2 mixes and 1 included product fill tabs 1–2 with mix names, tab 3 with the
    ''' product and tabs 4–9 with blanks.
    ''' </summary>
    Sub Dis_tab_Mixname()
        Dim X As Short
        For X = P_mixNo + 1 To 10
            M_Name(X) = "M" & X
        Next
        TB_Mname1.Text = "전체"
        For X = 1 To P_mixNo
            Tab_selMix.TabPages(X).Text = " " & Microsoft.VisualBasic.Left(M_Name(X), 4) & " "
        Next
        If P_IncPro > 0 Then
            For X = 1 To P_IncPro
                Tab_selMix.TabPages(X + P_mixNo).Text = "● " & Microsoft.VisualBasic.Left(P_IncName(X), 4) & " "
            Next
        End If
        For X = P_IncPro + P_mixNo + 1 To 9
            Tab_selMix.TabPages(X).Text = ""
        Next
    End Sub
    Private Sub g_1_Click(sender As Object, e As System.EventArgs) Handles g_1.Click
        ' K_Row is the 1-based grid row minus the header offset yTy. Other handlers use it to
        ' address the material row.
        K_Row = g_1.CurrentCellAddress.Y + 1 - yTy
        Dim X As Integer = g_1.CurrentCellAddress.X
        ' In column 5, clicking row 0 sets Md_erp to 0 and row 1 sets it to 1. Either choice
        ' redraws the recipe.
        If X = 5 Then
            If g_1.CurrentCellAddress.Y = 0 Then
                Md_erp = 0
                Dis_Recipe(S_Recipe)
            End If
            If g_1.CurrentCellAddress.Y = 1 Then
                Md_erp = 1
                Dis_Recipe(S_Recipe)
            End If
        End If
        ' Columns 8–13 select quantity column S_Multi 1–6, so clicking column 10 selects 3. The
        ' recipe is recalculated only when the selection actually changes, but the status label is
        ' updated on every click.
        If X > 7 And X <= 13 Then
            If S_Multi <> X - 7 Then
                S_Multi = X - 7
                If S_Multi < 1 Then S_Multi = 1
                If S_Multi > 6 Then S_Multi = 6
                Calc_Recipe(S_Recipe)
                Dis_Recipe(S_Recipe)
            End If
            L_status.Text = "T : " & S_Multi
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub g_Fac_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles g_Fac.CellEndEdit
        With g_Fac
            ' Grid rows are 0-based and the F_* arrays are 1-based. The edited text is stored
            ' without any redraw.
            Dim iY As Short = .CurrentCellAddress.Y + 1
            Dim SText As String = .CurrentCell.Value
            Select Case .CurrentCellAddress.X
                Case 0 : F_Fac(iY) = SText
                Case 1 : F_Line(iY) = SText
                Case 2 : F_Capa(iY) = SText
                Case 3 : F_Add(iY) = SText
            End Select
        End With
    End Sub
    Private Sub G_Pack_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles G_Pack.CellEndEdit
        Dim iY As Short
        Dim iX As Short
        Dim SText As String
        With G_Pack
            iY = .CurrentCellAddress.Y + 1
            iX = .CurrentCellAddress.X
            SText = .CurrentCell.Value
            ' Column 1 holds text values: rows 0–2 go to Txt_Huga 15–17 and row 4 goes to the ERP
            ' code. Row 3 is ignored in both columns.
            If iX = 1 Then
                Select Case iY - 1
                    Case 0 : Txt_Huga(15) = SText
                    Case 1 : Txt_Huga(16) = SText
                    Case 2 : Txt_Huga(17) = SText
                    Case 4 : P_ERPcode = SText
                End Select
            End If
            ' Column 3 values are parsed with Val, so non-numeric text becomes 0.
            If iX = 3 Then
                Select Case iY - 1
                    Case 0 : P_NoinBox = Val(SText)
                    Case 1 : P_jeryo = Val(SText)
                    Case 2 : P_hajo = Val(SText)
                    Case 4 : F_capaC(1) = Val(SText)
                    Case 5 : F_capaC(2) = Val(SText)
                    Case 6 : F_capaC(3) = Val(SText)
                    Case 7 : F_capaC(4) = Val(SText)
                End Select
            End If
        End With
        ' Only numeric edits in column 3 redraw the packaging view.
        If iX = 3 Then
            Call Dis_pPack()
        End If
    End Sub
    Private Sub G_s_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles G_s.CellEndEdit
        With G_s
            Dim iY As Short = .CurrentCellAddress.Y + 1
            Dim iX As Short = .CurrentCellAddress.X
            Dim SText As String = .CurrentCell.Value
            ' The first P_mixNo rows are mixes. Rows after them, once a separator row is skipped,
            ' are semi-product rows stored in slot 31.
            If iY < P_mixNo + 1 Then
                Select Case iX
                    Case 0 : M_Anal(iY) = Val(SText)
                    Case 1 : M_wonCode(iY) = SText
                    Case 2 : M_Name(iY) = SText
                    Case 3 : M_Vol(iY) = Val(SText)
                    Case 4 : M_OverRun(iY) = Val(SText)
                    Case 5 : M_Density(iY) = Val(SText)
                    Case 6 : M_Wt(iY) = Val(SText)
                End Select
            Else
                ' With 3 mixes, grid row index 5 gives iY 6, which maps to semi-product row 6-3-1
                ' = 2.
                iY = iY - P_mixNo - 1
                ' Columns are shifted by one here: column 1 is the code and columns 3–6 are
                ' quantity columns 1–4. Edits in column 0 of these rows are not stored.
                Select Case iX - 1
                    Case 0 : W_Code2(1, iY) = SText
                    Case 1 : W_Cmt(31, iY) = SText
                    Case 2 : W_Qu_X(31, 1, iY) = Val(SText)
                    Case 3 : W_Qu_X(31, 2, iY) = Val(SText)
                    Case 4 : W_Qu_X(31, 3, iY) = Val(SText)
                    Case 5 : W_Qu_X(31, 4, iY) = Val(SText)
                End Select
            End If
        End With
        ' All three views are redrawn after any edit, including edits that changed nothing.
        Call Dis_P_Mixspec()
        Call Dis_P_Anal_CPR()
        Call Dis_tab_Mixname()
    End Sub
    ''' <summary>
    ''' The master record is saved first, then each mix from 1 to P_mixNo, and the history list is
    ''' reloaded afterwards.
    ''' </summary>
    Private Sub 저장ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 저장ToolStripMenuItem.Click
        Call Save_N_Master()
        For X As Short = 1 To P_mixNo
            Call Save_N_Recipe(X)
        Next
        Call Dis_mixHistory()
        MsgBox("제품정보 저장 완료", MsgBoxStyle.Information, "제품 저장")
    End Sub
    Private Sub 끝내기ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 끝내기ToolStripMenuItem.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The three B_20 buttons differ only in the mode passed to Dis_P20: 0, 10 or 20.
    ''' </summary>
    Private Sub B_20_Click(sender As System.Object, e As System.EventArgs) Handles B_20.Click
        Call Dis_P20(0)
    End Sub
    Private Sub T_upPct_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles T_upPct.KeyPress
        If e.KeyChar = Chr(13) Then
            ' The percentage only changes the display, so no recalculation is run.
            p_UpPct = Val(T_upPct.Text)
            Call Dis_Recipe(S_Recipe)
        End If
    End Sub
    ''' <summary>
    ''' Two Yes answers are needed before anything is deleted. The master row keyed by P_Code &amp;
    ''' Sel_Now is removed first, then one n_mix row per mix.
    ''' </summary>
    Sub Delete_Sel_Now()
        Dim ans As Short
        Msg = Mix_title & "을(를) 삭제 하겠습니까 ?"
        ans = MsgBox(Msg, MsgBoxStyle.YesNo, "현이력 삭제")
        ' Two confirmations are required before anything is deleted.
        If ans <> MsgBoxResult.Yes Then Exit Sub
        Msg = "이력 삭제 후 복구가 불가능 합니다 !!"
        ans = MsgBox(Msg, MsgBoxStyle.YesNo, "현이력 삭제 ")
        If ans <> MsgBoxResult.Yes Then Exit Sub
        coNn = New OleDbConnection(Sql_P)
        coNn.Open()
        sQL = "delete from n_master where mcode = ?"
        coMm = New OleDbCommand(sQL, coNn)
        coMm.Parameters.AddWithValue("@mcode", P_Code & Sel_Now)
        tB = coMm.ExecuteReader
        For X As Short = 1 To P_mixNo
            ' Str adds a leading space for positive numbers, and Trim removes it. Mix 2 therefore
            ' gives the key P_Code & "M2" & Sel_Now.
            aa = P_Code & "M" & Trim(Str(X)) & Sel_Now
            ' LIKE is used without any wildcard added, so any wildcard characters already in the
            ' key act as a pattern.
            sQL = "delete from n_mix where mcode like ?"
            coMm = New OleDbCommand(sQL, coNn)
            coMm.Parameters.AddWithValue("@mcode", aa)
            tB = coMm.ExecuteReader
        Next
        Msg = Mix_title & " 삭제 완료 !"
        MsgBox(Msg)
        Call Dis_mixHistory()
        ' The detail panel is hidden because the deleted entry is no longer valid to show.
        Right_Main.Visible = False
        tB.Close()
        coNn.Close()
    End Sub
    Private Sub B_20new_Click(sender As System.Object, e As System.EventArgs) Handles B_20new.Click
        Call Dis_P20(10)
    End Sub
    Private Sub B_20class_Click(sender As System.Object, e As System.EventArgs) Handles B_20class.Click
        Call Dis_P20(20)
    End Sub
    Private Sub Ms_wname1_Click(sender As System.Object, e As System.EventArgs) Handles Ms_wname1.Click, _
        Ms_wname2.Click, Ms_wname3.Click, Ms_wname4.Click, Ms_wname5.Click
        ' The five menu items share this handler, and the clicked item's text selects name mode
        ' 0–4. Text that matches none of them leaves Md_Name unchanged.
        Dim sName As String = sender.ToString
        If sName = "일반명" Then Md_Name = 0
        If sName = "상표명" Then Md_Name = 1
        If sName = "영문명" Then Md_Name = 2
        If sName = "이 명" Then Md_Name = 3
        If sName = "공전명" Then Md_Name = 4
        ' Materials are re-read so their names follow the new mode before recalculating.
        Call Read_Won(S_Recipe)
        Call Calc_Recipe(S_Recipe)
        Call Dis_Recipe(S_Recipe)
    End Sub
    Private Sub 배합복사ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 배합복사ToolStripMenuItem.Click
        ' The selected recipe is copied into slot 30 with all six quantity columns and the
        ' comments.
        M_rNo(30) = M_rNo(S_Recipe)
        M_wonNo(30) = M_wonNo(S_Recipe)
        For X As Short = 1 To M_wonNo(30)
            W_Code(30, X) = W_Code(S_Recipe, X)
            W_Quan(30, X) = W_Quan(S_Recipe, X)
            For jJ = 1 To 6
                W_Qu_X(30, jJ, X) = W_Qu_X(S_Recipe, jJ, X)
            Next
            W_Cmt(30, X) = W_Cmt(S_Recipe, X)
        Next
        ' The row after the last material is marked as the total row. With 12 materials that is
        ' row 13.
        W_Code(30, M_wonNo(30) + 1) = "합계"
    End Sub
    Private Sub Tool_mix_set100_Click(sender As System.Object, e As System.EventArgs) Handles Tool_mix_set100.Click
        ' The action only applies when K_Row points at an existing material of the selected mix.
        ' That material's code then becomes the mix's reference material for the recalculation.
        If K_Row > 0 And K_Row <= M_wonNo(S_Recipe) Then
            M_wonCode(S_Recipe) = W_Code(S_Recipe, K_Row)
            Call Calc_Recipe(S_Recipe)
            Call Dis_Recipe(S_Recipe)
        End If
    End Sub
    Private Sub G_s_DoubleClick(sender As Object, e As System.EventArgs) Handles G_s.DoubleClick
        ' Only the name column opens the search panel. Setting Code_in_s.Text raises TextChanged,
        ' which runs Search_semi with the cell's current value.
        If G_s.CurrentCellAddress.X = 2 Then
            K_Row = G_s.CurrentCellAddress.Y + 1
            Panel_semi.Visible = True
            Code_in_s.Text = Trim(G_s.CurrentCell.Value)
            Code_in_s.Focus()
        End If
    End Sub
    Private Sub List_won_s_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles List_won_s.MouseClick
        Dim l As ListViewItem = List_won_s.GetItemAt(e.X, e.Y)
        ' Items whose text is 4 characters or shorter are ignored, but the panel still closes.
        If Len(l.Text) > 4 Then
            Won_Code = l.Text
            ' The clicked grid row is mapped into slot 31 and clamped to at least 1. With 3 mixes
            ' and K_Row 6, it maps to row 2.
            Dim X As Short = K_Row - P_mixNo - 1
            If X < 1 Then X = 1
            M_wonNo(31) = P_Semi
            W_Code(31, X) = Won_Code
            Call Read_Won(31)
            ' Quantity 6 of column 1 is copied into quantity 3 after Read_Won and before
            ' Calc_Recipe uses it.
            W_Qu_X(31, 1, 3) = W_Qu_X(31, 1, 6)
            Call Calc_Recipe(31)
            Call Dis_P_Mixspec()
            Call Dis_P_Anal_CPR()
        End If
        Panel_semi.Visible = False
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub L_status_Click(sender As System.Object, e As System.EventArgs) Handles L_status.Click
        Call Dis_Recipe2()
    End Sub
    Private Sub B_closesemi_Click(sender As System.Object, e As System.EventArgs) Handles B_closesemi.Click
        Panel_semi.Visible = False
    End Sub
    Private Sub Code_in_s_TextChanged(sender As System.Object, e As System.EventArgs) Handles Code_in_s.TextChanged
        Search_won = Code_in_s.Text
        Call Search_semi()
    End Sub
    Sub Search_semi()
        Search_won = Trim(Code_in_s.Text)
        Me.Cursor = Cursors.WaitCursor
        ' A material list with fewer than 10 entries is treated as not yet loaded and is read in
        ' full.
        If No_won < 10 Then Call Read_Total_Wonlist()
        aa = UCase(Search_won)
        WNo = 0 : Ls_Code = ""
        List_won_s.Items.Clear()
        If Len(aa) > 0 Then
            For X As Short = 1 To No_won
                ' Matching is a case-insensitive substring test on the whole "|"-joined line. Each
                ' line must have at least six fields, and the first six become the list columns.
                sN = InStr(1, Lw_Name(X), aa, CompareMethod.Text)
                If sN > 0 Then
                    WNo = WNo + 1
                    Dim mLine() As String = Split(Lw_Name(X), "|")
                    Dim M(5) As String
                    M(0) = mLine(0)
                    M(1) = mLine(1)
                    M(2) = mLine(2)
                    M(3) = mLine(3)
                    M(4) = mLine(4)
                    M(5) = mLine(5)
                    lvt = New ListViewItem(M)
                    List_won_s.Items.Add(lvt)
                    ' Ls_Code keeps the code of the first match.
                    If WNo = 1 Then Ls_Code = Trim(mLine(0))
                    ' The search stops once the 151st match has been added, which leaves the wait
                    ' cursor set.
                    If WNo > 150 Then Exit Sub
                End If
            Next
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Excel로보내기ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Excel로보내기ToolStripMenuItem.Click
        ' A visible Excel workbook is created. Its first row gets the grid's headers in bold red.
        Dim xlApp As New Microsoft.Office.Interop.Excel.Application
        Dim xlBook As Microsoft.Office.Interop.Excel.Workbook = xlApp.Workbooks.Add
        Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet = xlBook.Worksheets(1)
        Dim ej As Short
        xlApp.Visible = True
        With xlSheet
            .Range("a1:z300").Cells.Font.Name = "굴림"
            .Range("a1:z300").Cells.Font.Size = 9
            .Range("a1:z300").Cells.RowHeight = 16.5
            .Range("a1:z1").Select()
            .Range("a1:z1").Font.Color = RGB(255, 0, 0)
            .Range("a1:z1").Font.Bold = True
            For ej = 1 To g_1.ColumnCount
                .Cells(1, ej) = g_1.Columns(ej - 1).HeaderText
                ' Grid pixel widths are divided by 7 to approximate Excel character widths, and
                ' each column takes the grid's number format.
                .Columns(ej).ColumnWidth = g_1.Columns(ej - 1).Width / 7
                .Columns(ej).NumberFormatLocal = g_1.Columns(ej - 1).DefaultCellStyle.Format
            Next
            For i As Short = 1 To g_1.RowCount
                For ej = 1 To g_1.ColumnCount
                    ' Grid cells are 0-based, and sheet rows are shifted down by one below the
                    ' header.
                    .Cells(i + 1, ej) = g_1.Item(ej - 1, i - 1).Value
                Next
            Next
        End With
    End Sub
    Private Sub B_sort_P_Click(sender As System.Object, e As System.EventArgs) Handles B_sort_P.Click
        ' The sort is run with mode 2, then the recipe is re-read and recalculated because row
        ' order changed.
        Call Sort_Won(S_Recipe, 2)
        Call Read_Won(S_Recipe)
        Call Calc_Recipe(S_Recipe)
        Call Dis_Recipe(S_Recipe)
    End Sub
    Private Sub T_Find_Pro2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles T_Find_Pro2.KeyPress
        If e.KeyChar = Chr(13) Then Call Search_product2()
    End Sub
    Private Sub L_product2_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles L_product2.MouseClick
        Dim i As ListViewItem = L_product2.GetItemAt(e.X, e.Y)
        ' Items with text shorter than 2 characters are ignored.
        If Len(i.Text) < 2 Then Exit Sub
        P_Code2 = i.Text
        Call Dis_mixHistory2()
    End Sub
    Private Sub L_mixhistory2_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles L_mixhistory2.MouseClick
        Dim i As ListViewItem = L_mixhistory2.GetItemAt(e.X, e.Y)
        If Len(i.Text) > 4 Then
            Won_Code = i.Text
            ' A product cannot be added to its own mix.
            If Won_Code = P_Code Then
                MsgBox(Won_Code & "-" & P_Code & " 배합에 자신을 추가할수 없슴")
                Exit Sub
            End If
            ' A new material is refused once the mix already holds more than 200.
            If M_wonNo(S_Recipe) > 200 Then
                MsgBox("배합당 최대 원료수가 200개 입니다" & vbCr & "원료를 추가할 수 없습니다")
                Exit Sub
            End If
            ' The comment is "#" plus the last 4 characters of the chosen code. The stored code is
            ' the first 6 characters plus that comment, so "P00012R003" becomes "P00012#R003".
            W_Cmt(S_Recipe, K_Row) = "#" & Microsoft.VisualBasic.Right(Won_Code, 4)
            W_Code(S_Recipe, K_Row) = Microsoft.VisualBasic.Left(Won_Code, 6) & W_Cmt(S_Recipe, K_Row)
            Call Read_Won(S_Recipe)
            Call Calc_Recipe(S_Recipe)
            Md_g1_Shadow = 1
            Call Dis_Recipe(S_Recipe)
        End If
        Tab_wonadd.Visible = False
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub product_Activated(sender As System.Object, e As System.EventArgs) Handles Me.Activated
        ' The form only refreshes when a product is loaded and the detail panel is visible.
        ' S_Recipe is first clamped into 1..P_mixNo, and it falls to 1 if P_mixNo is 0.
        If Len(P_Code) > 4 And Right_Main.Visible = True Then
            If S_Recipe > P_mixNo Then S_Recipe = P_mixNo
            If S_Recipe < 1 Then S_Recipe = 1
            Call Read_Won(S_Recipe)
            Call Calc_Recipe(S_Recipe)
            Call Dis_Recipe(S_Recipe)
        End If
    End Sub
    Private Sub B_Dis_nutri_Click(sender As System.Object, e As System.EventArgs) Handles B_Dis_nutri.Click
        Call Dis_pNutri()
    End Sub
    Private Sub Ck_delwater_Click(sender As System.Object, e As System.EventArgs) Handles Ck_delwater.Click
        ' The water flag is toggled and then the analysis chain is rerun in order: total list,
        ' usage, additives, slot 0, label.
        If Ck_delwater.Checked = True Then Huga_Water = 1 Else Huga_Water = 0
        Call Anal_P_TotalWon_List()
        Call Anal_P_TotalWon_Use(1)
        Call Anal_huga()
        Call Read_Won(0)
        Call Dis_pLabel()
    End Sub
    Private Sub Ck_yield_Click(sender As System.Object, e As System.EventArgs) Handles Ck_yield.Click
        ' Same chain as the water option, driven by the yield flag.
        If Ck_yield.Checked = True Then Huga_yield = 1 Else Huga_yield = 0
        Call Anal_P_TotalWon_List()
        Call Anal_P_TotalWon_Use(1)
        Call Anal_huga()
        Call Read_Won(0)
        Call Dis_pLabel()
    End Sub
    Private Sub T_noDigit2_ValueChanged(sender As System.Object, e As System.EventArgs) Handles T_noDigit2.ValueChanged
        M_Digit(0) = T_noDigit2.Value
        ' Digits 0–4 map to their own format and anything higher uses five decimals. Negatives
        ' appear in parentheses and zero as a blank, so 2 shows 1234.5 as "1,234.50".
        Select Case M_Digit(0)
            Case 0 : cH = "#,##0;(#,##0); "
            Case 1 : cH = "#,##0.0;(#,##0.0); "
            Case 2 : cH = "#,##0.00;(#,##0.00); "
            Case 3 : cH = "#,##0.000;(#,##0.000); "
            Case 4 : cH = "#,##0.0000;(#,##0.0000); "
            Case Else : cH = "#,##0.00000;(#,##0.00000); "
        End Select
        label_pct.DefaultCellStyle.Format = cH
        Call Dis_pLabel()
    End Sub
    Private Sub B_search2_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles B_search2.MouseClick
        Call Search_product2()
    End Sub
End Class
