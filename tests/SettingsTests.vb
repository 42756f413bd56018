''' <summary>
''' Changes opacity and always-on-top in the settings dialog and checks that both are stored and
''' applied to the main form. Reset followed by Cancel must leave the stored settings, the colors
''' and the opacity as they were.
''' </summary>
Public Class SettingsTests
    Inherits ProgramTest

    <Fact>
    Public Sub SaveStoresAndAppliesOpacityAndOnTop()
        Dim frm As frmMain = Start()
        WhenShown(Of frmSettings)(Sub(f)
                                      f.NUD1.Value = 75
                                      ' The numeric box drives the track bar, so setting 75 moves
                                      ' TB1 to 75 as well.
                                      Assert.Equal(75, f.TB1.Value)
                                      f.cbOnTop.Checked = True
                                      f.TSbtnSave.PerformClick()
                                  End Sub)
        frm.TSbtnSettings.PerformClick()
        Dim stored As New modXMLManager("SPSettings.xml")
        ' The percentage is stored as a fraction: 75 becomes 0.75.
        Assert.Equal(0.75, CDbl(stored.GetSettings("Program", "Opacity", 1, GetType(Double))))
        Assert.True(CBool(stored.GetSettings("Program", "AOT", False, GetType(Boolean))))
        Assert.Equal(0.75, frm.Opacity, 2)
        Assert.True(frm.TopMost)
    End Sub

    <Fact>
    Public Sub ResetThenCancelStoresNothing()
        ' These settings are written before Start so the form loads them: SBC as 10,20,30 and
        ' opacity as 0.5.
        XMLSettings.WriteSettings("Program", "SBC", "10,20,30", GetType(String))
        XMLSettings.WriteSettings("Program", "Opacity", 0.5, GetType(Double))
        Dim frm As frmMain = Start()
        Dim before As String = IO.File.ReadAllText("SPSettings.xml")
        WhenShown(Of frmSettings)(Sub(f)
                                      f.btnReset.PerformClick()
                                      f.TSbtnCancel.PerformClick()
                                  End Sub)
        frm.TSbtnSettings.PerformClick()
        Assert.Equal(before, IO.File.ReadAllText("SPSettings.xml"))
        Assert.Equal(Color.FromArgb(10, 20, 30), SBC)
        Assert.Equal(Color.White.ToArgb(), NSBC.ToArgb())
        Assert.Equal(0.5, frm.Opacity, 2)
    End Sub

End Class
