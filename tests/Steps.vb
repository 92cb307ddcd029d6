' Steps a user takes, done through the program's own forms as the program reaches them
' (its default instances, My.Forms).
Imports System.Reflection
Imports Mono.Data.Sqlite

Friend Module Steps
    Public Function Forms() As WindowsApplication1.My.MyProject.MyForms
        Return WindowsApplication1.My.MyProject.Forms
    End Function

    ''' <summary>Types text into a box key by key: KeyPress first, then the character, as a keyboard does.</summary>
    Public Sub Type(ByVal box As Control, ByVal text As String)
        Dim onKey = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each c In text
            Dim e As New KeyPressEventArgs(c)
            onKey.Invoke(box, New Object() {e})
            If Not e.Handled AndAlso c <> vbCr Then box.Text &= c
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>Starts the main window and logs in with the seeded user.</summary>
    Public Function LogIn() As WindowsApplication1.product
        Dim f = Forms.product
        f.Show()
        Application.DoEvents()
        Type(f.T_Sabun, "admin")
        Type(f.Passin, "1234")
        Return f
    End Function

    ''' <summary>Pumps events until ok holds, at most 5 s.</summary>
    Public Sub WaitFor(ByVal ok As Func(Of Boolean))
        Dim t = Now.AddSeconds(5)
        Do Until ok() OrElse Now > t
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Waits until the window manager has made the form active, so its Activated handler has run.</summary>
    Public Function Active(Of T As Form)(ByVal f As T) As T
        WaitFor(Function() Form.ActiveForm Is f)
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>A control the form keeps Private, by name.</summary>
    Public Function Part(ByVal form As Object, ByVal name As String) As Object
        Return form.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form, Nothing)
    End Function

    ''' <summary>Raises a control's protected On... method, as the user's click or edit does.</summary>
    Public Sub Raise(ByVal c As Object, ByVal name As String, ByVal e As EventArgs)
        c.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(c, New Object() {e})
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks item i of a list.</summary>
    Public Sub ClickItem(ByVal lv As ListView, ByVal i As Integer)
        Dim r = lv.Items(i).Bounds
        Raise(lv, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, r.X + 2, r.Y + r.Height \ 2, 0))
    End Sub

    ''' <summary>Types a value into a grid cell and ends the edit.</summary>
    Public Sub Edit(ByVal g As DataGridView, ByVal col As Integer, ByVal row As Integer, ByVal v As String)
        g.CurrentCell = g(col, row)
        g(col, row).Value = v
        Raise(g, "OnCellEndEdit", New DataGridViewCellEventArgs(col, row))
    End Sub

    ''' <summary>Logs in and opens the first recent product (the seeded A10001).</summary>
    Public Function Open() As WindowsApplication1.product
        Dim f = LogIn()
        ClickItem(f.L_Product, 0)
        Return f
    End Function

    ''' <summary>Runs SQL on c:\Frims\leaf.mdb of the run folder, values bound to @p0, @p1, ..., and gives
    ''' the first value it returns. WAL, as the Jet stand-in opens the files: else opening waits on the
    ''' program's open readers.</summary>
    Public Function Db(ByVal leaf As String, ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using cn As New SqliteConnection("Data Source=c:\Frims\" & leaf & ".mdb;Journal Mode=WAL"), cm As New SqliteCommand(sql, cn)
            cn.Open()
            For i = 0 To values.Length - 1
                cm.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cm.ExecuteScalar()
        End Using
    End Function

    Public Sub Check(ByVal ok As Boolean, ByVal what As String)
        If Not ok Then Throw New Exception(what)
    End Sub

    Public Sub Same(ByVal expected As Object, ByVal actual As Object, ByVal what As String)
        If Not Object.Equals(expected, actual) AndAlso CStr(expected) <> CStr(actual) Then
            Throw New Exception(what & ": expected " & CStr(expected) & ", got " & CStr(actual))
        End If
    End Sub
End Module
