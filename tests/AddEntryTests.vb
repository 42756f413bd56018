Imports System.IO

''' <summary>
''' Adds entries through the new-entry form and checks both the grid and SPData.xml. Entries appear
''' at once and are stored encrypted. A missing master password, an empty description or a damaged
''' data file leaves the file and the grid unchanged.
''' </summary>
Public Class AddEntryTests
    Inherits ProgramTest

    <Fact>
    Public Sub EntriesAreStoredEncryptedAndShownAtOnce()
        Dim frm As frmMain = Start()
        SetMasterPass("s3cret")
        AddEntry("https://mail.example.org", "alice", "pw1", "Emails", "naïve note")
        Assert.Equal({"https://mail.example.org|Emails|alice|pw1"}, GridRows())
        ' The second entry is opened from the menu item rather than the toolbar button, so both
        ' openers are exercised.
        AddEntry("ftp.example.net", "bob", "pw2", "FTP", "note two", frm.mnuAddNew)
        Assert.Equal({"https://mail.example.org|Emails|alice|pw1", "ftp.example.net|FTP|bob|pw2"}, GridRows())

        Assert.Equal({"https://mail.example.org", "alice", "pw1", "naïve note", "Emails"}, ReadEntries("s3cret")(0))
        Dim stored As String = File.ReadAllText("SPData.xml")
        ' None of the plain field values may appear in the file, which shows every field is
        ' written encrypted.
        For Each plain As String In {"example", "alice", "pw1", "note", "Emails", "bob", "FTP"}
            Assert.DoesNotContain(plain, stored)
        Next
    End Sub

    <Fact>
    Public Sub NoMasterPasswordEmptyDescriptionOrDamagedFileAddsNothing()
        Dim frm As frmMain = Start()
        Dim seen As New List(Of String)
        AnswerBox(True, seen)
        frm.TSbtnAdd.PerformClick()
        Assert.Equal({"SimplePasswords|You cannot add new entry without master password set!"}, seen)

        SetMasterPass("s3cret")
        ' Only the user is filled, so Add runs with an empty description; the form must stay open,
        ' which is read from Visible before Cancel closes it.
        Dim stayedOpen As Boolean
        WhenShown(Of frmNewEntry)(Sub(f)
                                      f.txtUser.Text = "alice"
                                      f.TSbtnAdd.PerformClick()
                                      stayedOpen = f.Visible
                                      f.TSbtnCancel.PerformClick()
                                  End Sub)
        frm.TSbtnAdd.PerformClick()
        Assert.True(stayedOpen)
        Assert.False(File.Exists("SPData.xml"))
        Assert.Empty(GridRows())

        AddEntry("a.example", "alice", "pw1", "Web")
        ' Cutting the file to its first 100 characters damages it; the add that follows must leave
        ' exactly these characters in place.
        Dim damaged As String = File.ReadAllText("SPData.xml").Substring(0, 100)
        File.WriteAllText("SPData.xml", damaged)
        WhenShown(Of frmNewEntry)(Sub(f)
                                      f.txtDescription.Text = "b.example"
                                      f.TSbtnAdd.PerformClick()
                                      f.TSbtnCancel.PerformClick()
                                  End Sub)
        ' The queued answer takes the message box the program shows for the damaged file; Dispose
        ' fails if that box never appears.
        AnswerBox(True)
        frm.TSbtnAdd.PerformClick()
        Assert.Equal(damaged, File.ReadAllText("SPData.xml"))
    End Sub

End Class
