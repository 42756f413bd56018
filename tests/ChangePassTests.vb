''' <summary>
''' Drives the change-password dialog, reached from the master password form. A successful change
''' re-encrypts the current password's entries under the new one. A wrong current password or a
''' mismatched confirmation leaves both the file and the password alone.
''' </summary>
Public Class ChangePassTests
    Inherits ProgramTest

    ''' <summary>Master pass, Change, fill the three boxes and Accept, as a user changes the master password.</summary>
    Private Sub ChangePass(ByVal current As String, ByVal newPass As String, ByVal confirm As String, ByVal seen As List(Of String), Optional ByVal accepted As Boolean = True)
        ' Answers are queued in the order the modal forms appear: the change form's answer from
        ' inside the password form's answer, just before the button that opens it, and the message
        ' box answer just before Accept.
        WhenShown(Of frmPass)(Sub(p)
                                  WhenShown(Of frmChangePass)(Sub(c)
                                                                  c.txtPass1.Text = current
                                                                  c.txtPass2.Text = newPass
                                                                  c.txtPassCheck.Text = confirm
                                                                  AnswerBox(True, seen)
                                                                  c.TSbtnAccept.PerformClick()
                                                                  ' When the change is expected to fail, both forms
                                                                  ' are left by Cancel instead of Accept.
                                                                  If Not accepted Then c.TSbtnCancel.PerformClick()
                                                              End Sub)
                                  p.btnChangePass.PerformClick()
                                  If accepted Then p.TSbtnAccept.PerformClick() Else p.TSbtnCancel.PerformClick()
                              End Sub)
        Main.TSbtnMasterPass.PerformClick()
    End Sub

    <Fact>
    Public Sub ChangeReEncryptsEveryFieldOfTheOldPasswordsEntries()
        Start()
        SetMasterPass("other")
        AddEntry("third", "carol", "pw3", "Web", "note three")
        SetMasterPass("s3cret")
        AddEntry("https://mail.example.org", "alice", "pw1", "Emails", "note one")
        AddEntry("ftp.example.net", "bob", "pw2", "FTP", "note two")
        ' The entry written under the other password is kept as its raw stored row; s3cret cannot
        ' read it, and it must come through the change byte for byte.
        Dim third As Object() = ReadXMLFile("SPData.xml").Tables("Passes").Rows(0).ItemArray
        Dim seen As New List(Of String)

        ChangePass("s3cret", "n3w", "n3w", seen)

        Assert.Equal({"SimplePasswords|Master password changed."}, seen)
        Assert.Equal("n3w", MasterPass)
        Dim entries As List(Of String()) = ReadEntries("n3w")
        Assert.Equal({"https://mail.example.org", "alice", "pw1", "note one", "Emails"}, entries(1))
        Assert.Equal({"ftp.example.net", "bob", "pw2", "note two", "FTP"}, entries(2))
        Assert.Equal(third, ReadXMLFile("SPData.xml").Tables("Passes").Rows(0).ItemArray)
        ' The notes box must show the decrypted notes after the re-encryption.
        Assert.Equal("note one", Main.txtNotes.Text)
    End Sub

    <Fact>
    Public Sub WrongCurrentPasswordOrDifferingConfirmationChangeNothing()
        Start()
        SetMasterPass("s3cret")
        AddEntry("https://mail.example.org", "alice", "pw1", "Emails", "note one")
        Dim before As String = IO.File.ReadAllText("SPData.xml")
        Dim seen As New List(Of String)

        ChangePass("wrong", "n3w", "n3w", seen, False)
        ChangePass("s3cret", "n3w", "n3x", seen, False)

        Assert.Equal({"SimplePasswords|Master password not set or incorrect!", "SimplePasswords|Password and confirmation password does not match!"}, seen)
        Assert.Equal(before, IO.File.ReadAllText("SPData.xml"))
        Assert.Equal("s3cret", MasterPass)
    End Sub

End Class
