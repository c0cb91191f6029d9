' Stand-in for System.Data.OleDb, which Mono lacks (its OleDb throws "not implemented", and Jet/Access
' does not exist on Linux). Compiled into the programs' own source, so these types win over System.Data's.
' The file named in "Data Source=" (DB.mdb, SAA.mdb) is a SQLite database under the same name, opened
' through Mono.Data.Sqlite; the Jet password and provider parts of the connection string are ignored.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Private _connectionString As String = ""
        Friend Sqlite As SqliteConnection

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetNumber))
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            _connectionString = connectionString
        End Sub

        Public Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                If State = ConnectionState.Open Then
                    Throw New InvalidOperationException("Not allowed to change the 'ConnectionString' property. The connection's current state is open.")
                End If
                _connectionString = value
            End Set
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                If Sqlite Is Nothing Then Return ConnectionState.Closed
                Return ConnectionState.Open
            End Get
        End Property

        Public Sub Open()
            If Sqlite IsNot Nothing Then
                Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            End If
            Dim file As String = DataSource()
            If file = "" Then
                Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
            End If
            ' Jet opens an existing file only; SQLite would create an empty one.
            If Not IO.File.Exists(file) Then
                Throw New OleDbException("Could not find file '" & file & "'.")
            End If
            Dim cn As New SqliteConnection("Data Source=" & file & ";Version=3")
            cn.Open()
            Using cmd As New SqliteCommand("PRAGMA busy_timeout = 10000", cn)
                cmd.ExecuteNonQuery()
            End Using
            JetSql.ConvertOnWrite(cn)
            Sqlite = cn
        End Sub

        ''' <summary>A transaction on the SQLite database (BEGIN IMMEDIATE).</summary>
        Public Function BeginTransaction() As OleDbTransaction
            If Sqlite Is Nothing Then
                Throw New InvalidOperationException("BeginTransaction requires an open and available Connection. The connection's current state is closed.")
            End If
            Return New OleDbTransaction(Sqlite.BeginTransaction())
        End Function

        Public Sub Close()
            If Sqlite IsNot Nothing Then
                Sqlite.Close()
                Sqlite.Dispose()
                Sqlite = Nothing
            End If
        End Sub

        ''' <summary>The Data Source file with the code's backslashes turned into this system's separator.</summary>
        Private Function DataSource() As String
            For Each part As String In _connectionString.Split(";"c)
                Dim eq As Integer = part.IndexOf("="c)
                If eq > 0 AndAlso part.Substring(0, eq).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                    Return part.Substring(eq + 1).Trim().Replace("\"c, IO.Path.DirectorySeparatorChar)
                End If
            Next
            Return ""
        End Function
    End Class

    Public Class OleDbTransaction
        Friend Sqlite As SqliteTransaction

        Friend Sub New(transaction As SqliteTransaction)
            Sqlite = transaction
        End Sub

        Public Sub Commit()
            Sqlite.Commit()
        End Sub

        Public Sub Rollback()
            Sqlite.Rollback()
        End Sub
    End Class

    ''' <summary>What the provider reports when a statement or a file fails.</summary>
    Public Class OleDbException
        Inherits Common.DbException

        Public Sub New(message As String, Optional inner As Exception = Nothing)
            MyBase.New(message, inner)
        End Sub
    End Class

End Namespace
