''' <summary>
''' Resizes the window and moves both splitters, then restarts the program. The closing run must
''' have stored the four values in settings, and the new run must apply them.
''' </summary>
Public Class LayoutTests
    Inherits ProgramTest

    <Fact>
    Public Sub WindowSizeAndSplittersAreKeptOnClose()
        Dim frm As frmMain = Start()
        frm.Width = 700
        frm.Height = 450
        frm.SC1.SplitterDistance = 300
        frm.SCListPasswords.SplitterDistance = 150
        frm = Restart()
        Assert.Equal({"700", "450", "300", "150"}, {"Width", "Height", "Splitter", "Splitter2"}.Select(Function(f) CStr(XMLSettings.GetSettings("Program", f, "", GetType(String)))))
        Assert.Equal({700, 450, 300, 150}, {frm.Width, frm.Height, frm.SC1.SplitterDistance, frm.SCListPasswords.SplitterDistance})
    End Sub

End Class
