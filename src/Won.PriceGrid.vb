Partial Public Class Won
    Private Sub G_Price_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles G_Price.CellEndEdit
        With G_Price
            ' Grid rows count from 0, so adding 1 stores the first grid row in CoST row 1.
            Dim Row As Short = .CurrentCellAddress.Y + 1
            Dim Col As Short = .CurrentCellAddress.X
            Dim Value As String = .CurrentCell.Value

            Select Case Col
                Case 0
                Case 1
                Case 2
                ' Only column 4 edits are stored; columns 0 to 2 and all others change nothing.
                Case 4 : CoST(Row, 1) = Value
            End Select
        End With
        ' Runs after every edit, whatever the column.
        Dis_Cost()

    End Sub
End Class
