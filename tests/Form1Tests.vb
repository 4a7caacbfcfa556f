''' <summary>
''' Drives Form1 by clicking its buttons and checks the effects through two temp files. The shared
''' constructor puts a stubs folder first on PATH, and each instance points REGISTRY and
''' EXPLORER_LOG at fresh temp files. Each test seeds the registry file, clicks a button through
''' Press, then reads the log through LogLines and compares the registry file.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' The trailing line feed matters because AnsweringNoChangesNothing compares the whole text.
    ''' </summary>
    Private Const WithArrows = "HKEY_CLASSES_ROOT\lnkfile\IsShortcut" & vbLf & "HKEY_CLASSES_ROOT\piffile\IsShortcut" & vbLf & "HKEY_CLASSES_ROOT\lnkfile\NeverShowExt" & vbLf
    Private ReadOnly registry As String = Path.GetTempFileName()
    Private ReadOnly log As String = Path.GetTempFileName()

    Shared Sub New()
        Dim stubs = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))
        ' Prepending lets commands in the stubs folder win over real ones of the same name.
        Environment.SetEnvironmentVariable("PATH", stubs & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    Public Sub New()
        ' Environment variables are process-wide, so each test's constructor repoints them before
        ' that test runs.
        Environment.SetEnvironmentVariable("REGISTRY", registry)
        Environment.SetEnvironmentVariable("EXPLORER_LOG", log)
    End Sub

    ' Clicks a button of Form1 and answers the message box it opens; returns whether one was answered.
    Private Shared Function Press(button As String, Optional answer As String = Nothing) As Boolean
        Dim answered = False
        ' Tick events come through the message loop that the modal box runs, so the handler fires
        ' while PerformClick is still blocked.
        Using form As New Form1(), timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    ' Any open form other than Form1 is taken to be the box, and its first control
                    ' whose text equals answer is clicked.
                    For Each box As Form In Application.OpenForms
                        If box IsNot form Then
                            For Each control As Control In box.Controls
                                If control.Text = answer Then
                                    ' The timer is stopped before the click so it cannot tick
                                    ' again.
                                    timer.Stop()
                                    answered = True
                                    DirectCast(control, Button).PerformClick()
                                    Return
                                End If
                            Next
                        End If
                    Next
                End Sub
            form.Show()
            timer.Start()
            ' Buttons are looked up by control name, for example "Button1".
            DirectCast(form.Controls(button), Button).PerformClick()
        End Using
        Return answered
    End Function

    ' Shell does not wait: the log is read once the stand-ins have written the given number of lines.
    Private Function LogLines(count As Integer) As String()
        Dim lines = File.ReadAllLines(log)
        Dim waited = Stopwatch.StartNew()
        ' Gives up after ten seconds and returns the short array, so the assertion reports what
        ' arrived.
        While lines.Length < count AndAlso waited.Elapsed.TotalSeconds < 10
            Threading.Thread.Sleep(100)
            lines = File.ReadAllLines(log)
        End While
        Return lines
    End Function

    <Fact>
    Public Sub AboutShowsAMessageBox()
        Assert.True(Press("Button3", "OK"))
    End Sub

    <Fact>
    Public Sub RemoveDeletesTheArrowAndRestartsExplorer()
        File.WriteAllText(registry, WithArrows)
        Assert.True(Press("Button1", "Yes"))
        Assert.Equal({"taskkill /f /im explorer.exe", "explorer.exe"}, LogLines(2))
        Assert.Equal({"HKEY_CLASSES_ROOT\lnkfile\NeverShowExt"}, File.ReadAllLines(registry))
    End Sub

    <Fact>
    Public Sub RestoreAddsTheArrowAndRestartsExplorer()
        File.WriteAllText(registry, "")
        Assert.True(Press("Button2", "Yes"))
        Assert.Equal({"taskkill /f /im explorer.exe", "explorer.exe"}, LogLines(2))
        Assert.Equal({"HKEY_CLASSES_ROOT\lnkfile\IsShortcut", "HKEY_CLASSES_ROOT\piffile\IsShortcut"}, File.ReadAllLines(registry))
    End Sub

    <Fact>
    Public Sub AnsweringNoChangesNothing()
        File.WriteAllText(registry, WithArrows)
        Assert.True(Press("Button1", "No"))
        Assert.True(Press("Button2", "No"))
        ' With nothing expected to appear, a fixed wait lets any stray command reach the log.
        Threading.Thread.Sleep(2000)
        Assert.Empty(File.ReadAllLines(log))
        Assert.Equal(WithArrows, File.ReadAllText(registry))
    End Sub

    <Fact>
    Public Sub ContactHandsTheChatLinkToExplorer()
        ' No answer is given, so the result is ignored.
        Press("Button4")
        Assert.Equal({"explorer http://tencent://Message/?Uin="}, LogLines(1))
    End Sub
End Class
