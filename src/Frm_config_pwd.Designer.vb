<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_config_pwd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_config_pwd))
        Me.TlS = New System.Windows.Forms.ToolStrip
        Me.Cmd_Save = New System.Windows.Forms.ToolStripButton
        Me.Cmd_Refresh = New System.Windows.Forms.ToolStripButton
        Me.Cmd_Help = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Pic_Info = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxT_PwD = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxT_PwD2 = New System.Windows.Forms.TextBox
        Me.TlS.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Pic_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TlS
        '
        Me.TlS.BackColor = System.Drawing.SystemColors.Control
        Me.TlS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TlS.CanOverflow = False
        Me.TlS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Cmd_Save, Me.Cmd_Refresh, Me.Cmd_Help})
        Me.TlS.Location = New System.Drawing.Point(0, 0)
        Me.TlS.Name = "TlS"
        Me.TlS.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.TlS.Size = New System.Drawing.Size(435, 25)
        Me.TlS.TabIndex = 1
        Me.TlS.Text = "ToolStrip1"
        '
        'Cmd_Save
        '
        Me.Cmd_Save.Image = CType(resources.GetObject("Cmd_Save.Image"), System.Drawing.Image)
        Me.Cmd_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Cmd_Save.Name = "Cmd_Save"
        Me.Cmd_Save.Size = New System.Drawing.Size(51, 22)
        Me.Cmd_Save.Text = "Save"
        '
        'Cmd_Refresh
        '
        Me.Cmd_Refresh.Image = CType(resources.GetObject("Cmd_Refresh.Image"), System.Drawing.Image)
        Me.Cmd_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Cmd_Refresh.Name = "Cmd_Refresh"
        Me.Cmd_Refresh.Size = New System.Drawing.Size(65, 22)
        Me.Cmd_Refresh.Text = "Refresh"
        '
        'Cmd_Help
        '
        Me.Cmd_Help.Image = CType(resources.GetObject("Cmd_Help.Image"), System.Drawing.Image)
        Me.Cmd_Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Cmd_Help.Name = "Cmd_Help"
        Me.Cmd_Help.Size = New System.Drawing.Size(48, 22)
        Me.Cmd_Help.Text = "Help"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxT_PwD2)
        Me.GroupBox1.Controls.Add(Me.Pic_Info)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TxT_PwD)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 49)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(397, 94)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'Pic_Info
        '
        Me.Pic_Info.Image = CType(resources.GetObject("Pic_Info.Image"), System.Drawing.Image)
        Me.Pic_Info.Location = New System.Drawing.Point(347, 19)
        Me.Pic_Info.Name = "Pic_Info"
        Me.Pic_Info.Size = New System.Drawing.Size(16, 16)
        Me.Pic_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pic_Info.TabIndex = 75
        Me.Pic_Info.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(75, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Password:*"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxT_PwD
        '
        Me.TxT_PwD.Location = New System.Drawing.Point(141, 18)
        Me.TxT_PwD.MaxLength = 100
        Me.TxT_PwD.Name = "TxT_PwD"
        Me.TxT_PwD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxT_PwD.Size = New System.Drawing.Size(200, 20)
        Me.TxT_PwD.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(38, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 13)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Retype Password:*"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxT_PwD2
        '
        Me.TxT_PwD2.Location = New System.Drawing.Point(141, 47)
        Me.TxT_PwD2.MaxLength = 100
        Me.TxT_PwD2.Name = "TxT_PwD2"
        Me.TxT_PwD2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxT_PwD2.Size = New System.Drawing.Size(200, 20)
        Me.TxT_PwD2.TabIndex = 76
        '
        'Frm_config_pwd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(435, 164)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TlS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Frm_config_pwd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configure Access Password:"
        Me.TlS.ResumeLayout(False)
        Me.TlS.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Pic_Info, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TlS As System.Windows.Forms.ToolStrip
    Friend WithEvents Cmd_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxT_PwD As System.Windows.Forms.TextBox
    Friend WithEvents Pic_Info As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxT_PwD2 As System.Windows.Forms.TextBox
End Class
