Public Class Smoke
    <Fact> Public Sub InputBoxAnswers()
        Runner.Answers.Enqueue("abc")
        Dim got = Microsoft.VisualBasic.Interaction.InputBox("prompt", "title", "")
        If got <> "abc" Then Throw New Exception("got " & got)
        Runner.Answers.Enqueue(DialogResult.Yes)
        If MsgBox("hello", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Throw New Exception("msgbox")
        If Not Runner.Shown.Contains("hello") Then Throw New Exception(String.Join("|", Runner.Shown))
    End Sub
End Class
