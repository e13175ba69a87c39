' Runs text SQL queries against one of two databases and returns the rows as DataTables, or hands
' out open connections for callers that run their own commands. Both connection strings come from
' application settings. Each query helper opens a new connection, attaches it to the caller's
' SqlCommand and closes it when the load ends. A nested class trims strings from either end.
Imports System.Data.SqlClient

Module Moduleparcel
    ''' <summary>
    ''' Module fields are initialized once, so changes to these settings made after first use are
    ''' not seen.
    ''' </summary>
    Private tmpHOMC As String = My.Settings.HOMC
    Private tmpWEBKRABI As String = My.Settings.WEBKRABI
    Public Function SQLDataReader_Homc(ByVal DBName As String, _
                                 ByVal sqlConn As String, _
                                 ByVal Comm As SqlCommand) As DataTable
        Dim _ConnHomc As New SqlConnection()
        Dim reader As SqlDataReader
        Dim dt As DataTable
        With _ConnHomc
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = tmpHOMC
            .Open()
        End With

        dt = New DataTable()

        ' Closed in Finally, so a failed query still releases the connection.
        Try
        With Comm
            ' Only the type, text and connection are overwritten, so parameters the caller already
            ' added to Comm are kept.
            .CommandType = CommandType.Text
            .CommandText = sqlConn
            .Connection = _ConnHomc
            reader = .ExecuteReader()
            ' Load reads every row before Finally closes the connection, so the returned table
            ' needs no open connection.
            dt.Load(reader)
        End With
        Finally
            _ConnHomc.Close()
        End Try
        Return dt
    End Function
    Public Function Connection_Homc(ByVal DBName As String) As SqlConnection
        Dim _ConnHomc2 As New SqlConnection()
        With _ConnHomc2
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = tmpHOMC
            .Open()
        End With
        ' The connection is returned open, and the caller must close it.
        Return _ConnHomc2
    End Function
    Public Function SQLDataReader_AT43(ByVal DBName As String, _
                              ByVal sqlConn As String, _
                              ByVal Comm As SqlCommand) As DataTable
        Dim _ConnHomc As New SqlConnection()
        Dim reader As SqlDataReader
        Dim dt As DataTable
        With _ConnHomc
            If .State = ConnectionState.Open Then .Close()
            ' Same flow as SQLDataReader_Homc, but it uses the WEBKRABI connection string.
            .ConnectionString = tmpWEBKRABI
            .Open()
        End With

        dt = New DataTable()

        ' Closed in Finally, so a failed query still releases the connection.
        Try
        With Comm
            .CommandType = CommandType.Text
            .CommandText = sqlConn
            .Connection = _ConnHomc
            reader = .ExecuteReader()
            dt.Load(reader)
        End With
        Finally
            _ConnHomc.Close()
        End Try
        Return dt
    End Function
    Public Function conection_AT43(ByVal DBName As String) As SqlConnection
        Dim _ConnHomc2 As New SqlConnection()
        With _ConnHomc2
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = tmpWEBKRABI
            .Open()
        End With
        Return _ConnHomc2
    End Function
    Public NotInheritable Class StringExt
        Public Shared Function StringFromRight(ByVal StrTmp As String, ByVal strLength As Integer) As String
            ' StringFromRight("ABCDE", 2) gives "DE". A zero, negative or too-long length returns
            ' the input unchanged, and a Nothing string throws only when strLength is positive.
            If strLength > 0 AndAlso StrTmp.Length >= strLength Then
                Return StrTmp.Substring(StrTmp.Length - strLength, strLength)
            Else
                Return StrTmp
            End If
        End Function
        Public Shared Function StringFromLeft(ByVal StrTmp As String, ByVal strLength As Integer) As String
            ' StringFromLeft("ABCDE", 2) gives "AB", and it handles edge cases the same way as
            ' StringFromRight.
            If strLength > 0 AndAlso StrTmp.Length >= strLength Then
                Return StrTmp.Substring(0, strLength)
            Else
                Return StrTmp
            End If
        End Function
    End Class

End Module
