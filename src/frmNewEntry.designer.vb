<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewEntry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewEntry))
        Me.GB2 = New System.Windows.Forms.GroupBox
        Me.GB3 = New System.Windows.Forms.GroupBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.GB4 = New System.Windows.Forms.GroupBox
        Me.txtUser = New System.Windows.Forms.TextBox
        Me.GB5 = New System.Windows.Forms.GroupBox
        Me.txtPass = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboGroups = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtNotes = New System.Windows.Forms.RichTextBox
        Me.TS1 = New System.Windows.Forms.ToolStrip
        Me.TSbtnAdd = New System.Windows.Forms.ToolStripButton
        Me.TSbtnCancel = New System.Windows.Forms.ToolStripButton
        Me.GB2.SuspendLayout()
        Me.GB3.SuspendLayout()
        Me.GB4.SuspendLayout()
        Me.GB5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB2
        '
        Me.GB2.Controls.Add(Me.GB3)
        Me.GB2.Controls.Add(Me.GB4)
        Me.GB2.Controls.Add(Me.GB5)
        Me.GB2.Controls.Add(Me.GroupBox2)
        Me.GB2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB2.Location = New System.Drawing.Point(0, 0)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(500, 60)
        Me.GB2.TabIndex = 95
        Me.GB2.TabStop = False
        Me.GB2.Text = "Input for new entry"
        '
        'GB3
        '
        Me.GB3.Controls.Add(Me.txtDescription)
        Me.GB3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB3.Location = New System.Drawing.Point(3, 16)
        Me.GB3.Name = "GB3"
        Me.GB3.Size = New System.Drawing.Size(189, 41)
        Me.GB3.TabIndex = 1
        Me.GB3.TabStop = False
        Me.GB3.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescription.Location = New System.Drawing.Point(3, 16)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(183, 20)
        Me.txtDescription.TabIndex = 2
        '
        'GB4
        '
        Me.GB4.Controls.Add(Me.txtUser)
        Me.GB4.Dock = System.Windows.Forms.DockStyle.Right
        Me.GB4.Location = New System.Drawing.Point(192, 16)
        Me.GB4.Name = "GB4"
        Me.GB4.Size = New System.Drawing.Size(89, 41)
        Me.GB4.TabIndex = 2
        Me.GB4.TabStop = False
        Me.GB4.Text = "Username"
        '
        'txtUser
        '
        Me.txtUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUser.Location = New System.Drawing.Point(3, 16)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(83, 20)
        Me.txtUser.TabIndex = 3
        '
        'GB5
        '
        Me.GB5.Controls.Add(Me.txtPass)
        Me.GB5.Dock = System.Windows.Forms.DockStyle.Right
        Me.GB5.Location = New System.Drawing.Point(281, 16)
        Me.GB5.Name = "GB5"
        Me.GB5.Size = New System.Drawing.Size(89, 41)
        Me.GB5.TabIndex = 4
        Me.GB5.TabStop = False
        Me.GB5.Text = "Password"
        '
        'txtPass
        '
        Me.txtPass.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPass.Location = New System.Drawing.Point(3, 16)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.Size = New System.Drawing.Size(83, 20)
        Me.txtPass.TabIndex = 5
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboGroups)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox2.Location = New System.Drawing.Point(370, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(127, 41)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Group"
        '
        'cboGroups
        '
        Me.cboGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGroups.FormattingEnabled = True
        Me.cboGroups.Location = New System.Drawing.Point(3, 16)
        Me.cboGroups.Name = "cboGroups"
        Me.cboGroups.Size = New System.Drawing.Size(121, 21)
        Me.cboGroups.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 60)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(500, 141)
        Me.GroupBox1.TabIndex = 97
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.SystemColors.Window
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.EnableAutoDragDrop = True
        Me.txtNotes.Location = New System.Drawing.Point(3, 16)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ShowSelectionMargin = True
        Me.txtNotes.Size = New System.Drawing.Size(494, 122)
        Me.txtNotes.TabIndex = 5
        Me.txtNotes.Text = ""
        '
        'TS1
        '
        Me.TS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSbtnAdd, Me.TSbtnCancel})
        Me.TS1.Location = New System.Drawing.Point(0, 201)
        Me.TS1.MinimumSize = New System.Drawing.Size(0, 40)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(500, 40)
        Me.TS1.Stretch = True
        Me.TS1.TabIndex = 98
        Me.TS1.Text = "ToolStrip1"
        '
        'TSbtnAdd
        '
        Me.TSbtnAdd.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSbtnAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnAdd.Image = CType(resources.GetObject("TSbtnAdd.Image"), System.Drawing.Image)
        Me.TSbtnAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnAdd.Name = "TSbtnAdd"
        Me.TSbtnAdd.Size = New System.Drawing.Size(109, 37)
        Me.TSbtnAdd.Text = "Okay, add new"
        '
        'TSbtnCancel
        '
        Me.TSbtnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnCancel.Image = CType(resources.GetObject("TSbtnCancel.Image"), System.Drawing.Image)
        Me.TSbtnCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnCancel.Name = "TSbtnCancel"
        Me.TSbtnCancel.Size = New System.Drawing.Size(130, 37)
        Me.TSbtnCancel.Text = "No way, don't do it"
        '
        'frmNewEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(500, 241)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TS1)
        Me.Controls.Add(Me.GB2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewEntry"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New entry"
        Me.GB2.ResumeLayout(False)
        Me.GB3.ResumeLayout(False)
        Me.GB3.PerformLayout()
        Me.GB4.ResumeLayout(False)
        Me.GB4.PerformLayout()
        Me.GB5.ResumeLayout(False)
        Me.GB5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents GB3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents GB4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents GB5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNotes As System.Windows.Forms.RichTextBox
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSbtnAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSbtnCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboGroups As System.Windows.Forms.ComboBox
End Class
