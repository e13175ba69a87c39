' Reads pipe-delimited text exports decoded with Windows code page 874 (Thai) and either shows
' each line's 29 fields as a grid row or inserts each line as a row into the SQL Server table
' SSO_RPST_SERVICE. Form1_Load fills both path text boxes with a default folder. Button1 lets the
' user pick a file into tbZipToOpen and creates the folder named in tbExtractDir. Button4 and
' Button2 both read the file named in tbZipToOpen, so a file has to be picked first, because the
' default value is a folder and cannot be opened as a stream. Both handlers split lines the same
' way, through EncodeUTF8 and a split on '|'.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Text
Imports System.IO


Public Class Form1
    Private _backgroundWorker1 As System.ComponentModel.BackgroundWorker

    Private _operationCanceled As Boolean

    Private nFilesCompleted As Integer
    Private totalEntriesToProcess As Integer
    Dim _appCuKey As Microsoft.Win32.RegistryKey
    Dim AppRegyPath As String = "Software\Ionic\VBunZip"
    Dim rvn_ZipFile As String = "zipfile"
    Dim rvn_ExtractDir As String = "extractdir"
    ''' <summary>
    ''' Default folder set in Form1_Load; Button1 copies it into tbExtractDir after a file is
    ''' picked.
    ''' </summary>
    Dim tmpsavefile As String
    Dim _saveCanceled As Boolean
    Dim _totalBytesAfterCompress As Long
    Dim _totalBytesBeforeCompress As Long
    Dim _nFilesCompleted As Int32
    Dim _progress2MaxFactor As Int32
    Dim _entriesToZip As Int32
    Dim rvn_DirToZip As String = "dirToZip"

    Private dr As SqlDataReader
    ''' <summary>
    ''' Shared builder for Button2's INSERT text; it is emptied at the start of each row so
    ''' statements do not pile up.
    ''' </summary>
    Dim sb As New System.Text.StringBuilder
    Dim isfind As Boolean = False
    Dim N(10), F(10), L(10) As String

    ''' <summary>
    ''' Button2 declares local SQL Server objects named con and cmd, which hide these MySQL fields
    ''' inside that method.
    ''' </summary>
    Dim con As New MySqlConnection
    Dim result As Integer
    Dim cmd As New MySqlCommand

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            Dim browse As New OpenFileDialog

            ' An empty box starts the dialog in the default export folder.
            If String.IsNullOrEmpty(tbZipToOpen.Text) Then
                browse.InitialDirectory = "D:\Export_RPST\"


            Else
                ' IIf evaluates both branches, so GetDirectoryName runs even when the text is a
                ' folder. Example: an existing "D:\Export_RPST\a.txt" opens in "D:\Export_RPST",
                ' while the load-time value "D:\Export_RPST\" is not a file and is used as the
                ' folder itself.
                browse.InitialDirectory = IIf(File.Exists(tbZipToOpen.Text), Path.GetDirectoryName(tbZipToOpen.Text), tbZipToOpen.Text)
            End If

            browse.Filter = "TXT files|*.TXT|All Files|*.*"
            browse.FilterIndex = 1
            browse.RestoreDirectory = True
            If browse.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                tbZipToOpen.Text = browse.FileName

                If File.Exists(tbZipToOpen.Text) Then
                    ' Only a picked file that exists resets the extract folder to the default held
                    ' in tmpsavefile.
                    tbExtractDir.Text = tmpsavefile
                End If
            End If

            If (Not System.IO.File.Exists(tbZipToOpen.Text)) Then
            End If

            ' Runs whether or not the dialog was confirmed. An existing folder is left as is. An
            ' empty or invalid path throws, and the Catch below turns that into a message box.
            My.Computer.FileSystem.CreateDirectory("" + tbExtractDir.Text.Trim() + "")

        Catch exc1 As Exception
            ' All failures in this handler, including dialog and directory errors, end up in this
            ' one message showing the exception text.
            MessageBox.Show("เกิดข้อผิดพลาด เนื่องจาก " & exc1.Message, "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The file name is appended directly, so tbExtractDir must end with a backslash. Example:
        ' "D:\Export_RPST\" gives "D:\Export_RPST\SSO_service.txt".
        Dim file As New System.IO.StreamReader("" + tbExtractDir.Text + "SSO_service.txt", System.Text.Encoding.GetEncoding(874))
        Dim intRowIndex As Integer
        ' Peek returns -1 once the stream is exhausted, so every line, including the last one
        ' without a newline, is read.
        While file.Peek() <> -1 'Not habdle end of file
            Dim tmp As String = file.ReadLine

            ' The row count taken before Rows.Add is used as the index of the row being added.
            intRowIndex = DataGridView1.RowCount
            DataGridView1.Rows.Add()
            ' The line's content is not used here; each of the 29 cells, columns 0 to 28, is set
            ' to an empty string.
            DataGridView1.Item(0, intRowIndex).Value = ""
            DataGridView1.Item(1, intRowIndex).Value = ""
            DataGridView1.Item(2, intRowIndex).Value = ""
            DataGridView1.Item(3, intRowIndex).Value = ""
            DataGridView1.Item(4, intRowIndex).Value = ""
            DataGridView1.Item(5, intRowIndex).Value = ""
            DataGridView1.Item(6, intRowIndex).Value = ""
            DataGridView1.Item(7, intRowIndex).Value = ""
            DataGridView1.Item(8, intRowIndex).Value = ""
            DataGridView1.Item(9, intRowIndex).Value = ""
            DataGridView1.Item(10, intRowIndex).Value = ""
            DataGridView1.Item(11, intRowIndex).Value = ""
            DataGridView1.Item(12, intRowIndex).Value = ""
            DataGridView1.Item(13, intRowIndex).Value = ""
            DataGridView1.Item(14, intRowIndex).Value = ""
            DataGridView1.Item(15, intRowIndex).Value = ""
            DataGridView1.Item(16, intRowIndex).Value = ""
            DataGridView1.Item(17, intRowIndex).Value = ""
            DataGridView1.Item(18, intRowIndex).Value = ""
            DataGridView1.Item(19, intRowIndex).Value = ""
            DataGridView1.Item(20, intRowIndex).Value = ""
            DataGridView1.Item(21, intRowIndex).Value = ""
            DataGridView1.Item(22, intRowIndex).Value = ""
            DataGridView1.Item(23, intRowIndex).Value = ""
            DataGridView1.Item(24, intRowIndex).Value = ""
            DataGridView1.Item(25, intRowIndex).Value = ""
            DataGridView1.Item(26, intRowIndex).Value = ""
            DataGridView1.Item(27, intRowIndex).Value = ""
            DataGridView1.Item(28, intRowIndex).Value = ""
        End While

        file.Close()
        lblStatus.Text = "จำนวน " & (Me.DataGridView1.RowCount) & " รายการ"

    End Sub

    ''' <summary>
    ''' Encodes the string to UTF-8 bytes and decodes them again with the same encoding, so a
    ''' well-formed string comes back with the same characters. The Thai decoding has already been
    ''' done by the StreamReader. ByRef is declared, but the argument is never assigned.
    ''' </summary>
    Function EncodeUTF8(ByRef Str As String) As String

        Dim encoding As System.Text.Encoding =
                    System.Text.Encoding.GetEncoding("UTF-8")
        Dim encoding2 As System.Text.Encoding =
            System.Text.Encoding.GetEncoding("UTF-8")

        Dim bytes As Byte() =
            encoding.GetBytes(Str)

        Dim result As String =
            encoding2.GetString(bytes)

        Return result
    End Function



    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        ' Using disposes the reader even if a line fails to parse part way through the file.
        Using file As New System.IO.StreamReader("" + tbZipToOpen.Text + "", System.Text.Encoding.GetEncoding(874))
        Dim intRowIndex As Integer
        While file.Peek() <> -1 'Not habdle end of file
            Dim r As String = file.ReadLine

            Dim wr As String = EncodeUTF8(r)
            ' Example: "A|B|C" gives three fields. A line needs at least 29 fields, indexes 0 to
            ' 28, or the indexing below throws and the rest of the file is not loaded. Fields
            ' after the 29th are ignored.
            Dim chk() As String = wr.Split("|"c)
            intRowIndex = DataGridView1.RowCount
            DataGridView1.Rows.Add()
            ' Field n goes to grid column n, so the grid's column order must match the file's
            ' field order.
            DataGridView1.Item(0, intRowIndex).Value = chk(0)
            DataGridView1.Item(1, intRowIndex).Value = chk(1)
            DataGridView1.Item(2, intRowIndex).Value = chk(2)
            DataGridView1.Item(3, intRowIndex).Value = chk(3)
            DataGridView1.Item(4, intRowIndex).Value = chk(4)
            DataGridView1.Item(5, intRowIndex).Value = chk(5)
            DataGridView1.Item(6, intRowIndex).Value = chk(6)
            DataGridView1.Item(7, intRowIndex).Value = chk(7)
            DataGridView1.Item(8, intRowIndex).Value = chk(8)
            DataGridView1.Item(9, intRowIndex).Value = chk(9)
            DataGridView1.Item(10, intRowIndex).Value = chk(10)
            DataGridView1.Item(11, intRowIndex).Value = chk(11)
            DataGridView1.Item(12, intRowIndex).Value = chk(12)
            DataGridView1.Item(13, intRowIndex).Value = chk(13)
            DataGridView1.Item(14, intRowIndex).Value = chk(14)
            DataGridView1.Item(15, intRowIndex).Value = chk(15)
            DataGridView1.Item(16, intRowIndex).Value = chk(16)
            DataGridView1.Item(17, intRowIndex).Value = chk(17)
            DataGridView1.Item(18, intRowIndex).Value = chk(18)
            DataGridView1.Item(19, intRowIndex).Value = chk(19)
            DataGridView1.Item(20, intRowIndex).Value = chk(20)
            DataGridView1.Item(21, intRowIndex).Value = chk(21)
            DataGridView1.Item(22, intRowIndex).Value = chk(22)
            DataGridView1.Item(23, intRowIndex).Value = chk(23)
            DataGridView1.Item(24, intRowIndex).Value = chk(24)
            DataGridView1.Item(25, intRowIndex).Value = chk(25)
            DataGridView1.Item(26, intRowIndex).Value = chk(26)
            DataGridView1.Item(27, intRowIndex).Value = chk(27)
            DataGridView1.Item(28, intRowIndex).Value = chk(28)
        End While
        End Using

        ' The count shown is the grid's RowCount after loading, which includes rows from earlier
        ' loads because the grid is never cleared.
        lblStatus.Text = "จำนวน " & (Me.DataGridView1.RowCount) & " รายการ"

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All three values start as the same folder. tbZipToOpen therefore names a directory until
        ' Button1 replaces it with a file.
        tmpsavefile = "D:\Export_RPST\"
        tbExtractDir.Text = "D:\Export_RPST\"
        tbZipToOpen.Text = "D:\Export_RPST\"

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Using file As New System.IO.StreamReader("" + tbZipToOpen.Text + "", System.Text.Encoding.GetEncoding(874))

        Dim cmd As New SqlCommand
        Dim con As New SqlConnection
        ' The connection comes from Moduleparcel.conection_AT43 using the name "ComCenter". This
        ' method never opens it, so it must be ready for ExecuteNonQuery.
        con = Moduleparcel.conection_AT43("ComCenter")

        While file.Peek() <> -1 'Not habdle end of file

            Dim r As String = file.ReadLine

            Dim wr As String = EncodeUTF8(r)

            Dim chk() As String = wr.Split("|"c)

            ' Empties the shared builder. Without this, the second row's statement would contain
            ' the INSERT text twice.
            sb.Remove(0, sb.Length)
            ' The 29 columns are listed in the same order as the 29 @ parameters in VALUES and as
            ' the field indexes chk(0) to chk(28) below.
            sb.Append(" INSERT INTO [SSO_RPST_SERVICE] (datacode, pcucodeperson, pid, visitno, fname, lname, mapright, hosmain, visitdate, timestart ")
            sb.Append("                          , timeend, idcard, totalCost, drugcode, drugcode24, tcode, drugname, dose, QTY ")
            sb.Append("                          , UnitPrice, unitsellcode , unitsellname , drugtype, chargeitem, diagcode, conti, dxtype ")
            sb.Append("                          , doctordiag, dateupdate)")

            sb.Append(" VALUES     (@datacode, @pcucodeperson, @pid, @visitno, @fname, @lname, @mapright, @hosmain, @visitdate, @timestart ")
            sb.Append("                          , @timeend, @idcard, @totalCost, @drugcode, @drugcode24, @tcode, @drugname, @dose, @QTY ")
            sb.Append("                          , @UnitPrice, @unitsellcode , @unitsellname , @drugtype, @chargeitem, @diagcode, @conti, @dxtype ")
            sb.Append("                          , @doctordiag, @dateupdate)")

            With cmd
                ' The same command object is reused for every line. Clearing stops each row from
                ' adding a second set of parameters with the same names.
                .Parameters.Clear()
                ' Every value is sent as SqlDbType.Char text, including costs, quantities, dates
                ' and times, so any conversion to the column types happens on the server.
                .CommandText = sb.ToString

                'Parameter
                .Parameters.Add("@datacode", SqlDbType.Char).Value = chk(0)
                .Parameters.Add("@pcucodeperson", SqlDbType.Char).Value = chk(1)
                .Parameters.Add("@pid", SqlDbType.Char).Value = chk(2)
                .Parameters.Add("@visitno", SqlDbType.Char).Value = chk(3)
                .Parameters.Add("@fname", SqlDbType.Char).Value = chk(4)
                .Parameters.Add("@lname", SqlDbType.Char).Value = chk(5)
                .Parameters.Add("@mapright", SqlDbType.Char).Value = chk(6)
                .Parameters.Add("@hosmain", SqlDbType.Char).Value = chk(7)
                .Parameters.Add("@visitdate", SqlDbType.Char).Value = chk(8)
                .Parameters.Add("@timestart", SqlDbType.Char).Value = chk(9)
                .Parameters.Add("@timeend", SqlDbType.Char).Value = chk(10)
                .Parameters.Add("@idcard", SqlDbType.Char).Value = chk(11)
                .Parameters.Add("@totalCost", SqlDbType.Char).Value = chk(12)
                .Parameters.Add("@drugcode", SqlDbType.Char).Value = chk(13)
                .Parameters.Add("@drugcode24", SqlDbType.Char).Value = chk(14)
                .Parameters.Add("@tcode", SqlDbType.Char).Value = chk(15)
                .Parameters.Add("@drugname", SqlDbType.Char).Value = chk(16)
                .Parameters.Add("@dose", SqlDbType.Char).Value = chk(17)
                .Parameters.Add("@QTY", SqlDbType.Char).Value = chk(18)
                .Parameters.Add("@UnitPrice", SqlDbType.Char).Value = chk(19)
                .Parameters.Add("@unitsellcode", SqlDbType.Char).Value = chk(20)
                .Parameters.Add("@unitsellname", SqlDbType.Char).Value = chk(21)
                .Parameters.Add("@drugtype", SqlDbType.Char).Value = chk(22)
                .Parameters.Add("@chargeitem", SqlDbType.Char).Value = chk(23)
                .Parameters.Add("@diagcode", SqlDbType.Char).Value = chk(24)
                .Parameters.Add("@conti", SqlDbType.Char).Value = chk(25)
                .Parameters.Add("@dxtype", SqlDbType.Char).Value = chk(26)
                .Parameters.Add("@doctordiag", SqlDbType.Char).Value = chk(27)
                .Parameters.Add("@dateupdate", SqlDbType.Char).Value = chk(28)

                .Connection = con
                ' Each line is inserted and committed on its own, with no transaction. If a later
                ' line fails or has fewer than 29 fields, the rows already inserted stay in the
                ' table.
                .ExecuteNonQuery()

            End With
        End While
        ' Closed after the last line, inside the Using block, so the reader is still open at this
        ' point. An exception in the loop skips this call.
        con.Close()
        End Using

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
