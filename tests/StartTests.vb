' The program starts logged out, logs in, and builds every form it opens.
Public Class StartTests
    <Fact> Public Sub MainWindowStartsLoggedOut()
        Dim f = Forms.product
        f.Show()
        Application.DoEvents()
        Check(Not Part(f, "Left_Main").Visible AndAlso Not f.Right_Main.Visible, "panes hidden")
        Check(Not f.Menu_Top.Enabled, "menu disabled")
        Check(f.T_Sabun.Visible AndAlso f.Passin.Visible, "login boxes shown")
    End Sub

    <Fact> Public Sub FormsWithResourcesOpen()
        LogIn()
        For Each f As Form In New Form() {Forms.Print, Forms.Product2, Forms.User, Forms.Won, Forms.label_fac, Forms.label_lab, Forms.mySet}
            Check(f.Controls.Count > 0, f.Name & " built")
        Next
    End Sub
End Class
