Imports BillPrice_SSCD_RPST

''' <summary>
''' Export Data against the JHCIS stand-in on MariaDB, with rows of the test's own.
''' </summary>
Public Class ExportTests

    ''' <summary>
    ''' One SSO visit in March 2024 with one drug and one diagnosis, one in April 2024, and one in
    ''' March under another right, which the filter leaves out.
    ''' </summary>
    Private Shared Sub PutVisits()
        ' Clears each table the rows below go into, so rows left by other tests or earlier runs
        ' cannot change the counts asserted later.
        For Each t In {"visit", "person", "cright", "visitdrug", "cdrug", "visitdiag", "cdrugunitsell"}
            Maria("jhcis", "DELETE FROM " & t)
        Next
        ' Right 17 carries 4200, which the export is expected to write as the seventh field for
        ' visit 101.
        Maria("jhcis", "INSERT INTO cright VALUES (@p0, @p1), (@p2, @p3)", "17", "4200", "89", "1000")
        ' Both persons reuse @p0 for their first column, so they share the value the visits point
        ' to.
        Maria("jhcis", "INSERT INTO person VALUES (@p0, @p1, @p2, @p3, @p4), (@p0, @p5, @p6, @p7, @p8)", "10738", 1, "สมชาย", "ใจดี", "3810100000011", 2, "สมหญิง", "รักดี", "3810100000022")
        Maria("jhcis", "INSERT INTO cdrugunitsell VALUES (@p0, @p1)", "01", "เม็ด")
        Maria("jhcis", "INSERT INTO cdrug VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6)", "D001", "100000000000000000000001", "T001", "พาราเซตามอล 500 มก.", "01", "3", "01")
        ' Visit 101 is the only row with both the wanted month and right 17, so it is the single
        ' row the tests expect.
        Maria("jhcis", "INSERT INTO visit VALUES (@p0, 1, @p1, @p2, @p3, @p4, @p5, @p6)", 101, "2024-03-15", "09:00:00", "09:30:00", "17", "10738", 150.5D)
        Maria("jhcis", "INSERT INTO visit VALUES (@p0, 2, @p1, @p2, @p3, @p4, @p5, @p6)", 102, "2024-04-02", "10:00:00", "10:20:00", "17", "10738", 80D)
        Maria("jhcis", "INSERT INTO visit VALUES (@p0, 2, @p1, @p2, @p3, @p4, @p5, @p6)", 103, "2024-03-20", "10:00:00", "10:20:00", "89", "10738", 60D)
        ' Every visit gets the same drug and diagnosis, so only the month and right filter decides
        ' which visits are listed; the diagnosis timestamp becomes the last exported field.
        For Each v In {101, 102, 103}
            Maria("jhcis", "INSERT INTO visitdrug VALUES (@p0, @p1, @p2, @p3, @p4)", v, "D001", "1x3 pc", 10D, 1.5D)
            Maria("jhcis", "INSERT INTO visitdiag VALUES (@p0, @p1, @p2, @p3, @p4, @p5)", v, "J00", "0", "01", "1234567890123", New DateTime(2024, 3, 15, 10, 20, 30))
        Next
    End Sub

    ''' <summary>
    ''' Clicks the menu item first, because Child only finds the export form after that click has
    ''' opened it as an MDI child. It then returns the last such child with the year and month boxes
    ''' set to the values every test here filters on.
    ''' </summary>
    Private Shared Function OpenExport(ByVal main As Frm_Main) As Frm_RPST_TO_Text
        main.JHCISToTxtToolStripMenuItem.PerformClick()
        Dim frm = Child(Of Frm_RPST_TO_Text)(main)
        frm.ComboBox1.Text = "2567"
        frm.ComboBox2.Text = "มีนาคม"
        Return frm
    End Function

    <Fact>
    Sub Run_ListsTheMonthsVisits()
        ResetIxvaRen()
        PutVisits()
        Dim main = StartWith()
        Dim frm = OpenExport(main)
        ' Button1 fills the grid from the filter, and Label6 is expected to report the row count.
        frm.Button1.PerformClick()
        Dim rows = CType(frm.DataGridView1.DataSource, DataTable).Rows
        Assert.Equal(1, rows.Count)
        Assert.Equal("101", rows(0)("visitno").ToString())
        Assert.Equal("สมชาย", rows(0)("fname"))
        ' The expected datacode is the person value 10738 followed by the year and month 202403.
        Assert.Equal("10738202403", rows(0)("datacode").ToString())
        Assert.Equal("จำนวน 1 รายการ", frm.Label6.Text)
        main.Close()
    End Sub

    <Fact>
    Sub DataExport_WritesTheMonthsFileInCodePage874()
        ResetIxvaRen()
        PutVisits()
        ' The path is resolved against the current working directory, and the folder dialog is
        ' preset to it so no folder picker has to be answered.
        Dim folder = IO.Path.GetFullPath("export")
        IO.Directory.CreateDirectory(folder)
        ' A longer file of an earlier export of the month stands there.
        IO.File.WriteAllText(folder & "/10738202403.TXT", String.Concat(Enumerable.Repeat("OLD ROW" & vbCrLf, 200)))
        Dim main = StartWith()
        Dim frm = OpenExport(main)
        frm.folderDlg.SelectedPath = folder
        ' Exactly three modal dialogs must open, answered in turn with OK, Yes and OK; WithDialogs
        ' fails if fewer appear.
        WithDialogs(Sub() frm.Button2.PerformClick(),
                    Sub(d) Press(d, "OK"), Sub(d) Press(d, "Yes"), Sub(d) Press(d, "OK"))
        main.Close()

        ' Reading with code page 874 checks that the Thai names were written in that encoding.
        Dim lines = IO.File.ReadAllLines(folder & "/10738202403.TXT", Text.Encoding.GetEncoding(874))
        Assert.Single(lines)
        Dim fields = lines(0).Split("|"c)
        ' The check splits on the pipe character, so a field value that contained one would change
        ' this count.
        Assert.Equal(29, fields.Length)
        Assert.Equal({"10738202403", "10738", "1", "101", "สมชาย", "ใจดี", "4200", "10738", "2024-03-15"}, fields.Take(9).ToArray())
        Assert.Equal("พาราเซตามอล 500 มก.", fields(16))
        Assert.Equal("เม็ด", fields(21))
        Assert.Equal("2024-03-15 10:20:30", fields(28))
    End Sub

End Class
