Imports System.Xml
Imports System.IO

Public Class frmNewEntry

    Private Sub ClickAddNew()

        ' An empty description aborts the save and puts the cursor in that box, so every stored
        ' row has a description.
        If txtDescription.Text = "" Then
            txtDescription.Focus()
            Exit Sub
        End If
        'Add an entry and save the encrypted data.

        Dim dt As New DataTable("Passes")
        Dim ds As New DataSet
        Dim FI As FileInfo = New FileInfo("SPData.xml")
        Dim grp As String
        Dim EX As XmlException

        ' When the file exists, its schema and data are loaded so the new row is appended to the
        ' existing rows rather than replacing them.
        If FI.Exists Then
            Try
                ds.ReadXmlSchema("SPData.xml")
                ds.ReadXml("SPData.xml", XmlReadMode.IgnoreSchema)
            Catch EX
                ' A read failure with exactly this message is handled like a missing file: a fresh
                ' five-column table is built instead of reporting the error.
                If EX.Message = "Root element is missing." Then
                    GoTo setschema
                End If
                cMsgBox(EX.Message, MsgBoxStyle.OkOnly, "", "")
                Exit Sub
            End Try
            dt = ds.Tables("Passes")
            ' A file that loads but holds no "Passes" table also falls back to a fresh table.
            If IsNothing(dt) Then
                GoTo setschema
            End If
        Else
setschema:
            dt = New DataTable("Passes")
            dt.Columns.Add("Description")
            dt.Columns.Add("User")
            dt.Columns.Add("Password")
            dt.Columns.Add("Notes")
            dt.Columns.Add("Group")
        End If

        ' These checks add any of the five columns a loaded table lacks, so the five-value row
        ' below always has enough columns to fill.
        If Not dt.Columns.Contains("Description") Then
            dt.Columns.Add("Description")
        End If

        If Not dt.Columns.Contains("User") Then
            dt.Columns.Add("User")
        End If

        If Not dt.Columns.Contains("Password") Then
            dt.Columns.Add("Password")
        End If

        If Not dt.Columns.Contains("Notes") Then
            dt.Columns.Add("Notes")
        End If

        If Not dt.Columns.Contains("Group") Then
            dt.Columns.Add("Group")
        End If

        grp = EncryptTripleDES(cboGroups.Text, MasterPass)
        ' Rows.Add assigns values by column position, so they fill the table's first five columns
        ' in its own order; each field, group included, goes through EncryptTripleDES with
        ' MasterPass.
        dt.Rows.Add(EncryptTripleDES(txtDescription.Text, MasterPass), EncryptTripleDES(txtUser.Text, MasterPass), EncryptTripleDES(txtPass.Text, MasterPass), EncryptTripleDES(txtNotes.Text, MasterPass), grp)
        ' WriteXml rewrites the whole file with every row of the table, old and new.
        dt.WriteXml("SPData.xml")
        txtDescription.Text = ""
        txtPass.Text = ""
        ' The main form reloads before this one closes, so the new entry shows there at once.
        frmMain.RefreshData()
        Me.Close()
    End Sub

    Private Sub TSbtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnAdd.Click
        ClickAddNew()
    End Sub

    Private Sub TSbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnCancel.Click
        Me.Close()
    End Sub

    Private Sub ListGroups()

        cboGroups.Items.Clear()
        ' The copy starts at index 1, skipping the first item of frmMain.lvGroups; with 4 items,
        ' items 1 to 3 are added, and with 0 or 1 the loop does not run.
        For i As Integer = 1 To frmMain.lvGroups.Items.Count - 1
            cboGroups.Items.Add(frmMain.lvGroups.Items(i).Text)
        Next

    End Sub
    Private Sub frmNewEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListGroups()
        GB3.Dock = DockStyle.Fill
        Me.Opacity = OpacityLevel
        ApplyColors(Me)
    End Sub

    Private Sub txtControls_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.GotFocus, txtUser.GotFocus, txtPass.GotFocus, txtNotes.GotFocus, cboGroups.GotFocus
        ' sender is an Object, so backcolor is reached by late binding on whichever box or combo
        ' gained focus.
        sender.backcolor = SBC
    End Sub

    Private Sub txtDescription_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescription.KeyPress
        ' Enter moves focus on to the next field in the order description, user, password, group,
        ' and Handled stops the key's default handling.
        Select Case e.KeyChar
            Case Chr(Keys.Enter)
                txtUser.Focus()
                e.Handled = True
        End Select
    End Sub

    Private Sub txtUser_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUser.KeyPress
        Select Case e.KeyChar
            Case Chr(Keys.Enter)
                txtPass.Focus()
                e.Handled = True
        End Select
    End Sub

    Private Sub txtPass_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPass.KeyPress
        Select Case e.KeyChar
            Case Chr(Keys.Enter)
                cboGroups.Focus()
                e.Handled = True
        End Select
    End Sub

    Private Sub txtControls_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.LostFocus, txtUser.LostFocus, txtPass.LostFocus, txtNotes.LostFocus, cboGroups.LostFocus
        sender.backcolor = NSBC
    End Sub

    Private Sub TS1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TS1.ItemClicked

    End Sub

End Class
