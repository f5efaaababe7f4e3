<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_pwd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_pwd))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Pic_Info = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxT_NtS = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxT_PwD = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxT_LgN = New System.Windows.Forms.TextBox
        Me.TxT_App = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TlS = New System.Windows.Forms.ToolStrip
        Me.Cmd_Save = New System.Windows.Forms.ToolStripButton
        Me.Cmd_Find = New System.Windows.Forms.ToolStripButton
        Me.Cmd_Refresh = New System.Windows.Forms.ToolStripButton
        Me.Cmd_Delete = New System.Windows.Forms.ToolStripButton
        Me.Cmd_Help = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1.SuspendLayout()
        CType(Me.Pic_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlS.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Pic_Info)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TxT_NtS)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TxT_PwD)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxT_LgN)
        Me.GroupBox1.Controls.Add(Me.TxT_App)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(505, 317)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(347, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(145, 13)
        Me.Label4.TabIndex = 76
        Me.Label4.Text = "e.g.: http://www.weltanix.example"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pic_Info
        '
        Me.Pic_Info.Image = CType(resources.GetObject("Pic_Info.Image"), System.Drawing.Image)
        Me.Pic_Info.Location = New System.Drawing.Point(326, 19)
        Me.Pic_Info.Name = "Pic_Info"
        Me.Pic_Info.Size = New System.Drawing.Size(16, 16)
        Me.Pic_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pic_Info.TabIndex = 75
        Me.Pic_Info.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(76, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Notes:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxT_NtS
        '
        Me.TxT_NtS.Location = New System.Drawing.Point(120, 97)
        Me.TxT_NtS.MaxLength = 5000
        Me.TxT_NtS.Multiline = True
        Me.TxT_NtS.Name = "TxT_NtS"
        Me.TxT_NtS.Size = New System.Drawing.Size(328, 160)
        Me.TxT_NtS.TabIndex = 31
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(54, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Password:*"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxT_PwD
        '
        Me.TxT_PwD.Location = New System.Drawing.Point(120, 71)
        Me.TxT_PwD.MaxLength = 100
        Me.TxT_PwD.Name = "TxT_PwD"
        Me.TxT_PwD.Size = New System.Drawing.Size(200, 20)
        Me.TxT_PwD.TabIndex = 29
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(74, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Login:*"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxT_LgN
        '
        Me.TxT_LgN.Location = New System.Drawing.Point(120, 45)
        Me.TxT_LgN.MaxLength = 100
        Me.TxT_LgN.Name = "TxT_LgN"
        Me.TxT_LgN.Size = New System.Drawing.Size(200, 20)
        Me.TxT_LgN.TabIndex = 27
        '
        'TxT_App
        '
        Me.TxT_App.Location = New System.Drawing.Point(120, 19)
        Me.TxT_App.MaxLength = 200
        Me.TxT_App.Name = "TxT_App"
        Me.TxT_App.Size = New System.Drawing.Size(200, 20)
        Me.TxT_App.TabIndex = 25
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 13)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "URL/Application:*"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TlS
        '
        Me.TlS.BackColor = System.Drawing.SystemColors.Control
        Me.TlS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TlS.CanOverflow = False
        Me.TlS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Cmd_Save, Me.Cmd_Find, Me.Cmd_Refresh, Me.Cmd_Delete, Me.Cmd_Help})
        Me.TlS.Location = New System.Drawing.Point(0, 0)
        Me.TlS.Name = "TlS"
        Me.TlS.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.TlS.Size = New System.Drawing.Size(540, 25)
        Me.TlS.TabIndex = 11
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
        'Cmd_Find
        '
        Me.Cmd_Find.Image = CType(resources.GetObject("Cmd_Find.Image"), System.Drawing.Image)
        Me.Cmd_Find.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Cmd_Find.Name = "Cmd_Find"
        Me.Cmd_Find.Size = New System.Drawing.Size(47, 22)
        Me.Cmd_Find.Text = "Find"
        '
        'Cmd_Refresh
        '
        Me.Cmd_Refresh.Image = CType(resources.GetObject("Cmd_Refresh.Image"), System.Drawing.Image)
        Me.Cmd_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Cmd_Refresh.Name = "Cmd_Refresh"
        Me.Cmd_Refresh.Size = New System.Drawing.Size(65, 22)
        Me.Cmd_Refresh.Text = "Refresh"
        '
        'Cmd_Delete
        '
        Me.Cmd_Delete.Enabled = False
        Me.Cmd_Delete.Image = CType(resources.GetObject("Cmd_Delete.Image"), System.Drawing.Image)
        Me.Cmd_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Cmd_Delete.Name = "Cmd_Delete"
        Me.Cmd_Delete.Size = New System.Drawing.Size(58, 22)
        Me.Cmd_Delete.Text = "Delete"
        '
        'Cmd_Help
        '
        Me.Cmd_Help.Image = CType(resources.GetObject("Cmd_Help.Image"), System.Drawing.Image)
        Me.Cmd_Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Cmd_Help.Name = "Cmd_Help"
        Me.Cmd_Help.Size = New System.Drawing.Size(48, 22)
        Me.Cmd_Help.Text = "Help"
        '
        'Frm_pwd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(540, 375)
        Me.Controls.Add(Me.TlS)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Frm_pwd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Password Reminder:"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Pic_Info, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlS.ResumeLayout(False)
        Me.TlS.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TlS As System.Windows.Forms.ToolStrip
    Friend WithEvents Cmd_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_Find As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_Delete As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxT_NtS As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxT_PwD As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxT_LgN As System.Windows.Forms.TextBox
    Friend WithEvents TxT_App As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Pic_Info As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
