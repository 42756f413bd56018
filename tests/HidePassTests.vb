''' <summary>
''' Hides the user and password columns and shows the copy-button columns in their place. Buttons
''' and Ctrl+C must copy the right values, and empty values must not be copied. The hidden state
''' must survive a restart.
''' </summary>
Public Class HidePassTests
    Inherits ProgramTest

    Private Function Shown(ByVal frm As frmMain) As Boolean()
        ' Visibility of the user column, the password column and their two copy-button columns, in
        ' that order.
        Return {"User", "Password", "UserBTN", "PassBTN"}.Select(Function(c) frm.DGrid1.Columns(c).Visible).ToArray()
    End Function

    <Fact>
    Public Sub HiddenPasswordsAreCopiedByButtonAndStayHiddenAtTheNextStart()
        Dim frm As frmMain = Start()
        SetMasterPass("s3cret")
        AddEntry("a.example", "alice", "pw1", "Web")
        AddEntry("b.example", "", "pw2", "")
        frm.TSbtnHidePass.PerformClick()
        Assert.Equal("Show pass", frm.TSbtnHidePass.Text)
        Assert.Equal({False, False, True, True}, Shown(frm))

        ' Clicks are raised as cell-content clicks on row 0's button cells, the way the grid
        ' reports a button press.
        Raise(frm.DGrid1, "OnCellContentClick", New DataGridViewCellEventArgs(frm.DGrid1.Columns("PassBTN").Index, 0))
        Assert.Equal("pw1", Clipboard.GetText())
        Raise(frm.DGrid1, "OnCellContentClick", New DataGridViewCellEventArgs(frm.DGrid1.Columns("UserBTN").Index, 0))
        Assert.Equal("alice", Clipboard.GetText())
        frm.DGrid1.CurrentCell = frm.DGrid1.Rows(0).Cells("Description")
        Raise(frm.DGrid1, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.C))
        Assert.Equal("a.example", Clipboard.GetText())
        ' An empty user or group is not copied, by button or by Ctrl+C.
        Raise(frm.DGrid1, "OnCellContentClick", New DataGridViewCellEventArgs(frm.DGrid1.Columns("UserBTN").Index, 1))
        frm.DGrid1.CurrentCell = frm.DGrid1.Rows(1).Cells("Group")
        Raise(frm.DGrid1, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.C))
        ' The clipboard still holds the description copied before, so neither empty value replaced
        ' it.
        Assert.Equal("a.example", Clipboard.GetText())

        frm = Restart()
        Assert.Equal("Show pass", frm.TSbtnHidePass.Text)
        Assert.Equal({False, False, True, True}, Shown(frm))
        frm.TSbtnHidePass.PerformClick()
        Assert.Equal("Hide pass", frm.TSbtnHidePass.Text)
        Assert.Equal({True, True, False, False}, Shown(frm))
    End Sub

End Class
