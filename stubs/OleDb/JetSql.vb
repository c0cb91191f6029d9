' Stand-in for System.Data.OleDb, which Mono lacks (see OleDbConnection.vb): the Jet dialect the programs
' write, turned into SQLite's. Placeholders ("?", "(?)", "@name") become @p0, @p1 ... in text order;
' in CREATE/ALTER TABLE, COUNTER becomes an autoincrement key, MEMO is TEXT, and text columns compare
' without regard to case as Jet's do. Everything else (TEXT (n), CURRENCY, [names], views, SUM over no rows
' giving Null) SQLite takes as it is; "/" divides as a real number, as in Jet. Text written into a number
' column becomes the number it spells in the regional settings, as Jet converts it (ConvertOnWrite).
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetSql

        Private Sub New()
        End Sub

        Friend Shared Function ToSqlite(sql As String, ByRef placeholders As Integer) As String
            If sql Is Nothing Then sql = ""
            Dim sb As New Text.StringBuilder(sql.Length + 16)
            Dim i As Integer = 0
            placeholders = 0
            Do While i < sql.Length
                Dim c As Char = sql(i)
                Dim j As Integer
                If c = "'"c Then
                    j = i + 1
                    Do While j < sql.Length
                        If sql(j) = "'"c Then
                            If j + 1 < sql.Length AndAlso sql(j + 1) = "'"c Then
                                j += 2
                                Continue Do
                            End If
                            Exit Do
                        End If
                        j += 1
                    Loop
                    j = Math.Min(j, sql.Length - 1)
                    sb.Append(sql, i, j - i + 1)
                    i = j + 1
                ElseIf c = "["c Then
                    j = sql.IndexOf("]"c, i)
                    If j < 0 Then j = sql.Length - 1
                    sb.Append(sql, i, j - i + 1)
                    i = j + 1
                ElseIf c = "?"c OrElse (c = "@"c AndAlso i + 1 < sql.Length AndAlso IsNameChar(sql(i + 1))) Then
                    j = i + 1
                    If c = "@"c Then
                        Do While j < sql.Length AndAlso IsNameChar(sql(j))
                            j += 1
                        Loop
                    End If
                    sb.Append("@p").Append(placeholders)
                    placeholders += 1
                    i = j
                Else
                    ' Jet's "/" always divides as a real number; SQLite's divides two integers as integers.
                    If c = "/"c Then sb.Append("* 1.0 ")
                    sb.Append(c)
                    i += 1
                End If
            Loop
            Dim result As String = sb.ToString()
            If Regex.IsMatch(result, "^\s*(CREATE|ALTER)\s+TABLE\b", RegexOptions.IgnoreCase) Then
                result = Regex.Replace(result, "\bCOUNTER\b", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
                result = Regex.Replace(result, "\bMEMO\b", "TEXT", RegexOptions.IgnoreCase)
                result = Regex.Replace(result, "(?<=[\w\]]\s+)TEXT\b(\s*\(\s*\d+\s*\))?", "$0 COLLATE NOCASE", RegexOptions.IgnoreCase)
            End If
            Return result
        End Function

        ''' <summary>SQLite's message without the "SQLite error" line that Mono puts first.</summary>
        Friend Shared Function Message(ex As Exception) As String
            Return Regex.Replace(ex.Message, "^SQLite error\s*", "")
        End Function

        Private Shared Function IsNameChar(c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c
        End Function

        ''' <summary>Jet turns text written into a number column into that column's number, as the regional
        ''' settings read it ("$1,160.50" is 1160.5); SQLite keeps any text that isn't a plain number. Temporary
        ''' triggers of this connection do Jet's part after each INSERT and UPDATE, whatever the statement.</summary>
        Friend Shared Sub ConvertOnWrite(cn As SqliteConnection)
            Dim triggers As New Text.StringBuilder
            Using cmd As New SqliteCommand("SELECT m.name, group_concat('[' || p.name || '] = jetnumber([' || p.name || '])'), group_concat('typeof(NEW.[' || p.name || ']) = ''text''', ' OR ') " &
                "FROM sqlite_master m, pragma_table_info(m.name) p WHERE m.type = 'table' AND p.pk = 0 AND p.type <> '' " &
                "AND upper(p.type) NOT GLOB '*CHAR*' AND upper(p.type) NOT GLOB '*CLOB*' AND upper(p.type) NOT GLOB '*TEXT*' AND upper(p.type) NOT GLOB '*BLOB*' GROUP BY m.name", cn),
                  reader As SqliteDataReader = cmd.ExecuteReader()
                Do While reader.Read()
                    For Each action As String In {"INSERT", "UPDATE"}
                        triggers.AppendFormat("CREATE TEMP TRIGGER [jet {0} {1}] AFTER {0} ON main.[{1}] WHEN {3} BEGIN UPDATE [{1}] SET {2} WHERE rowid = NEW.rowid; END;", action, reader.GetString(0), reader.GetString(1), reader.GetString(2))
                    Next
                Loop
            End Using
            If triggers.Length = 0 Then Return
            Using cmd As New SqliteCommand(triggers.ToString(), cn)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>A parameter's value as SQLite stores it; Nothing is refused as Jet refuses it.</summary>
        Friend Shared Function ToSqliteValue(p As OleDbParameter, index As Integer) As Object
            Dim v As Object = p.Value
            If v Is Nothing Then
                Dim name As String = If(String.IsNullOrEmpty(p.ParameterName) OrElse p.ParameterName = "?", "?_" & (index + 1), p.ParameterName)
                Throw New OleDbException("Parameter " & name & " has no default value.")
            End If
            If TypeOf v Is String OrElse TypeOf v Is DBNull OrElse TypeOf v Is Byte() Then Return v
            If TypeOf v Is Decimal Then Return CDec(v).ToString(Globalization.CultureInfo.InvariantCulture)
            If TypeOf v Is Boolean Then Return If(CBool(v), -1L, 0L)
            If TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Short OrElse TypeOf v Is Byte Then Return CLng(v)
            If TypeOf v Is Double OrElse TypeOf v Is Single Then Return CDbl(v)
            Return CStr(v)
        End Function

    End Class

    ''' <summary>jetnumber(x): text that the regional settings read as a number, as that number; else x.</summary>
    <SqliteFunction(Name:="jetnumber", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetNumber
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            Dim number As Decimal
            If TypeOf args(0) Is String AndAlso Decimal.TryParse(CStr(args(0)), Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, number) Then
                Return number.ToString(Globalization.CultureInfo.InvariantCulture)
            End If
            Return args(0)
        End Function
    End Class

End Namespace
