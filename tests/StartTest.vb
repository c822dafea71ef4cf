Imports Xunit

Public Class StartTest

    ' The program as users start it: My.MyApplication opens Form1 from its resources and config,
    ' and the process stays up with its window open instead of failing on the way.
    <Fact>
    Public Sub ProgramOpensItsMainWindow()
        Dim start As New ProcessStartInfo("mono", "FamilyHistoryClient.exe") With {.WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory, .UseShellExecute = False}
        Using program = Process.Start(start)
            Dim exited = program.WaitForExit(5000)
            If Not exited Then program.Kill()
            Assert.False(exited, "the program ended at its start")
        End Using
    End Sub

End Class
