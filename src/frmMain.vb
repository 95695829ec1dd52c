''' <summary>
''' Turns Windows hibernation on or off by launching powercfg through Shell, and optionally ends the
''' application once the command has started when chkClose is checked.
''' </summary>
Public Class frmMain

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        End
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://author-blog.example")
    End Sub

    Private Sub cmdOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOn.Click
        Try
            If chkClose.Checked = True Then
                ' Shell starts powercfg and returns without waiting for it, so the End that
                ' follows can stop this program while the command is still running.
                Call Shell("powercfg /hibernate on", AppWinStyle.MinimizedFocus)
                End
            Else
                Call Shell("powercfg /hibernate on", AppWinStyle.MinimizedFocus)
            End If
        Catch ex As Exception
            ' Only an error raised while starting the command reaches this handler; powercfg's own
            ' output and exit code are never read.
            MsgBox(ex.Message)
        End Try
       
    End Sub

    Private Sub cmdOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOff.Click
        Try
            If chkClose.Checked = True Then
                ' Same flow as cmdOn_Click, but with the off argument.
                Call Shell("powercfg /hibernate off", AppWinStyle.MinimizedFocus)
                End
            Else
                Call Shell("powercfg /hibernate off", AppWinStyle.MinimizedFocus)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub cmdAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbout.Click
        ' ShowDialog blocks this form until the about window closes.
        frmAbout.ShowDialog()
    End Sub
End Class
