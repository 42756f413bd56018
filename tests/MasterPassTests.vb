Imports System.IO

''' <summary>
''' Sets the master password through its dialog and follows the saved-password path: stored
''' encrypted in SPSettings.xml, offered at the next start, declined to leave no password, and
''' removed when set without the box checked. Mismatched boxes change nothing.
''' </summary>
Public Class MasterPassTests
    Inherits ProgramTest

    <Fact>
    Public Sub SavedPasswordIsStoredEncryptedAndOfferedAtTheNextStart()
        Dim frm As frmMain = Start()
        SetMasterPass("s3cret", True)
        AddEntry("https://mail.example.org", "alice", "pw1", "Emails")
        Assert.Equal("s3cret", MasterPass)
        Assert.False(frm.lblWarning.Visible)
        ' The stored value decrypts with CheckPassString as the key, not with the master password
        ' itself.
        Assert.Equal("s3cret", DecryptTripleDES(XMLSettings.GetSettings("MasterPass", "MasterPass", "", GetType(String)), CheckPassString))
        Assert.DoesNotContain("s3cret", File.ReadAllText("SPSettings.xml"))

        Dim seen As New List(Of String)
        AnswerBox(True, seen)
        frm = Restart()
        Assert.Equal({"SimplePasswords|Load saved password?"}, seen)
        Assert.Equal("s3cret", MasterPass)
        Assert.Equal({"https://mail.example.org|Emails|alice|pw1"}, GridRows())

        ' Answering No to the offer leaves no master password, so the warning shows and no entries
        ' are listed.
        AnswerBox(False)
        frm = Restart()
        Assert.Equal("", MasterPass)
        Assert.True(frm.lblWarning.Visible)
        Assert.Empty(GridRows())

        ' Unchecked, the stored password is removed: the next start asks nothing.
        SetMasterPass("s3cret", False)
        Assert.Equal({"https://mail.example.org|Emails|alice|pw1"}, GridRows())
        frm = Restart()
        Assert.True(frm.lblWarning.Visible)
    End Sub

    <Fact>
    Public Sub DifferentBoxesKeepTheDialogOpenAndChangeNothing()
        Dim frm As frmMain = Start()
        Dim stayed As Boolean
        WhenShown(Of frmPass)(Sub(f)
                                  f.txtPass1.Text = "s3cret"
                                  f.txtPass2.Text = "s3cres"
                                  ' Whatever form the mismatch raises is simply closed; a queued
                                  ' Form answer matches any modal form.
                                  WhenShown(Of Form)(Sub(box) box.Close())
                                  f.TSbtnAccept.PerformClick()
                                  stayed = f.Visible
                                  f.TSbtnCancel.PerformClick()
                              End Sub)
        frm.TSbtnMasterPass.PerformClick()
        Assert.True(stayed)
        Assert.Equal("", MasterPass)
        Assert.True(frm.lblWarning.Visible)
    End Sub

End Class
