Imports System.IO

Public Class AddEntryTests
    Inherits ProgramTest

    <Fact>
    Public Sub EntriesAreStoredEncryptedAndShownAtOnce()
        Dim frm As frmMain = Start()
        SetMasterPass("s3cret")
        AddEntry("https://mail.example.org", "alice", "pw1", "Emails", "note one")
        Assert.Equal({"https://mail.example.org|Emails|alice|pw1"}, GridRows())
        AddEntry("ftp.example.net", "bob", "pw2", "FTP", "note two", frm.mnuAddNew)
        Assert.Equal({"https://mail.example.org|Emails|alice|pw1", "ftp.example.net|FTP|bob|pw2"}, GridRows())

        Assert.Equal({"https://mail.example.org", "alice", "pw1", "note one", "Emails"}, ReadEntries("s3cret")(0))
        Dim stored As String = File.ReadAllText("SPData.xml")
        For Each plain As String In {"example", "alice", "pw1", "note", "Emails", "bob", "FTP"}
            Assert.DoesNotContain(plain, stored)
        Next
    End Sub

    <Fact>
    Public Sub NoMasterPasswordOrEmptyDescriptionAddsNothing()
        Dim frm As frmMain = Start()
        Dim seen As New List(Of String)
        AnswerBox(True, seen)
        frm.TSbtnAdd.PerformClick()
        Assert.Equal({"SimplePasswords|You cannot add new entry without master password set!"}, seen)

        SetMasterPass("s3cret")
        AddEntry("", "alice", "pw1", "Emails")
        Assert.False(File.Exists("SPData.xml"))
        Assert.Empty(GridRows())
    End Sub

End Class
