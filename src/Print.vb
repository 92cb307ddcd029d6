' Designer half of a form: it disposes the form's component container and declares its controls
' and public fields.
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Print
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skipped during finalization and when the designer created no container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents B_label_fac As System.Windows.Forms.Button
    Friend WithEvents B_Label_Lab As System.Windows.Forms.Button
    Friend WithEvents T_linePg As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label

    ''' <summary>
    ''' Both names here are Single; likewise both Py names on the later line are Integer.
    ''' </summary>
    Public SignY, SignX As Single
    Public bX3 As Integer
    Public Py, Py2 As Integer
    Public Dy As Integer
    Public Recipe_Title As String
    Public T_2 As String
    Public No_Printed As Integer
    Public Pg_No As Integer
    Public Kpx As Integer
    Public sT As Integer

End Class
