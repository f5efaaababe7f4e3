<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_pwd_find
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TlS = New System.Windows.Forms.ToolStrip
        Me.Cmd_Find = New System.Windows.Forms.ToolStripButton
        Me.Cmd_Select = New System.Windows.Forms.ToolStripButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxT_Find = New System.Windows.Forms.TextBox
        Me.LsV_Find = New System.Windows.Forms.ListView
        Me.Col_App = New System.Windows.Forms.ColumnHeader
        Me.Col_LgN = New System.Windows.Forms.ColumnHeader
        Me.TlS.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlS
        '
        Me.TlS.BackColor = System.Drawing.SystemColors.Control
        Me.TlS.CanOverflow = False
        Me.TlS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Cmd_Find, Me.Cmd_Select})
        Me.TlS.Name = "TlS"
        Me.TlS.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'Cmd_Find
        '
        Me.Cmd_Find.Name = "Cmd_Find"
        Me.Cmd_Find.Text = "Find"
        '
        'Cmd_Select
        '
        Me.Cmd_Select.Name = "Cmd_Select"
        Me.Cmd_Select.Text = "Select"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "URL/Application:"
        '
        'TxT_Find
        '
        Me.TxT_Find.Location = New System.Drawing.Point(110, 33)
        Me.TxT_Find.Name = "TxT_Find"
        Me.TxT_Find.Size = New System.Drawing.Size(300, 20)
        Me.TxT_Find.TabIndex = 0
        '
        'LsV_Find
        '
        Me.LsV_Find.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Col_App, Me.Col_LgN})
        Me.LsV_Find.FullRowSelect = True
        Me.LsV_Find.HideSelection = False
        Me.LsV_Find.Location = New System.Drawing.Point(12, 62)
        Me.LsV_Find.MultiSelect = False
        Me.LsV_Find.Name = "LsV_Find"
        Me.LsV_Find.Size = New System.Drawing.Size(398, 200)
        Me.LsV_Find.TabIndex = 1
        Me.LsV_Find.View = System.Windows.Forms.View.Details
        '
        'Col_App
        '
        Me.Col_App.Text = "URL/Application"
        Me.Col_App.Width = 240
        '
        'Col_LgN
        '
        Me.Col_LgN.Text = "Login"
        Me.Col_LgN.Width = 150
        '
        'Frm_pwd_find
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(422, 274)
        Me.Controls.Add(Me.LsV_Find)
        Me.Controls.Add(Me.TxT_Find)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TlS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_pwd_find"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Find Password:"
        Me.TlS.ResumeLayout(False)
        Me.TlS.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TlS As System.Windows.Forms.ToolStrip
    Friend WithEvents Cmd_Find As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_Select As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxT_Find As System.Windows.Forms.TextBox
    Friend WithEvents LsV_Find As System.Windows.Forms.ListView
    Friend WithEvents Col_App As System.Windows.Forms.ColumnHeader
    Friend WithEvents Col_LgN As System.Windows.Forms.ColumnHeader
End Class
