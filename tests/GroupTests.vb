Imports System.IO
Imports System.Reflection

''' <summary>
''' Adds, renames and removes groups through the group list's menu and its in-place label editor.
''' Afterwards SPGroups.xml, the group list, the grid's group column and the new-entry form must all
''' offer the same groups.
''' </summary>
Public Class GroupTests
    Inherits ProgramTest

    ''' <summary>Ends the group list's label edit with the text, by Enter, or without it, by Escape.</summary>
    Private Sub EndLabelEdit(ByVal text As String, ByVal key As Keys)
        ' The in-place label editor is reached through the list's non-public fields item_control
        ' and edit_text_box; setting its text and raising KeyDown ends the edit as the user's key
        ' would.
        Dim items As Object = GetType(ListView).GetField("item_control", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Main.lvGroups)
        Dim editor As TextBox = items.GetType().GetField("edit_text_box", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(items)
        editor.Text = text
        Raise(editor, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    ''' <summary>
    ''' The groups that SPGroups.xml holds, after checking that lvGroups, the grid's Group column and
    ''' frmNewEntry's group box offer the same.
    ''' </summary>
    Private Function Offered() As String()
        Dim inFile As String() = ReadXMLFile("SPGroups.xml").Tables("Groups").Rows.Cast(Of DataRow)().Select(Function(r) r("Group").ToString()).ToArray()
        ' Skip(1) leaves out the list's first item, Show all, which the file does not hold.
        Assert.Equal(inFile, Main.lvGroups.Items.Cast(Of ListViewItem)().Skip(1).Select(Function(i) i.Text))
        Assert.Equal(inFile, CType(Main.DGrid1.Columns("Group"), DataGridViewComboBoxColumn).Items.Cast(Of String)())
        Dim inNewEntry As String() = Nothing
        WhenShown(Of frmNewEntry)(Sub(f)
                                      inNewEntry = f.cboGroups.Items.Cast(Of String)().ToArray()
                                      f.TSbtnCancel.PerformClick()
                                  End Sub)
        ' The new-entry form's group box is read by opening and cancelling that form, so each call
        ' to Offered shows one more modal form.
        Main.TSbtnAdd.PerformClick()
        Assert.Equal(inFile, inNewEntry)
        Return inFile
    End Function

    <Fact>
    Public Sub AddRenameAndRemoveAGroup()
        Dim frm As frmMain = Start()
        SetMasterPass("s3cret")
        ' Adding leaves a group named New group in label edit, which EndLabelEdit then finishes
        ' with the new name.
        frm.mnuGroupsAdd.PerformClick()
        EndLabelEdit("Banking", Keys.Enter)
        Assert.Equal({"Web", "FTP", "Emails", "Personal", "Banking"}, Offered())

        frm.lvGroups.Items("Banking").Selected = True
        frm.mnuGroupsRemove.PerformClick()
        Assert.Equal({"Web", "FTP", "Emails", "Personal"}, Offered())

        ' "Show all" is no group of its own: removing it removes none.
        frm.lvGroups.Items(0).Selected = True
        frm.mnuGroupsRemove.PerformClick()
        Assert.Equal({"Web", "FTP", "Emails", "Personal"}, Offered())
    End Sub

    <Fact>
    Public Sub CancelledOrEmptiedRenameKeepsTheGroupAndRemoveStillWorks()
        Dim frm As frmMain = Start()
        frm.mnuGroupsAdd.PerformClick()
        ' The file is read after the add, so a cancelled or emptied rename must leave it exactly
        ' as the add wrote it.
        Dim before As String = File.ReadAllText("SPGroups.xml")
        EndLabelEdit("Banking", Keys.Escape)
        Assert.Equal(before, File.ReadAllText("SPGroups.xml"))
        Assert.Equal("New group", frm.lvGroups.SelectedItems(0).Text)
        frm.lvGroups.SelectedItems(0).BeginEdit()
        EndLabelEdit("", Keys.Enter)
        Assert.Equal(before, File.ReadAllText("SPGroups.xml"))
        Assert.Equal("New group", frm.lvGroups.SelectedItems(0).Text)

        frm.mnuGroupsRemove.PerformClick()
        Assert.Equal({"Web", "FTP", "Emails", "Personal"}, ReadXMLFile("SPGroups.xml").Tables("Groups").Rows.Cast(Of DataRow)().Select(Function(r) r("Group")))
    End Sub

End Class
