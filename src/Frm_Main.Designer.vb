<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Main))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JHCISToTxtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdminToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MD5CreatingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetupToolStripMenuItem, Me.JHCISToTxtToolStripMenuItem, Me.AdminToolsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(908, 34)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SetupToolStripMenuItem
        '
        Me.SetupToolStripMenuItem.Name = "SetupToolStripMenuItem"
        Me.SetupToolStripMenuItem.Size = New System.Drawing.Size(56, 30)
        Me.SetupToolStripMenuItem.Text = "Setting"
        '
        'JHCISToTxtToolStripMenuItem
        '
        Me.JHCISToTxtToolStripMenuItem.Name = "JHCISToTxtToolStripMenuItem"
        Me.JHCISToTxtToolStripMenuItem.Size = New System.Drawing.Size(79, 30)
        Me.JHCISToTxtToolStripMenuItem.Text = "Export Data"
        '
        'AdminToolsToolStripMenuItem
        '
        Me.AdminToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportDatabaseToolStripMenuItem, Me.MD5CreatingToolStripMenuItem})
        Me.AdminToolsToolStripMenuItem.Enabled = False
        Me.AdminToolsToolStripMenuItem.Name = "AdminToolsToolStripMenuItem"
        Me.AdminToolsToolStripMenuItem.Size = New System.Drawing.Size(84, 30)
        Me.AdminToolsToolStripMenuItem.Text = "Admin tools"
        '
        'ImportDatabaseToolStripMenuItem
        '
        Me.ImportDatabaseToolStripMenuItem.Name = "ImportDatabaseToolStripMenuItem"
        Me.ImportDatabaseToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.ImportDatabaseToolStripMenuItem.Text = "import Database "
        '
        'MD5CreatingToolStripMenuItem
        '
        Me.MD5CreatingToolStripMenuItem.Name = "MD5CreatingToolStripMenuItem"
        Me.MD5CreatingToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.MD5CreatingToolStripMenuItem.Text = "MD5 Creating"
        '
        'Frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(908, 509)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ระบบส่งออกข้อมูลผู้ป่วยประกันสังคม รพสต.จ.กระบี่ KRABI_RPST v0.01"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents JHCISToTxtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdminToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MD5CreatingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
