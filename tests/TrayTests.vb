Imports System.IO

Public Class TrayTests
    Inherits ProgramTest

    <Fact>
    Public Sub MinimizedTheProgramShowsInTheTrayAndRestoresWithoutStartingOver()
        Dim frm As frmMain = Start()
        SetMasterPass("s3cret", True)
        AddEntry("https://mail.example.org", "alice", "pw1", "Emails")
        ' Only a window manager minimizes a window; openbox stands in for the desktop's.
        Dim ready As String = Path.Combine(WorkDir, "wm")
        Using wm As Process = Process.Start("openbox", "--startup ""touch " & ready & """")
            Try
                WaitFor(Function() File.Exists(ready))
                frm.WindowState = FormWindowState.Minimized
                Application.DoEvents()
                Assert.True(frm.NI1.Visible)
                Assert.NotNull(frm.NI1.Icon)

                ' Mono raises Load again when ShowInTaskbar changes; the start must not run again.
                frm.mnubtnRestore.PerformClick()
                Application.DoEvents()
                Assert.Equal(FormWindowState.Normal, frm.WindowState)
                Assert.False(frm.NI1.Visible)
                Assert.Equal({"https://mail.example.org|Emails|alice|pw1"}, GridRows())
            Finally
                wm.Kill()
            End Try
        End Using
    End Sub

End Class
