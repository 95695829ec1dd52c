''' <summary>
''' Runs the program as its Sub Main does, through My.Application on an STA thread with its own
''' message loop, and runs checks on that thread while the loop is idle.
''' </summary>
Friend Module ProgramRun

    Private failure As Exception
    Private pending As EventHandler

    ''' <summary>
    ''' Runs action once, on the next idle of the message loop (also a modal one); a failure is kept for Start to throw.
    ''' </summary>
    Friend Sub OnNextIdle(ByVal action As Action)
        pending = Sub()
                      RemoveHandler Application.Idle, pending
                      Try
                          action()
                      Catch ex As Exception
                          If failure Is Nothing Then failure = ex
                      End Try
                  End Sub
        AddHandler Application.Idle, pending
    End Sub

    ''' <summary>
    ''' Starts the program, hands check its shown main window, then closes the window, which ends the program.
    ''' </summary>
    Friend Sub Start(ByVal check As Action(Of frmMain))
        failure = Nothing
        Dim ui As New Thread(Sub()
                                 OnNextIdle(Sub()
                                                Dim main = Application.OpenForms.OfType(Of frmMain)().Single()
                                                Try
                                                    check(main)
                                                Finally
                                                    main.Close()
                                                End Try
                                            End Sub)
                                 Try
                                     My.Application.Run(New String() {})
                                 Catch ex As Exception
                                     failure = ex
                                 Finally
                                     RemoveHandler Application.Idle, pending
                                 End Try
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        Assert.True(ui.Join(TimeSpan.FromSeconds(60)), "the program did not end")
        If failure IsNot Nothing Then Throw New Xunit.Sdk.XunitException(failure.ToString())
    End Sub
End Module
