<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.GB1 = New System.Windows.Forms.GroupBox
        Me.btnReset = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbOnTop = New System.Windows.Forms.CheckBox
        Me.GB4 = New System.Windows.Forms.GroupBox
        Me.btnPickColor2 = New System.Windows.Forms.Button
        Me.txtNSBC = New System.Windows.Forms.TextBox
        Me.GB3 = New System.Windows.Forms.GroupBox
        Me.btnPickColor1 = New System.Windows.Forms.Button
        Me.txtSBC = New System.Windows.Forms.TextBox
        Me.GB2 = New System.Windows.Forms.GroupBox
        Me.NUD1 = New System.Windows.Forms.NumericUpDown
        Me.TB1 = New System.Windows.Forms.TrackBar
        Me.TS1 = New System.Windows.Forms.ToolStrip
        Me.TSbtnSave = New System.Windows.Forms.ToolStripButton
        Me.TSbtnCancel = New System.Windows.Forms.ToolStripButton
        Me.CD1 = New System.Windows.Forms.ColorDialog
        Me.GB1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GB4.SuspendLayout()
        Me.GB3.SuspendLayout()
        Me.GB2.SuspendLayout()
        CType(Me.NUD1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TS1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.btnReset)
        Me.GB1.Controls.Add(Me.GroupBox1)
        Me.GB1.Controls.Add(Me.GB4)
        Me.GB1.Controls.Add(Me.GB3)
        Me.GB1.Controls.Add(Me.GB2)
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GB1.Location = New System.Drawing.Point(12, 12)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(223, 270)
        Me.GB1.TabIndex = 0
        Me.GB1.TabStop = False
        Me.GB1.Text = "Settings"
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(6, 242)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(209, 23)
        Me.btnReset.TabIndex = 7
        Me.btnReset.Text = "Reset to defaults"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbOnTop)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(209, 46)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Always on top"
        '
        'cbOnTop
        '
        Me.cbOnTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbOnTop.Location = New System.Drawing.Point(6, 16)
        Me.cbOnTop.Name = "cbOnTop"
        Me.cbOnTop.Size = New System.Drawing.Size(188, 24)
        Me.cbOnTop.TabIndex = 0
        Me.cbOnTop.Text = "Make on top"
        Me.cbOnTop.UseVisualStyleBackColor = True
        '
        'GB4
        '
        Me.GB4.Controls.Add(Me.btnPickColor2)
        Me.GB4.Controls.Add(Me.txtNSBC)
        Me.GB4.Location = New System.Drawing.Point(6, 123)
        Me.GB4.Name = "GB4"
        Me.GB4.Size = New System.Drawing.Size(209, 46)
        Me.GB4.TabIndex = 5
        Me.GB4.TabStop = False
        Me.GB4.Text = "Color of box when not selected"
        '
        'btnPickColor2
        '
        Me.btnPickColor2.Location = New System.Drawing.Point(176, 18)
        Me.btnPickColor2.Name = "btnPickColor2"
        Me.btnPickColor2.Size = New System.Drawing.Size(27, 21)
        Me.btnPickColor2.TabIndex = 5
        Me.btnPickColor2.Text = "..."
        Me.btnPickColor2.UseVisualStyleBackColor = True
        '
        'txtNSBC
        '
        Me.txtNSBC.Location = New System.Drawing.Point(6, 19)
        Me.txtNSBC.Name = "txtNSBC"
        Me.txtNSBC.ReadOnly = True
        Me.txtNSBC.Size = New System.Drawing.Size(164, 20)
        Me.txtNSBC.TabIndex = 3
        '
        'GB3
        '
        Me.GB3.Controls.Add(Me.btnPickColor1)
        Me.GB3.Controls.Add(Me.txtSBC)
        Me.GB3.Location = New System.Drawing.Point(6, 71)
        Me.GB3.Name = "GB3"
        Me.GB3.Size = New System.Drawing.Size(209, 46)
        Me.GB3.TabIndex = 4
        Me.GB3.TabStop = False
        Me.GB3.Text = "Color of box when selected"
        '
        'btnPickColor1
        '
        Me.btnPickColor1.Location = New System.Drawing.Point(176, 18)
        Me.btnPickColor1.Name = "btnPickColor1"
        Me.btnPickColor1.Size = New System.Drawing.Size(27, 21)
        Me.btnPickColor1.TabIndex = 5
        Me.btnPickColor1.Text = "..."
        Me.btnPickColor1.UseVisualStyleBackColor = True
        '
        'txtSBC
        '
        Me.txtSBC.Location = New System.Drawing.Point(6, 19)
        Me.txtSBC.Name = "txtSBC"
        Me.txtSBC.ReadOnly = True
        Me.txtSBC.Size = New System.Drawing.Size(164, 20)
        Me.txtSBC.TabIndex = 3
        '
        'GB2
        '
        Me.GB2.Controls.Add(Me.NUD1)
        Me.GB2.Controls.Add(Me.TB1)
        Me.GB2.Location = New System.Drawing.Point(6, 175)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(209, 61)
        Me.GB2.TabIndex = 2
        Me.GB2.TabStop = False
        Me.GB2.Text = "Transparency"
        '
        'NUD1
        '
        Me.NUD1.Location = New System.Drawing.Point(148, 29)
        Me.NUD1.Minimum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NUD1.Name = "NUD1"
        Me.NUD1.Size = New System.Drawing.Size(55, 20)
        Me.NUD1.TabIndex = 2
        Me.NUD1.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'TB1
        '
        Me.TB1.AutoSize = False
        Me.TB1.Location = New System.Drawing.Point(6, 19)
        Me.TB1.Maximum = 100
        Me.TB1.Minimum = 15
        Me.TB1.Name = "TB1"
        Me.TB1.Size = New System.Drawing.Size(136, 36)
        Me.TB1.TabIndex = 1
        Me.TB1.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.TB1.Value = 100
        '
        'TS1
        '
        Me.TS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSbtnSave, Me.TSbtnCancel})
        Me.TS1.Location = New System.Drawing.Point(0, 289)
        Me.TS1.MinimumSize = New System.Drawing.Size(0, 40)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(248, 40)
        Me.TS1.Stretch = True
        Me.TS1.TabIndex = 99
        Me.TS1.Text = "ToolStrip1"
        '
        'TSbtnSave
        '
        Me.TSbtnSave.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSbtnSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnSave.Image = CType(resources.GetObject("TSbtnSave.Image"), System.Drawing.Image)
        Me.TSbtnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnSave.Name = "TSbtnSave"
        Me.TSbtnSave.Size = New System.Drawing.Size(55, 37)
        Me.TSbtnSave.Text = "Save"
        '
        'TSbtnCancel
        '
        Me.TSbtnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnCancel.Image = CType(resources.GetObject("TSbtnCancel.Image"), System.Drawing.Image)
        Me.TSbtnCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnCancel.Name = "TSbtnCancel"
        Me.TSbtnCancel.Size = New System.Drawing.Size(64, 37)
        Me.TSbtnCancel.Text = "Cancel"
        '
        'CD1
        '
        Me.CD1.AnyColor = True
        Me.CD1.FullOpen = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(248, 329)
        Me.Controls.Add(Me.TS1)
        Me.Controls.Add(Me.GB1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.GB1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GB4.ResumeLayout(False)
        Me.GB4.PerformLayout()
        Me.GB3.ResumeLayout(False)
        Me.GB3.PerformLayout()
        Me.GB2.ResumeLayout(False)
        CType(Me.NUD1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSbtnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSbtnCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents NUD1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TB1 As System.Windows.Forms.TrackBar
    Friend WithEvents cbOnTop As System.Windows.Forms.CheckBox
    Friend WithEvents GB3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSBC As System.Windows.Forms.TextBox
    Friend WithEvents CD1 As System.Windows.Forms.ColorDialog
    Friend WithEvents btnPickColor1 As System.Windows.Forms.Button
    Friend WithEvents GB4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPickColor2 As System.Windows.Forms.Button
    Friend WithEvents txtNSBC As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
End Class
