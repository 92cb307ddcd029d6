' The test runner: runs every Public Sub marked <Fact> in this assembly one by one, each in a
' process of its own on fresh databases made from src/db/*.sql in a new run folder, answers the
' program's modal boxes, and closes with the line "N passed, N failed".
Imports System.IO
Imports System.Reflection
Imports Mono.Data.Sqlite

<AttributeUsage(AttributeTargets.Method)>
Public Class FactAttribute
    Inherits Attribute
End Class

Public Module Runner
    Public Root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../.."))
    Public RunDir As String = Path.Combine(Root, "tests", "run")
    ''' <summary>Texts of the modal boxes the program showed during the current test.</summary>
    Public Shown As New List(Of String)
    ''' <summary>Answers for the next modal boxes: a DialogResult, or a String typed into an InputBox.</summary>
    Public Answers As New Queue(Of Object)

    ''' <summary>Runs each test in a process of its own, as the program starts anew each time.</summary>
    Public Function Main(args As String()) As Integer
        If args.Length = 2 AndAlso args(0) = "--one" Then Return RunOne(args(1))
        Dim passed = 0, failed = 0
        For Each testClass In GetType(Runner).Assembly.GetTypes().OrderBy(Function(x) x.Name)
            For Each testMethod In testClass.GetMethods().Where(Function(x) x.GetCustomAttributes(GetType(FactAttribute), False).Length > 0)
                Dim name = testClass.Name & "." & testMethod.Name
                If args.Length > 0 AndAlso Not args.Any(Function(a) name.Contains(a)) Then Continue For
                Dim one = Process.Start(New ProcessStartInfo(Process.GetCurrentProcess().MainModule.FileName, _
                    """" & GetType(Runner).Assembly.Location & """ --one " & name) With {.UseShellExecute = False})
                one.WaitForExit()
                If one.ExitCode = 0 Then passed += 1 Else failed += 1
            Next
        Next
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0, 0, 1)
    End Function

    Private Function RunOne(ByVal name As String) As Integer
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, AddressOf AnswerModal
        closer.Start()
        Dim testClass = GetType(Runner).Assembly.GetType("Tests." & name.Split("."c)(0))
        Try
            Fresh()
            testClass.GetMethod(name.Split("."c)(1)).Invoke(Activator.CreateInstance(testClass), Nothing)
            Console.WriteLine("PASS " & name)
            Return 0
        Catch ex As Exception
            Console.WriteLine("FAIL " & name & ": " & If(ex.InnerException, ex).ToString())
            Return 1
        End Try
    End Function

    ''' <summary>Makes the run folder anew, with every database and data file the start command makes.</summary>
    Private Sub Fresh()
        Shown.Clear()
        Answers.Clear()
        Directory.SetCurrentDirectory(Path.GetTempPath())
        If Directory.Exists(RunDir) Then Directory.Delete(RunDir, True)
        Directory.CreateDirectory(RunDir)
        For Each f In Directory.GetFiles(Path.Combine(Root, "src", "db"))
            Dim leaf = Path.GetFileNameWithoutExtension(f)
            If Path.GetExtension(f) <> ".sql" Then
                File.Copy(f, Path.Combine(RunDir, If(leaf = "Frims", "c:\frims\", "c:\Frims\") & Path.GetFileName(f)))
                Continue For
            End If
            Dim target = If(leaf = "sample", "\\fileserver.example\db_intra\sample.mdb", "c:\Frims\" & leaf & ".mdb")
            Using cn As New SqliteConnection("Data Source=" & Path.Combine(RunDir, target))
                cn.Open()
                Using cm As New SqliteCommand(File.ReadAllText(f), cn)
                    cm.ExecuteNonQuery()
                End Using
            End Using
        Next
        Directory.SetCurrentDirectory(RunDir)
    End Sub

    Private Sub AnswerModal(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
            Dim msg = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Shown.Add(If(msg IsNot Nothing, CStr(msg.GetValue(f)), f.Text))
            Dim answer As Object = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
            If TypeOf answer Is String Then
                For Each box In f.Controls.OfType(Of TextBox)()
                    box.Text = CStr(answer)
                Next
                answer = DialogResult.OK
            End If
            f.DialogResult = CType(answer, DialogResult)
        Next
    End Sub
End Module
