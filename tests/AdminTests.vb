Imports System.Data.SqlClient
Imports BillPrice_SSCD_RPST

''' <summary>
''' Admin tools, started with /admin: import Database and MD5 Creating, through the SQL Server
''' stand-in, on rows of the test's own.
''' </summary>
Public Class AdminTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so these two setup calls run before every test in
    ''' the class.
    ''' </summary>
    Public Sub New()
        UseProgramSettings()
        ResetIxvaRen()
    End Sub

    ''' <summary>
    ''' Reads back through the program's own query helper rather than through MariaDB directly, so
    ''' the results arrive the way the program would receive them.
    ''' </summary>
    Private Shared Function Claim(ByVal sql As String) As DataTable
        Return Moduleparcel.SQLDataReader_AT43("ComCenter", sql, New SqlCommand)
    End Function

    <Fact>
    Sub ImportDatabase_PutsEveryLineIntoService()
        ' Emptied first, so the row count below counts only the two imported lines.
        Maria("ATM43", "DELETE FROM SSO_RPST_SERVICE")
        Dim file = IO.Path.GetFullPath("import.TXT")
        ' Fields are pipe-separated. The fourth field ({1}, filled with 101 and 102) is what comes
        ' back as visitno, and the Thai name and drug fields test the code page 874 round trip.
        Dim line = "10738202403|10738|{0}|{1}|สมชาย|ใจดี|4200|10738|2024-03-15|09:00:00|09:30:00|3810100000011|150.50|D001|100000000000000000000001|T001|พาราเซตามอล 500 มก.|1x3 pc|10.00|1.50|01|เม็ด|01|3|J00|0|01|1234567890123|2024-03-15 10:20:30"
        IO.File.WriteAllLines(file, {String.Format(line, 1, 101), String.Format(line, 2, 102)}, Text.Encoding.GetEncoding(874))

        Dim main = StartWith("/admin")
        main.ImportDatabaseToolStripMenuItem.PerformClick()
        Dim frm = Child(Of Form1)(main)
        WithDialogs(Sub() frm.Button1.PerformClick(),
                    Sub(d)
                        ' The open dialog's only editable combo box takes the typed file name;
                        ' Single fails the test if there is none or more than one.
                        d.Controls.OfType(Of ComboBox)().Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                        Press(d, "Open")
                    End Sub)
        Assert.Equal(file, frm.tbZipToOpen.Text)
        ' Button4 loads the file into the grid. IsNewRow leaves out the grid's blank entry row, so
        ' 2 means one row per file line.
        frm.Button4.PerformClick()
        Assert.Equal(2, frm.DataGridView1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        frm.Button2.PerformClick()
        main.Close()

        Dim dt = Claim("SELECT visitno, fname, drugname, totalCost, dateupdate FROM SSO_RPST_SERVICE ORDER BY visitno")
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal({"101", "สมชาย", "พาราเซตามอล 500 มก.", "150.50", "2024-03-15 10:20:30"}, dt.Rows(0).ItemArray.Select(Function(v) v.ToString()).ToArray())
        Assert.Equal("102", dt.Rows(1)("visitno"))
    End Sub

    ''' <summary>
    ''' March 2024, session 0007: one bill; items of which one drug item lacks its dispensing (C_95);
    ''' four dispensings, one clean and one each breaking 98, 91 and 93; one service with its
    ''' diagnosis. April rows of each kind stay out.
    ''' </summary>
    Private Shared Sub PutClaims()
        ' All seven tables are cleared, so the counts and Single checks see only the rows inserted
        ' here.
        For Each t In {"SessionID", "BILLTRAN", "BILLTRAN_items", "BILLDISP", "BILLDISP_items", "OPServices", "OPx"}
            Maria("ATM43", "DELETE FROM SSO_RPST_" & t)
        Next
        ' The values after the SQL fill @p0, @p1 and onward in order. Month 2024-03 and session
        ' 0007 are what both MD5 tests look for.
        Maria("ATM43", "INSERT INTO SSO_RPST_SessionID VALUES (@p0, @p1, @p2, @p3, 1, 4, 1, @p4)", "10738", "รพ.สต.ทดสอบ", "2024-04-01T10:00:00", "0007", "2024-03")
        ' INV1 falls in March and INV9 in April; only INV1 should reach the preview and the
        ' export.
        For Each b In {({"INV1", "2024-03-15T09:00:00"}), ({"INV9", "2024-04-02T09:00:00"})}
            Maria("ATM43", "INSERT INTO SSO_RPST_BILLTRAN VALUES ('01', '', @p1, '10738', @p0, 'B1', 'HN1', 'M1', 100, 0, '', 'A', '3810100000011', @p2, '10738', 'SS', 100, '', 0)", b(0), b(1), "สมชาย ใจดี")
        Next
        ' Items are keyed by invoice and third field. INV1's 3 item has dispensing D1, but no
        ' dispensing names INV2, so INV2's 3 item is the one expected as C_95, while its 1 item
        ' stays unmarked.
        For Each i In {({"INV1", "2024-03-15", "3"}), ({"INV2", "2024-03-16", "3"}), ({"INV2", "2024-03-16", "1"}), ({"INV9", "2024-04-02", "3"})}
            Maria("ATM43", "INSERT INTO SSO_RPST_BILLTRAN_items VALUES (@p0, @p1, @p2, 'L1', 'S1', @p3, 1, 100, 100, 100, 100, 'SV1', 'OP1')", i(0), i(1), i(2), "ยา")
        Next
        ' Each row is {id, invoice, date, @p3, @p4, @p5, item amount}. D1 is clean, while D2 (40
        ' against 50), D3 (@p5 of 2) and D4 (item 15 against 20) each differ in one value and are
        ' expected under 98, 91 and 93.
        For Each d In {({"D1", "INV1", "2024-03-15", 100D, 100D, 1, 100D}), ({"D2", "INV3", "2024-03-15", 50D, 40D, 1, 50D}),
                       ({"D3", "INV4", "2024-03-16", 30D, 30D, 2, 30D}), ({"D4", "INV5", "2024-03-17", 20D, 20D, 1, 15D}),
                       ({"D9", "INV9", "2024-04-02", 10D, 10D, 1, 10D})}
            ' The whole array is passed, so all seven values become parameters; @p2 serves twice,
            ' for the date.
            Maria("ATM43", "INSERT INTO SSO_RPST_BILLDISP VALUES ('P1', @p0, @p1, 'HN1', '3810100000011', @p2, @p2, 'DR1', @p5, @p3, @p4, 0, 0, 'SS', 'SS', '2', 'SV1', '30')", d)
            Maria("ATM43", "INSERT INTO SSO_RPST_BILLDISP_items VALUES (@p0, '1', 'D001', 'DRG1', 'F1', @p1, '10', 'S1', 'วันละ 3 ครั้ง', 1, @p2, @p2, @p2, @p2, '1', 'OD', 'OP1', 'N', '30')", d(0), "ยาเม็ด", d(6))
        Next
        ' SV1 (March) carries one diagnosis; SV9 and its diagnosis fall in April and must stay
        ' out.
        For Each s In {({"SV1", "2024-03-15T09:00:00"}), ({"SV9", "2024-04-02T09:00:00"})}
            Maria("ATM43", "INSERT INTO SSO_RPST_OPServices VALUES ('INV1', @p0, 'EC', '10738', 'HN1', '3810100000011', 'Y', '01', '1', '1', '', 'DR1', '01', @p1, @p1, 'L1', 'SS', 'S1', 100, 'Y', '', 'OP1')", s(0), s(1))
            Maria("ATM43", "INSERT INTO SSO_RPST_OPx VALUES ('OP', @p0, '1', 'IT', 'J00', @p1)", s(0), "ไข้หวัด")
        Next
    End Sub

    Private Shared Function OpenMd5(ByVal main As Frm_Main) As Frm_MssqlTOtxt
        main.MD5CreatingToolStripMenuItem.PerformClick()
        Dim frm = Child(Of Frm_MssqlTOtxt)(main)
        ' 15 March 2024 selects session 0007's month; the export's file and folder names carry
        ' 20240315.
        frm.DateTimePicker1.Value = New DateTime(2024, 3, 15)
        Return frm
    End Function

    Private Shared Function Rows(ByVal grid As DataGridView) As DataGridViewRow()
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToArray()
    End Function

    <Fact>
    Sub Md5Preview_FillsTheTabsAndMarksEachBrokenRule()
        PutClaims()
        Dim main = StartWith("/admin")
        Dim frm = OpenMd5(main)
        ' Shown twice: the second preview replaces the first, each row with its own colour.
        frm.Button2.PerformClick()
        frm.Button2.PerformClick()

        Assert.Equal("0007", CType(frm.DataGridView1.DataSource, DataTable).Rows.Cast(Of DataRow).Single()("SessionID"))
        Assert.Equal("INV1", Rows(frm.DataGridView2).Single().Cells(4).Value)
        ' ToDictionary throws on a repeated key, so a second preview that added rows instead of
        ' replacing them would fail here.
        Dim items = Rows(frm.DataGridView3).ToDictionary(Function(r) r.Cells(0).Value & "/" & r.Cells(2).Value)
        Assert.Equal({"INV1/3", "INV2/1", "INV2/3"}, items.Keys.OrderBy(Function(k) k).ToArray())
        Assert.Equal("C_95", items("INV2/3").Cells(14).Value)
        Assert.Equal(Color.GreenYellow, items("INV2/3").DefaultCellStyle.BackColor)
        Assert.Equal("", items("INV2/1").Cells(14).Value)
        Assert.Equal("", items("INV1/3").Cells(14).Value)

        ' Cells(1) holds the dispensing id, and Cells(19) holds the broken rule codes,
        ' space-padded and comma-joined.
        Dim disp = Rows(frm.DataGridView4).ToDictionary(Function(r) CStr(r.Cells(1).Value))
        Assert.Equal({"D1", "D2", "D3", "D4"}, disp.Keys.OrderBy(Function(k) k).ToArray())
        Assert.Equal("", disp("D1").Cells(19).Value)
        Assert.True(disp("D1").DefaultCellStyle.BackColor.IsEmpty)
        Assert.Equal(" 98 , B1, A4 ", disp("D2").Cells(19).Value)
        Assert.Equal(Color.Pink, disp("D2").DefaultCellStyle.BackColor)
        Assert.Equal(" 91 ", disp("D3").Cells(19).Value)
        Assert.Equal(Color.Plum, disp("D3").DefaultCellStyle.BackColor)
        Assert.Equal(" 93 ", disp("D4").Cells(19).Value)
        Assert.Equal(Color.PowderBlue, disp("D4").DefaultCellStyle.BackColor)

        Assert.Equal(4, Rows(frm.DataGridView5).Length)
        Assert.Equal("SV1", Rows(frm.DataGridView6).Single().Cells(1).Value)
        Assert.Equal("ไข้หวัด", Rows(frm.DataGridView7).Single().Cells(5).Value)
        main.Close()
    End Sub

    <Fact>
    Sub Md5Export_WritesThreeFilesEachClosedByItsChecksum()
        PutClaims()
        ' Earlier export folders are removed, so the new one can be found below.
        IO.Directory.CreateDirectory("D:/SSOP_RPST")
        For Each old In IO.Directory.GetDirectories("D:/SSOP_RPST")
            IO.Directory.Delete(old, True)
        Next
        ' Longer files of an earlier export at the same time of day stand in each folder that this
        ' export can take.
        Dim start = DateTime.Now
        ' Makes 31 folders, one named for each second from start through start plus 30. Whichever
        ' second in that span the export names its folder by, that folder already holds longer old
        ' files.
        For s = 0 To 30
            Dim earlier = "D:/SSOP_RPST/10738_SSOPBIL_0007_01_20240315-" & start.AddSeconds(s).ToString("HHmmss")
            IO.Directory.CreateDirectory(earlier)
            For Each name In {"BILLTRAN", "BILLDISP", "OPServices"}
                IO.File.WriteAllText(earlier & "/" & name & "20240315.TXT", String.Concat(Enumerable.Repeat("OLD ROW" & vbLf, 2000)))
            Next
        Next
        Dim main = StartWith("/admin")
        OpenMd5(main).Button1.PerformClick()
        main.Close()

        ' Only the new export writes an EndNote, so exactly one folder has it; the old files hold
        ' only OLD ROW lines.
        Dim folder = IO.Directory.GetDirectories("D:/SSOP_RPST").Single(Function(d) IO.File.ReadAllText(d & "/BILLTRAN20240315.TXT").Contains("<?EndNote"))
        Assert.StartsWith("10738_SSOPBIL_0007_01_20240315-", IO.Path.GetFileName(folder))
        Assert.Equal({"BILLDISP20240315.TXT", "BILLTRAN20240315.TXT", "OPServices20240315.TXT"},
                     IO.Directory.GetFiles(folder).Select(Function(f) IO.Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal).ToArray())
        Dim thai = Text.Encoding.GetEncoding(874)
        Dim texts As New Dictionary(Of String, String)
        For Each f In IO.Directory.GetFiles(folder)
            Dim bytes = IO.File.ReadAllBytes(f)
            Dim text = thai.GetString(bytes)
            Assert.DoesNotContain("OLD ROW", text)
            ' This character index is used below as a byte count. Code page 874 is single-byte, so
            ' the two coincide.
            Dim at = text.LastIndexOf("<?EndNote Checksum=""")
            Assert.True(at > 0, f)
            ' The checksum is the MD5 of every byte before the EndNote, as uppercase hex with
            ' BitConverter's dashes removed.
            Dim md5 = BitConverter.ToString(Security.Cryptography.MD5.Create().ComputeHash(bytes, 0, at)).Replace("-", "")
            Assert.Equal("<?EndNote Checksum=""" & md5 & """?>", text.Substring(at))
            texts(IO.Path.GetFileName(f).Substring(0, 8)) = text
        Next

        Dim billtran = texts("BILLTRAN")
        Assert.Contains("<SESSNO>0007</SESSNO>", billtran)
        Assert.Contains("<RECCOUNT>1</RECCOUNT>", billtran)
        ' Amounts carry two decimals, the bill date keeps its T-separated time, and the field
        ' order follows the BILLTRAN insert.
        Assert.Contains("01||2024-03-15T09:00:00|10738|INV1|B1|HN1|M1|100.00|0.00||A|3810100000011|สมชาย ใจดี|10738|SS|100.00||0.00", billtran)
        Assert.DoesNotContain("INV9", billtran)
        Assert.Contains("<BillItems>" & vbLf & "INV1|2024-03-15|3|L1|S1|ยา|1.00|100.00|100.00|100.00|100.00|SV1|OP1" & vbLf & "</BillItems>", billtran)
        Dim billdisp = texts("BILLDISP")
        Assert.Contains("<RECCOUNT>4</RECCOUNT>", billdisp)
        Assert.Contains("<DATETIME>2024-03-15T15:00:00</DATETIME>", billdisp)
        ' Eight lines: four dispensing rows starting P1|D, and four item rows starting with the D
        ' id and holding |DRG1|, one of each for D1 to D4.
        Assert.Equal(8, billdisp.Split(vbLf).Count(Function(l) l.StartsWith("P1|D") OrElse l.StartsWith("D") AndAlso l.Contains("|DRG1|")))
        Assert.DoesNotContain("D9", billdisp)
        Dim opservices = texts("OPServic")
        Assert.Contains("INV1|SV1|EC|10738|HN1|", opservices)
        Assert.Contains("<OPDx>" & vbLf & "OP|SV1|1|IT|J00|ไข้หวัด" & vbLf & "</OPDx>", opservices)
        Assert.DoesNotContain("SV9", opservices)
    End Sub

End Class
