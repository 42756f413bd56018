Option Strict Off
Option Explicit On

Imports System.Xml
Imports System.IO
Imports System.Data

''' <summary>
''' Main window of a password list: entries are read from SPData.xml, decrypted with MasterPass and
''' shown in DGrid1, filtered by the group chosen in lvGroups, whose names are kept in SPGroups.xml.
''' LoadSettings runs once when the form loads, restoring layout and colors through XMLSettings, and
''' then LoadGroups and LoadData fill the list and the grid. Edits are tracked per grid row in
''' hChanges and are written back only by SaveChanges, which re-reads the file, re-encrypts the
''' dirty rows into the table rows their Tag points at, and reloads. Group edits call SaveGroups,
''' LoadGroups and LoadData in that order, and closing the form saves settings and groups.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Last key seen by a KeyDown handler; the KeyUp handlers act only when the released key
    ''' matches it, so a key pressed in another window and released over this one is ignored.
    ''' </summary>
    Private tmpKey As Keys
    ''' <summary>
    ''' Control that was last clicked in the notes area (set in txtControls_MouseUp); the notes
    ''' context menu handlers call Undo, Cut, Copy and so on on it late-bound, so it must be set
    ''' before any of them runs.
    ''' </summary>
    Private SendingControl As Object
    ''' <summary>
    ''' Link text captured in txtNotes_LinkClicked and opened later by mnuBtnBrowserRun_Click.
    ''' </summary>
    Private LinkToLaunch As String = ""
    ''' <summary>
    ''' Set at the end of the first LoadSettings pass; it keeps frmMain_Load from loading twice and
    ''' keeps lvGroups_Resize from saving a height during startup layout.
    ''' </summary>
    Private FormLoaded As Boolean
    ''' <summary>
    ''' One dirty flag per grid row, indexed by row index; LoadData sizes it as rows are added, and
    ''' SaveChanges writes back only the rows flagged True.
    ''' </summary>
    Private hChanges() As Boolean
    ''' <summary>
    ''' Grid row whose notes txtNotes is editing; -1 means no row, which stops txtNotes_TextChanged
    ''' from writing into the grid.
    ''' </summary>
    Private SelectedIndex As Integer = -1
    ''' <summary>
    ''' True while code, not the user, sets txtNotes.Text, so txtNotes_TextChanged does not mark the
    ''' row as changed.
    ''' </summary>
    Private UpdatingNotes As Boolean
    ''' <summary>
    ''' Position of the current cell before a save, used to reselect the same cell after LoadData
    ''' rebuilds the grid.
    ''' </summary>
    Private SelCellCol, SelCellRow As Integer
    ''' <summary>
    ''' Runs once on load: restores colors, size, splitters and visibility from XMLSettings, asks
    ''' about the master password, then fills groups and data, in that order.
    ''' </summary>
    Private Sub LoadSettings()

        'settings
        Me.Text = "SimplePasswords - Rev. " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision & " / Key valid for next " & modActivation.KeyValidFor & " days"
        ' Colors are stored as "R,G,B" text; the default "255,255,225" splits into R=255, G=255,
        ' B=225.
        Dim tmp() As String = Split(XMLSettings.GetSettings("Program", "SBC", "255,255,225", GetType(String)), ",")
        Dim R As Integer = CInt(tmp(0))
        Dim G As Integer = CInt(tmp(1))
        Dim B As Integer = CInt(tmp(2))

        SBC = Color.FromArgb(R, G, B)


        tmp = Split(XMLSettings.GetSettings("Program", "NSBC", "255,255,255", GetType(String)), ",")
        R = CInt(tmp(0))
        G = CInt(tmp(1))
        B = CInt(tmp(2))

        NSBC = Color.FromArgb(R, G, B)

        ' Width and height are stored as text and converted back with CInt; the current designer
        ' size is the default.
        Me.Width = CInt(XMLSettings.GetSettings("Program", "Width", Me.Width, GetType(String)))
        Me.Height = CInt(XMLSettings.GetSettings("Program", "Height", Me.Height, GetType(String)))

        Me.SC1.SplitterDistance = CInt(XMLSettings.GetSettings("Program", "Splitter", Me.SC1.SplitterDistance, GetType(String)))
        ' Centers the window on the primary screen: a 1920-pixel screen and an 800-pixel form give
        ' Left = 960 - 400 = 560.
        Me.Left = Screen.PrimaryScreen.Bounds.Width / 2 - Me.Width / 2
        Me.Top = Screen.PrimaryScreen.Bounds.Height / 2 - Me.Height / 2

        NI1.BalloonTipTitle = "Simple Passwords"
        NI1.BalloonTipText = "Ver. " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision & vbCrLf & "http://www.vendor.example"
        NI1.Text = "Simple Passwords" & vbCrLf & "Ver. " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision


        'master pass
        Try
            ' A stored master password is offered only after the user confirms it; answering No
            ' clears it, so the grid loads without decryption and lblWarning is shown.
            If MasterPass = "" Then MasterPass = GetMasterPass()

            If MasterPass <> "" Then
                Select Case cMsgBox("Load saved password?", MsgBoxStyle.YesNo, "", "")
                    Case MsgBoxResult.Yes
                    Case Else
                        MasterPass = ""
                End Select
            End If

            If MasterPass = "" Then
                Me.lblWarning.Visible = True
            Else
                Me.lblWarning.Visible = False
            End If

            'splitter
            SCListPasswords.SplitterDistance = CInt(XMLSettings.GetSettings("Program", "Splitter2", "185", GetType(String)))
            'checks and updates the visibility of the groups based on the splitter position
            If SCListPasswords.Panel2.Height = Me.lblMinimize.Height + 6 Then
                Me.lvGroups.Visible = False
                Me.lblMinimize.Text = "Show groups"
                Me.lblMinimize.BackColor = Color.FromKnownColor(KnownColor.GradientInactiveCaption)
            End If


        Catch ex As Exception
            cMsgBox(ex.Message + vbCrLf + ex.StackTrace, MsgBoxStyle.OkOnly, "", "")
        End Try

        'load groups
        LoadGroups()
        ' FormLoaded is set before item 0 is selected, because that selection raises
        ' lvGroups_ItemSelectionChanged, which already calls LoadData.
        FormLoaded = True
        ' Item 0 is always "Show all", so it must exist here, which LoadGroups ensures by running
        ' first.
        Me.lvGroups.Items(0).Selected = True
        CurrentGroup = "Show all"
        GB1.Text = "Current group: " & CurrentGroup

        'load datagrid
        LoadData()

        'load settings 
        If XMLSettings.GetSettings("Program", "HidePass", False, GetType(Boolean)) = True Then
            TSbtnHidePass.Text = "Show pass"
            DGrid1.Columns("PassBTN").Visible = True
            DGrid1.Columns("UserBTN").Visible = True
            DGrid1.Columns("Password").Visible = False
            DGrid1.Columns("User").Visible = False
        Else
            TSbtnHidePass.Text = "Hide pass"
            DGrid1.Columns("PassBTN").Visible = False
            DGrid1.Columns("UserBTN").Visible = False
            DGrid1.Columns("Password").Visible = True
            DGrid1.Columns("User").Visible = True
        End If

        OpacityLevel = CDbl(XMLSettings.GetSettings("Program", "Opacity", "1", GetType(Double)))
        ' Opacity is clamped to at least 0.2 so the window never becomes nearly invisible; a
        ' stored 0.1 becomes 0.2.
        If OpacityLevel < 0.2 Then OpacityLevel = 0.2


        AOT = CBool(XMLSettings.GetSettings("Program", "AOT", False, GetType(Boolean)))


        Me.Opacity = OpacityLevel
        Me.TopMost = AOT
    End Sub

    ''' <summary>
    ''' Fills lvGroups from SPGroups.xml and copies every group except "Show all" into the Group
    ''' combo column of the grid.
    ''' </summary>
    Private Sub LoadGroups()
        Try
            Dim tmp As DataTable = New DataTable()
            Dim tmpds As DataSet = New DataSet()
            Dim i As Integer
            Dim tmpCB As DataGridViewComboBoxColumn

            Try
                ' An empty file raises "Root element is missing." and a missing file raises
                ' FileNotFoundException; both jump to SkipIt to use the built-in group list, and
                ' any other XmlException falls through with no Groups table.
                tmpds.ReadXmlSchema("SPGroups.xml")
                tmpds.ReadXml("SPGroups.xml", XmlReadMode.IgnoreSchema)
            Catch ex As XmlException
                If ex.Message = "Root element is missing." Then
                    If DGrid1.Rows.Count > 0 Then DGrid1.Rows.Clear()
                    GoTo SkipIt
                End If
            Catch ex As FileNotFoundException
                GoTo SkipIt
            End Try

            tmp = tmpds.Tables("Groups")
            If Not IsNothing(tmp) Then
                'clear the table
                If lvGroups.Items.Count > 1 Then
                    lvGroups.Items.Clear()
                    lvGroups.Items.Add("Show all", 1)
                    lvGroups.Items(0).Name = lvGroups.Items(0).Text
                    lvGroups.Items(0).Group = lvGroups.Groups("Groups2")

                End If

                For i = 0 To tmp.Rows.Count - 1
                    ' Blank group names are skipped, and each item's Name is set to its text so it
                    ' can be found by key in ItemSelectionChanged and saved by SaveGroups.
                    If Not tmp.Rows(i)("Group") = "" Then
                        lvGroups.Items.Add(tmp.Rows(i)("Group"), 0)
                        lvGroups.Items(lvGroups.Items.Count - 1).Group = lvGroups.Groups("Groups2")
                        'avoid duplicates names
                        lvGroups.Items(lvGroups.Items.Count - 1).Name = lvGroups.Items(lvGroups.Items.Count - 1).Text
                    End If
                Next
            Else
