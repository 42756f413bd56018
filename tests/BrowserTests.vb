Imports System.IO

Public Class BrowserTests
    Inherits ProgramTest

    <Fact>
    Public Sub RunInBrowserHandsTheDescriptionToTheDesktopsOpener()
        Dim frm As frmMain = Start()
        SetMasterPass("s3cret")
        AddEntry("https://mail.example.org/?a=1&b=2", "alice", "pw1", "Emails")
        Dim bin As String = Path.Combine(WorkDir, "bin")
        Directory.CreateDirectory(bin)
        Dim opened As String = Path.Combine(WorkDir, "opened.txt")
        ' The URL's ? and & must arrive intact as the script's first argument.
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > '" & opened & "'" & vbLf)
        Process.Start("/bin/chmod", "+x " & Path.Combine(bin, "xdg-open")).WaitForExit()
        Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
        Try
            Environment.SetEnvironmentVariable("PATH", bin & Path.PathSeparator & oldPath)
            ClickDescription(0, MouseButtons.Right)
            Assert.True(frm.mnuRunInBrowser.Enabled)
            frm.mnuRunInBrowser.PerformClick()
            ' The opener runs as a separate process, so the test polls until the file ends with
            ' the line end that echo writes.
            WaitFor(Function() File.Exists(opened) AndAlso File.ReadAllText(opened).EndsWith(vbLf))
            Assert.Equal("https://mail.example.org/?a=1&b=2" & vbLf, File.ReadAllText(opened))

            ' With PATH holding only the work directory, no xdg-open is found, so the same menu
            ' item must report an invalid link.
            Environment.SetEnvironmentVariable("PATH", WorkDir)
            Dim seen As New List(Of String)
            AnswerBox(True, seen)
            frm.mnuRunInBrowser.PerformClick()
            Assert.Equal({"SimplePasswords|Not a valid link!"}, seen)
        Finally
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
    End Sub

End Class
