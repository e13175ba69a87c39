Imports MySql.Data.MySqlClient
Imports BillPrice_SSCD_RPST

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a user would: clicks, and answers to the modal dialogs they open.
''' </summary>
Friend Module Ui

    ''' <summary>
    ''' Runs act; the modal dialogs that it opens are handed, one each in turn, to answers, from a
    ''' timer that ticks inside the dialogs' own message loops.
    ''' </summary>
    Sub WithDialogs(ByVal act As Action, ParamArray answers As Action(Of Form)())
        Dim n As Integer = 0
        Dim answered As Form = Nothing
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Modal AndAlso f.Visible AndAlso f IsNot answered AndAlso n < answers.Length Then
                                       answered = f
                                       n += 1
                                       answers(n - 1)(f)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        act()
        t.Stop()
        Assert.Equal(answers.Length, n)
    End Sub

    ''' <summary>Clicks the button of a dialog whose text is one of texts.</summary>
    Sub Press(ByVal dialog As Control, ParamArray texts As String())
        For Each c As Control In dialog.Controls
            If TypeOf c Is Button AndAlso texts.Contains(c.Text.Replace("&", "")) Then
                CType(c, Button).PerformClick()
                Exit Sub
            End If
            Press(c, texts)
        Next
    End Sub

    ''' <summary>
    ''' Lays the working folder's C:\IxvaRen afresh from the files that ship with the program.
    ''' </summary>
    Sub ResetIxvaRen()
        IO.Directory.CreateDirectory("C:/IxvaRen")
        For Each f In IO.Directory.GetFiles("IxvaRen")
            IO.File.Copy(f, "C:/IxvaRen/" & IO.Path.GetFileName(f), True)
        Next
    End Sub

    ''' <summary>
    ''' Hands the program the settings of its app.config (this assembly's config here): under the
    ''' test runner, Mono's settings provider reads the runner's config instead.
    ''' </summary>
    Sub UseProgramSettings()
        Dim section = CType(Configuration.ConfigurationManager.GetSection("applicationSettings/BillPrice_SSCD_RPST.My.MySettings"), Configuration.ClientSettingsSection)
        For Each s As Configuration.SettingElement In section.Settings
            Global.BillPrice_SSCD_RPST.My.MySettings.Default(s.Name) = s.Value.ValueXml.InnerText
        Next
    End Sub

    ''' <summary>
    ''' Runs sql with values as @p0, @p1, … on a MariaDB database, as its own user (jhcis, or homc for
    ''' the claim database behind the SQL Server stand-in).
    ''' </summary>
    Sub Maria(ByVal database As String, ByVal sql As String, ParamArray values As Object())
        Dim user = If(database = "jhcis", "jhcis", "homc")
        Using con As New MySqlConnection("Server=127.0.0.1;Database=" & database & ";User ID=" & user & ";Password=" & user & ";charset=utf8mb4")
            con.Open()
            Dim cmd As New MySqlCommand(sql, con)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>The program's command line, as My.Application gives it.</summary>
    Sub SetCommandLine(ParamArray args As String())
        GetType(ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
            .SetValue(Global.BillPrice_SSCD_RPST.My.MyProject.Application, New ObjectModel.ReadOnlyCollection(Of String)(args))
    End Sub

    ''' <summary>Shows a new main window as started with args.</summary>
    Function StartWith(ParamArray args As String()) As Frm_Main
        SetCommandLine(args)
        Dim main As New Frm_Main()
        main.Show()
        Return main
    End Function

    ''' <summary>The MDI child of type T that a menu click opened.</summary>
    Function Child(Of T As Form)(ByVal main As Form) As T
        Return main.MdiChildren.OfType(Of T)().Last()
    End Function

End Module
