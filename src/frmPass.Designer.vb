<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPass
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPass))
        Me.GB4 = New System.Windows.Forms.GroupBox
        Me.txtPass1 = New System.Windows.Forms.TextBox
        Me.TS1 = New System.Windows.Forms.ToolStrip
        Me.TSbtnAccept = New System.Windows.Forms.ToolStripButton
        Me.TSbtnCancel = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtPass2 = New System.Windows.Forms.TextBox
        Me.cbSavePass = New System.Windows.Forms.CheckBox
        Me.btnChangePass = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GB4.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB4
        '
        Me.GB4.Controls.Add(Me.txtPass1)
        Me.GB4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB4.Location = New System.Drawing.Point(12, 12)
        Me.GB4.Name = "GB4"
        Me.GB4.Size = New System.Drawing.Size(182, 50)
        Me.GB4.TabIndex = 0
        Me.GB4.TabStop = False
        Me.GB4.Text = "Master password"
        '
        'txtPass1
        '
        Me.txtPass1.Location = New System.Drawing.Point(6, 21)
        Me.txtPass1.Name = "txtPass1"
        Me.txtPass1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass1.Size = New System.Drawing.Size(170, 22)
        Me.txtPass1.TabIndex = 1
        '
        'TS1
        '
        Me.TS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TS1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSbtnAccept, Me.TSbtnCancel})
        Me.TS1.Location = New System.Drawing.Point(0, 212)
        Me.TS1.MinimumSize = New System.Drawing.Size(0, 40)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(206, 40)
        Me.TS1.Stretch = True
        Me.TS1.TabIndex = 6
        Me.TS1.Text = "ToolStrip1"
        '
        'TSbtnAccept
        '
        Me.TSbtnAccept.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSbtnAccept.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnAccept.Image = CType(resources.GetObject("TSbtnAccept.Image"), System.Drawing.Image)
        Me.TSbtnAccept.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnAccept.Name = "TSbtnAccept"
        Me.TSbtnAccept.Size = New System.Drawing.Size(66, 37)
        Me.TSbtnAccept.Text = "Accept"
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtPass2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 68)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(182, 50)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Confirm"
        '
        'txtPass2
        '
        Me.txtPass2.Location = New System.Drawing.Point(6, 21)
        Me.txtPass2.Name = "txtPass2"
        Me.txtPass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass2.Size = New System.Drawing.Size(170, 22)
        Me.txtPass2.TabIndex = 3
        '
        'cbSavePass
        '
        Me.cbSavePass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSavePass.Location = New System.Drawing.Point(12, 124)
        Me.cbSavePass.Name = "cbSavePass"
        Me.cbSavePass.Size = New System.Drawing.Size(182, 24)
        Me.cbSavePass.TabIndex = 7
        Me.cbSavePass.Text = "Save password"
        Me.cbSavePass.UseVisualStyleBackColor = True
        '
        'btnChangePass
        '
        Me.btnChangePass.Location = New System.Drawing.Point(6, 21)
        Me.btnChangePass.Name = "btnChangePass"
        Me.btnChangePass.Size = New System.Drawing.Size(170, 23)
        Me.btnChangePass.TabIndex = 8
        Me.btnChangePass.Text = "Change"
        Me.btnChangePass.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnChangePass)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 154)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(182, 50)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Change master pass"
        '
        'frmPass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(206, 252)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cbSavePass)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TS1)
        Me.Controls.Add(Me.GB4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPass"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Master password"
        Me.GB4.ResumeLayout(False)
        Me.GB4.PerformLayout()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GB4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPass1 As System.Windows.Forms.TextBox
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSbtnAccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSbtnCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPass2 As System.Windows.Forms.TextBox
    Friend WithEvents cbSavePass As System.Windows.Forms.CheckBox
    Friend WithEvents btnChangePass As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
