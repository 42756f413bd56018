Public Class StartTests
    Inherits ProgramTest

    <Fact>
    Public Sub StartShowsDefaultGroupsEmptyGridAndKeyState()
        Dim frm As frmMain = Start()
        Assert.True(frm.lblWarning.Visible)
        Assert.Equal("Master password not set!", frm.lblWarning.Text)
        Assert.Equal({"Show all", "Web", "FTP", "Emails", "Personal"}, frm.lvGroups.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        Assert.Equal(0, frm.DGrid1.Rows.Count)
        ' The licence check stays in force: with no key it gives -1, and the title says so.
        Assert.Equal(-1, KeyValidFor())
        Assert.Equal("SimplePasswords - Rev. " & GetType(frmMain).Assembly.GetName().Version.ToString() & " / Key valid for next -1 days", frm.Text)
        Assert.True(IO.File.Exists("SPSettings.xml") AndAlso IO.File.Exists("SPKey.xml"))
    End Sub

End Class
