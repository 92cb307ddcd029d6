' Stand-in for Microsoft Excel (Microsoft.Office.Interop.Excel), a host program that can't be had here.
' Only what the export jobs call: the sheet keeps its cells as they are written, Visible = True shows
' them in a plain window, formatting calls are accepted.
Namespace Global.Microsoft.Office.Interop.Excel
    Public Class Application
        Public Workbooks As New Workbooks
        Public WriteOnly Property Visible As Boolean
            Set(v As Boolean)
                If Not v Then Exit Property
                Dim f As New Form With {.Text = "Excel", .Width = 800, .Height = 600}
                f.Controls.Add(Workbooks.Book.Sheet.Grid)
                f.Show()
            End Set
        End Property
    End Class
    Public Class Workbooks
        Public Book As Workbook
        Public Function Add() As Workbook
            Book = New Workbook
            Return Book
        End Function
    End Class
    Public Class Workbook
        Public Sheet As New Worksheet
        Public Function Worksheets(i As Object) As Worksheet
            Return Sheet
        End Function
    End Class
    Public Class Worksheet
        Public Grid As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False}
        Public Function Range(a As Object, Optional b As Object = Nothing) As Range
            Return New Range
        End Function
        Public Function Columns(c As Object) As Range
            Return New Range
        End Function
        Default Public WriteOnly Property Cells(r As Integer, c As Integer) As Object
            Set(v As Object)
                If Grid.ColumnCount < c Then Grid.ColumnCount = c
                If Grid.RowCount < r Then Grid.RowCount = r
                Grid(c - 1, r - 1).Value = v
            End Set
        End Property
    End Class
    Public Class Range
        Public Font As New Font, RowHeight, ColumnWidth, NumberFormatLocal As Object
        Public Cells As Range = Me
        Public Sub [Select]()
        End Sub
    End Class
    Public Class Font
        Public Name, Size, Color, Bold As Object
    End Class
End Namespace
