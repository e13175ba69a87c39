' Part of the SQL Server stand-in (see Program.vb): one client connection, from PRELOGIN to its end.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports MySql.Data.MySqlClient

''' <summary>
''' Serves one client connection. Serve reads each TDS message whole and answers it with one reply,
''' and the MariaDB connection that Login opens is kept in db for every later batch and RPC on the
''' same socket. Unlike SQL Server, it offers no encryption and fixes the packet size, collation and
''' reported version. It also accepts only sp_executesql as a procedure and returns every column as
''' NVARCHAR text.
''' </summary>
Public Class TdsSession

    Private Const PacketSize As Integer = 4096
    ' Thai_CI_AS: LCID 0x041E with ignore case, kana and width, sort id 0, so the client encodes
    ' CHAR and VARCHAR values in code page 874.
    Private Shared ReadOnly Collation As Byte() = {&H1E, &H4, &HD0, &H0, &H0}
    Private Shared ReadOnly Thai As Encoding = Encoding.GetEncoding(874)

    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private db As MySqlConnection

    Public Sub New(ByVal client As TcpClient)
        Me.client = client
        stream = client.GetStream()
    End Sub

    Public Sub Serve()
        Try
            Do
                Dim type As Byte
                Dim message = ReadMessage(type)
                If message Is Nothing Then Exit Do
                Select Case type
                    Case &H12 : Send(&H4, PreloginResponse())
                    Case &H10 : Send(&H4, Login(message))
                    Case &H1 : Send(&H4, Batch(message))
                    Case &H3 : Send(&H4, Rpc(message))
                    ' An attention only gets its acknowledging DONE. Unlike on SQL Server, nothing
                    ' is cancelled, since each request here is answered in full before the next
                    ' message is read.
                    Case &H6 : Send(&H4, Done(&HFD, &H20, 0, 0))
                    Case Else : Send(&H4, Failure(&HFD, "Unsupported TDS message type " & type))
                End Select
            Loop
        Catch ex As IOException
        Finally
            If db IsNot Nothing Then db.Close()
            client.Close()
        End Try
    End Sub

    ' ---------------------------------------------------------------- packets

    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim body As New MemoryStream()
        Do
            Dim header = ReadExactly(8)
            If header Is Nothing Then Return Nothing
            type = header(0)
            Dim length = (CInt(header(2)) << 8) Or header(3)
            Dim part = ReadExactly(length - 8)
            If part Is Nothing Then Return Nothing
            body.Write(part, 0, part.Length)
            If (header(1) And 1) = 1 Then Return body.ToArray()
        Loop
    End Function

    Private Function ReadExactly(ByVal count As Integer) As Byte()
        Dim buffer(count - 1) As Byte
        Dim done = 0
        While done < count
            Dim n = stream.Read(buffer, done, count - done)
            If n = 0 Then Return Nothing
            done += n
        End While
        Return buffer
    End Function

    Private Sub Send(ByVal type As Byte, ByVal payload As Byte())
        Dim offset = 0
        Dim id As Byte = 1
        Do
            Dim size = Math.Min(PacketSize - 8, payload.Length - offset)
            Dim last = offset + size >= payload.Length
            Dim total = size + 8
            Dim header As Byte() = {type, CByte(If(last, 1, 0)), CByte(total >> 8), CByte(total And &HFF), 0, 0, id, 0}
            stream.Write(header, 0, 8)
            stream.Write(payload, offset, size)
            offset += size
            id = CByte((id + 1) And &HFF)
            If last Then Exit Do
        Loop
        stream.Flush()
    End Sub

    ' ---------------------------------------------------------------- login

    Private Shared Function PreloginResponse() As Byte()
        ' VERSION, ENCRYPTION (2: not supported), INSTOPT, THREADID, MARS, then the terminator.
        Dim options As Byte()() = {New Byte() {0, 16, 0, 0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0, 0, 0, 0}, New Byte() {0}}
        Dim tokens As Byte() = {0, 1, 2, 3, 4}
        Dim w As New BinaryWriter(New MemoryStream())
        Dim offset = options.Length * 5 + 1
        For i = 0 To options.Length - 1
            w.Write(tokens(i))
            w.Write(CByte(offset >> 8)) : w.Write(CByte(offset And &HFF))
            w.Write(CByte(0)) : w.Write(CByte(options(i).Length))
            offset += options(i).Length
        Next
        w.Write(CByte(&HFF))
        For Each o In options
            w.Write(o)
        Next
        Return CType(w.BaseStream, MemoryStream).ToArray()
    End Function

    Private Function Login(ByVal m As Byte()) As Byte()
        Dim user = LoginText(m, 40, False)
        Dim password = LoginText(m, 44, True)
        Dim database = LoginText(m, 68, False)
        Try
            db = New MySqlConnection(New MySqlConnectionStringBuilder With {
                .Server = "127.0.0.1", .Port = 3306, .Database = database, .UserID = user,
                .Password = password, .CharacterSet = "utf8mb4", .SslMode = MySqlSslMode.Disabled}.ConnectionString)
            db.Open()
        Catch ex As MySqlException
            db = Nothing
            ' Credentials are checked by MariaDB, not by SQL Server. Any refusal comes back under
            ' SQL Server's login error number 18456, with MariaDB's message appended.
            Return Failure(&HFD, "Login failed for user '" & user & "'. " & ex.Message, 18456)
        End Try
        Dim w As New BinaryWriter(New MemoryStream())
        EnvChange(w, 1, BVarChar(database), BVarChar(""))
        EnvChange(w, 7, Concat(New Byte() {CByte(Collation.Length)}, Collation), New Byte() {0})
        Dim ack As New BinaryWriter(New MemoryStream())
        ack.Write(CByte(1))
        ack.Write(New Byte() {&H74, 0, 0, 4})
        ack.Write(BVarChar("Microsoft SQL Server"))
        ' A fixed server version is reported, whatever MariaDB actually runs.
        ack.Write(New Byte() {11, 0, 0, 0})
        Token(w, &HAD, ack)
        ' The packet size is fixed at 4096, as both the new and the old value, whatever size the
        ' client asked for in its login.
        EnvChange(w, 4, BVarChar(CStr(PacketSize)), BVarChar(CStr(PacketSize)))
        w.Write(Done(&HFD, 0, 0, 0))
        Return CType(w.BaseStream, MemoryStream).ToArray()
    End Function

    ''' <summary>A LOGIN7 string by its offset and length pair; the password is unscrambled.</summary>
    Private Shared Function LoginText(ByVal m As Byte(), ByVal at As Integer, ByVal scrambled As Boolean) As String
        Dim offset = BitConverter.ToUInt16(m, at)
        Dim chars = BitConverter.ToUInt16(m, at + 2)
        Dim bytes(chars * 2 - 1) As Byte
        Array.Copy(m, offset, bytes, 0, bytes.Length)
        If scrambled Then
            For i = 0 To bytes.Length - 1
                Dim b = bytes(i) Xor &HA5
                bytes(i) = CByte(((b << 4) Or (b >> 4)) And &HFF)
            Next
        End If
        Return Encoding.Unicode.GetString(bytes)
    End Function

    ' ---------------------------------------------------------------- requests

    Private Function Batch(ByVal m As Byte()) As Byte()
        Dim start = BitConverter.ToInt32(m, 0)
        Dim sql = Encoding.Unicode.GetString(m, start, m.Length - start)
        ' Only what TSql.ToMariaDb rewrites is translated; any other T-SQL reaches MariaDB as
        ' written.
        Return Execute(New MySqlCommand(TSql.ToMariaDb(sql), db), &HFD)
    End Function

    Private Function Rpc(ByVal m As Byte()) As Byte()
        Dim r As New BinaryReader(New MemoryStream(m))
        r.BaseStream.Position = r.ReadInt32()
        Dim nameLength = r.ReadUInt16()
        If nameLength = &HFFFF Then
            Dim procId = r.ReadUInt16()
            If procId <> 10 Then Return Failure(&HFE, "Only sp_executesql is supported, not procedure " & procId)
        ElseIf Not Encoding.Unicode.GetString(r.ReadBytes(nameLength * 2)).EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            Return Failure(&HFE, "Only sp_executesql is supported")
        End If
        r.ReadUInt16()
        Dim values As New List(Of KeyValuePair(Of String, Object))
        While r.BaseStream.Position < r.BaseStream.Length
            Dim name = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
            r.ReadByte()
            values.Add(New KeyValuePair(Of String, Object)(name, ReadValue(r)))
        End While
        Dim cmd As New MySqlCommand(TSql.ToMariaDb(CStr(values(0).Value)), db)
        ' Skip(2) drops the statement and the parameter declaration list. The remaining values are
        ' bound by their own names, and their declared TDS types are not passed on.
        For Each p In values.Skip(2)
            cmd.Parameters.AddWithValue(p.Key, p.Value)
        Next
        Return Execute(cmd, &HFE)
    End Function

    ''' <summary>One RPC parameter value, by its TYPE_INFO: the types SqlClient sends for this program.</summary>
    Private Shared Function ReadValue(ByVal r As BinaryReader) As Object
        Dim type = r.ReadByte()
        Select Case type
            Case &HAF, &HA7, &HEF, &HE7
                Dim maxLength = r.ReadUInt16()
                r.ReadBytes(5)
                Dim bytes As Byte()
                If maxLength = &HFFFF Then
                    bytes = ReadPlp(r)
                Else
                    Dim length = r.ReadUInt16()
                    bytes = If(length = &HFFFF, Nothing, r.ReadBytes(length))
                End If
                If bytes Is Nothing Then Return DBNull.Value
                Return If(type = &HEF OrElse type = &HE7, Encoding.Unicode, Thai).GetString(bytes)
            Case &H63, &H23
                r.ReadInt32()
                r.ReadBytes(5)
                Dim length = r.ReadInt32()
                If length = -1 Then Return DBNull.Value
                Return If(type = &H63, Encoding.Unicode, Thai).GetString(r.ReadBytes(length))
            Case &H26
                r.ReadByte()
                Select Case r.ReadByte()
                    Case 0 : Return DBNull.Value
                    Case 1 : Return r.ReadByte()
                    Case 2 : Return r.ReadInt16()
                    Case 4 : Return r.ReadInt32()
                    Case Else : Return r.ReadInt64()
                End Select
            Case Else
                Throw New NotSupportedException("Parameter type 0x" & type.ToString("X2") & " is not supported")
        End Select
    End Function

    Private Shared Function ReadPlp(ByVal r As BinaryReader) As Byte()
        If r.ReadUInt64() = UInt64.MaxValue Then Return Nothing
        Dim data As New MemoryStream()
        Do
            Dim chunk = r.ReadInt32()
            If chunk = 0 Then Return data.ToArray()
            data.Write(r.ReadBytes(chunk), 0, chunk)
        Loop
    End Function

    ''' <summary>
    ''' Runs the command on MariaDB; each result set goes back as COLMETADATA, ROW and DONE, with
    ''' every column as NVARCHAR text; MariaDB's errors go back as ERROR tokens.
    ''' </summary>
    Private Function Execute(ByVal cmd As MySqlCommand, ByVal doneToken As Byte) As Byte()
        If db Is Nothing Then Return Failure(doneToken, "Not logged in")
        Dim inProc As Byte = If(doneToken = &HFE, CByte(&HFF), CByte(&HFD))
        Dim w As New BinaryWriter(New MemoryStream())
        Try
            Dim anyResult = False
            Using reader = cmd.ExecuteReader()
                Do
                    If reader.FieldCount > 0 Then
                        anyResult = True
                        WriteColumns(w, reader)
                        Dim rows As Long = 0
                        While reader.Read()
                            WriteRow(w, reader)
                            rows += 1
                        End While
                        w.Write(Done(inProc, &H11, &HC1, rows))
                    End If
                Loop While reader.NextResult()
                reader.Close()
                If Not anyResult Then w.Write(Done(inProc, &H11, 0, Math.Max(reader.RecordsAffected, 0)))
            End Using
        Catch ex As MySqlException
            ' MariaDB's error numbers come back offset by 50000 rather than as SQL Server's own
            ' numbers. Failure always gives them severity 16 and state 1.
            Return Failure(doneToken, ex.Message, 50000 + ex.Number)
        End Try
        If doneToken = &HFE Then
            ' For an RPC, the return status is always 0.
            w.Write(CByte(&H79)) : w.Write(0)
        End If
        w.Write(Done(doneToken, 0, 0, 0))
        Return CType(w.BaseStream, MemoryStream).ToArray()
    End Function

    Private Shared Sub WriteColumns(ByVal w As BinaryWriter, ByVal reader As MySqlDataReader)
        w.Write(CByte(&H81))
        w.Write(CUShort(reader.FieldCount))
        For i = 0 To reader.FieldCount - 1
            w.Write(0)
            w.Write(CUShort(1))
            w.Write(CByte(&HE7))
            w.Write(CUShort(8000))
            w.Write(Collation)
            w.Write(BVarChar(reader.GetName(i)))
        Next
    End Sub

    Private Shared Sub WriteRow(ByVal w As BinaryWriter, ByVal reader As MySqlDataReader)
        w.Write(CByte(&HD1))
        For i = 0 To reader.FieldCount - 1
            Dim value = reader.GetValue(i)
            If IsDBNull(value) Then
                w.Write(CUShort(&HFFFF))
            Else
                Dim text As String
                If TypeOf value Is DateTime Then
                    text = CDate(value).ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                Else
                    text = Convert.ToString(value, Globalization.CultureInfo.InvariantCulture)
                End If
                ' Values longer than 4000 characters are cut to fit the NVARCHAR(4000) column that
                ' WriteColumns declares.
                Dim bytes = Encoding.Unicode.GetBytes(Left(text, 4000))
                w.Write(CUShort(bytes.Length))
                w.Write(bytes)
            End If
        Next
    End Sub

    ' ---------------------------------------------------------------- tokens

    Private Shared Function Done(ByVal token As Byte, ByVal status As UShort, ByVal curCmd As UShort, ByVal count As Long) As Byte()
        Dim w As New BinaryWriter(New MemoryStream())
        w.Write(token) : w.Write(status) : w.Write(curCmd) : w.Write(count)
        Return CType(w.BaseStream, MemoryStream).ToArray()
    End Function

    ''' <summary>An ERROR token with the message, then the DONE that ends the request in error.</summary>
    Private Shared Function Failure(ByVal doneToken As Byte, ByVal message As String, Optional ByVal number As Integer = 50000) As Byte()
        Dim e As New BinaryWriter(New MemoryStream())
        e.Write(number)
        e.Write(CByte(1))
        e.Write(CByte(16))
        e.Write(CUShort(message.Length))
        e.Write(Encoding.Unicode.GetBytes(message))
        e.Write(BVarChar("127.0.0.1"))
        e.Write(BVarChar(""))
        e.Write(0)
        Dim w As New BinaryWriter(New MemoryStream())
        Token(w, &HAA, e)
        w.Write(Done(doneToken, &H2, 0, 0))
        Return CType(w.BaseStream, MemoryStream).ToArray()
    End Function

    Private Shared Sub Token(ByVal w As BinaryWriter, ByVal type As Byte, ByVal body As BinaryWriter)
        Dim bytes = CType(body.BaseStream, MemoryStream).ToArray()
        w.Write(type)
        w.Write(CUShort(bytes.Length))
        w.Write(bytes)
    End Sub

    Private Shared Sub EnvChange(ByVal w As BinaryWriter, ByVal type As Byte, ByVal newValue As Byte(), ByVal oldValue As Byte())
        Dim body As New BinaryWriter(New MemoryStream())
        body.Write(type) : body.Write(newValue) : body.Write(oldValue)
        Token(w, &HE3, body)
    End Sub

    Private Shared Function BVarChar(ByVal s As String) As Byte()
        Return Concat(New Byte() {CByte(s.Length)}, Encoding.Unicode.GetBytes(s))
    End Function

    Private Shared Function Concat(ByVal a As Byte(), ByVal b As Byte()) As Byte()
        Return a.Concat(b).ToArray()
    End Function

End Class
