' The program starts logged out.
Public Class StartTests
    <Fact> Public Sub MainWindowStartsLoggedOut()
        Dim f = Forms.product
        f.Show()
        Application.DoEvents()
        Check(Not Part(f, "Left_Main").Visible AndAlso Not f.Right_Main.Visible, "panes hidden")
        Check(Not f.Menu_Top.Enabled, "menu disabled")
        Check(f.T_Sabun.Visible AndAlso f.Passin.Visible, "login boxes shown")
    End Sub
End Class
