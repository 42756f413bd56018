''' <summary>
''' Calls cMsgBox directly and checks the title and message it shows and which result each button
''' returns. An OK-only box must hide Cancel and stay open on Escape.
''' </summary>
Public Class MessageBoxTests
    Inherits ProgramTest

    <Fact>
    Public Sub YesNoBoxKeepsItsTitleAndReturnsTheButtonClicked()
        Dim seen As New List(Of String)
        AnswerBox(True, seen)
        Assert.Equal(MsgBoxResult.Yes, cMsgBox("Delete entry?", MsgBoxStyle.YesNo, "Delete", ""))
        AnswerBox(False, seen)
        Assert.Equal(MsgBoxResult.No, cMsgBox("Delete entry?", MsgBoxStyle.YesNo, "Delete", ""))
        Assert.Equal({"Delete|Delete entry?", "Delete|Delete entry?"}, seen)
    End Sub

    <Fact>
    Public Sub OkOnlyBoxHidesCancelIgnoresEscapeAndReturnsOk()
        Dim seen As New List(Of Object)
        WhenShown(Of frmcMsgBox)(Sub(box)
                                     seen.Add(box.Text)
                                     seen.Add(box.btnCancel.Visible)
                                     ' Escape is raised on the box itself; seen then records
                                     ' Visible, which must still be True.
                                     Raise(box, "OnKeyDown", New KeyEventArgs(Keys.Escape))
                                     seen.Add(box.Visible)
                                     box.btnOK.PerformClick()
                                 End Sub)
        ' With no title given, the box uses the program name.
        Assert.Equal(MsgBoxResult.Ok, cMsgBox("Not a valid link!"))
        Assert.Equal({"SimplePasswords", False, True}, seen)
    End Sub

End Class
