''' <summary>
''' Acts as an MDI container whose four menu handlers each create a new child form, make this form
''' its MDI parent and show it, so every click opens another instance. On load, the admin tools menu
''' item is enabled when the program was started with the "/admin" command-line argument.
''' </summary>
Public Class Frm_Main

    Private Sub ImportDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportDatabaseToolStripMenuItem.Click
        Dim frm As New Form1
        ' MdiParent must be set before Show so the child opens inside this window rather than as a
        ' separate top-level form.
        frm.MdiParent = Me
        frm.Show()

    End Sub

    Private Sub MD5CreatingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MD5CreatingToolStripMenuItem.Click
        Dim frm As New Frm_MssqlTOtxt
        frm.MdiParent = Me
        frm.Show()

    End Sub

    Private Sub JHCISToTxtToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JHCISToTxtToolStripMenuItem.Click
        Dim frm As New Frm_RPST_TO_Text
        frm.MdiParent = Me
        frm.Show()

    End Sub

    Private Sub SetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetupToolStripMenuItem.Click
        Dim frm As New Frm_Connextdatadass
        frm.MdiParent = Me
        frm.Show()
    End Sub

    Private Sub Frm_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Contains compares whole arguments with ordinal, case-sensitive equality, so "/Admin" or
        ' "-admin" leave the item's state unchanged.
        If My.Application.CommandLineArgs.Contains("/admin") Then AdminToolsToolStripMenuItem.Enabled = True
    End Sub

    Private Sub AdminToolsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdminToolsToolStripMenuItem.Click

    End Sub
End Class
