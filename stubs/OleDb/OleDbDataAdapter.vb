' Stand-in for System.Data.OleDb, which Mono lacks (see OleDbConnection.vb): the data adapter. Fill reads
' the command's rows from SQLite into the DataTable as Jet's provider does: a column's type follows its
' declared type (text String, CURRENCY/DECIMAL Decimal, COUNTER/INTEGER Integer, blobs Byte()), text that
' was written into a number column is read as the number it spells, missing columns are added and
' existing ones matched by name; like the real adapter it opens a closed connection and closes it again.
Imports System.Globalization
Imports System.Reflection
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataAdapter
        Private _selectCommand As OleDbCommand

        ' Mono.Data.Sqlite converts a stored value to the column's declared type (text in a CURRENCY
        ' column comes back as 0); its per-value storage class tells what was really stored.
        Private Shared ReadOnly StorageOf As MethodInfo = GetType(SqliteDataReader).GetMethod("GetSQLiteType", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Private Shared ReadOnly AffinityOf As FieldInfo = StorageOf.ReturnType.GetField("Affinity", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            _selectCommand = selectCommand
        End Sub

        Public Function Fill(dataTable As DataTable) As Integer
            If _selectCommand Is Nothing Then
                Throw New InvalidOperationException("The SelectCommand property has not been initialized before calling 'Fill'.")
            End If
            Dim cn As OleDbConnection = _selectCommand.Connection
            Dim opened As Boolean = cn IsNot Nothing AndAlso cn.State = ConnectionState.Closed
            If opened Then cn.Open()
            Try
                Using cmd As SqliteCommand = _selectCommand.ToSqlite("Fill"), reader As SqliteDataReader = cmd.ExecuteReader()
                    Return Load(reader, dataTable)
                End Using
            Catch ex As SqliteException
                Throw New OleDbException(JetSql.Message(ex), ex)
            Finally
                If opened Then cn.Close()
            End Try
        End Function

        Private Shared Function Load(reader As SqliteDataReader, table As DataTable) As Integer
            Dim n As Integer = reader.FieldCount
            Dim rows As New List(Of Object())
            Do While reader.Read()
                Dim values(n - 1) As Object
                For i As Integer = 0 To n - 1
                    values(i) = RawValue(reader, i)
                Next
                rows.Add(values)
            Loop
            Dim columns(n - 1) As DataColumn
            For i As Integer = 0 To n - 1
                Dim name As String = reader.GetName(i)
                If table.Columns.Contains(name) Then
                    columns(i) = table.Columns(name)
                Else
                    columns(i) = table.Columns.Add(name, ColumnType(reader.GetDataTypeName(i), rows, i))
                End If
            Next
            table.BeginLoadData()
            For Each values As Object() In rows
                Dim row As DataRow = table.NewRow()
                For i As Integer = 0 To n - 1
                    row(columns(i)) = ToColumnType(values(i), columns(i).DataType)
                Next
                table.Rows.Add(row)
            Next
            table.EndLoadData()
            Return rows.Count
        End Function

        Private Shared Function RawValue(reader As SqliteDataReader, i As Integer) As Object
            If reader.IsDBNull(i) Then Return DBNull.Value
            Select Case CInt(AffinityOf.GetValue(StorageOf.Invoke(reader, New Object() {i})))
                Case TypeAffinity.Int64
                    Return reader.GetInt64(i)
                Case TypeAffinity.Double
                    Return reader.GetDouble(i)
                Case TypeAffinity.Text
                    Return reader.GetString(i)
                Case Else
                    Dim bytes(CInt(reader.GetBytes(i, 0, Nothing, 0, 0)) - 1) As Byte
                    reader.GetBytes(i, 0, bytes, 0, bytes.Length)
                    Return bytes
            End Select
        End Function

        ''' <summary>The .NET type Jet gives a declared type; a computed column (no declared type) is text
        ''' when it holds text, and a number otherwise.</summary>
        Private Shared Function ColumnType(declared As String, rows As List(Of Object()), i As Integer) As Type
            Dim t As String = If(declared, "").ToUpperInvariant()
            If t.Contains("CHAR") OrElse t.Contains("TEXT") OrElse t.Contains("MEMO") Then Return GetType(String)
            If t.Contains("INT") OrElse t.Contains("COUNTER") Then Return GetType(Integer)
            If t.Contains("BLOB") OrElse t.Contains("BINARY") OrElse t.Contains("IMAGE") OrElse t.Contains("OLE") Then Return GetType(Byte())
            If t.Contains("DOUB") OrElse t.Contains("FLOA") OrElse t.Contains("REAL") Then Return GetType(Double)
            If t.Contains("DATE") OrElse t.Contains("TIME") Then Return GetType(Date)
            If t <> "" Then Return GetType(Decimal)
            For Each values As Object() In rows
                If TypeOf values(i) Is String Then Return GetType(String)
                If TypeOf values(i) Is Byte() Then Return GetType(Byte())
            Next
            Return GetType(Decimal)
        End Function

        Private Shared Function ToColumnType(value As Object, type As Type) As Object
            If TypeOf value Is DBNull OrElse type Is GetType(Object) OrElse type Is value.GetType() Then Return value
            If type Is GetType(String) Then Return Convert.ToString(value, CultureInfo.InvariantCulture)
            If TypeOf value Is Byte() Then Return DBNull.Value
            If TypeOf value Is String Then
                Dim s As String = CStr(value)
                If type Is GetType(Date) Then
                    Dim d As Date
                    If Date.TryParse(s, d) Then Return d
                    Return DBNull.Value
                End If
                Dim number As Decimal
                If Decimal.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, number) OrElse Decimal.TryParse(s, NumberStyles.Any, CultureInfo.InvariantCulture, number) Then
                    value = number
                Else
                    Return DBNull.Value
                End If
            End If
            If type Is GetType(Date) Then Return Date.FromOADate(Convert.ToDouble(value))
            Try
                Return Convert.ChangeType(value, type, CultureInfo.InvariantCulture)
            Catch ex As Exception When TypeOf ex Is OverflowException OrElse TypeOf ex Is InvalidCastException
                Return DBNull.Value
            End Try
        End Function
    End Class

End Namespace
