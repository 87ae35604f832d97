' Part of the stand-in for the OLE DB provider: turns the Access/Jet and SQL Server forms found in the given
' SQL into MariaDB's at execution, so that SQL stays as written: #date# literals, @name placeholders (bound by
' position, like OLE DB), DELETE without FROM, COUNTER column DDL, a stored procedure called by name, and dates
' written into quotes with the current culture's format.
Imports System.Data.Odbc
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Stubs.OleDb

    Friend Module SqlDialect

        ' First words of statements; any other single name opens a procedure call.
        Private ReadOnly Keywords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "SELECT", "INSERT", "UPDATE", "DELETE", "REPLACE", "ALTER", "CREATE", "DROP", "TRUNCATE", "RENAME",
            "CALL", "DO", "SET", "SHOW", "DESCRIBE", "DESC", "EXPLAIN", "USE", "WITH", "VALUES", "TABLE",
            "BEGIN", "START", "COMMIT", "ROLLBACK", "SAVEPOINT", "RELEASE", "LOCK", "UNLOCK", "GRANT", "REVOKE",
            "ANALYZE", "OPTIMIZE", "CHECK", "REPAIR", "FLUSH", "KILL", "LOAD", "HANDLER", "PREPARE", "EXECUTE", "DEALLOCATE"}

        Private Const Name As String = "[A-Za-z_][\w.`]*"
        Private ReadOnly DeleteNoFrom As New Regex("^\s*DELETE\s+(?!FROM\b)(?=" & Name & "(\s|;|$))", RegexOptions.IgnoreCase)
        Private ReadOnly CounterSeed As New Regex("^\s*ALTER\s+TABLE\s+(" & Name & ")\s+ALTER\s+COLUMN\s+(" & Name & ")\s+COUNTER\s*\(\s*(\d+)\s*\)\s*;?\s*$", RegexOptions.IgnoreCase)
        Private ReadOnly CounterKey As New Regex("^\s*ALTER\s+TABLE\s+(" & Name & ")\s+ALTER\s+COLUMN\s+(" & Name & ")\s+COUNTER\s+PRIMARY\s+KEY\s*;?\s*$", RegexOptions.IgnoreCase)
        Private ReadOnly ProcedureCall As New Regex("^\s*([A-Za-z_]\w*)(?:\s+(.*?))?\s*;?\s*$", RegexOptions.Singleline)
        Private ReadOnly ArgumentList As New Regex("^\s*('([^']|'')*'|-?\d+(\.\d+)?|\?|NULL)\s*(,\s*('([^']|'')*'|-?\d+(\.\d+)?|\?|NULL)\s*)*$", RegexOptions.IgnoreCase)

        Public Function ToMariaDB(sql As String, connection As OleDbConnection) As String
            Dim s = ReplaceTokens(sql)

            ' DELETE Table WHERE ... (Jet / SQL Server) needs FROM.
            s = DeleteNoFrom.Replace(s, "$0FROM ", 1)

            ' ALTER COLUMN f COUNTER(n) reseeds the AutoNumber: the next key is n.
            Dim m = CounterSeed.Match(s)
            If m.Success Then Return "ALTER TABLE " & m.Groups(1).Value & " AUTO_INCREMENT = " & m.Groups(3).Value

            ' ALTER COLUMN f COUNTER PRIMARY KEY makes f an AutoNumber that is the primary key.
            m = CounterKey.Match(s)
            If m.Success Then
                Dim table = m.Groups(1).Value, column = m.Groups(2).Value
                Dim sqlKey = "ALTER TABLE " & table & " MODIFY " & column & " INT NOT NULL AUTO_INCREMENT"
                If Not IsPrimaryKey(connection, table, column) Then sqlKey &= ", ADD PRIMARY KEY (" & column & ")"
                Return sqlKey
            End If

            ' USP_NAME 'arg', ... (SQL Server's call by name) becomes CALL USP_NAME('arg', ...).
            m = ProcedureCall.Match(s)
            If m.Success AndAlso Not Keywords.Contains(m.Groups(1).Value) AndAlso
                    (m.Groups(2).Value = "" OrElse ArgumentList.IsMatch(m.Groups(2).Value)) Then
                Return "CALL " & m.Groups(1).Value & "(" & m.Groups(2).Value & ")"
            End If
            Return s
        End Function

        ' Walks the text outside quotes: #date# becomes a quoted ISO date, @name becomes ?, @@name stays.
        ' Inside quotes a backslash is plain text (as in Jet), so it is doubled for MariaDB.
        Private Function ReplaceTokens(sql As String) As String
            Dim sb As New StringBuilder(sql.Length + 16)
            Dim i = 0
            While i < sql.Length
                Dim c = sql(i)
                If c = "'"c OrElse c = """"c OrElse c = "`"c Then
                    Dim j = sql.IndexOf(c, i + 1)
                    If j < 0 Then j = sql.Length - 1
                    Dim quoted = sql.Substring(i, j - i + 1)
                    If c <> "`"c Then quoted = quoted.Replace("\", "\\")
                    Dim d As Date
                    If c = "'"c AndAlso Comparison.IsMatch(sb.ToString()) AndAlso QuotedDate.IsMatch(quoted) AndAlso
                            TryQuotedDate(quoted.Trim("'"c), d) Then quoted = "'" & d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'"
                    sb.Append(quoted)
                    i = j + 1
                ElseIf c = "#"c Then
                    Dim j = sql.IndexOf("#"c, i + 1)
                    Dim d As Date
                    If j > i AndAlso TryJetDate(sql.Substring(i + 1, j - i - 1), d) Then
                        sb.Append("'").Append(d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)).Append("'")
                        i = j + 1
                    Else
                        sb.Append(c)
                        i += 1
                    End If
                ElseIf c = "@"c Then
                    Dim j = i + 1
                    If j < sql.Length AndAlso sql(j) = "@"c Then
                        j += 1
                        While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                            j += 1
                        End While
                        sb.Append(sql, i, j - i)
                    ElseIf j < sql.Length AndAlso (Char.IsLetter(sql(j)) OrElse sql(j) = "_"c) Then
                        While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                            j += 1
                        End While
                        sb.Append("?"c)
                    Else
                        sb.Append(c)
                    End If
                    i = j
                Else
                    sb.Append(c)
                    i += 1
                End If
            End While
            Return sb.ToString()
        End Function

        ' Jet reads #...# as month/day/year; the code writes such dates with the current culture's
        ' separators, or as year-month-day.
        Private Function TryJetDate(text As String, ByRef d As Date) As Boolean
            If text.Trim() = "" OrElse text.Contains(vbLf) Then Return False
            Dim styles = DateTimeStyles.AllowWhiteSpaces
            If Date.TryParse(text, CultureInfo.InvariantCulture, styles, d) Then Return True
            If Date.TryParse(text, CultureInfo.CurrentCulture, styles, d) Then Return True
            Return Date.TryParse(Regex.Replace(text, "^(\d{1,2})\D(\d{1,2})\D(\d{2,4})", "$1/$2/$3"), CultureInfo.InvariantCulture, styles, d)
        End Function

        ' A date the code wrote with Date.ToString into quotes after a comparison, e.g. '12/31/2024 5:00:00 PM'.
        Private ReadOnly Comparison As New Regex("[<>=]\s*$")
        Private ReadOnly QuotedDate As New Regex("^'\d{1,4}[/.\-]\d{1,2}[/.\-]\d{1,4}(\s+\d{1,2}:\d{2}(:\d{2})?(\s*[AaPp]\.?[Mm]\.?)?)?'$")

        Private Function TryQuotedDate(text As String, ByRef d As Date) As Boolean
            Dim styles = DateTimeStyles.AllowWhiteSpaces
            Return Date.TryParse(text, CultureInfo.CurrentCulture, styles, d) OrElse Date.TryParse(text, CultureInfo.InvariantCulture, styles, d)
        End Function

        Private Function IsPrimaryKey(connection As OleDbConnection, table As String, column As String) As Boolean
            Using cmd As New OdbcCommand("SELECT COLUMN_NAME FROM information_schema.KEY_COLUMN_USAGE " &
                    "WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = ? AND CONSTRAINT_NAME = 'PRIMARY'", connection.Odbc)
                cmd.Parameters.AddWithValue("table", table.Replace("`", ""))
                If connection.CurrentTransaction IsNot Nothing Then cmd.Transaction = connection.CurrentTransaction.Odbc
                Dim columns As New List(Of String)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        columns.Add(r.GetString(0))
                    End While
                End Using
                Return columns.Count = 1 AndAlso String.Equals(columns(0), column.Replace("`", ""), StringComparison.OrdinalIgnoreCase)
            End Using
        End Function
    End Module

End Namespace
