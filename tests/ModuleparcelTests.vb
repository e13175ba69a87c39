Imports System.Data.SqlClient
Imports BillPrice_SSCD_RPST

''' <summary>
''' Moduleparcel's own calls, through the SQL Server stand-in on 127.0.0.1 to the ATM43 database.
''' </summary>
Public Class ModuleparcelTests

    ''' <summary>
    ''' xUnit makes a new instance for each test, so the program's settings are loaded before every
    ''' test opens a connection.
    ''' </summary>
    Public Sub New()
        UseProgramSettings()
    End Sub

    <Fact>
    Sub ParameterizedInsert_IsReadBackWithThaiTextAndNull()
        ' The connection comes back already open, since the commands run on it without calling
        ' Open.
        Dim con = Moduleparcel.conection_AT43("ComCenter")
        ' Removing the key first keeps the test repeatable, so the read-back finds exactly one
        ' row.
        Dim cmd As New SqlCommand("DELETE FROM [SSO_RPST_OPx] WHERE SvID = @SvID", con)
        cmd.Parameters.Add("@SvID", SqlDbType.Char).Value = "SV-MOD-1"
        cmd.ExecuteNonQuery()
        cmd = New SqlCommand("INSERT INTO [SSO_RPST_OPx] (Class, SvID, SL, CodeSet, Code, [Desc]) VALUES (@Class, @SvID, @SL, @CodeSet, @Code, @Desc)", con)
        cmd.Parameters.Add("@Class", SqlDbType.Char).Value = "OP"
        cmd.Parameters.Add("@SvID", SqlDbType.Char).Value = "SV-MOD-1"
        ' SL is stored as NULL, so the query's ISNULL yields "-" while the raw column stays
        ' DBNull.
        cmd.Parameters.Add("@SL", SqlDbType.Char).Value = DBNull.Value
        cmd.Parameters.Add("@CodeSet", SqlDbType.Char).Value = "IT"
        cmd.Parameters.Add("@Code", SqlDbType.NVarChar).Value = "J00"
        ' The Thai text goes as a non-Unicode Char parameter, so reading it back equal depends on
        ' the server's conversion keeping it.
        cmd.Parameters.Add("@Desc", SqlDbType.Char).Value = "ไข้หวัด"
        Assert.Equal(1, cmd.ExecuteNonQuery())
        con.Close()

        Dim dt = Moduleparcel.SQLDataReader_AT43("ComCenter", "SELECT SvID, SL, [Desc], ISNULL(SL,'-') AS SLOrDash FROM SSO_RPST_OPx WHERE Code = 'J00' AND SvID = 'SV-MOD-1'", New SqlCommand)
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("ไข้หวัด", dt.Rows(0)("Desc"))
        Assert.Equal(DBNull.Value, dt.Rows(0)("SL"))
        Assert.Equal("-", dt.Rows(0)("SLOrDash"))
    End Sub

    <Fact>
    Sub WrongStatement_RaisesSqlException()
        ' A bad statement is expected to surface as an exception naming the table, not as an empty
        ' table.
        Dim ex = Assert.Throws(Of SqlException)(Function() Moduleparcel.SQLDataReader_AT43("ComCenter", "SELECT nothing FROM SSO_RPST_NoSuchTable", New SqlCommand))
        Assert.Contains("SSO_RPST_NoSuchTable", ex.Message)
    End Sub

End Class
