''' <summary>
''' Edits an entry's cells and notes in the grid and saves them by button or by Ctrl+S. Only the
''' edited entry may change in SPData.xml. Each entry keeps its own notes while the user clicks
''' between them.
''' </summary>
Public Class EditTests
    Inherits ProgramTest

    <Fact>
    Public Sub ChangesToOneEntryAreSavedByButtonAndByCtrlS()
        Dim frm As frmMain = Start()
        SetMasterPass("s3cret")
        AddEntry("https://mail.example.org", "alice", "pw1", "Emails", "note one")
        ' The same description twice: a save changes only the edited entry.
        AddEntry("https://mail.example.org", "bob", "pw2", "FTP", "note two")
        ' The second entry's raw stored row is captured, to show that saves of the first leave it
        ' byte for byte.
        Dim other As Object() = ReadXMLFile("SPData.xml").Tables("Passes").Rows(1).ItemArray

        Dim row As DataGridViewRow = frm.DGrid1.Rows(0)
        frm.DGrid1.CurrentCell = row.Cells("User")
        row.Cells("User").Value = "alice2"
        row.Cells("Password").Value = "pw9"
        row.Cells("Group").Value = "Personal"
        frm.txtNotes.Text = "note changed"
        frm.TSbtnSaveChanges.PerformClick()
        Assert.Equal({"https://mail.example.org", "alice2", "pw9", "note changed", "Personal"}, ReadEntries("s3cret")(0))
        Assert.Equal(other, ReadXMLFile("SPData.xml").Tables("Passes").Rows(1).ItemArray)

        frm.DGrid1.CurrentCell = frm.DGrid1.Rows(0).Cells("Password")
        frm.DGrid1.CurrentCell.Value = "pw10"
        ' Ctrl+S is raised on the form itself, not on the grid.
        Raise(frm, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.S))
        Assert.Equal({"https://mail.example.org", "alice2", "pw10", "note changed", "Personal"}, ReadEntries("s3cret")(0))
        Assert.Equal(other, ReadXMLFile("SPData.xml").Tables("Passes").Rows(1).ItemArray)
    End Sub

    <Fact>
    Public Sub ClickingFromEntryToEntryShowsAndSavesEachOnesOwnNotes()
        Dim frm As frmMain = Start()
        SetMasterPass("s3cret")
        Dim notes As String() = {"note one", "note two", "note three"}
        For i As Integer = 0 To 2
            AddEntry("site" & i & ".example.org", "alice", "pw" & i, "Web", notes(i))
        Next
        ' The order revisits entries and moves both forwards and backwards, so the notes shown
        ' must never be those of the entry clicked before.
        For Each i As Integer In {1, 0, 2, 1, 2, 0}
            ' Mono raises SelectionChanged twice on a click, first with no cell selected.
            ClickDescription(i, MouseButtons.Left)
            Assert.Equal(notes(i), frm.txtNotes.Text)
        Next
        frm.TSbtnSaveChanges.PerformClick()
        Assert.Equal(notes, ReadEntries("s3cret").Select(Function(r) r(3)))
    End Sub

End Class
