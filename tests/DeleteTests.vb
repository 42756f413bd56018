''' <summary>
''' Deletes entries through the menu and through the Delete key. No keeps all three entries; Yes
''' removes only the current row, from SPData.xml and from the grid.
''' </summary>
Public Class DeleteTests
    Inherits ProgramTest

    <Fact>
    Public Sub OnlyTheChosenEntryLeavesAfterYes()
        Dim frm As frmMain = Start()
        SetMasterPass("s3cret")
        AddEntry("a.example", "alice", "pw1", "Web")
        AddEntry("b.example", "bob", "pw2", "Web")
        AddEntry("c.example", "carol", "pw3", "Web")
        Dim seen As New List(Of String)

        frm.DGrid1.CurrentCell = frm.DGrid1.Rows(1).Cells(0)
        AnswerBox(False, seen)
        frm.mnuDelete.PerformClick()
        Assert.Equal({"a.example", "b.example", "c.example"}, ReadEntries("s3cret").Select(Function(e) e(0)))
        AnswerBox(True, seen)
        frm.mnuDelete.PerformClick()
        Assert.Equal({"a.example", "c.example"}, ReadEntries("s3cret").Select(Function(e) e(0)))

        frm.DGrid1.CurrentCell = frm.DGrid1.Rows(1).Cells(0)
        AnswerBox(True, seen)
        ' The key path raises both KeyDown and KeyUp on the grid, and the queued Yes answers the
        ' confirmation box.
        Raise(frm.DGrid1, "OnKeyDown", New KeyEventArgs(Keys.Delete))
        Raise(frm.DGrid1, "OnKeyUp", New KeyEventArgs(Keys.Delete))
        Assert.Equal({"a.example"}, ReadEntries("s3cret").Select(Function(e) e(0)))
        Assert.Equal({"a.example|Web|alice|pw1"}, GridRows())
        ' The last confirmation shows the deleted entry's description on its second line.
        Assert.Equal("Delete|Delete entry?" & vbCrLf & "c.example", seen.Last())
    End Sub

End Class
