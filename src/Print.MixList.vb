' Builds the row labels, line spacing and page title for printing a recipe, either for one recipe
' or, when the combined-mix box is checked, for all mixes and incoming products merged into slot
' 30. In the merged case, Read_Won and Calc_Recipe load each recipe, and its rows are appended as
' a header, ingredient rows, a total row and a blank spacer. Each load refills shared
' per-ingredient arrays such as Cw_TotS, so their values are buffered and written back after the
' loop.
Imports Excel = Microsoft.Office.Interop.Excel   ' excel


Partial Public Class Print
    Public Sub CK_Title(ByVal sX As Short)
        Dim ary(10, 201) As Single
        Dim ary2(10, 201) As String
        Dim i, iX, nNo, lX, NoM As Integer
        Dim Tx As String
        Dim nX As Short

        If CK_inmix.Checked = True Then
            'append inc
            sX = 30
            i = 0
            M_rNo(sX) = M_rNo(1)

            For jJ = 1 To 6 '20100215 
                W_Qu_X(sX, jJ, 201) = 0
            Next
            For n = 1 To P_mixNo + P_IncPro
                i = i + 1
                If n > P_mixNo Then    '2010-01-14
                    ' Incoming products are loaded from slot 10 plus their offset. With P_mixNo =
                    ' 2, n = 3 gives nNo = 11 and the name P_IncName(1).
                    nNo = 10 + n - P_mixNo
                    w_nameCB(i) = "<<" & P_IncName(n - P_mixNo) & ">>"
                Else
                    nNo = n
                    w_nameCB(i) = "<<" & M_Name(nNo) & ">>"
                End If

                Cw_Ratio(sX, i) = 0
                Cw_Cost(sX, i) = 0
                For jJ = 1 To 10
                    ary(jJ, i) = 0
                Next
                For jJ = 1 To 10
                    ary2(jJ, i) = ""
                Next
                ' nX carries nNo as a Short into each call, and nNo is reloaded from it afterward.
                nX = nNo : Read_Won(nX) : nNo = nX
                nX = nNo : Calc_Recipe(nX) : nNo = nX
                NoM = M_wonNo(nNo)
                For iX = 1 To NoM
                    i = i + 1
                    ' Comments shorter than two characters are cleared. A name gets the comment
                    ' suffix only when the comment is longer. Rows with code 300000 show only
                    ' their comment.
                    If Len(W_Cmt(nNo, iX)) < 2 Then W_Cmt(nNo, iX) = ""
                    If W_Code(nNo, iX) = "300000" Then
                        w_nameCB(i) = W_Cmt(nNo, iX)
                    Else
                        w_nameCB(i) = W_Name2(iX)
                        If Len(W_Cmt(nNo, iX)) > 1 Then w_nameCB(i) = W_Name2(iX) & "ː" & W_Cmt(nNo, iX)
                    End If
                    W_Code(sX, i) = W_Code(nNo, iX) : W_Quan(sX, i) = W_Quan(nNo, iX)
                    For jJ = 1 To 6 '20100215 
                        W_Qu_X(sX, jJ, i) = W_Qu_X(nNo, jJ, iX)
                    Next

                    Cw_Ratio(sX, i) = Cw_Ratio(nNo, iX)
                    Cw_Cost(sX, i) = Cw_Cost(nNo, iX)
                    ' Attributes are buffered at the merged row index i, not iX, because the next
                    ' recipe's Calc_Recipe overwrites the source arrays.
                    ary(1, i) = Cw_TotS(iX) : ary(2, i) = Cw_Swet(iX) : ary(3, i) = Cw_Acid(iX)
                    ary(4, i) = Cw_MSNF(iX) : ary(5, i) = Cw_mFat(iX) : ary(6, i) = Cw_Salt(iX)
                    ary(7, i) = Cw_dens(iX) : ary(8, i) = Cw_Refl(iX) : ary(9, i) = W_Cost(iX)
                    ary2(1, i) = W_ERPc(iX) : ary2(2, i) = W_Spec(iX) : ary2(3, i) = W_Suppl(iX)

                Next
                ' Totals come from index 201 of the recipe's arrays. A mix with 3 ingredients
                ' fills header 1, ingredients 2 to 4, total 5 and blank 6.
                i = i + 1 : w_nameCB(i) = "== 합 계 ==" '2009-12-11 
                For jJ = 1 To 6 '20100215 
                    W_Qu_X(sX, jJ, i) = W_Qu_X(nNo, jJ, 201)
                Next

                Cw_Ratio(sX, i) = Cw_Ratio(nNo, 201)
                Cw_Cost(sX, i) = Cw_Cost(nNo, 201)
                ary(1, i) = Cw_TotS(201) : ary(2, i) = Cw_Swet(201) : ary(3, i) = Cw_Acid(201)
                ary(4, i) = Cw_MSNF(201) : ary(5, i) = Cw_mFat(201) : ary(6, i) = Cw_Salt(201)
                ary(7, i) = Cw_dens(201) : ary(8, i) = Cw_Refl(201)

                i = i + 1 : w_nameCB(i) = "           " '2009-12-23 
                For jJ = 1 To 6 '20100215 
                    W_Qu_X(sX, jJ, i) = 0
                Next

                Cw_Ratio(sX, i) = 0 '20100512
                Cw_Cost(sX, i) = 0


            Next
            ' The count leaves out the trailing blank spacer row.
            M_wonNo(sX) = i - 1     '20100521
            ' Copies the buffered values back over the shared arrays so they line up with the
            ' merged row numbers.
            For n = 1 To i
                Cw_TotS(n) = ary(1, n) : Cw_Swet(n) = ary(2, n) : Cw_Acid(n) = ary(3, n)
                Cw_MSNF(n) = ary(4, n) : Cw_mFat(n) = ary(5, n) : Cw_Salt(n) = ary(6, n)
                Cw_dens(n) = ary(7, n) : Cw_Refl(n) = ary(8, n) : W_Cost(n) = ary(9, n)
                W_ERPc(n) = ary2(1, n) : W_Spec(n) = ary2(2, n) : W_Suppl(n) = ary2(3, n)
            Next

        Else
            Read_Won(sX)
            lX = M_wonNo(sX)

            For iX = 1 To lX
                If Len(W_Cmt(sX, iX)) < 2 Then W_Cmt(sX, iX) = ""
                If W_Code(sX, iX) = "300000" Then
                    w_nameCB(iX) = W_Cmt(sX, iX)            '2010-03-29 
                Else
                    If Len(W_Cmt(sX, iX)) > 1 Then
                        w_nameCB(iX) = W_Name2(iX) & "ː" & W_Cmt(sX, iX)  '2009-12-02  
                    Else
                        w_nameCB(iX) = W_Name2(iX)       '2009-12-02  
                    End If

                End If
            Next
        End If

        y_Spc = Val(T_linespace.Text) * Font_Size

        ' Lists of more than 39 rows get the font capped at 10 and a fixed spacing of 21.
        If M_wonNo(sX) > 39 Then
            If Font_Size > 10 Then Font_Size = 10 '20100521
            y_Spc = 21
        End If


        Recipe_Title = "실험배합표"
        Select Case Print_Obj
            Case 5 : Recipe_Title = "제품 개요"
            Case 6 : Recipe_Title = "품목 신고"
            Case 111 To 139 : Recipe_Title = "실험 배합표"
            Case 211 : Recipe_Title = "표준 배합표"
            Case 212 To 229 : Recipe_Title = "현장 배합표"
            Case 231 : Recipe_Title = "수입 원료"
            Case 232 To 239 : Recipe_Title = "원료 사용량"
                        
            Case Else : Recipe_Title = "제품 개요"

        End Select

        ' The price is put before the product name only when it exceeds 1 and Md_dollar is 0.
        Tx = "" : If P_Price > 1 And Md_dollar = 0 Then Tx = P_Price & " "   ' rate = 0 : 원가, 1 : 환차익 '20100512 
        T_2 = Tx & P_Name  '2010-02-23

    End Sub


    Private Sub docToPrint_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles docToPrint.BeginPrint
        ' Page numbering restarts with each print job.
        Pg_No = 0
    End Sub


End Class