' Reached by GoTo from the read errors as well as when the file has no Groups table; it resets the
' list to "Show all" plus four default groups.
SkipIt:
                'clear the table and add the standard values 
                If lvGroups.Items.Count > 1 Then
                    lvGroups.Items.Clear()
                    lvGroups.Items.Add("Show all", 1)
                    lvGroups.Items(0).Name = lvGroups.Items(0).Text
                    lvGroups.Items(0).Group = lvGroups.Groups("Groups2")
                    lvGroups.Items.Add("Web", 0)
                    lvGroups.Items(1).Name = lvGroups.Items(1).Text
                    lvGroups.Items(1).Group = lvGroups.Groups("Groups2")
                    lvGroups.Items.Add("FTP", 0)
                    lvGroups.Items(2).Name = lvGroups.Items(2).Text
                    lvGroups.Items(2).Group = lvGroups.Groups("Groups2")
                    lvGroups.Items.Add("Emails", 0)
                    lvGroups.Items(3).Name = lvGroups.Items(3).Text
                    lvGroups.Items(3).Group = lvGroups.Groups("Groups2")

                    lvGroups.Items.Add("Personal", 0)
                    lvGroups.Items(4).Name = lvGroups.Items(4).Text
                    lvGroups.Items(4).Group = lvGroups.Groups("Groups2")
                End If

            End If


            tmpCB = Me.DGrid1.Columns("Group")

            ' The combo items are cleared and re-added from index 1, so "Show all" is never
            ' offered as a group for an entry.
            If tmpCB.Items.Count > 0 Then tmpCB.Items.Clear()

            'add values to the combo box 
            For i = 1 To lvGroups.Items.Count - 1
                tmpCB.Items.Add(lvGroups.Items(i).Text)
            Next

            ApplyColors(Me)

        Catch ex As Exception
            cMsgBox(ex.Message, MsgBoxStyle.OkOnly, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the Name of every group item after "Show all" to SPGroups.xml, replacing the file;
    ''' Name rather than Text is used because lvGroups_AfterLabelEdit stores a new label in Name
    ''' before the item's Text changes.
    ''' </summary>
    Private Sub SaveGroups()

        Dim i As Integer
        Dim tbl As DataTable = New DataTable("Groups")

        tbl.Columns.Add("Group")

        For i = 1 To lvGroups.Items.Count - 1
            tbl.Rows.Add(lvGroups.Items(i).Name)
        Next

        tbl.WriteXml("SPGroups.xml")

    End Sub

    Private Sub SaveSettings()
        ' Size, splitters and HidePass are saved only for a normal window, so a maximized or
        ' minimized size never overwrites the saved one.
        If Me.WindowState <> FormWindowState.Maximized And Me.WindowState <> FormWindowState.Minimized Then
            XMLSettings.WriteSettings("Program", "Width", Me.Width, GetType(String))
            XMLSettings.WriteSettings("Program", "Height", Me.Height, GetType(String))

            XMLSettings.WriteSettings("Program", "Splitter", Me.SC1.SplitterDistance, GetType(String))
            XMLSettings.WriteSettings("Program", "Splitter2", Me.SCListPasswords.SplitterDistance, GetType(String))
            If Me.DGrid1.Columns("PassBTN").Visible = True Then
                XMLSettings.WriteSettings("Program", "HidePass", True, GetType(Boolean))
            Else
                XMLSettings.WriteSettings("Program", "HidePass", False, GetType(Boolean))
            End If
        End If

        ' Colors are saved in the same "R,G,B" form that LoadSettings splits.
        XMLSettings.WriteSettings("Program", "SBC", CStr(SBC.R) + "," + CStr(SBC.G) + "," + CStr(SBC.B), GetType(String))
        XMLSettings.WriteSettings("Program", "NSBC", CStr(NSBC.R) + "," + CStr(NSBC.G) + "," + CStr(NSBC.B), GetType(String))

        XMLSettings.WriteSettings("Program", "Opacity", OpacityLevel, GetType(Double))
        XMLSettings.WriteSettings("Program", "AOT", AOT, GetType(Boolean))

        ' Groups are saved on every settings save, so closing the form also writes SPGroups.xml.
        SaveGroups()

    End Sub

    Public Sub RefreshData()
        LoadData()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from SPData.xml, decrypting every field with MasterPass and keeping only
    ''' rows of CurrentGroup unless it is "Show all".
    ''' </summary>
    Private Sub LoadData()
        Try
            ' An empty MasterPass only shows the warning; the load still runs after the label.
            If MasterPass = "" Then
                Me.lblWarning.Visible = True
                GoTo [continue]
            Else
                Me.lblWarning.Visible = False

            End If
        Catch ex As Exception
            cMsgBox(ex.Message + vbCrLf + ex.StackTrace, MsgBoxStyle.OkOnly, "", "")
        End Try

[continue]:
        'fill the data gridview
        Try
            Dim tmp As DataTable = New DataTable()
            Dim tmpds As DataSet = New DataSet()
            Dim i, j As Integer

            Try
                tmpds.ReadXmlSchema("SPData.xml")
                tmpds.ReadXml("SPData.xml", XmlReadMode.IgnoreSchema)
            Catch ex As XmlException
                ' An empty file clears the grid and skips to the notes update; a missing file does
                ' the same without clearing; other XML errors are shown and the load goes on.
                If ex.Message = "Root element is missing." Then
                    If DGrid1.Rows.Count > 0 Then DGrid1.Rows.Clear()
                    GoTo continue2
                End If
                cMsgBox(ex.Message, MsgBoxStyle.OkOnly, "", "")
            Catch ex As FileNotFoundException
                GoTo continue2
            End Try


            tmp = tmpds.Tables("Passes")
            If Not IsNothing(tmp) Then

                'clear the table
                If DGrid1.Rows.Count > 0 Then DGrid1.Rows.Clear()

                'add columns
                If Not tmp.Columns.Contains("Description") Then tmp.Columns.Add("Description")
                If Not tmp.Columns.Contains("User") Then tmp.Columns.Add("User")
                If Not tmp.Columns.Contains("Password") Then tmp.Columns.Add("Password")
                If Not tmp.Columns.Contains("Group") Then tmp.Columns.Add("Group")
                ' The flag array starts with one slot and grows to Rows.Count before each row is
                ' added, so adding row n (which raises CellValueChanged) always finds index n in
                ' range.
                ReDim hChanges(0)
                For i = 0 To tmp.Rows.Count - 1
                    ' A row is shown only when its decrypted Description compares unequal to
                    ' Nothing; in VB string comparison this also leaves out an empty result.
                    If DecryptTripleDES(tmp.Rows(i)("Description").ToString, MasterPass) <> Nothing Then

                        'IsDBNull(tmp.Rows(i)("Group")  added for compatibility 
                        If IsDBNull(tmp.Rows(i)("Group")) Then
                            tmp.Rows(i)("Group") = ""
                        End If

                        'show entries of the current group, or all entries
                        If DecryptTripleDES(CStr(tmp.Rows(i)("Group")), MasterPass) = CurrentGroup Or CurrentGroup = "Show all" Then
                            ReDim Preserve hChanges(DGrid1.Rows.Count)
                            ' Values follow the designer column order, with "Copy" captions for
                            ' the two button columns; decrypted notes are kept in the Description
                            ' cell's Tag, not in a column.
                            DGrid1.Rows.Add(DecryptTripleDES(tmp.Rows(i)("Description").ToString, MasterPass), "", DecryptTripleDES(tmp.Rows(i)("User").ToString, MasterPass), DecryptTripleDES(tmp.Rows(i)("Password").ToString, MasterPass), "Copy", "Copy")
                            DGrid1.Rows(DGrid1.Rows.Count - 1).Cells("Description").Tag = DecryptTripleDES(tmp.Rows(i)("Notes").ToString, MasterPass)
                            ' The row Tag keeps the source table row index: if a filter skips rows
                            ' 0 to 2, grid row 0 gets Tag 3, and SaveChanges uses this to write
                            ' back into row 3.
                            DGrid1.Rows(DGrid1.Rows.Count - 1).Tag = i
                            DGrid1.Rows(DGrid1.Rows.Count - 1).Cells("UserBTN").ToolTipText = "Copy user name to clipboard"
                            DGrid1.Rows(DGrid1.Rows.Count - 1).Cells("PassBTN").ToolTipText = "Copy password to clipboard"
                            Dim tmpGroup As DataGridViewComboBoxCell = DGrid1.Rows(DGrid1.Rows.Count - 1).Cells("Group")


                            If Not IsNothing(DecryptTripleDES(CStr(tmp.Rows(i)("Group")), MasterPass)) Then
                                ' The combo value is set only when the decrypted group is among
                                ' the combo items, since a combo cell with a value outside its
                                ' list raises DataError; other rows keep an empty group.
                                If tmpGroup.Items.Contains(DecryptTripleDES(CStr(tmp.Rows(i)("Group")), MasterPass)) Then
                                    tmpGroup.Value = DecryptTripleDES(CStr(tmp.Rows(i)("Group")), MasterPass)
                                End If
                            End If

                        End If
                    End If
                Next
            Else
                'clear the datagrid
                If DGrid1.Rows.Count > 0 Then DGrid1.Rows.Clear()

            End If

continue2:

            ' Notes are shown for the current row with UpdatingNotes set, so txtNotes_TextChanged
            ' does not flag that row as edited.
            If DGrid1.Rows.Count > 0 Then
                UpdatingNotes = True
                txtNotes.Text = CStr(DGrid1.CurrentRow.Cells("Description").Tag)
                UpdatingNotes = False
            Else
                txtNotes.Text = ""
            End If

            ' Adding rows and setting combo values raise CellValueChanged, which marks rows dirty;
            ' all flags are reset here so a fresh load has no pending changes.
            If DGrid1.Rows.Count > 0 Then
                For j = 0 To DGrid1.Rows.Count - 1
                    hChanges(j) = False
                Next
            End If

        Catch ex As Exception
            cMsgBox(ex.Message, MsgBoxStyle.OkOnly, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Writes the flagged grid rows back into SPData.xml, encrypted with MasterPass, then reloads
    ''' the grid and reselects the cell that was current.
    ''' </summary>
    Private Sub SaveChanges()
        Try
            Dim tmp As DataTable = New DataTable()
            Dim tmpds As DataSet = New DataSet()
            Dim i, j As Integer


            Try
                tmpds.ReadXmlSchema("SPData.xml")
                tmpds.ReadXml("SPData.xml", XmlReadMode.IgnoreSchema)
            Catch ex As XmlException
                If ex.Message = "Root element is missing." Then
                    ' With an empty or missing file nothing is written; the code goes straight to
                    ' the reload.
                    GoTo [continue]

                End If
            Catch ex As FileNotFoundException
                GoTo [continue]
            End Try


            tmp = tmpds.Tables("Passes")

            If Not IsNothing(tmp) Then
                'save data from datagrid to save
                If DGrid1.Rows.Count > 0 Then
                    SelCellCol = DGrid1.CurrentCell.ColumnIndex
                    SelCellRow = DGrid1.CurrentCell.RowIndex

                    ' EndEdit commits any edit still open in the current cell, and that row is
                    ' flagged even if its value change was not seen yet.
                    DGrid1.EndEdit()
                    hChanges(SelCellRow) = True
                End If

                If Not tmp.Columns.Contains("Description") Then tmp.Columns.Add("Description")
                If Not tmp.Columns.Contains("User") Then tmp.Columns.Add("User")
                If Not tmp.Columns.Contains("Password") Then tmp.Columns.Add("Password")
                If Not tmp.Columns.Contains("Group") Then tmp.Columns.Add("Group")

                ' For each dirty grid row, every table row has its nulls replaced by "" and the
                ' one whose index equals the grid row's Tag receives the new encrypted values.
                For j = 0 To DGrid1.Rows.Count - 1
                    If hChanges(j) Then
                        For i = 0 To tmp.Rows.Count - 1
                            If tmp.Rows(i)("Description") Is DBNull.Value Then tmp.Rows(i)("Description") = ""
                            If tmp.Rows(i)("User") Is DBNull.Value Then tmp.Rows(i)("User") = ""
                            If tmp.Rows(i)("Password") Is DBNull.Value Then tmp.Rows(i)("Password") = ""
                            If tmp.Rows(i)("Notes") Is DBNull.Value Then tmp.Rows(i)("Notes") = ""

                            If i = DGrid1.Rows(j).Tag Then
                                tmp.Rows(i)("Description") = EncryptTripleDES(DGrid1.Rows(j).Cells("Description").Value, MasterPass)
                                tmp.Rows(i)("User") = EncryptTripleDES(DGrid1.Rows(j).Cells("User").Value, MasterPass)
                                tmp.Rows(i)("Password") = EncryptTripleDES(DGrid1.Rows(j).Cells("Password").Value, MasterPass)
                                tmp.Rows(i)("Notes") = EncryptTripleDES(DGrid1.Rows(j).Cells("Description").Tag, MasterPass)
                                ' EditedFormattedValue gives the text shown in the Group combo,
                                ' which is what gets encrypted as the group.
                                tmp.Rows(i)("Group") = EncryptTripleDES(DGrid1.Rows(j).Cells("Group").EditedFormattedValue, MasterPass)
                            End If
                        Next
                    End If
                Next

                ' The whole table is written back, replacing SPData.xml.
                tmp.WriteXml("SPData.xml")
            End If


[continue]:

            LoadData()


            ' LoadData rebuilds the grid, so the saved row and column are reselected only if they
            ' still exist, for example not when a save leaves fewer rows than before.
            If DGrid1.Rows.Count - 1 >= SelCellRow And DGrid1.Columns.Count - 1 >= SelCellCol Then
                DGrid1.Rows(SelCellRow).Cells(SelCellCol).Selected = True

                If DGrid1.SelectedCells.Count > 0 Then SelectedIndex = DGrid1.SelectedCells(0).RowIndex

                UpdatingNotes = True
                txtNotes.Text = CStr(DGrid1.CurrentRow.Cells("Description").Tag)
                UpdatingNotes = False

            End If

        Catch ex As Exception
            cMsgBox(ex.Message, MsgBoxStyle.OkOnly, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes from SPData.xml the first entry whose decrypted description, user and password all
    ''' equal the current grid row, then reloads the grid.
    ''' </summary>
    Private Sub DeletePass()
        Dim tmp As DataTable = New DataTable()
        Dim tmpds As DataSet = New DataSet()
        Dim i As Integer

        Try
            tmpds.ReadXmlSchema("SPData.xml")
            tmpds.ReadXml("SPData.xml", XmlReadMode.IgnoreSchema)
            tmp = tmpds.Tables("Passes")
        Catch ex As XmlException
            ' An empty file yields a new empty Passes table, so the loop finds nothing to delete.
            If ex.Message = "Root element is missing." Then
                ' Create the table.
                tmp = New DataTable("Passes")
                GoTo [continue]

            End If
        End Try

[continue]:

        ' A file without a Passes table skips the search and only reloads.
        If tmp Is Nothing Then GoTo end2

        If Not tmp.Columns.Contains("Description") Then tmp.Columns.Add("Description")
        If Not tmp.Columns.Contains("User") Then tmp.Columns.Add("User")
        If Not tmp.Columns.Contains("Password") Then tmp.Columns.Add("Password")
        If Not tmp.Columns.Contains("Notes") Then tmp.Columns.Add("Notes")

        For i = 0 To tmp.Rows.Count - 1
            If tmp.Rows(i)("Description") Is DBNull.Value Then
                tmp.Rows(i)("Description") = ""
            End If
            If tmp.Rows(i)("User") Is DBNull.Value Then
                tmp.Rows(i)("User") = ""
            End If
            If tmp.Rows(i)("Password") Is DBNull.Value Then
                tmp.Rows(i)("Password") = ""
            End If
            If tmp.Rows(i)("Notes") Is DBNull.Value Then
                tmp.Rows(i)("Notes") = ""
            End If

            ' Only the first row matching on all three fields is deleted; an exact duplicate stays
            ' in the file.
            If DecryptTripleDES(CStr(tmp.Rows(i)("Description")), MasterPass) = DGrid1.CurrentRow.Cells("Description").Value And DecryptTripleDES(CStr(tmp.Rows(i)("User")), MasterPass) = DGrid1.CurrentRow.Cells("User").Value And DecryptTripleDES(CStr(tmp.Rows(i)("Password")), MasterPass) = DGrid1.CurrentRow.Cells("Password").Value Then
                tmp.Rows(i).Delete()
                ' WriteXml leaves out rows marked deleted, so the file is rewritten without this
                ' entry.
                tmp.WriteXml("SPData.xml")
                Exit For
            End If

        Next

end2:
        LoadData()
    End Sub

    Private Sub dgrid1_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGrid1.CellMouseClick
        ' Right-click selects the clicked cell and shows mnuMain at the cursor; "run in browser"
        ' is enabled only on the Description column, whose text is passed to RunInBrowser.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If e.RowIndex = -1 Then Exit Sub
            sender.Rows(e.RowIndex).Cells(e.ColumnIndex).Selected = True
            Dim tmp As Point = sender.PointToClient(getCursor)

            If sender.Columns(e.ColumnIndex).Name = "Description" Then
                mnuRunInBrowser.Enabled = True
            Else
                mnuRunInBrowser.Enabled = False
            End If

            mnuDelete.Enabled = True
            mnuMain.Show(DGrid1, tmp.X, tmp.Y)

        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then

            ' Header clicks (row -1) are ignored; for a cell not yet in edit mode, a left click
            ' sends an F4 key press to the grid.
            If e.RowIndex = -1 Then Exit Sub
            If DGrid1.Rows(e.RowIndex).Cells(e.ColumnIndex).IsInEditMode = False Then
                SendKeys.Send("{F4}")
            End If
        End If
    End Sub

    Private Sub dgrid1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGrid1.KeyDown
        tmpKey = e.KeyCode

        ' Ctrl+C copies the current cell's text; empty cells are skipped because Clipboard.SetText
        ' rejects an empty string.
        If e.KeyCode = Keys.C And e.Control And CStr(DGrid1.CurrentCell.Value) <> "" Then
            My.Computer.Clipboard.SetText(CStr(DGrid1.CurrentCell.Value))
        End If
    End Sub

    Private Sub dgrid1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGrid1.KeyUp

        ' Delete acts only if the same key also went down in the grid (see tmpKey) and there is at
        ' least one row, and only after the user confirms.
        If DGrid1.RowCount > 0 And e.KeyCode = tmpKey Then
            If e.KeyCode = Keys.Delete Then
                If cMsgBox("Delete entry?" & vbCrLf & DGrid1.CurrentRow.Cells("Description").Value, MsgBoxStyle.YesNo, "Delete", "") = MsgBoxResult.Yes Then
                    DeletePass()
                End If
            End If
        End If
    End Sub

    Private Sub TSbtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnAdd.Click
        ' New entries need a master password to encrypt them, so the dialog is refused without
        ' one.
        If MasterPass = "" Then
            cMsgBox("You cannot add new entry without master password set!", MsgBoxStyle.OkOnly, "", "")
            Exit Sub
        End If

        frmNewEntry.ShowDialog(Me)
        ' The default form instance is disposed after the modal dialog closes, so the next access
        ' creates a fresh one.
        frmNewEntry.Dispose()
    End Sub

    Private Sub TSbtnSaveChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnSaveChanges.Click
        SaveChanges()
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        If cMsgBox("Delete entry?" & vbCrLf & DGrid1.CurrentRow.Cells("Description").Value, MsgBoxStyle.YesNo, "", "") = MsgBoxResult.Yes Then
            DeletePass()
        End If
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveSettings()
    End Sub

    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        tmpKey = e.KeyCode

        ' Ctrl+S anywhere on the form saves the grid changes.
        If e.KeyCode = Keys.S And e.Control Then
            SaveChanges()
        End If

    End Sub

    Private Sub frmMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape ends the application with End, which does not raise FormClosing, so SaveSettings
        ' does not run and unsaved grid edits are not written.
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            End
        End If
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not FormLoaded Then LoadSettings()
    End Sub


    ''' <summary>
    ''' A new master password, unless canceled, only changes the key used to decrypt on reload;
    ''' nothing in SPData.xml is rewritten here.
    ''' </summary>
    Private Sub TSbtnMasterPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnMasterPass.Click
        Dim tmp As New frmPass

        tmp.CurrentPass = MasterPass
        tmp.ShowDialog(Me)

        If tmp.Canceled = False Then
            MasterPass = tmp.Password
            LoadData()
        End If
        tmp.Dispose()
    End Sub

    ''' <summary>
    ''' Tracks the selected row for the notes box and shows that row's notes, stored in the
    ''' Description cell Tag, with the UpdatingNotes guard.
    ''' </summary>
    Private Sub DGrid1_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGrid1.SelectionChanged


        If DGrid1.SelectedCells.Count = 0 Then Exit Sub
        SelectedIndex = DGrid1.SelectedCells(0).RowIndex

        UpdatingNotes = True
        txtNotes.Text = CStr(DGrid1.CurrentRow.Cells("Description").Tag)
        UpdatingNotes = False
    End Sub

    Private Sub frmMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' When minimized the window leaves the taskbar and the tray icon NI1 appears; any other
        ' state reverses this.
        If Me.WindowState = FormWindowState.Minimized Then
            NI1.Visible = True
            Me.ShowInTaskbar = False
        Else
            NI1.Visible = False
            Me.ShowInTaskbar = True
        End If
    End Sub

    Private Sub NI1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NI1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' A left click shows the balloon with the version text set in LoadSettings for 3000
            ' ms.
            NI1.ShowBalloonTip(3000)
        End If
    End Sub

    ''' <summary>
    ''' A double-click on the tray icon and the Restore menu item both undo the minimize in the same
    ''' three steps.
    ''' </summary>
    Private Sub NI1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NI1.MouseDoubleClick
        Me.ShowInTaskbar = True
        NI1.Visible = False
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub mnubtnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnubtnRestore.Click
        Me.ShowInTaskbar = True
        NI1.Visible = False
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub mnubtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnubtnExit.Click
        NI1.Visible = False
        ' Close raises FormClosing, so this exit path saves settings and groups.
        Me.Close()
    End Sub

    Private Sub mnuRunInBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRunInBrowser.Click
        RunInBrowser(CStr(DGrid1.CurrentRow.Cells("Description").Value))
    End Sub

    Private Sub mnuRunInBrowserNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRunInBrowserNotes.Click
        ' Focus returns to the notes box first so its selection is still valid when SelectedText
        ' is read.
        SendingControl.focus()
        RunInBrowser(CStr(SendingControl.SelectedText))
    End Sub

    Private Sub mnuUndoNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUndoNotes.Click
        SendingControl.Undo()

    End Sub

    Private Sub mnuCutNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCutNotes.Click
        SendingControl.Cut()
    End Sub

    Private Sub mnuCopyNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyNotes.Click
        SendingControl.Copy()
    End Sub

    Private Sub mnuPasteNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPasteNotes.Click
        SendingControl.Paste()
    End Sub

    Private Sub mnuDeleteNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteNotes.Click
        SendingControl.SelectedText = ""
    End Sub

    Private Sub mnuSelectAllNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectAllNotes.Click
        SendingControl.SelectAll()
    End Sub

    Private Sub txtNotes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.GotFocus
        ' The notes box takes color SBC while focused and NSBC when it loses focus; both come from
        ' the saved settings.
        sender.backcolor = SBC

    End Sub

    Private Sub txtNotes_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles txtNotes.LinkClicked
        ' A clicked link is not opened at once; it is kept in LinkToLaunch and offered through
        ' mnuBrowserRun at the cursor.
        Dim tmp As Point = txtNotes.PointToClient(getCursor)

        mnuDelete.Enabled = True
        LinkToLaunch = e.LinkText
        mnuBrowserRun.Show(txtNotes, tmp.X, tmp.Y)
    End Sub

    Private Sub txtNotes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.LostFocus
        sender.backcolor = NSBC
    End Sub

    Private Sub txtControls_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNotes.MouseUp
        sender.focus()
        SendingControl = sender
    End Sub

    ''' <summary>
    ''' Blank or whitespace labels are refused. The new label goes into Name because the item's Text
    ''' is updated only after this event, and SaveGroups writes Names.
    ''' </summary>
    Private Sub lvGroups_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles lvGroups.AfterLabelEdit
        If String.IsNullOrWhiteSpace(e.Label) Then e.CancelEdit = True : Exit Sub
        lvGroups.Items(e.Item).Name = e.Label


        ' Saving, reloading groups and reloading data must go in this order so the combo column
        ' and the grid see the renamed group.
        SaveGroups()
        LoadGroups()
        LoadData()
        ' The grid was rebuilt, so the stored row index no longer applies and notes edits are
        ' ignored until a row is selected again.
        SelectedIndex = -1
    End Sub

    Private Sub DGrid1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGrid1.DataError
        cMsgBox(e.Exception.Message, MsgBoxStyle.OkOnly, "", "")

    End Sub

    Private Sub mnuBtnBrowserRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBtnBrowserRun.Click
        RunInBrowser(LinkToLaunch)
    End Sub

    ''' <summary>
    ''' Adds a "New group" item, saves it at once, makes it current and opens its label for editing;
    ''' the edit ends in lvGroups_AfterLabelEdit.
    ''' </summary>
    Private Sub mnuGroupsAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupsAdd.Click
        lvGroups.SuspendLayout()

        lvGroups.Items.Add("New group", 1)
        lvGroups.Items(lvGroups.Items.Count - 1).Name = lvGroups.Items(lvGroups.Items.Count - 1).Text
        lvGroups.Items(lvGroups.Items.Count - 1).Group = lvGroups.Groups("Groups2")

        SaveGroups()

        ' Image 1 marks the current group and image 0 the others, so "Show all" loses its mark
        ' here.
        lvGroups.Items(0).ImageIndex = 0
        CurrentGroup = lvGroups.Items(lvGroups.Items.Count - 1).Text
        ' Selecting the new item raises lvGroups_ItemSelectionChanged, which loads the still-empty
        ' group into the grid.
        lvGroups.Items(lvGroups.Items.Count - 1).Selected = True
        lvGroups.Items(lvGroups.Items.Count - 1).BeginEdit()

        lvGroups.ResumeLayout()
    End Sub


    Private Sub mnuGroupsRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupsRemove.Click
        ' Nothing happens without a selection, and item 0 ("Show all") can never be removed.
        If lvGroups.SelectedItems.Count = 0 OrElse lvGroups.SelectedItems(0).Index = 0 Then Exit Sub


        lvGroups.Items.RemoveAt(lvGroups.SelectedItems(0).Index)

        ' Entries already in the removed group keep their stored group in the file; after the
        ' reload their combo cell shows empty because the name is no longer in the list.
        SaveGroups()
        LoadGroups()
        LoadData()
    End Sub

    Private Sub lvGroups_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles lvGroups.ItemSelectionChanged

        ' The newly selected item gets image 1 and the previously current group, found by its Name
        ' key, gets image 0; the grid is then reloaded for the new group.
        If e.IsSelected Then
            If SelectedIndex = -1 Then lvGroups.Items(0).ImageIndex = 0
            e.Item.ImageIndex = 1
            If Not IsNothing(CurrentGroup) And lvGroups.Items.ContainsKey(CurrentGroup) Then
                lvGroups.Items.Item(CurrentGroup).ImageIndex = 0
            End If
            CurrentGroup = e.Item.Text
            LoadData()
            GB1.Text = "Current group: " & CurrentGroup
        Else
            e.Item.ImageIndex = 1
        End If
    End Sub

    Private Sub lvGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvGroups.KeyDown
        tmpKey = e.KeyCode
    End Sub

    Private Sub lvGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvGroups.KeyUp
        ' F2 renames the selected group, but only if F2 also went down in this list (see tmpKey).
        If e.KeyCode = Keys.F2 And e.KeyCode = tmpKey Then
            lvGroups.SelectedItems(0).BeginEdit()
            e.Handled = True
        End If
    End Sub

    Private Sub DGrid1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGrid1.CellValueChanged
        ' Any change to a data cell flags its row for SaveChanges; header changes (row -1) are
        ' ignored.
        If e.RowIndex <> -1 Then
            hChanges(e.RowIndex) = True

        End If
    End Sub


    Private Sub txtNotes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged
        ' Notes typed in txtNotes go straight into the selected row's Description Tag; the row is
        ' flagged only for typing, not when code fills the box.
        If DGrid1.Rows.Count > 0 And SelectedIndex <> -1 Then
            DGrid1.Rows(SelectedIndex).Cells("Description").Tag = txtNotes.Text
            If UpdatingNotes = False And SelectedIndex <> -1 Then
                hChanges(SelectedIndex) = True
            End If

        End If
    End Sub

    Private Sub lblMinimize_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.MouseEnter
        Dim tmp As New Font(lblMinimize.Font, FontStyle.Bold Or FontStyle.Underline)
        lblMinimize.Font = tmp
        lblMinimize.ForeColor = Color.Blue
    End Sub

    Private Sub lblMinimize_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.MouseLeave
        ' Setting Font and ForeColor to Nothing returns the label to the parent's values, undoing
        ' the bold blue hover look.
        lblMinimize.Font = Nothing
        lblMinimize.ForeColor = Nothing
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        ' Collapses the groups when Panel2 is not at its collapsed height (label + 6), otherwise
        ' expands them.
        If Me.SCListPasswords.Panel2.Height <> Me.lblMinimize.Height + 6 Then
            'hide groups
            XMLSettings.WriteSettings("Program", "Splitter2", Me.SCListPasswords.SplitterDistance, GetType(String))
            Me.lvGroups.Visible = False
            Me.lblMinimize.Text = "Show groups"
            Me.lblMinimize.BackColor = Color.FromKnownColor(KnownColor.GradientInactiveCaption)
            ' With a 400-pixel container and a 20-pixel label the distance becomes 370, leaving
            ' Panel2 at 400 - 370 - 4 = 26 = 20 + 6, the height the checks look for.
            SCListPasswords.SplitterDistance = SCListPasswords.Height - Me.lblMinimize.Height - 10
            SCListPasswords.IsSplitterFixed = True
        Else
            'show groups
            If XMLSettings.GetSettings("Program", "Splitter2", "100", GetType(String)) <> Me.SCListPasswords.Panel1.Height Then
                Me.SCListPasswords.SplitterDistance = CInt(XMLSettings.GetSettings("Program", "Splitter2", "100", GetType(String)))
            Else
                Me.SCListPasswords.SplitterDistance = Me.SCListPasswords.Height - XMLSettings.GetSettings("Program", "GroupsHeight", "107", GetType(Long)) - 4
            End If

            Me.lvGroups.Visible = True
            Me.lblMinimize.Text = "Hide groups"
            Me.lblMinimize.BackColor = Color.White
            SCListPasswords.IsSplitterFixed = False

        End If
    End Sub

    ''' <summary>
    ''' Keeps lblMinimize centered at the top of the list; the list height is saved only while the
    ''' list is visible and after loading, so collapsing or startup layout does not overwrite it.
    ''' </summary>
    Private Sub lvGroups_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvGroups.Resize
        Me.lblMinimize.Top = Me.lvGroups.Top + 2
        Me.lblMinimize.Left = Me.lvGroups.Width / 2 - Me.lblMinimize.Width / 2
        If Me.lvGroups.Visible And FormLoaded Then
            XMLSettings.WriteSettings("Program", "GroupsHeight", Me.lvGroups.Height, GetType(Long))
        End If
    End Sub

    Private Sub mnuAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddNew.Click
        If MasterPass = "" Then
            cMsgBox("You cannot add new entry without master password set!", MsgBoxStyle.OkOnly, "", "")
            Exit Sub
        End If

        frmNewEntry.ShowDialog(Me)
        frmNewEntry.Dispose()
    End Sub

    Private Sub DGrid1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGrid1.MouseUp
        ' Right-click on empty grid space, when CellMouseClick has not already shown the menu,
        ' shows it with Delete and run-in-browser disabled, since no cell was chosen.
        If e.Button = Windows.Forms.MouseButtons.Right And mnuMain.Visible = False Then
            mnuRunInBrowser.Enabled = False
            mnuDelete.Enabled = False
            Dim tmpP As Point = sender.PointToClient(getCursor)
            mnuMain.Show(DGrid1, tmpP.X, tmpP.Y)
        End If
    End Sub

    Private Sub DGrid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGrid1.CellContentClick

        ' The PassBTN and UserBTN buttons copy the hidden password or user name; empty values are
        ' skipped because Clipboard.SetText rejects them.
        If DGrid1.Columns(e.ColumnIndex).CellType Is GetType(DataGridViewButtonCell) And DGrid1.Columns(e.ColumnIndex).Name = "PassBTN" And CStr(DGrid1.Rows(e.RowIndex).Cells("Password").Value) <> "" Then
            My.Computer.Clipboard.SetText(CStr(DGrid1.Rows(e.RowIndex).Cells("Password").Value))

        ElseIf DGrid1.Columns(e.ColumnIndex).CellType Is GetType(DataGridViewButtonCell) And DGrid1.Columns(e.ColumnIndex).Name = "UserBTN" And CStr(DGrid1.Rows(e.RowIndex).Cells("User").Value) <> "" Then
            My.Computer.Clipboard.SetText(CStr(DGrid1.Rows(e.RowIndex).Cells("User").Value))

        End If

    End Sub

    ''' <summary>
    ''' Switches between showing the user and password text and showing only the Copy buttons;
    ''' SaveSettings saves the state from the PassBTN visibility.
    ''' </summary>
    Private Sub TSbtnHidepass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnHidePass.Click
        If DGrid1.Columns("PassBTN").Visible = False Then
            TSbtnHidePass.Text = "Show pass"
            DGrid1.Columns("PassBTN").Visible = True
            DGrid1.Columns("UserBTN").Visible = True
            DGrid1.Columns("Password").Visible = False
            DGrid1.Columns("User").Visible = False
        Else
            TSbtnHidePass.Text = "Hide pass"
            DGrid1.Columns("PassBTN").Visible = False
            DGrid1.Columns("UserBTN").Visible = False
            DGrid1.Columns("Password").Visible = True
            DGrid1.Columns("User").Visible = True

        End If
    End Sub

    Private Sub TSbtnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnSettings.Click
        frmSettings.ShowDialog(Me)


        ' After the settings dialog, opacity (clamped to 0.2 as at load), always-on-top and colors
        ' are read again and applied.
        OpacityLevel = CDbl(XMLSettings.GetSettings("Program", "Opacity", "1", GetType(Double)))
        If OpacityLevel < 0.2 Then OpacityLevel = 0.2


        AOT = CBool(XMLSettings.GetSettings("Program", "AOT", False, GetType(Boolean)))


        Me.Opacity = OpacityLevel
        Me.TopMost = AOT

        ApplyColors(Me)
    End Sub

    Private Sub TSbtnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnAbout.Click
        frmAbout.ShowDialog(Me)
        frmAbout.Dispose()
    End Sub

End Class
