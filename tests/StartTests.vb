Imports System.Reflection
Imports BillPrice_SSCD_RPST

Public Class StartTests

    <Fact>
    Sub Start_MakesMainFormWithItsMenus()
        ' Clears any arguments left by an earlier test, since the command line lives on the shared
        ' application object.
        SetCommandLine()
        Dim app As New Global.BillPrice_SSCD_RPST.My.MyApplication()
        ' OnCreateMainForm is not public, so reflection calls it to build the main form as startup
        ' would, without running a message loop.
        GetType(Global.BillPrice_SSCD_RPST.My.MyApplication).GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(app, Nothing)
        Dim main = CType(GetType(Global.BillPrice_SSCD_RPST.My.MyApplication).GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(app), Frm_Main)
        ' The window state is already set before the form is shown.
        Assert.Equal(FormWindowState.Maximized, main.WindowState)
        main.Show()
        Assert.True(main.IsMdiContainer)
        Assert.Equal({"Setting", "Export Data", "Admin tools"}, main.MenuStrip1.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray())
        Assert.False(main.AdminToolsToolStripMenuItem.Enabled)
        main.Close()
    End Sub

    <Fact>
    Sub AdminTools_EnabledOnlyByTheAdminArgument()
        ' Any argument other than /admin leaves the menu disabled.
        Dim main = StartWith("/other")
        Assert.False(main.AdminToolsToolStripMenuItem.Enabled)
        main.Close()
        main = StartWith("/admin")
        Assert.True(main.AdminToolsToolStripMenuItem.Enabled)
        main.Close()
    End Sub

    <Fact>
    Sub Setting_SavesTypedValuesAndShowsThemAgain()
        ' Restores the settings files so values saved by an earlier run cannot make the assertions
        ' pass.
        ResetIxvaRen()
        Dim main = StartWith()
        main.SetupToolStripMenuItem.PerformClick()
        Dim setting = Child(Of Frm_Connextdatadass)(main)
        setting.TextBox1.Text = "127.0.0.9"
        setting.TextBox2.Text = "jhcis_test"
        setting.TextBox3.Text = "ผู้ใช้"
        setting.TextBox4.Text = "secret"
        setting.TextBox5.Text = "99999"
        ' Saving opens exactly one dialog, answered with OK.
        WithDialogs(Sub() setting.Button1.PerformClick(), Sub(d) Press(d, "OK"))
        ' Closing the form makes the next menu click open a fresh child that has to load the
        ' values again.
        setting.Close()

        ' The file is read as key=value lines in code page 874, so the Thai user name must survive
        ' the save.
        Dim lines = IO.File.ReadAllLines("C:/IxvaRen/SSO_Connect.txt", Text.Encoding.GetEncoding(874))
        Assert.Contains("USERNAMEJHCIS=ผู้ใช้", lines)
        Assert.Contains("HOSPCODE=99999", lines)

        main.SetupToolStripMenuItem.PerformClick()
        Dim again = Child(Of Frm_Connextdatadass)(main)
        Assert.Equal({"127.0.0.9", "jhcis_test", "ผู้ใช้", "secret", "99999"}, {again.TextBox1.Text, again.TextBox2.Text, again.TextBox3.Text, again.TextBox4.Text, again.TextBox5.Text})
        main.Close()
    End Sub

End Class
