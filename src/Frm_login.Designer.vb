<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_login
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_login))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxT_help = New System.Windows.Forms.TextBox()
        Me.Pic_Info = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxT_PwD = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmd_login = New System.Windows.Forms.ToolStripLabel()
        Me.LbL_StS = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Pic_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.TxT_help)
        Me.GroupBox1.Controls.Add(Me.Pic_Info)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TxT_PwD)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(304, 86)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'TxT_help
        '
        Me.TxT_help.Location = New System.Drawing.Point(79, 59)
        Me.TxT_help.Name = "TxT_help"
        Me.TxT_help.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxT_help.Size = New System.Drawing.Size(169, 20)
        Me.TxT_help.TabIndex = 77
        Me.TxT_help.Text = ""
        Me.TxT_help.Visible = False
        '
        'Pic_Info
        '
        Me.Pic_Info.Image = CType(resources.GetObject("Pic_Info.Image"), System.Drawing.Image)
        Me.Pic_Info.Location = New System.Drawing.Point(254, 36)
        Me.Pic_Info.Name = "Pic_Info"
        Me.Pic_Info.Size = New System.Drawing.Size(16, 16)
        Me.Pic_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pic_Info.TabIndex = 76
        Me.Pic_Info.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Password:*"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxT_PwD
        '
        Me.TxT_PwD.Location = New System.Drawing.Point(79, 33)
        Me.TxT_PwD.MaxLength = 100
        Me.TxT_PwD.Name = "TxT_PwD"
        Me.TxT_PwD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxT_PwD.Size = New System.Drawing.Size(169, 20)
        Me.TxT_PwD.TabIndex = 31
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmd_login})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(329, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmd_login
        '
        Me.cmd_login.Image = CType(resources.GetObject("cmd_login.Image"), System.Drawing.Image)
        Me.cmd_login.Name = "cmd_login"
        Me.cmd_login.Size = New System.Drawing.Size(48, 22)
        Me.cmd_login.Text = "Login"
        '
        'LbL_StS
        '
        Me.LbL_StS.AutoSize = True
        Me.LbL_StS.Location = New System.Drawing.Point(12, 134)
        Me.LbL_StS.Name = "LbL_StS"
        Me.LbL_StS.Size = New System.Drawing.Size(16, 13)
        Me.LbL_StS.TabIndex = 2
        Me.LbL_StS.Text = "..."
        '
        'Frm_login
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(329, 156)
        Me.Controls.Add(Me.LbL_StS)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Password Reminder Login:"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Pic_Info, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxT_PwD As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmd_login As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Pic_Info As System.Windows.Forms.PictureBox
    Friend WithEvents LbL_StS As System.Windows.Forms.Label
    Friend WithEvents TxT_help As System.Windows.Forms.TextBox
End Class
