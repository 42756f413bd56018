<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangePass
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChangePass))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtPass2 = New System.Windows.Forms.TextBox
        Me.GB4 = New System.Windows.Forms.GroupBox
        Me.txtPass1 = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtPassCheck = New System.Windows.Forms.TextBox
        Me.TS1 = New System.Windows.Forms.ToolStrip
        Me.TSbtnAccept = New System.Windows.Forms.ToolStripButton
        Me.TSbtnCancel = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1.SuspendLayout()
        Me.GB4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.GroupBox1.Text = "New password"
        '
        'txtPass2
        '
        Me.txtPass2.Location = New System.Drawing.Point(6, 21)
        Me.txtPass2.Name = "txtPass2"
        Me.txtPass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass2.Size = New System.Drawing.Size(170, 22)
        Me.txtPass2.TabIndex = 3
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
        Me.GB4.Text = "Current password"
        '
        'txtPass1
        '
        Me.txtPass1.Location = New System.Drawing.Point(6, 21)
        Me.txtPass1.Name = "txtPass1"
        Me.txtPass1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass1.Size = New System.Drawing.Size(170, 22)
        Me.txtPass1.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtPassCheck)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 124)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(182, 50)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Confirm new password"
        '
        'txtPassCheck
        '
        Me.txtPassCheck.Location = New System.Drawing.Point(6, 21)
        Me.txtPassCheck.Name = "txtPassCheck"
        Me.txtPassCheck.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassCheck.Size = New System.Drawing.Size(170, 22)
        Me.txtPassCheck.TabIndex = 5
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
        Me.TS1.TabIndex = 7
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
        'frmChangePass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(206, 252)
        Me.Controls.Add(Me.TS1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GB4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangePass"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change master pass"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GB4.ResumeLayout(False)
        Me.GB4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPass2 As System.Windows.Forms.TextBox
    Friend WithEvents GB4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPass1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPassCheck As System.Windows.Forms.TextBox
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSbtnAccept As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSbtnCancel As System.Windows.Forms.ToolStripButton
End Class
