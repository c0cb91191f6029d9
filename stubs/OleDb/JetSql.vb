' Stand-in for System.Data.OleDb, which Mono lacks (see OleDbConnection.vb): the Jet dialect the programs
' write, turned into SQLite's. Placeholders ("?", "(?)", "@name") become @p0, @p1 ... in text order;
' in CREATE/ALTER TABLE, COUNTER becomes an autoincrement key, MEMO is TEXT, and text columns compare
' without regard to case as Jet's do. Everything else (TEXT (n), CURRENCY, [names], views, SUM over no rows
' giving Null) SQLite takes as it is; "/" divides as a real number, as in Jet.
Imports System.Text.RegularExpressions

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

End Namespace
