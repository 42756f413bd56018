''' <summary>
''' Adds two entries in different groups. Checks that the list shows both, then only the FTP entry
''' once its group is selected, with that entry's notes shown.
''' </summary>
Public Class EntryListTests
    Inherits ProgramTest

    <Fact>
    Public Sub TwoEntriesListUnderShowAllAndTheirGroup()
        Dim frm As frmMain = Start()
        SetMasterPass("s3cret")
        AddEntry("https://mail.example.org", "alice", "pw1", "Emails")
        AddEntry("ftp.example.net", "bob", "pw2", "FTP", "port 21")
        Assert.Equal({"https://mail.example.org|Emails|alice|pw1", "ftp.example.net|FTP|bob|pw2"}, GridRows())

        frm.lvGroups.Items("FTP").Selected = True
        Assert.Equal({"ftp.example.net|FTP|bob|pw2"}, GridRows())
        Assert.Equal("port 21", frm.txtNotes.Text)
    End Sub

End Class
