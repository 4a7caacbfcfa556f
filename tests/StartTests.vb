''' <summary>
''' Launches the built program under mono and checks it is still running three seconds later.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub TheProgramOpensAndKeepsRunning()
        Using program = Process.Start("mono", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "part.exe"))
            Threading.Thread.Sleep(3000)
            Assert.False(program.HasExited)
            program.Kill()
        End Using
    End Sub
End Class
