''' <summary>
''' Opens the notes context menu with a right click and drives each of its edit items on the notes
''' box, checking the text and the clipboard after each.
''' </summary>
Public Class NotesMenuTests
    Inherits ProgramTest

    <Fact>
    Public Sub NotesMenuEditsTheNotesBox()
        Dim frm As frmMain = Start()
        Dim notes As RichTextBox = frm.txtNotes
        notes.Text = "alpha beta"
        Raise(notes, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        ' Selecting 4 characters from index 6 picks beta out of alpha beta.
        notes.Select(6, 4)
        frm.mnuCopyNotes.PerformClick()
        Assert.Equal("beta", Clipboard.GetText())
        frm.mnuDeleteNotes.PerformClick()
        Assert.Equal("alpha ", notes.Text)
        frm.mnuUndoNotes.PerformClick()
        Assert.Equal("alpha beta", notes.Text)
        notes.Select(0, 6)
        ' Cutting puts alpha on the clipboard, and the paste at the start then restores the whole
        ' text.
        frm.mnuCutNotes.PerformClick()
        Assert.Equal("beta", notes.Text)
        ' Mono's RichTextBox keeps a closing line end after a paste.
        frm.mnuPasteNotes.PerformClick()
        Assert.Equal("alpha beta", notes.Text.TrimEnd(ControlChars.Lf))
        frm.mnuSelectAllNotes.PerformClick()
        Assert.Equal(notes.Text, notes.SelectedText)
    End Sub

End Class
