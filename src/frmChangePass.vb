''' <summary>
''' Dialog for changing the master password: the user enters the current password, then the new one
''' twice. Accepting checks that the two new entries match, that the first box equals MasterPass,
''' and then calls ChangeMasterPass. Canceled starts True and becomes False only after a successful
''' change, so the caller should read Canceled before trusting NewPass. Enter moves focus from
''' txtPass1 to txtPass2 to txtPassCheck and then accepts; Escape or Cancel closes with Canceled
''' still True.
''' </summary>
Public Class frmChangePass
    Private _Canceled As Boolean = True
    Public ReadOnly Property Canceled() As Boolean
        Get
            Return _Canceled
        End Get
    End Property
    Public ReadOnly Property NewPass() As String
        Get
            ' After a successful change this equals txtPass2, because ClickAccept only proceeds
            ' when the two boxes match.
            Return txtPassCheck.Text
        End Get
    End Property

    Private Sub TSbtnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnAccept.Click
        ClickAccept()
    End Sub
    Private Sub ClickAccept()
        ' The match check runs first, so the wrong-password message appears only once the new
        ' entries agree.
        If txtPass2.Text = txtPassCheck.Text Then
            If txtPass1.Text <> MasterPass Then
                cMsgBox("Master password not set or incorrect!", MsgBoxStyle.OkOnly, "", "")
            Else
                ' When ChangeMasterPass returns False nothing is shown here, and the form stays
                ' open with Canceled True.
                If ChangeMasterPass(txtPass1.Text, txtPass2.Text) = True Then
                    _Canceled = False
                    cMsgBox("Master password changed.", MsgBoxStyle.OkOnly, "", "")
                    Me.Close()
                End If
            End If
        Else
            cMsgBox("Password and confirmation password does not match!", MsgBoxStyle.OkOnly, "", "")
        End If
    End Sub
    Private Sub txtControls_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPass1.GotFocus, txtPass2.GotFocus, txtPassCheck.GotFocus
        ' sender is late-bound; LostFocus restores NSBC, so only the focused box shows SBC.
        sender.BackColor = SBC
        sender.SelectAll()
    End Sub
    Private Sub txtPass2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPass2.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ' Marking the key handled stops Enter from reaching the textbox itself.
            e.Handled = True
            txtPassCheck.Focus()
        End If
    End Sub
    Private Sub txtPassCheck_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassCheck.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            ClickAccept()
        End If
    End Sub
    Private Sub txtPass1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPass1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            txtPass2.Focus()
        End If
    End Sub
    Private Sub txtControls_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPass1.LostFocus, txtPass2.LostFocus, txtPassCheck.LostFocus
        sender.BackColor = NSBC
    End Sub
    Private Sub frmChangePass_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub
    Private Sub TSbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmChangePass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ClearTxtBox(Me)
    End Sub

End Class
