' Exports one month of visit records from a MySQL database into a pipe-delimited text file, with a
' preview grid. On load the form reads connection settings from a fixed text file and fills a year
' combo and a Thai month combo. ShowMM must run before each query to turn the chosen month name
' into the two-digit code in tmpmmtext. Button1 runs the visit, drug and diagnosis query and shows
' the result in DataGridView1. Button2 runs the same query after asking for a folder and a
' confirmation, then writes one line per row. Connection settings, the month code and the export
' path live in form fields shared by the handlers.
Imports System.IO
Imports System.Text
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Public Class Frm_RPST_TO_Text
    ''' <summary>
    ''' Connection settings filled by the Load handler from SSO_Connect.txt. Both query handlers
    ''' build their MySQL connection string from these four fields, so a key missing from the file
    ''' leaves its field Nothing.
    ''' </summary>
    Dim tmpipaddress As String
    Dim tmpdatadass As String
    Dim tmpusername As String
    Dim tmpPassword As String
    Dim tmpline As String
    Dim dr As SqlDataReader
    Dim sb As New StringBuilder
    Dim isfind As Boolean = False
    Dim tmpfileinfo As String
    Dim objFSO As Object
    Dim strFolder As Object
    ''' <summary>
    ''' Two-digit month code from "01" to "12", set by ShowMM and used in the date filter and in the
    ''' export file name.
    ''' </summary>
    Dim tmpmmtext As String
    ''' <summary>
    ''' Text after HOSPCODE= in the connection file, read by Button2 and used as the export file
    ''' name prefix.
    ''' </summary>
    Dim tmplabelfile As String
    ''' <summary>
    ''' Folder from folderDlg, assigned only when the dialog returns OK.
    ''' </summary>
    Dim tmplocationexport As String
    ''' <summary>
    ''' Maps the full Thai month name in ComboBox2 to its month number, so the seventh name gives
    ''' "07". Text that matches no name leaves tmpmmtext unchanged, so callers run this just before
    ''' they read tmpmmtext.
    ''' </summary>
    Private Sub ShowMM()
        If ComboBox2.Text = "มกราคม" Then
            tmpmmtext = "01"
        ElseIf ComboBox2.Text = "กุมภาพันธ์" Then
            tmpmmtext = "02"
        ElseIf ComboBox2.Text = "มีนาคม" Then
            tmpmmtext = "03"
        ElseIf ComboBox2.Text = "เมษายน" Then
            tmpmmtext = "04"
        ElseIf ComboBox2.Text = "พฤษภาคม" Then
            tmpmmtext = "05"
        ElseIf ComboBox2.Text = "มิถุนายน" Then
            tmpmmtext = "06"
        ElseIf ComboBox2.Text = "กรกฎาคม" Then
            tmpmmtext = "07"
        ElseIf ComboBox2.Text = "สิงหาคม" Then
            tmpmmtext = "08"
        ElseIf ComboBox2.Text = "กันยายน" Then
            tmpmmtext = "09"
        ElseIf ComboBox2.Text = "ตุลาคม" Then
            tmpmmtext = "10"
        ElseIf ComboBox2.Text = "พฤศจิกายน" Then
            tmpmmtext = "11"
        ElseIf ComboBox2.Text = "ธันวาคม" Then
            tmpmmtext = "12"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        '******MYSQL*****
        Dim Conn As New MySqlConnection
        Dim MyCmd As New MySqlCommand
        '*******ตัวแปร********
        Dim vSQL3 As String
        Dim vAdapter3 As MySqlDataAdapter
        Dim vDs3 As DataSet

        ' Refreshes tmpmmtext from ComboBox2 before it is spliced into the date filter.
        ShowMM()

        Conn = New MySqlConnection("Data Source=" & tmpipaddress & ";Database=" & tmpdatadass & ";" & _
                               "User ID=" & tmpusername & ";Password=" & tmpPassword & ";charset=utf8")

        ' DISTINCT drops only rows that are identical in every column. Because visitdrug and
        ' visitdiag are both joined on visitno, a visit with 2 drug lines and 3 diagnoses gives 6
        ' rows. datacode is pcucodeperson followed by the year and month of visitdate, so
        ' visitdate 2024-03-15 appends "202403".
        vSQL3 = " SELECT DISTINCT CONCAT(CONVERT(person.pcucodeperson,CHAR),LEFT(CONVERT(visit.visitdate,CHAR),4),SUBSTR(CONVERT(visit.visitdate,CHAR),6,2)) as datacode ,"
        vSQL3 &= " person.pcucodeperson ,visit.pid ,visit.visitno ,person.fname ,person.lname ,cright.mapright ,visit.hosmain ,CONVERT(visit.visitdate,CHAR) as visitdate ,"
        vSQL3 &= "  CONVERT(visit.timestart,CHAR) as timestart ,CONVERT(visit.timeend,CHAR) as timeend ,person.idcard ,visit.money1 as totalCost ,visitdrug.drugcode ,"
        vSQL3 &= "  cdrug.drugcode24 ,cdrug.tcode ,cdrug.drugname ,visitdrug.dose ,visitdrug.unit as QTY ,visitdrug.realprice as UnitPrice ,cdrugunitsell.unitsellcode ,"
        vSQL3 &= "  cdrugunitsell.unitsellname ,cdrug.drugtype ,cdrug.chargeitem ,visitdiag.diagcode ,visitdiag.conti ,visitdiag.dxtype ,visitdiag.doctordiag ,"
        vSQL3 &= "  CONVERT(CONVERT(visitdiag.dateupdate,DATE),CHAR) as dateupdate ,CONVERT(CONVERT(visitdiag.dateupdate,TIME),CHAR) as timeupdate"
        vSQL3 &= "         FROM   (visit)"
        vSQL3 &= "  INNER JOIN person ON visit.pid = person.pid"
        vSQL3 &= "  INNER JOIN cright ON visit.rightcode = cright.rightcode"
        vSQL3 &= "  INNER JOIN visitdrug ON visit.visitno=visitdrug.visitno"
        vSQL3 &= "  INNER JOIN cdrug on visitdrug.drugcode=cdrug.drugcode "
        vSQL3 &= "  INNER JOIN visitdiag on visit.visitno=visitdiag.visitno"
        ' The left join keeps drugs whose unitsell has no match, and their unitsellcode and
        ' unitsellname come back as NULL.
        vSQL3 &= "  LEFT OUTER JOIN cdrugunitsell on cdrug.unitsell=cdrugunitsell.unitsellcode"
        vSQL3 &= "  WHERE cright.mapright = 4200 AND"
        vSQL3 &= "  visit.hosmain='10738' AND"
        ' The query treats the year combo as a Buddhist Era year and subtracts 543 to get the
        ' Gregorian year stored in visitdate. For example, "2567" with March gives LIKE
        ' '2024-03%'. CInt throws if the combo text is not a number.
        vSQL3 &= "         visit.visitdate LIKE  '" & CInt(ComboBox1.Text) - 543 & "-" & tmpmmtext & "%' "
        Conn.Open()
        vAdapter3 = New MySqlDataAdapter(vSQL3, Conn)
        vDs3 = New DataSet
        vAdapter3.Fill(vDs3, "service")
        ' The grid binds straight to the filled table, so its column headers are the SELECT
        ' aliases.
        DataGridView1.DataSource = vDs3.Tables("service")
        Conn.Close()
        ' The row count shown here equals the number of lines Button2 writes for the same year and
        ' month.
        Label6.Text = "จำนวน " & vDs3.Tables("service").Rows.Count & " รายการ"
    End Sub

    ''' <summary>
    ''' Reads connection settings line by line, then fills the year and month combos with today's
    ''' date as the default.
    ''' </summary>
    Private Sub Frm_RPST_TO_Text_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strServerDate As String
        Dim tmpreadline As String
        '************
        Dim fs As New FileStream("C:\IxvaRen\SSO_Connect.txt", FileMode.Open, FileAccess.Read)
        ' Code page 874 is the Windows Thai code page, so the settings file is read in that
        ' encoding rather than UTF-8.
        Dim d As New StreamReader(fs, System.Text.Encoding.GetEncoding(874))

        While d.Peek >= 0
            tmpreadline = d.ReadLine()

            ' Each Substring start equals the length of its prefix, 15 here, so the value is
            ' everything after the "=". If a key appears twice, the later line wins.
            If tmpreadline.StartsWith("IPADDRESSJHCIS=") = True Then
                tmpipaddress = tmpreadline.Substring(15, tmpreadline.Length - 15)
            End If

            If tmpreadline.StartsWith("DATABASSNAMEJHCIS=") = True Then
                tmpdatadass = tmpreadline.Substring(18, tmpreadline.Length - 18)
            End If

            If tmpreadline.StartsWith("USERNAMEJHCIS=") = True Then
                tmpusername = tmpreadline.Substring(14, tmpreadline.Length - 14)
            End If

            If tmpreadline.StartsWith("PASSWORDJHCIS=") = True Then
                tmpPassword = tmpreadline.Substring(14, tmpreadline.Length - 14)
            End If

        End While
        fs.Close()
        d.Close()
        '*****************
        ComboBox1.DisplayMember = "Text"
        ' Items are anonymous objects displayed through their Text property. The list runs from
        ' last year to two years ahead, and the Text assignment below selects the current year.
        ComboBox1.Items.Add(New With {.Text = Today.AddYears(-1).ToString("yyyy"), .Value = Today.AddYears(-1).ToString("yyyy")})
        ComboBox1.Items.Add(New With {.Text = Today.AddYears(0).ToString("yyyy"), .Value = Today.AddYears(0).ToString("yyyy")})
        ComboBox1.Items.Add(New With {.Text = Today.AddYears(1).ToString("yyyy"), .Value = Today.AddYears(1).ToString("yyyy")})
        ComboBox1.Items.Add(New With {.Text = Today.AddYears(2).ToString("yyyy"), .Value = Today.AddYears(2).ToString("yyyy")})
        ComboBox1.Text = Today.AddYears(0).ToString("yyyy")
        strServerDate = Today.ToString("dd-MM-yyyy")
        ' Preselects the full name of the current month, so ShowMM can map it back without any
        ' user input.
        ComboBox2.Text = GenMonthThai(Month(CDate(strServerDate)), 2)
    End Sub
    '**ผ่าการเก็บค่าโดย parameter intParameter = 1 คือชื่อย่อ  parameter intParameter = 2 คือชื่อเต็ม
    Function GenMonthThai(ByVal intMonth As Integer, ByVal intParameter As Integer)
        Dim tmpNameMonth As String = String.Empty
        ' Matches on the month's string form. A month outside 1 to 12, or an intParameter other
        ' than 1 or 2, falls through every branch and returns the empty string set at the start.
        Select Case intMonth.ToString
            Case "1"
                If intParameter = 1 Then
                    tmpNameMonth = "ม.ค"
                ElseIf intParameter = 2 Then
                    tmpNameMonth = "มกราคม"
                End If

            Case "2"
                If intParameter = 1 Then
                    tmpNameMonth = "ก.พ"
                ElseIf intParameter = 2 Then
                    tmpNameMonth = "กุมภาพันธ์"
                End If

            Case "3"
                If intParameter = 1 Then
                    tmpNameMonth = "มี.ค"
                ElseIf intParameter = 2 Then
                    tmpNameMonth = "มีนาคม"
                End If

            Case "4"
                If intParameter = 1 Then
                    tmpNameMonth = "เม.ษ"
                ElseIf intParameter = 2 Then
                    tmpNameMonth = "เมษายน"
                End If

            Case "5"
                If intParameter = 1 Then
                    tmpNameMonth = "พ.ค"
                ElseIf intParameter = 2 Then
                    tmpNameMonth = "พฤษภาคม"
                End If

            Case "6"
                If intParameter = 1 Then
                    tmpNameMonth = "มิ.ย"
                ElseIf intParameter = 2 Then
                    tmpNameMonth = "มิถุนายน"
                End If

            Case "7"
                If intParameter = 1 Then
                    tmpNameMonth = "ก.ค"
                ElseIf intParameter = 2 Then
                    tmpNameMonth = "กรกฎาคม"
                End If

            Case "8"
                If intParameter = 1 Then
                    tmpNameMonth = "ส.ค"
                ElseIf intParameter = 2 Then
                    tmpNameMonth = "สิงหาคม"
                End If

            Case "9"
                If intParameter = 1 Then
                    tmpNameMonth = "ก.ย"
                ElseIf intParameter = 2 Then
                    tmpNameMonth = "กันยายน"
                End If

            Case "10"
                If intParameter = 1 Then
                    tmpNameMonth = "ต.ค"
                ElseIf intParameter = 2 Then
                    tmpNameMonth = "ตุลาคม"
                End If

            Case "11"
                If intParameter = 1 Then
                    tmpNameMonth = "พ.ย"
                ElseIf intParameter = 2 Then
                    tmpNameMonth = "พฤศจิกายน"
                End If

            Case "12"
                If intParameter = 1 Then
                    tmpNameMonth = "ธ.ค"
                ElseIf intParameter = 2 Then
                    tmpNameMonth = "ธันวาคม"
                End If
        End Select
        Return tmpNameMonth
    End Function

    ''' <summary>
    ''' Reads SSO_SQL.txt in code page 874 and shows its text in a message box.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim fs As New FileStream("C:\IxvaRen\SSO_SQL.txt", FileMode.Open, FileAccess.Read)
        Dim d As New StreamReader(fs, System.Text.Encoding.GetEncoding(874))

        ' Lines are joined with no separator, so the file's line breaks do not appear in the shown
        ' text.
        Do Until d.EndOfStream
            tmpline = tmpline & d.ReadLine
        Loop
        d.Close()
        MsgBox(tmpline)
    End Sub
    ''' <summary>
    ''' Picks a folder, reads the hospital code, confirms the target file, reruns the month query
    ''' and writes each row as one delimited line.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ShowMM()
        folderDlg.ShowNewFolderButton = True
        Dim rootFolder As System.Environment.SpecialFolder
        If (folderDlg.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            tmplocationexport = folderDlg.SelectedPath
            rootFolder = folderDlg.RootFolder

        End If
        ' Reopens the connection file only to pick up HOSPCODE=. The value after its 9-character
        ' prefix becomes the file name prefix.
        Dim fs4 As New FileStream("C:\IxvaRen\SSO_Connect.txt", FileMode.Open, FileAccess.Read)
        Dim d4 As New StreamReader(fs4, System.Text.Encoding.GetEncoding(874))
        Dim rs4 As String
        While d4.Peek >= 0
            rs4 = d4.ReadLine()

            If rs4.StartsWith("HOSPCODE=") = True Then
                tmplabelfile = rs4.Substring(9, rs4.Length - 9)
            End If
        End While
        d4.Close()

        ' The target is folder, hospital code, Gregorian year and month code. For example, code X,
        ' year 2567 and March give X202403.TXT in the chosen folder. Answering No exits before any
        ' file is opened.
        If MessageBox.Show("ต้องการส่งออกข้อมูลไปที่ " & tmplocationexport & "\" & tmplabelfile & "" & CInt(ComboBox1.Text) - 543 & "" & tmpmmtext & ".TXT" & " หรือไม่", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Dim TCmd As New SqlCommand
            tmpfileinfo = "" & tmplocationexport & "\" & tmplabelfile & "" & CInt(ComboBox1.Text) - 543 & "" & tmpmmtext & ".TXT"

            ' FileMode.Create truncates an existing file of that name, so rerunning the same month
            ' replaces the earlier export.
            Dim pFileAppend As New FileStream("" & tmplocationexport & "\" & tmplabelfile & "" & CInt(ComboBox1.Text) - 543 & "" & tmpmmtext & ".TXT", FileMode.Create, FileAccess.Write)
            ' Lines are written in code page 874, so characters outside that code page are
            ' replaced by the encoder's fallback.
            Dim sFile As New StreamWriter(pFileAppend, System.Text.Encoding.GetEncoding(874))
            ' Closed in Finally, so a failed query leaves no writer open on the file.
            Try


            '******MYSQL*****
            Dim Conn As New MySqlConnection
            Dim MyCmd As New MySqlCommand
            '*******ตัวแปร********
            Dim vSQL3 As String
            Dim vAdapter3 As MySqlDataAdapter
            Dim vDs3 As DataSet
            Dim ncount As Integer
            Conn = New MySqlConnection("Data Source=" & tmpipaddress & ";Database=" & tmpdatadass & ";" & _
                               "User ID=" & tmpusername & ";Password=" & tmpPassword & ";charset=utf8")
            ' This is the same query text as in Button1. The two copies must change together for
            ' the preview to match the export.
            vSQL3 = " SELECT DISTINCT CONCAT(CONVERT(person.pcucodeperson,CHAR),LEFT(CONVERT(visit.visitdate,CHAR),4),SUBSTR(CONVERT(visit.visitdate,CHAR),6,2)) as datacode ,"
            vSQL3 &= " person.pcucodeperson ,visit.pid ,visit.visitno ,person.fname ,person.lname ,cright.mapright ,visit.hosmain ,CONVERT(visit.visitdate,CHAR) as visitdate ,"
            vSQL3 &= "  CONVERT(visit.timestart,CHAR) as timestart ,CONVERT(visit.timeend,CHAR) as timeend ,person.idcard ,visit.money1 as totalCost ,visitdrug.drugcode ,"
            vSQL3 &= "  cdrug.drugcode24 ,cdrug.tcode ,cdrug.drugname ,visitdrug.dose ,visitdrug.unit as QTY ,visitdrug.realprice as UnitPrice ,cdrugunitsell.unitsellcode ,"
            vSQL3 &= "  cdrugunitsell.unitsellname ,cdrug.drugtype ,cdrug.chargeitem ,visitdiag.diagcode ,visitdiag.conti ,visitdiag.dxtype ,visitdiag.doctordiag ,"
            vSQL3 &= "  CONVERT(CONVERT(visitdiag.dateupdate,DATE),CHAR) as dateupdate ,CONVERT(CONVERT(visitdiag.dateupdate,TIME),CHAR) as timeupdate"
            vSQL3 &= "         FROM(visit)"
            vSQL3 &= "  INNER JOIN person ON visit.pid = person.pid"
            vSQL3 &= "  INNER JOIN cright ON visit.rightcode = cright.rightcode"
            vSQL3 &= "  INNER JOIN visitdrug ON visit.visitno=visitdrug.visitno"
            vSQL3 &= "  INNER JOIN cdrug on visitdrug.drugcode=cdrug.drugcode "
            vSQL3 &= "  INNER JOIN visitdiag on visit.visitno=visitdiag.visitno"
            vSQL3 &= "  LEFT OUTER JOIN cdrugunitsell on cdrug.unitsell=cdrugunitsell.unitsellcode"
            vSQL3 &= "  WHERE cright.mapright = 4200 AND"
            vSQL3 &= "  visit.hosmain='10738' AND"
            vSQL3 &= "   visit.visitdate LIKE  '" & CInt(ComboBox1.Text) - 543 & "-" & tmpmmtext & "%'"

            Conn.Open()
            vAdapter3 = New MySqlDataAdapter(vSQL3, Conn)
            vDs3 = New DataSet
            vAdapter3.Fill(vDs3, "service")
            Conn.Close()

            Dim varA, varB, varC, varD, varE, varF, varG, varH, varI, varJ, varK, varL, varM, varN, varO, varP, varQ, varR, varS, varT, varU, varV, varW, varX, varY, varZ, varAA, varAB, varAC, varAD As String
            Dim tmptext As String
            Dim tmpcheck2 As String

            ' Writes one output line per table row, so a month with no matching visits leaves an
            ' empty file.
            For ncount = 0 To vDs3.Tables("service").Rows.Count - 1

                ' ToString turns DBNull, such as the unit fields from an unmatched left join, into
                ' an empty string. Trim strips surrounding spaces so no field carries padding.
                varA = vDs3.Tables("service").Rows(ncount)("datacode").ToString.Trim()
                varB = vDs3.Tables("service").Rows(ncount)("pcucodeperson").ToString.Trim()
                varC = vDs3.Tables("service").Rows(ncount)("pid").ToString.Trim()
                varD = vDs3.Tables("service").Rows(ncount)("visitno").ToString.Trim()
                varE = vDs3.Tables("service").Rows(ncount)("fname").ToString.Trim()
                varF = vDs3.Tables("service").Rows(ncount)("lname").ToString.Trim()
                varG = vDs3.Tables("service").Rows(ncount)("mapright").ToString.Trim()
                varH = vDs3.Tables("service").Rows(ncount)("hosmain").ToString.Trim()
                varI = vDs3.Tables("service").Rows(ncount)("visitdate").ToString.Trim()
                varJ = vDs3.Tables("service").Rows(ncount)("timestart").ToString.Trim()
                varK = vDs3.Tables("service").Rows(ncount)("timeend").ToString.Trim()
                varL = vDs3.Tables("service").Rows(ncount)("idcard").ToString.Trim()
                varM = vDs3.Tables("service").Rows(ncount)("totalCost").ToString.Trim()
                varN = vDs3.Tables("service").Rows(ncount)("drugcode").ToString.Trim()
                varO = vDs3.Tables("service").Rows(ncount)("drugcode24").ToString.Trim()
                varP = vDs3.Tables("service").Rows(ncount)("tcode").ToString.Trim()
                varQ = vDs3.Tables("service").Rows(ncount)("drugname").ToString.Trim()
                varR = vDs3.Tables("service").Rows(ncount)("dose").ToString.Trim()
                varS = vDs3.Tables("service").Rows(ncount)("QTY").ToString.Trim()
                varT = vDs3.Tables("service").Rows(ncount)("UnitPrice").ToString.Trim()
                varU = vDs3.Tables("service").Rows(ncount)("unitsellcode").ToString.Trim()
                varV = vDs3.Tables("service").Rows(ncount)("unitsellname").ToString.Trim()
                varW = vDs3.Tables("service").Rows(ncount)("drugtype").ToString.Trim()
                varX = vDs3.Tables("service").Rows(ncount)("chargeitem").ToString.Trim()
                varY = vDs3.Tables("service").Rows(ncount)("diagcode").ToString.Trim()
                varZ = vDs3.Tables("service").Rows(ncount)("conti").ToString.Trim()
                varAA = vDs3.Tables("service").Rows(ncount)("dxtype").ToString.Trim()
                varAB = vDs3.Tables("service").Rows(ncount)("doctordiag").ToString.Trim()
                varAC = vDs3.Tables("service").Rows(ncount)("dateupdate").ToString.Trim()
                varAD = vDs3.Tables("service").Rows(ncount)("timeupdate").ToString.Trim()

                ' Twenty-eight pipes separate 29 fields. dateupdate and timeupdate share the last
                ' field, joined by a space, as in "2024-03-15 10:20:00".
                tmptext = "" & _
                    varA & "|" & _
                  varB & "|" & _
                  varC & "|" & _
                  varD & "|" & _
                  varE & "|" & _
                  varF & "|" & _
                  varG & "|" & _
                  varH & "|" & _
                  varI & "|" & _
                  varJ & "|" & _
                  varK & "|" & _
                  varL & "|" & _
                  varM & "|" & _
                  varN & "|" & _
                  varO & "|" & _
                  varP & "|" & _
                  varQ & "|" & _
                  varR & "|" & _
                  varS & "|" & _
                  varT & "|" & _
                  varU & "|" & _
                  varV & "|" & _
                  varW & "|" & _
                  varX & "|" & _
                  varY & "|" & _
                  varZ & "|" & _
                  varAA & "|" & _
                  varAB & "|" & _
                  varAC & " " & _
                   varAD & ""
                ' EncodeUTF8 round-trips the text through UTF-8 bytes, which returns the same
                ' string for well-formed text. The bytes that reach disk come from sFile's code
                ' page 874 encoding.
                tmpcheck2 = EncodeUTF8(tmptext)
                sFile.WriteLine(EncodeUTF8(tmpcheck2))

            Next
            Finally
                ' Runs whether the loop finishes or throws. Closing the StreamWriter flushes
                ' buffered lines and closes the FileStream beneath it.
                sFile.Close()
            End Try
            '**************

            MsgBox("ส่งออก ข้อมูล สำเร็จ")
        Else

            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Encodes Str to UTF-8 bytes and decodes them with UTF-8 again. A well-formed string comes
    ''' back equal to the input, while an unpaired surrogate comes back as the replacement
    ''' character. Str is passed ByRef but is not reassigned.
    ''' </summary>
    Function EncodeUTF8(ByRef Str As String) As String
        Dim bytStr As Byte()
        Dim cesa As System.Text.Encoding = System.Text.Encoding.GetEncoding("UTF-8")
        Dim cesb As System.Text.Encoding = System.Text.Encoding.GetEncoding("UTF-8")
        bytStr = cesa.GetBytes(Str)

        EncodeUTF8 = cesb.GetString(bytStr)

    End Function

    ''' <summary>
    ''' Handles clicks on both rectangle shapes and performs no action.
    ''' </summary>
    Private Sub RectangleShape1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RectangleShape1.Click, RectangleShape2.Click

    End Sub
End Class
