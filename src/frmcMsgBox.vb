''' <summary>
''' A custom message box: callers set Prompt, Buttons, Title and Link before showing it, then read
''' Result once it closes. Prompt fills both text controls, and Load shows one of them depending on
''' whether a link was given. Accept and Cancel are reached from the buttons or from Enter and
''' Escape. They read the current button captions to pick a MsgBoxResult, then close the form.
''' </summary>
Public Class frmcMsgBox
    Private _Result As MsgBoxResult
    Private LinkClick As String
    ''' <summary>
    ''' Both controls get the text because which one is visible is only decided at Load.
    ''' </summary>
    Public WriteOnly Property Prompt() As String
        Set(ByVal Value As String)
            txtLinkMessage.Text = Value
            txtMessage.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' YesNo relabels the buttons, and Accept and Cancel later read those captions to choose Yes or
    ''' No. OkOnly hides Cancel, which also makes Escape do nothing.
    ''' </summary>
    Public WriteOnly Property Buttons() As MsgBoxStyle
        Set(ByVal Value As MsgBoxStyle)
            Select Case Value
                Case MsgBoxStyle.OkOnly
                    btnCancel.Visible = False
                Case MsgBoxStyle.YesNo
                    btnOK.Text = "Yes"
                    btnCancel.Text = "No"
            End Select
        End Set
    End Property
    Public WriteOnly Property Title() As String
        Set(ByVal Value As String)
            Me.Text = Value
        End Set
    End Property
    Public WriteOnly Property Link() As String
        Set(ByVal Value As String)
            LinkClick = Value
        End Set
    End Property
    Public ReadOnly Property Result() As MsgBoxResult
        Get
            Return _Result
        End Get
    End Property
    Private Sub frmcMsgBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.C AndAlso e.Control Then
            ' The link control holds the prompt even while hidden, so Ctrl+C copies it either way.
            My.Computer.Clipboard.SetText(txtLinkMessage.Text)
        End If
        If e.KeyCode = Keys.Escape Then
            Cancel()
        End If
        If e.KeyCode = Keys.Enter Then
            Accept()
        End If
    End Sub
    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Accept()
    End Sub
    Private Sub Accept()
        ' For example, after Buttons = YesNo the caption reads "Yes", so this yields
        ' MsgBoxResult.Yes. Any other caption closes the form without setting _Result.
        If btnOK.Text = "Accept" Then
            _Result = MsgBoxResult.Ok
        ElseIf btnOK.Text = "Yes" Then
            _Result = MsgBoxResult.Yes
        End If
        Me.Close()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Cancel()
    End Sub
    Private Sub Cancel()
        If Not btnCancel.Visible Then Exit Sub
        If btnCancel.Text = "Cancel" Then
            _Result = MsgBoxResult.Cancel
        ElseIf btnCancel.Text = "No" Then
            _Result = MsgBoxResult.No
        End If
        Me.Close()
    End Sub
    Private Sub frmcMsgBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An unset link is Nothing, which VB compares equal to "", so the plain control shows.
        If LinkClick = "" Then 'Controls Can be REPLACED by a LABEL
            txtLinkMessage.Visible = False
            txtMessage.Visible = True
        Else
            txtLinkMessage.Visible = True
            txtMessage.Visible = False
        End If
        TopMost = AOT
    End Sub
    Private Sub txtLinkMessage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles txtLinkMessage.LinkClicked
        ' The stored Link value is opened, not the clicked text.
        RunInBrowser(LinkClick)
    End Sub
End Class
