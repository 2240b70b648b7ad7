Imports solvatix

''' <summary>
''' The program's jobs, run under Mono where each Windows path the code names is one file name in
''' the working folder: each test that touches files starts in a fresh empty one.
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' Makes a new empty folder with a random name under the temp path and sets it as the working
    ''' folder, so files the code writes start from nothing in every test.
    ''' </summary>
    Private Sub freshFolder()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
    End Sub

    <Fact>
    Public Sub YesShowsTheSplashAndClosesThePrompt()
        freshFolder()
        ' The default instance from My.Forms is the same one the program's own code reaches by
        ' that name.
        Dim prompt As Form1 = solvatix.My.Forms.Form1
        prompt.Show()
        prompt.Button2.PerformClick()
        Dim splash As ssolvatix = solvatix.My.Forms.ssolvatix
        Assert.True(splash.Visible)
        ' Closing a form shown with Show disposes it, so IsDisposed proves the prompt was closed,
        ' not only hidden.
        Assert.True(prompt.IsDisposed)
        splash.Close()
    End Sub

    <Fact>
    Public Sub FatalDialogShowsModuleErrorAndExplanation()
        Dim ErrForm As New faterror()
        ErrForm.modulename = "mkdir"
        ErrForm.exceperror = "Access denied"
        ErrForm.explanation = "Please check file permissions and try again."
        ' Show raises Load, which fills TextBox1 only because modulename was set first.
        ErrForm.Show()
        Assert.Contains("mkdir", ErrForm.TextBox1.Text)
        Assert.Contains("Access denied", ErrForm.TextBox1.Text)
        Assert.Contains("Please check file permissions and try again.", ErrForm.TextBox1.Text)
        ErrForm.Close()
    End Sub

    <Fact>
    Public Sub BootstrapEndsInTheFinishedWindowWithTheWholeLog()
        freshFolder()
        Dim splash As ssolvatix = solvatix.My.Forms.ssolvatix
        splash.Show()
        Dim finished As faterror = Nothing
        ' Polls for up to 30 seconds: DoEvents lets the splash's queued events run on this thread,
        ' and the first open faterror found ends the wait.
        Dim until As Date = Date.Now.AddSeconds(30)
        Do While finished Is Nothing AndAlso Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(50)
            finished = Application.OpenForms.OfType(Of faterror)().FirstOrDefault()
        Loop
        Assert.NotNull(finished)
        Assert.Equal("solvatix has finished.", finished.Label1.Text)
        Assert.Contains("Log generated", finished.TextBox1.Text)
        Assert.Contains("bstrap end time", finished.TextBox1.Text)
        Assert.True(splash.IsDisposed)
        Assert.True(IO.Directory.Exists("c:\cgui\programs\fmgrv2\lologsolvatix"))
        ' With no policy file in the fresh folder, one holding DisableChecker=false is expected.
        Assert.Equal("DisableChecker=false", IO.File.ReadAllText("c:\cgui\programs\AutomaticUpdates\policy.cgui"))
        Assert.True(IO.File.Exists("c:\cgui\inf\cat.inf"))
        Assert.True(IO.File.Exists("C:\cgui\inf\f1ops.dll"))
        finished.Close()
    End Sub

    <Fact>
    Public Sub InitFSKeepsAnExistingPolicy()
        freshFolder()
        IO.File.WriteAllText("c:\cgui\programs\AutomaticUpdates\policy.cgui", "DisableChecker=true")
        Assert.True(New ssolvatix().initFS())
        Assert.Equal("DisableChecker=true", IO.File.ReadAllText("c:\cgui\programs\AutomaticUpdates\policy.cgui"))
    End Sub

    <Fact>
    Public Sub GenlogFailsWhenTheLogCannotBeWritten()
        freshFolder()
        ' A folder at the path in logloc leaves no room for a file of that name, so genlog is
        ' expected to return False.
        IO.Directory.CreateDirectory(logloc)
        Assert.False(genlog())
    End Sub
End Class
