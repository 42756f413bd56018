''' <summary>
''' Edits the program-wide values OpacityLevel, AOT, SBC and NSBC. Load copies the stored values
''' into the controls. The track bar and numeric box mirror each other as percentages. The color
''' pickers and Reset change only the controls and the tmp fields. Nothing reaches the program-wide
''' values or the XML settings until Save copies the controls back, persists them and closes, while
''' Cancel just closes.
''' </summary>
Public Class frmSettings

    ''' <summary>
    ''' Stays False until Load has filled both opacity controls, so NUD1_ValueChanged does not write
    ''' into TB1 during Load.
    ''' </summary>
    Dim FormLoaded As Boolean

    Dim tmpSBC As Color

    Dim tmpNSBC As Color

#Region "Subroutines"

    ''' <summary>
    ''' Colors are stored as R,G,B text without alpha, such as 255,255,225. A write failure is shown
    ''' in a message box instead of being thrown, so Save still closes the form.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            XMLSettings.WriteSettings("Program", "Opacity", OpacityLevel, GetType(Double))
            XMLSettings.WriteSettings("Program", "AOT", cbOnTop.Checked, GetType(Boolean))
            XMLSettings.WriteSettings("Program", "SBC", SBC.R & "," & SBC.G & "," & SBC.B, GetType(String))
            XMLSettings.WriteSettings("Program", "NSBC", NSBC.R & "," & NSBC.G & "," & NSBC.B, GetType(String))
        Catch ex As Exception
            cMsgBox(ex.Message & vbNewLine & ex.StackTrace, MsgBoxStyle.OkOnly, "", "")
        End Try

    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Both controls hold opacity as a percent, so 0.75 appears as 75.
    ''' </summary>
    Private Sub TB1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB1.Scroll

        NUD1.Value = TB1.Value

    End Sub

    Private Sub NUD1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUD1.ValueChanged

        If FormLoaded Then TB1.Value = NUD1.Value

    End Sub

    Private Sub TSbtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnSave.Click

        AOT = cbOnTop.Checked
        ' Converts the percent back to a fraction: 75 becomes 0.75.
        OpacityLevel = NUD1.Value / 100
        ' The text box back colors hold the last picked or reset color, or the loaded one if
        ' nothing was chosen.
        tmpSBC = txtSBC.BackColor
        tmpNSBC = txtNSBC.BackColor
        SBC = tmpSBC
        NSBC = tmpNSBC
        SaveSettings()
        Me.Close()

    End Sub

    Private Sub TSbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnCancel.Click

        Me.Close()

    End Sub

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This assignment fires ValueChanged while FormLoaded is still False, so TB1 is set
        ' directly on the next line.
        NUD1.Value = OpacityLevel * 100
        TB1.Value = OpacityLevel * 100
        cbOnTop.Checked = XMLSettings.GetSettings("Program", "AOT", False, GetType(Boolean))
        FormLoaded = True
        Me.Opacity = OpacityLevel
        ApplyColors(Me)
        ' The texts come from the settings file, falling back to the Reset defaults, while the
        ' back colors come from SBC and NSBC.
        txtSBC.Text = XMLSettings.GetSettings("Program", "SBC", "255,255,225", GetType(String))
        txtNSBC.Text = XMLSettings.GetSettings("Program", "NSBC", "255,255,255", GetType(String))
        txtSBC.BackColor = SBC
        txtNSBC.BackColor = NSBC

    End Sub

    Private Sub btnPickColor1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPickColor1.Click

        Dim res As DialogResult = Nothing 'To get the result of showing the color dialog

        ' The dialog starts at the saved color, not at an unsaved pick.
        CD1.Color = SBC 'Set the color of the dialog to the current color
        res = CD1.ShowDialog(Me) 'Show the dialog
        If res = Windows.Forms.DialogResult.OK Then 'If the user clicked OK then...
            tmpSBC = CD1.Color 'Set the new color
            txtSBC.BackColor = tmpSBC
            txtSBC.Text = tmpSBC.R & "," & tmpSBC.G & "," & tmpSBC.B
        End If

    End Sub

    Private Sub btnPickColor2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPickColor2.Click

        Dim res As DialogResult = Nothing 'To get the result of showing the color dialog

        CD1.Color = NSBC 'Set the color of the dialog to the current color
        res = CD1.ShowDialog(Me) 'Show the dialog
        If res = Windows.Forms.DialogResult.OK Then 'If the user clicked OK then...
            tmpNSBC = CD1.Color 'Set the new color
            txtNSBC.BackColor = tmpNSBC
            txtNSBC.Text = tmpNSBC.R & "," & tmpNSBC.G & "," & tmpNSBC.B
        End If

    End Sub

    ''' <summary>
    ''' Defaults are kept only if Save is clicked afterwards.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click

        cbOnTop.Checked = False
        tmpSBC = Color.FromArgb(255, 255, 225)
        txtSBC.BackColor = tmpSBC
        txtSBC.Text = tmpSBC.R & "," & tmpSBC.G & "," & tmpSBC.B
        tmpNSBC = Color.FromArgb(255, 255, 255)
        txtNSBC.BackColor = tmpNSBC
        txtNSBC.Text = tmpNSBC.R & "," & tmpNSBC.G & "," & tmpNSBC.B
        NUD1.BackColor = tmpNSBC
        NUD1.Value = 100
        TB1.Value = 100

    End Sub

#End Region

End Class
