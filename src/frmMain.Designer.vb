<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Groups2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Groups", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Show all", 0)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Web", 0)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("FTP", 0)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Emails", 0)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Personal", 0)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.DGrid1 = New System.Windows.Forms.DataGridView()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Group = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.User = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Password = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UserBTN = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.PassBTN = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.TSbtnAdd = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSbtnSaveChanges = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSbtnMasterPass = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSbtnHidePass = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSbtnAbout = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSbtnSettings = New System.Windows.Forms.ToolStripButton()
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.SCListPasswords = New System.Windows.Forms.SplitContainer()
        Me.lblMinimize = New System.Windows.Forms.Label()
        Me.lvGroups = New System.Windows.Forms.ListView()
        Me.mnuGroups = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuGroupsAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGroupsRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.IL1 = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuMain = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRunInBrowser = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAddNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.mnuRightClick = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRunInBrowserNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuUndoNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCutNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopyNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPasteNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSelectAllNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtNotes = New System.Windows.Forms.RichTextBox()
        Me.SC1 = New System.Windows.Forms.SplitContainer()
        Me.NI1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.mnuTray = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnubtnRestore = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnubtnExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TT1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.mnuBrowserRun = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuBtnBrowserRun = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.DGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TS1.SuspendLayout()
        Me.GB1.SuspendLayout()
        Me.SCListPasswords.Panel1.SuspendLayout()
        Me.SCListPasswords.Panel2.SuspendLayout()
        Me.SCListPasswords.SuspendLayout()
        Me.mnuGroups.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.mnuRightClick.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SC1.Panel1.SuspendLayout()
        Me.SC1.Panel2.SuspendLayout()
        Me.SC1.SuspendLayout()
        Me.mnuTray.SuspendLayout()
        Me.mnuBrowserRun.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGrid1
        '
        Me.DGrid1.AllowUserToAddRows = False
        Me.DGrid1.AllowUserToDeleteRows = False
        Me.DGrid1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.DGrid1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGrid1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGrid1.BackgroundColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGrid1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGrid1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGrid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Description, Me.Group, Me.User, Me.Password, Me.UserBTN, Me.PassBTN})
        Me.DGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGrid1.EnableHeadersVisualStyles = False
        Me.DGrid1.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGrid1.Location = New System.Drawing.Point(0, 0)
        Me.DGrid1.MultiSelect = False
        Me.DGrid1.Name = "DGrid1"
        Me.DGrid1.RowHeadersVisible = False
        Me.DGrid1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGrid1.RowTemplate.DefaultCellStyle.Format = "#0.00"
        Me.DGrid1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.DGrid1.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGrid1.Size = New System.Drawing.Size(389, 180)
        Me.DGrid1.TabIndex = 1
        '
        'Description
        '
        Me.Description.FillWeight = 169.5432!
        Me.Description.HeaderText = "Description"
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        '
        'Group
        '
        Me.Group.FillWeight = 50.0!
        Me.Group.HeaderText = "Group"
        Me.Group.Name = "Group"
        Me.Group.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Group.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'User
        '
        Me.User.FillWeight = 30.0!
        Me.User.HeaderText = "User"
        Me.User.Name = "User"
        '
        'Password
        '
        Me.Password.FillWeight = 30.0!
        Me.Password.HeaderText = "Pass"
        Me.Password.Name = "Password"
        '
        'UserBTN
        '
        Me.UserBTN.FillWeight = 30.0!
        Me.UserBTN.HeaderText = "User"
        Me.UserBTN.Name = "UserBTN"
        Me.UserBTN.Text = "Copy user name to clipboard"
        Me.UserBTN.ToolTipText = "Copy user name to clipboard"
        Me.UserBTN.Visible = False
        '
        'PassBTN
        '
        Me.PassBTN.FillWeight = 30.0!
        Me.PassBTN.HeaderText = "Pass"
        Me.PassBTN.Name = "PassBTN"
        Me.PassBTN.Text = "Copy password to clipboard"
        Me.PassBTN.ToolTipText = "Copy password to clipboard"
        Me.PassBTN.Visible = False
        '
        'TS1
        '
        Me.TS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSbtnAdd, Me.ToolStripSeparator1, Me.TSbtnSaveChanges, Me.ToolStripSeparator4, Me.TSbtnMasterPass, Me.ToolStripSeparator3, Me.TSbtnHidePass, Me.ToolStripSeparator6, Me.TSbtnAbout, Me.ToolStripSeparator5, Me.TSbtnSettings})
        Me.TS1.Location = New System.Drawing.Point(0, 327)
        Me.TS1.MinimumSize = New System.Drawing.Size(0, 40)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(594, 40)
        Me.TS1.Stretch = True
        Me.TS1.TabIndex = 0
        Me.TS1.Text = "ToolStrip1"
        '
        'TSbtnAdd
        '
        Me.TSbtnAdd.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSbtnAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnAdd.Image = CType(resources.GetObject("TSbtnAdd.Image"), System.Drawing.Image)
        Me.TSbtnAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnAdd.Name = "TSbtnAdd"
        Me.TSbtnAdd.Size = New System.Drawing.Size(75, 37)
        Me.TSbtnAdd.Text = "&Add new"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 40)
        '
        'TSbtnSaveChanges
        '
        Me.TSbtnSaveChanges.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSbtnSaveChanges.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnSaveChanges.Image = CType(resources.GetObject("TSbtnSaveChanges.Image"), System.Drawing.Image)
        Me.TSbtnSaveChanges.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnSaveChanges.Name = "TSbtnSaveChanges"
        Me.TSbtnSaveChanges.Size = New System.Drawing.Size(105, 37)
        Me.TSbtnSaveChanges.Text = "&Save changes"
        Me.TSbtnSaveChanges.ToolTipText = "CTRL + S" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the changes made to Notes, Descriptio" & _
            "n, User and Pass"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 40)
        '
        'TSbtnMasterPass
        '
        Me.TSbtnMasterPass.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSbtnMasterPass.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnMasterPass.Image = CType(resources.GetObject("TSbtnMasterPass.Image"), System.Drawing.Image)
        Me.TSbtnMasterPass.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnMasterPass.Name = "TSbtnMasterPass"
        Me.TSbtnMasterPass.Size = New System.Drawing.Size(96, 37)
        Me.TSbtnMasterPass.Text = "Master pass"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 40)
        '
        'TSbtnHidePass
        '
        Me.TSbtnHidePass.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSbtnHidePass.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnHidePass.Image = CType(resources.GetObject("TSbtnHidePass.Image"), System.Drawing.Image)
        Me.TSbtnHidePass.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnHidePass.Name = "TSbtnHidePass"
        Me.TSbtnHidePass.Size = New System.Drawing.Size(81, 37)
        Me.TSbtnHidePass.Text = "Hide pass"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 40)
        '
        'TSbtnAbout
        '
        Me.TSbtnAbout.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSbtnAbout.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnAbout.Image = CType(resources.GetObject("TSbtnAbout.Image"), System.Drawing.Image)
        Me.TSbtnAbout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnAbout.Name = "TSbtnAbout"
        Me.TSbtnAbout.Size = New System.Drawing.Size(61, 37)
        Me.TSbtnAbout.Text = "About"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 40)
        '
        'TSbtnSettings
        '
        Me.TSbtnSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnSettings.Image = CType(resources.GetObject("TSbtnSettings.Image"), System.Drawing.Image)
        Me.TSbtnSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnSettings.Name = "TSbtnSettings"
        Me.TSbtnSettings.Size = New System.Drawing.Size(74, 37)
        Me.TSbtnSettings.Text = "Settings"
        Me.TSbtnSettings.ToolTipText = "CTRL + S" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the changes made to Notes, Descriptio" & _
            "n, User and Pass"
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.SCListPasswords)
        Me.GB1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB1.Location = New System.Drawing.Point(0, 0)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(395, 310)
        Me.GB1.TabIndex = 0
        Me.GB1.TabStop = False
        Me.GB1.Text = "List of passwords"
        '
        'SCListPasswords
        '
        Me.SCListPasswords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SCListPasswords.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SCListPasswords.Location = New System.Drawing.Point(3, 16)
        Me.SCListPasswords.Name = "SCListPasswords"
        Me.SCListPasswords.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SCListPasswords.Panel1
        '
        Me.SCListPasswords.Panel1.Controls.Add(Me.DGrid1)
        '
        'SCListPasswords.Panel2
        '
        Me.SCListPasswords.Panel2.Controls.Add(Me.lblMinimize)
        Me.SCListPasswords.Panel2.Controls.Add(Me.lvGroups)
        Me.SCListPasswords.Panel2MinSize = 0
        Me.SCListPasswords.Size = New System.Drawing.Size(389, 291)
        Me.SCListPasswords.SplitterDistance = 180
        Me.SCListPasswords.TabIndex = 103
        Me.TT1.SetToolTip(Me.SCListPasswords, "Move the splitter to redistribute space")
        '
        'lblMinimize
        '
        Me.lblMinimize.AutoSize = True
        Me.lblMinimize.BackColor = System.Drawing.SystemColors.Window
        Me.lblMinimize.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMinimize.Location = New System.Drawing.Point(164, 0)
        Me.lblMinimize.Name = "lblMinimize"
        Me.lblMinimize.Size = New System.Drawing.Size(75, 13)
        Me.lblMinimize.TabIndex = 102
        Me.lblMinimize.Text = "Hide groups"
        Me.lblMinimize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvGroups
        '
        Me.lvGroups.ContextMenuStrip = Me.mnuGroups
        Me.lvGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Groups2.Header = "Groups"
        Groups2.Name = "Groups2"
        Me.lvGroups.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {Groups2})
        Me.lvGroups.HideSelection = False
        ListViewItem3.Checked = True
        ListViewItem3.StateImageIndex = 1
        ListViewItem4.StateImageIndex = 0
        ListViewItem5.StateImageIndex = 0
        ListViewItem6.StateImageIndex = 0
        Me.lvGroups.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7})
        Me.lvGroups.LabelEdit = True
        Me.lvGroups.LargeImageList = Me.IL1
        Me.lvGroups.Location = New System.Drawing.Point(0, 0)
        Me.lvGroups.MultiSelect = False
        Me.lvGroups.Name = "lvGroups"
        Me.lvGroups.Size = New System.Drawing.Size(389, 107)
        Me.lvGroups.TabIndex = 101
        Me.lvGroups.UseCompatibleStateImageBehavior = False
        '
        'mnuGroups
        '
        Me.mnuGroups.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGroupsAdd, Me.ToolStripMenuItem3, Me.mnuGroupsRemove})
        Me.mnuGroups.Name = "mnuGroups"
        Me.mnuGroups.Size = New System.Drawing.Size(133, 54)
        '
        'mnuGroupsAdd
        '
        Me.mnuGroupsAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuGroupsAdd.Image = CType(resources.GetObject("mnuGroupsAdd.Image"), System.Drawing.Image)
        Me.mnuGroupsAdd.Name = "mnuGroupsAdd"
        Me.mnuGroupsAdd.Size = New System.Drawing.Size(132, 22)
        Me.mnuGroupsAdd.Text = "Add"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(129, 6)
        '
        'mnuGroupsRemove
        '
        Me.mnuGroupsRemove.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuGroupsRemove.Image = CType(resources.GetObject("mnuGroupsRemove.Image"), System.Drawing.Image)
        Me.mnuGroupsRemove.Name = "mnuGroupsRemove"
        Me.mnuGroupsRemove.Size = New System.Drawing.Size(132, 22)
        Me.mnuGroupsRemove.Text = "Remove"
        '
        'IL1
        '
        Me.IL1.ImageStream = CType(resources.GetObject("IL1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL1.TransparentColor = System.Drawing.Color.Transparent
        Me.IL1.Images.SetKeyName(0, "status_online.png")
        Me.IL1.Images.SetKeyName(1, "accept.png")
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRunInBrowser, Me.ToolStripMenuItem2, Me.mnuAddNew, Me.ToolStripMenuItem4, Me.mnuDelete})
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(170, 82)
        '
        'mnuRunInBrowser
        '
        Me.mnuRunInBrowser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRunInBrowser.Image = CType(resources.GetObject("mnuRunInBrowser.Image"), System.Drawing.Image)
        Me.mnuRunInBrowser.Name = "mnuRunInBrowser"
        Me.mnuRunInBrowser.Size = New System.Drawing.Size(169, 22)
        Me.mnuRunInBrowser.Text = "Run in browser"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(166, 6)
        '
        'mnuAddNew
        '
        Me.mnuAddNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuAddNew.Image = CType(resources.GetObject("mnuAddNew.Image"), System.Drawing.Image)
        Me.mnuAddNew.Name = "mnuAddNew"
        Me.mnuAddNew.Size = New System.Drawing.Size(169, 22)
        Me.mnuAddNew.Text = "Add new"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(166, 6)
        '
        'mnuDelete
        '
        Me.mnuDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuDelete.Image = CType(resources.GetObject("mnuDelete.Image"), System.Drawing.Image)
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(169, 22)
        Me.mnuDelete.Text = "Delete"
        '
        'lblWarning
        '
        Me.lblWarning.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.lblWarning.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWarning.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarning.ForeColor = System.Drawing.Color.Red
        Me.lblWarning.Location = New System.Drawing.Point(0, 0)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(594, 17)
        Me.lblWarning.TabIndex = 93
        Me.lblWarning.Text = "Master password not set!"
        Me.lblWarning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mnuRightClick
        '
        Me.mnuRightClick.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRunInBrowserNotes, Me.ToolStripSeparator2, Me.mnuUndoNotes, Me.ToolStripMenuItem12, Me.mnuCutNotes, Me.mnuCopyNotes, Me.mnuPasteNotes, Me.mnuDeleteNotes, Me.ToolStripMenuItem11, Me.mnuSelectAllNotes})
        Me.mnuRightClick.Name = "mnuMain"
        Me.mnuRightClick.Size = New System.Drawing.Size(170, 176)
        '
        'mnuRunInBrowserNotes
        '
        Me.mnuRunInBrowserNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRunInBrowserNotes.Image = CType(resources.GetObject("mnuRunInBrowserNotes.Image"), System.Drawing.Image)
        Me.mnuRunInBrowserNotes.Name = "mnuRunInBrowserNotes"
        Me.mnuRunInBrowserNotes.Size = New System.Drawing.Size(169, 22)
        Me.mnuRunInBrowserNotes.Text = "Run in browser"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(166, 6)
        '
        'mnuUndoNotes
        '
        Me.mnuUndoNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuUndoNotes.Image = CType(resources.GetObject("mnuUndoNotes.Image"), System.Drawing.Image)
        Me.mnuUndoNotes.Name = "mnuUndoNotes"
        Me.mnuUndoNotes.Size = New System.Drawing.Size(169, 22)
        Me.mnuUndoNotes.Text = "Undo"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(166, 6)
        '
        'mnuCutNotes
        '
        Me.mnuCutNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCutNotes.Image = CType(resources.GetObject("mnuCutNotes.Image"), System.Drawing.Image)
        Me.mnuCutNotes.Name = "mnuCutNotes"
        Me.mnuCutNotes.Size = New System.Drawing.Size(169, 22)
        Me.mnuCutNotes.Text = "Cut"
        '
        'mnuCopyNotes
        '
        Me.mnuCopyNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCopyNotes.Image = CType(resources.GetObject("mnuCopyNotes.Image"), System.Drawing.Image)
        Me.mnuCopyNotes.Name = "mnuCopyNotes"
        Me.mnuCopyNotes.Size = New System.Drawing.Size(169, 22)
        Me.mnuCopyNotes.Text = "Copy"
        '
        'mnuPasteNotes
        '
        Me.mnuPasteNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPasteNotes.Image = CType(resources.GetObject("mnuPasteNotes.Image"), System.Drawing.Image)
        Me.mnuPasteNotes.Name = "mnuPasteNotes"
        Me.mnuPasteNotes.Size = New System.Drawing.Size(169, 22)
        Me.mnuPasteNotes.Text = "Paste"
        '
        'mnuDeleteNotes
        '
        Me.mnuDeleteNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuDeleteNotes.Image = CType(resources.GetObject("mnuDeleteNotes.Image"), System.Drawing.Image)
        Me.mnuDeleteNotes.Name = "mnuDeleteNotes"
        Me.mnuDeleteNotes.Size = New System.Drawing.Size(169, 22)
        Me.mnuDeleteNotes.Text = "Delete"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(166, 6)
        '
        'mnuSelectAllNotes
        '
        Me.mnuSelectAllNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuSelectAllNotes.Image = CType(resources.GetObject("mnuSelectAllNotes.Image"), System.Drawing.Image)
        Me.mnuSelectAllNotes.Name = "mnuSelectAllNotes"
        Me.mnuSelectAllNotes.Size = New System.Drawing.Size(169, 22)
        Me.mnuSelectAllNotes.Text = "Select all"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(195, 310)
        Me.GroupBox1.TabIndex = 96
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNotes.ContextMenuStrip = Me.mnuRightClick
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.EnableAutoDragDrop = True
        Me.txtNotes.Location = New System.Drawing.Point(3, 16)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ShowSelectionMargin = True
        Me.txtNotes.Size = New System.Drawing.Size(189, 291)
        Me.txtNotes.TabIndex = 5
        Me.txtNotes.Text = ""
        '
        'SC1
        '
        Me.SC1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SC1.Location = New System.Drawing.Point(0, 17)
        Me.SC1.Name = "SC1"
        '
        'SC1.Panel1
        '
        Me.SC1.Panel1.Controls.Add(Me.GB1)
        '
        'SC1.Panel2
        '
        Me.SC1.Panel2.Controls.Add(Me.GroupBox1)
        Me.SC1.Size = New System.Drawing.Size(594, 310)
        Me.SC1.SplitterDistance = 395
        Me.SC1.TabIndex = 97
        Me.TT1.SetToolTip(Me.SC1, "Move the splitter to redistribute space")
        '
        'NI1
        '
        Me.NI1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NI1.ContextMenuStrip = Me.mnuTray
        Me.NI1.Icon = CType(resources.GetObject("NI1.Icon"), System.Drawing.Icon)
        Me.NI1.Text = "SimplePasswords"
        Me.NI1.Visible = True
        '
        'mnuTray
        '
        Me.mnuTray.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnubtnRestore, Me.ToolStripMenuItem1, Me.mnubtnExit})
        Me.mnuTray.Name = "mnuTray"
        Me.mnuTray.Size = New System.Drawing.Size(131, 54)
        '
        'mnubtnRestore
        '
        Me.mnubtnRestore.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnubtnRestore.Image = CType(resources.GetObject("mnubtnRestore.Image"), System.Drawing.Image)
        Me.mnubtnRestore.Name = "mnubtnRestore"
        Me.mnubtnRestore.Size = New System.Drawing.Size(130, 22)
        Me.mnubtnRestore.Text = "Restore"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(127, 6)
        '
        'mnubtnExit
        '
        Me.mnubtnExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnubtnExit.Image = CType(resources.GetObject("mnubtnExit.Image"), System.Drawing.Image)
        Me.mnubtnExit.Name = "mnubtnExit"
        Me.mnubtnExit.Size = New System.Drawing.Size(130, 22)
        Me.mnubtnExit.Text = "Exit"
        '
        'TT1
        '
        Me.TT1.IsBalloon = True
        Me.TT1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TT1.ToolTipTitle = "SimplePasswords"
        '
        'mnuBrowserRun
        '
        Me.mnuBrowserRun.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBtnBrowserRun})
        Me.mnuBrowserRun.Name = "mnuMain"
        Me.mnuBrowserRun.Size = New System.Drawing.Size(170, 26)
        '
        'mnuBtnBrowserRun
        '
        Me.mnuBtnBrowserRun.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuBtnBrowserRun.Image = CType(resources.GetObject("mnuBtnBrowserRun.Image"), System.Drawing.Image)
        Me.mnuBtnBrowserRun.Name = "mnuBtnBrowserRun"
        Me.mnuBtnBrowserRun.Size = New System.Drawing.Size(169, 22)
        Me.mnuBtnBrowserRun.Text = "Run in browser"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(594, 367)
        Me.Controls.Add(Me.SC1)
        Me.Controls.Add(Me.TS1)
        Me.Controls.Add(Me.lblWarning)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SimplePasswords"
        CType(Me.DGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.GB1.ResumeLayout(False)
        Me.SCListPasswords.Panel1.ResumeLayout(False)
        Me.SCListPasswords.Panel2.ResumeLayout(False)
        Me.SCListPasswords.Panel2.PerformLayout()
        Me.SCListPasswords.ResumeLayout(False)
        Me.mnuGroups.ResumeLayout(False)
        Me.mnuMain.ResumeLayout(False)
        Me.mnuRightClick.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.SC1.Panel1.ResumeLayout(False)
        Me.SC1.Panel2.ResumeLayout(False)
        Me.SC1.ResumeLayout(False)
        Me.mnuTray.ResumeLayout(False)
        Me.mnuBrowserRun.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSbtnAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents mnuMain As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSbtnSaveChanges As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSbtnMasterPass As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SC1 As System.Windows.Forms.SplitContainer
    Friend WithEvents NI1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents mnuTray As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnubtnRestore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnubtnExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TT1 As System.Windows.Forms.ToolTip
    Friend WithEvents mnuRunInBrowser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRightClick As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuRunInBrowserNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuUndoNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCutNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopyNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPasteNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSelectAllNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtNotes As System.Windows.Forms.RichTextBox
    Friend WithEvents TSbtnHidePass As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lvGroups As System.Windows.Forms.ListView
    Friend WithEvents IL1 As System.Windows.Forms.ImageList
    Friend WithEvents mnuGroups As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuGroupsAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGroupsRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBrowserRun As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuBtnBrowserRun As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblMinimize As System.Windows.Forms.Label
    Friend WithEvents SCListPasswords As System.Windows.Forms.SplitContainer
    Friend WithEvents mnuAddNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Group As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents User As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Password As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UserBTN As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents PassBTN As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents TSbtnSettings As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSbtnAbout As System.Windows.Forms.ToolStripButton

End Class
