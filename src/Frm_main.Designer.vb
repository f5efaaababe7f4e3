<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TlS = New System.Windows.Forms.ToolStrip
        Me.Cmd_Pwd = New System.Windows.Forms.ToolStripButton
        Me.Cmd_Config = New System.Windows.Forms.ToolStripButton
        Me.TlS.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlS
        '
        Me.TlS.BackColor = System.Drawing.SystemColors.Control
        Me.TlS.CanOverflow = False
        Me.TlS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Cmd_Pwd, Me.Cmd_Config})
        Me.TlS.Name = "TlS"
        Me.TlS.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'Cmd_Pwd
        '
        Me.Cmd_Pwd.Name = "Cmd_Pwd"
        Me.Cmd_Pwd.Text = "Passwords"
        '
        'Cmd_Config
        '
        Me.Cmd_Config.Name = "Cmd_Config"
        Me.Cmd_Config.Text = "Access Password"
        '
        'Frm_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(329, 60)
        Me.Controls.Add(Me.TlS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Frm_main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Password Reminder"
        Me.TlS.ResumeLayout(False)
        Me.TlS.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TlS As System.Windows.Forms.ToolStrip
    Friend WithEvents Cmd_Pwd As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_Config As System.Windows.Forms.ToolStripButton
End Class
