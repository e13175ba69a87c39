' Part of the SQL Server stand-in (see Program.vb): turns the T-SQL that the program writes into
' MariaDB's.
Imports System.Text

Public Module TSql

    ''' <summary>
    ''' Outside string literals: [name] quoting becomes `name`, and ISNULL( becomes IFNULL(.
    ''' </summary>
    Public Function ToMariaDb(ByVal sql As String) As String
        Dim out As New StringBuilder(sql.Length)
        Dim inLiteral = False
        Dim i = 0
        While i < sql.Length
            Dim c = sql(i)
            If c = "'"c Then
                inLiteral = Not inLiteral
            ElseIf Not inLiteral AndAlso (c = "["c OrElse c = "]"c) Then
                c = "`"c
            ElseIf Not inLiteral AndAlso String.Compare(sql, i, "ISNULL(", 0, 7, StringComparison.OrdinalIgnoreCase) = 0 _
                    AndAlso (i = 0 OrElse Not (Char.IsLetterOrDigit(sql(i - 1)) OrElse sql(i - 1) = "_"c)) Then
                out.Append("IFNULL(")
                i += 7
                Continue While
            End If
            out.Append(c)
            i += 1
        End While
        Return out.ToString()
    End Function

End Module
