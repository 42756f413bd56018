''' <summary>
''' Dialog that takes a password typed twice and reports it through Password and Canceled once
''' closed. Accept only succeeds when both boxes match; it then clears Canceled and, depending on
''' the checkbox, saves the encrypted password under the "MasterPass" setting or deletes that
''' setting. Enter steps focus from the first box to the second, then the checkbox, then accepts,
''' while Escape closes without accepting.
''' </summary>
Public Class frmPass
    ''' <summary>
    ''' Starts True so any close other than a successful accept, including Escape or the window's
    ''' close box, reports canceled.
    ''' </summary>
    Private _Canceled As Boolean = True

#Region " Properties "
    Public ReadOnly Property Password() As String
        Get
            Return Me.txtPass1.Text
        End Get
    End Property

    Public ReadOnly Property Canceled() As Boolean
        Get
            Return Me._Canceled
        End Get
    End Property

    ''' <summary>
    ''' Sets the current password to show on dialog. You don't need to call this property in order to store the password.
    ''' </summary>
    Public WriteOnly Property CurrentPass() As String
        Set(ByVal value As String)
            txtPass1.Text = value
            txtPass2.Text = value
        End Set
    End Property
#End Region

#Region "Buttons accept & cancel"
    Private Sub TSbtnAccept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSbtnAccept.Click
        Call Me.ClickAccept()
    End Sub

    Private Sub ClickAccept()
        ' On a mismatch the dialog stays open and _Canceled keeps its value.
        If txtPass1.Text <> txtPass2.Text Then
            MsgBox("Password and confirmation password does not match!")
        Else
            Me._Canceled = False
            If cbSavePass.Checked Then
                ' The stored value is the output of EncryptTripleDES with CheckPassString, not the
                ' typed text.
                XMLSettings.WriteSettings("MasterPass", "MasterPass", EncryptTripleDES(txtPass1.Text, CheckPassString), GetType(String))
            Else
                ' Clearing the checkbox removes any earlier stored value rather than leaving it in
                ' place.
                XMLSettings.DeleteSettings("MasterPass", "MasterPass")
            End If
            Me.Close()
        End If
    End Sub

    Private Sub TSbtnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSbtnCancel.Click
        Me._Canceled = True
        Me.Close()
    End Sub

    Private Sub txtControls_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPass1.GotFocus, txtPass2.GotFocus
        ' Sender is typed as Object, so these calls are late-bound; only the two text boxes are
        ' wired to this handler.
        sender.backcolor = SBC
        sender.SelectAll()
    End Sub

    Private Sub txtPass2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPass2.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            cbSavePass.Focus()
        End If
    End Sub

    Private Sub txtPass1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPass1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            txtPass2.Focus()
        End If
    End Sub

    Private Sub txtControls_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPass1.LostFocus, txtPass2.LostFocus
        sender.backcolor = NSBC
    End Sub

    Private Sub frmPass_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub cbSavePass_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbSavePass.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            Me.ClickAccept()
        End If
    End Sub

    Private Sub frmPass_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pre-checks the box when a password is already saved, so accepting again keeps it stored
        ' instead of deleting it.
        If GetMasterPass() <> "" Then
            cbSavePass.Checked = True
        End If
        Me.Opacity = OpacityLevel

        ApplyColors(Me)
    End Sub
#End Region

    Private Sub btnChangePass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangePass.Click
        frmChangePass.ShowDialog()
        If Not frmChangePass.Canceled Then
            ' Results are read before Dispose below, since the form is released afterwards.
            txtPass1.Text = frmChangePass.NewPass
            txtPass2.Text = frmChangePass.NewPass
        End If
        frmChangePass.Dispose()
    End Sub
End Class
