' Declares part of a Windows Forms form, holding its control fields, some public and private
' working values and a print font; Dispose frees the designer's component container and then lets
' the base form finish.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Won
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents B_finduseP As System.Windows.Forms.Button
    Friend WithEvents Label_eby As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents T_edate As System.Windows.Forms.TextBox

    Public nc As Integer
    Public r As Integer
    Public ck_stop As Integer
    Public Won_Ref As Integer
    Private cts As Single
    Private cfat As Single
    Public printFont As System.Drawing.Font

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose, not from a finaliser, and only
        ' when designer components exist.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own resources are still released.
        MyBase.Dispose(disposing)
    End Sub

End Class
