''' <summary>
''' Runs the program through ProgramRun and drives its forms by clicking buttons in code, checking
''' the main window, the modal About box and the On and Off buttons. Modal windows block
''' PerformClick, so each such test queues its checks with OnNextIdle before the click; they run
''' inside the modal loop and close the dialog so the click returns. Tests that need powercfg set
''' PATH through StartWithPath, and read results from a file whose path goes in POWERCFG_STATE.
''' </summary>
Public Class frmMainTests

    ''' <summary>
    ''' Resolved once, four folders above the test output directory.
    ''' </summary>
    Private Shared ReadOnly stubs As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))

    ''' <summary>
    ''' Starts the program with PATH set to path for the commands that Shell runs, then puts PATH back.
    ''' </summary>
    Private Shared Sub StartWithPath(ByVal path As String, ByVal check As Action(Of frmMain))
        ' PATH is process-wide, so the old value is kept and put back in Finally even when Start
        ' throws, leaving later tests unaffected.
        Dim original = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", path)
        Try
            ProgramRun.Start(check)
        Finally
            Environment.SetEnvironmentVariable("PATH", original)
        End Try
    End Sub

    ''' <summary>
    ''' Waits a few seconds at most for the stand-in powercfg, which Shell does not wait for, to record expected.
    ''' </summary>
    Private Shared Function RecordedState(ByVal file As String, ByVal expected As String) As String
        ' Polls up to 100 times with 100 ms sleeps, about ten seconds. It returns the last text
        ' read, so a timeout shows the actual content in the assertion.
        Dim state = ""
        For i = 1 To 100
            state = IO.File.ReadAllText(file).Trim()
            If state = expected Then Exit For
            Thread.Sleep(100)
        Next
        Return state
    End Function

    <Fact>
    Public Sub StartShowsTheMainWindow()
        ProgramRun.Start(Sub(main)
                             Assert.True(main.Visible)
                             Assert.Equal("Hibernate Switch", main.Text)
                         End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersionModallyAndOKClosesIt()
        ProgramRun.Start(Sub(main)
                             Dim about As frmAbout = Nothing
                             Dim modal As Boolean
                             ' Queued before the click, because PerformClick blocks in the About
                             ' box's modal loop until this handler clicks OK.
                             ProgramRun.OnNextIdle(Sub()
                                                       about = Application.OpenForms.OfType(Of frmAbout)().Single()
                                                       modal = about.Modal
                                                       about.cmdOK.PerformClick()
                                                   End Sub)
                             main.cmdAbout.PerformClick()
                             Assert.True(modal)
                             Assert.Equal("Hibernate Switch", about.lblName.Text)
                             ' The version comes from the assembly holding frmAbout, so the check
                             ' follows whatever version is built.
                             Assert.Equal("Version " & GetType(frmAbout).Assembly.GetName().Version.ToString(), about.lblVersion.Text)
                             Assert.False(about.Visible)
                             Assert.True(main.Visible)
                         End Sub)
    End Sub

    <Fact>
    Public Sub OnAndOffSwitchHibernationThroughPowercfg()
        ' GetTempFileName creates the file empty, so RecordedState can read it before anything is
        ' written.
        Dim state = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("POWERCFG_STATE", state)
        Try
            ' The stubs folder comes first, so its powercfg is found before any other on PATH.
            StartWithPath(stubs & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"),
                          Sub(main)
                              ' Unchecked so the window stays open for the second click and the
                              ' Visible check.
                              main.chkClose.Checked = False
                              main.cmdOn.PerformClick()
                              Assert.Equal("on", RecordedState(state, "on"))
                              main.cmdOff.PerformClick()
                              Assert.Equal("off", RecordedState(state, "off"))
                              Assert.True(main.Visible)
                          End Sub)
        Finally
            Environment.SetEnvironmentVariable("POWERCFG_STATE", Nothing)
            IO.File.Delete(state)
        End Try
    End Sub

    <Fact>
    Public Sub WithoutPowercfgTheClickShowsTheMessageAndTheWindowStays()
        ' PATH holds only the test output directory, so no powercfg is found and a modal message
        ' is expected.
        StartWithPath(AppDomain.CurrentDomain.BaseDirectory,
                      Sub(main)
                          Dim message As Form = Nothing
                          Dim modal As Boolean
                          main.chkClose.Checked = False
                          ProgramRun.OnNextIdle(Sub()
                                                    ' The only other open form must be the message;
                                                    ' closing it ends its modal loop so PerformClick
                                                    ' returns.
                                                    message = Application.OpenForms.Cast(Of Form)().Single(Function(f) f IsNot main)
                                                    modal = message.Modal
                                                    message.Close()
                                                End Sub)
                          main.cmdOn.PerformClick()
                          Assert.NotNull(message)
                          Assert.True(modal)
                          Assert.True(main.Visible)
                      End Sub)
    End Sub
End Class
