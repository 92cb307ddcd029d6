' Menu, toolbar and button handlers for the product form. They cover deleting a product with its
' master and mix rows over OleDb, exporting the label and nutrition grids to a new Excel workbook,
' rescaling mix quantities to a typed total, and copying or pasting product information between
' the Txt_Huga and Txt_Keep arrays. The handlers read and change state kept elsewhere in the
' class, such as P_Code, M_Wt and Txt_Huga. After changing that state they call the display
' routines Dis_P20, Dis_Pinfo and Dis_P_Anal_CPR to redraw the form.
Imports Microsoft.Office.Interop
Partial Public Class product
    Private Sub ToolStrip_delproductMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip_delproduct.Click
        Msg = P_Name + " 제품의 모든 정보를 삭제 하겠습니까 ?"
        Dim ans As Int16
        ans = MsgBox(Msg, vbYesNo, "제품 삭제")
        ' Two separate confirmations are required before anything is deleted.
        If ans <> vbYes Then
            Exit Sub
        Else
            Msg = "삭제 후 복구가 불가능 합니다 !!" & vbNewLine & "그래도 삭제 하겠습니까 ?"
            ans = MsgBox(Msg, vbYesNo, "제품 삭제 ")
            If ans <> vbYes Then Exit Sub
            ' One connection carries all three deletes and is closed only after the last one.
            coNn = New OleDb.OleDbConnection(Sql_P)
            coNn.Open()
            aa = P_Code + Sel_Now
            ' The product row is matched exactly; master rows are P_Code plus a 4-character history
            ' suffix and mix rows P_Code, "M", mix number and suffix, so no other product's rows match.
            sQL = "delete from n_product where pcode = ?"
            coMm = New OleDb.OleDbCommand(sQL, coNn)
            ' OleDb binds "?" markers by position, so the parameters must be added in the same
            ' order as the markers.
            coMm.Parameters.AddWithValue("?", P_Code)
            tB = coMm.ExecuteReader
            sQL = "delete from n_master where mcode like ?"
            coMm = New OleDb.OleDbCommand(sQL, coNn)
            ' In LIKE each "_" matches exactly one character, so for P_Code "A001" the row
            ' "A0010003" matches but "A00100031" does not.
            coMm.Parameters.AddWithValue("?", P_Code & "____")
            tB = coMm.ExecuteReader
            sQL = "delete from n_mix where mcode like ?"
            coMm = New OleDb.OleDbCommand(sQL, coNn)
            ' "%" matches any run of characters, so every mix row starting with P_Code followed by
            ' "M" is removed, for example "A001M020003".
            coMm.Parameters.AddWithValue("?", P_Code & "M%")
            tB = coMm.ExecuteReader
            coNn.Close()
            Msg = P_Name + " 삭제 완료 !"
            MsgBox(Msg)
            ' Hiding the detail tabs and returning to the first list tab keeps the deleted product
            ' from staying on screen.
            Right_Main.Visible = False
            Left_Main.SelectedIndex = 0
            Me.Text = " Frims 2010"
            ' A remembered class key longer than two characters redraws that class list; otherwise
            ' the general list is redrawn.
            If Len(Keep_Pclass_stx) > 2 Then
                Dis_pClass_List(Keep_Pclass_stx)
            Else
                Dis_P20(0)
            End If
            P_Code = ""
        End If
    End Sub

    ''' <summary>
    ''' Deleting history uses the same Delete_Sel_Now routine as B_recipedelete.
    ''' </summary>
    Private Sub ToolStrip_delhistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Delete_Sel_Now()
    End Sub

    Private Sub ToolStrip_changePinfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Right_Main.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Writes the g_Label headers in red bold on row 1 and its cells from row 2 into a new visible
    ''' workbook.
    ''' </summary>
    Private Sub B_excel_label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ja As New Excel.Application
        Dim jw As Excel.Workbook = ja.Workbooks.Add
        Dim js As Excel.Worksheet = jw.Worksheets(1)
        Dim jr, jc As Int16

        ja.Visible = True
        With js
            ' Fonts and row heights are set only on the block A1:Z300, so cells beyond column Z or
            ' row 300 keep Excel's defaults.
            .Range("a1:z300").Cells.Font.Name = "굴림"
            .Range("a1:z300").Cells.Font.Size = 9
            .Range("a1:z300").Cells.RowHeight = 16.5
            .Range("a1:z1").Select()
            .Range("a1:z1").Font.Color = RGB(255, 0, 0)
            .Range("a1:z1").Font.Bold = True
            For jc = 1 To g_Label.ColumnCount
                ' Grid columns are zero-based while Excel Cells and Columns are one-based, hence
                ' jc - 1.
                .Cells(1, jc) = g_Label.Columns(jc - 1).HeaderText
                ' The grid width in pixels divided by 7 gives the Excel width in characters; for
                ' example, 70 px becomes 10.
                .Columns(jc).ColumnWidth = g_Label.Columns(jc - 1).Width / 7
                ' The grid column's .NET format string is passed as-is as the Excel local number
                ' format.
                .Columns(jc).NumberFormatLocal = g_Label.Columns(jc - 1).DefaultCellStyle.Format
            Next
            For jr = 1 To g_Label.RowCount
                For jc = 1 To g_Label.ColumnCount
                    ' The grid indexer takes (column, row), and data lands one row below the
                    ' header.
                    .Cells(jr + 1, jc) = g_Label(jc - 1, jr - 1).Value
                Next
            Next

        End With
    End Sub

    ''' <summary>
    ''' Does the same as B_excel_label_Click, but for the G_Nutri grid.
    ''' </summary>
    Private Sub B_Excel_Nutrtion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ja As New Excel.Application
        Dim jw As Excel.Workbook = ja.Workbooks.Add
        Dim js As Excel.Worksheet = jw.Worksheets(1)
        Dim jr, jc As Int16

        ja.Visible = True
        With js
            .Range("a1:z300").Cells.Font.Name = "굴림"
            .Range("a1:z300").Cells.Font.Size = 9
            .Range("a1:z300").Cells.RowHeight = 16.5
            .Range("a1:z1").Select()
            .Range("a1:z1").Font.Color = RGB(255, 0, 0)
            .Range("a1:z1").Font.Bold = True
            For jc = 1 To G_Nutri.ColumnCount
                .Cells(1, jc) = G_Nutri.Columns(jc - 1).HeaderText
                .Columns(jc).ColumnWidth = G_Nutri.Columns(jc - 1).Width / 7
                .Columns(jc).NumberFormatLocal = G_Nutri.Columns(jc - 1).DefaultCellStyle.Format
            Next
            For jr = 1 To G_Nutri.RowCount
                For jc = 1 To G_Nutri.ColumnCount
                    .Cells(jr + 1, jc) = G_Nutri(jc - 1, jr - 1).Value
                Next
            Next

        End With
    End Sub

   
    Private Sub g_Label_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles g_Label.DoubleClick
        Won.Show()
    End Sub

    ''' <summary>
    ''' When Enter is pressed with a positive value, every mix amount is scaled so the total equals
    ''' the typed value. For example, with P_wt 200 and an input of 500, rvalue is 2.5 and each M_Wt
    ''' is multiplied by 2.5. When Md_Vol is 1, volumes (P_vol, M_Vol) are used instead of weights.
    ''' </summary>
    Private Sub T_pwt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_pwt.KeyPress
        Dim rvalue, pwt As Single
        Dim i As Int16

        pwt = Val(T_pwt.Text)
        If e.KeyChar = Chr(13) And pwt > 0 Then
            If Md_Vol = 1 Then rvalue = pwt / P_vol Else rvalue = pwt / P_wt
            For i = 1 To P_mixNo
                If Md_Vol = 1 Then M_Vol(i) *= rvalue Else M_Wt(i) *= rvalue
            Next
            ' Semi-product amounts are scaled too, at index 1 of W_Qu_X for volume and index 4 for
            ' weight.
            If P_Semi > 0 Then
                For i = 1 To P_Semi
                    If Md_Vol = 1 Then W_Qu_X(31, 1, i) *= rvalue Else W_Qu_X(31, 4, i) *= rvalue
                Next
            End If
            ' The mix display is refreshed first, then Calc_Spec recomputes the spec, and only
            ' then is the analysis redrawn from it.
            Dis_P_Mixspec()
            Calc_Spec()
            Dis_P_Anal_CPR()
        End If

    End Sub

    ''' <summary>
    ''' Restores items 1–14, 19 and 20 from Txt_Keep; items 15–18 keep the current product's values.
    ''' </summary>
    Private Sub B_pinfo_paste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_pinfo_paste.Click
        For i = 1 To 14
            Txt_Huga(i) = Txt_Keep(i)
        Next
        Txt_Huga(19) = Txt_Keep(19)
        Txt_Huga(20) = Txt_Keep(20)

        ' The parsed arrays are cleared first so entries from the previous product do not linger.
        For i = 1 To 20
            pWwT(i) = ""
            pWwR(i) = ""
            pWwM(i) = ""
        Next
        Dim stx(), bit() As String
        Dim lev As Integer
        Dim chk(), stz() As String

        MultiText = (Txt_Huga(19))

        ' Item 19 holds records separated by "|", with fields inside a record separated by
        ' ChrW(31). Each ChrW(31) is turned into "|" and split, and the first three fields fill
        ' pWwT, pWwR and pWwM at index lev, starting from 0. Records of three characters or fewer
        ' are skipped and stay empty.
        If Len(MultiText) > 2 Then
            bit = Split(MultiText, "|")
            For lev = 0 To bit.Length - 1
                
                If Len(bit(lev)) > 3 Then
                    bit(lev) = Replace(bit(lev), ChrW(31), "|")
                    stz = Split(bit(lev), "|")
                    If stz.Length > -1 Then pWwT(lev) = stz(0)
                    If stz.Length > 1 Then pWwR(lev) = stz(1)
                    If stz.Length > 2 Then pWwM(lev) = stz(2)
                End If
            Next
        End If

        For i = 1 To 10
            F_Fac(i) = ""
            F_Line(i) = ""
            F_Capa(i) = ""
            F_Add(i) = ""
        Next

        MultiText = (Txt_Huga(20))
        ' Item 20 is parsed the same way but must be longer than 10 characters, and its first four
        ' fields fill F_Fac, F_Line, F_Capa and F_Add.
        If Len(MultiText) > 10 Then
            stx = Split(MultiText, "|")
            For lev = 0 To stx.Length - 1
              
                If Len(stx(lev)) > 3 Then
                    stx(lev) = Replace(stx(lev), ChrW(31), "|")
                    chk = Split(stx(lev), "|")
                    If chk.Length > -1 Then F_Fac(lev) = chk(0)
                    If chk.Length > 1 Then F_Line(lev) = chk(1)
                    If chk.Length > 2 Then F_Capa(lev) = chk(2)
                    If chk.Length > 3 Then F_Add(lev) = chk(3)
                End If
            Next
        End If
        ' Redraws the product info from the restored and parsed arrays.
        Dis_Pinfo()
    End Sub

    ''' <summary>
    ''' Saves all 20 items so that the paste handler can apply them to another product.
    ''' </summary>
    Private Sub B_pInfo_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_pInfo_Copy.Click
        Dim i As Int16
        For i = 1 To 20
            Txt_Keep(i) = Txt_Huga(i)
        Next
    End Sub


    Private Sub 제품2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 제품2ToolStripMenuItem.Click
        Product2.Show()
    End Sub


    Private Sub B_10class_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_10class.Click
        Dis_P20(40)
    End Sub

    Private Sub B_10pro_ing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_10pro_ing.Click
        Dis_P20(50)
    End Sub


    Private Sub B_recipedelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_recipedelete.Click
        Delete_Sel_Now()
    End Sub

    ''' <summary>
    ''' Md_Anal picks which analysis view Dis_P_Anal_CPR draws; each view button sets 1, 2 or 3 and
    ''' redraws.
    ''' </summary>
    Private Sub Rb_view2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rb_view2.Click
        Md_Anal = 2
        Dis_P_Anal_CPR()
    End Sub

    Private Sub RB_view3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_view3.Click
        Md_Anal = 3
        Dis_P_Anal_CPR()
    End Sub

    Private Sub Rb_view1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rb_view1.Click
        Md_Anal = 1
        Dis_P_Anal_CPR()
    End Sub

    Private Sub B_label_fac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_label_fac.Click
        label_fac.Show()
    End Sub

    Private Sub B_label_lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_label_lab.Click
        label_lab.Show()
    End Sub

  
End Class
