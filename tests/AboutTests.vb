''' <summary>
''' Opens the About box from the toolbar, captures its title and three labels inside the queued
''' answer before OK closes it, then checks them.
''' </summary>
Public Class AboutTests
    Inherits ProgramTest

    <Fact>
    Public Sub AboutShowsProductVersionAndDescription()
        Dim frm As frmMain = Start()
        Dim shown As String() = Nothing
        WhenShown(Of frmAbout)(Sub(f)
                                   shown = {f.Text, f.LabelProductName.Text, f.LabelVersion.Text, f.TextBoxDescription.Text}
                                   f.OKButton.PerformClick()
                               End Sub)
        frm.TSbtnAbout.PerformClick()
        ' Only the first three texts are compared exactly; the expected version is read from
        ' frmMain's assembly, so it follows the build.
        Assert.Equal({"About SimplePasswords", "SimplePasswords", "Version " & GetType(frmMain).Assembly.GetName().Version.ToString()}, shown.Take(3))
        Assert.Contains("master password", shown(3))
    End Sub

End Class
