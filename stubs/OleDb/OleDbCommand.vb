' Stand-in for System.Data.OleDb, which Mono lacks (see OleDbConnection.vb): the command, its parameters
' and OleDbType. The given Jet SQL runs on SQLite through JetSql (JetSql.vb); parameters, whether written
' "?" or "@name", are bound by position in the order they were added, as Jet does.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Implements IDbCommand

        Private _parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Property CommandText As String Implements IDbCommand.CommandText
        Public Property Connection As OleDbConnection
        Public Property Transaction As OleDbTransaction

        Public ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Public Function ExecuteNonQuery() As Integer Implements IDbCommand.ExecuteNonQuery
            Using cmd As SqliteCommand = ToSqlite("ExecuteNonQuery")
                Try
                    Return cmd.ExecuteNonQuery()
                Catch ex As SqliteException
                    Throw New OleDbException(JetSql.Message(ex), ex)
                End Try
            End Using
        End Function

        Public Function CreateParameter() As OleDbParameter
            Return New OleDbParameter
        End Function

        ''' <summary>The SQLite command for this text and these parameters, on the open connection.</summary>
        Friend Function ToSqlite(method As String) As SqliteCommand
            If Connection Is Nothing Then
                Throw New InvalidOperationException(method & ": Connection property has not been initialized.")
            End If
            If Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException(method & " requires an open and available Connection. The connection's current state is closed.")
            End If
            Dim count As Integer
            Dim sql As String = JetSql.ToSqlite(CommandText, count)
            If count > _parameters.Count Then
                Throw New OleDbException("No value given for one or more required parameters.")
            End If
            Dim cmd As New SqliteCommand(sql, Connection.Sqlite)
            ' a committed or rolled back transaction has no connection any more, as the real command then has none
            If Transaction IsNot Nothing AndAlso Transaction.Sqlite.Connection IsNot Nothing Then cmd.Transaction = Transaction.Sqlite
            For i As Integer = 0 To count - 1
                cmd.Parameters.Add(New SqliteParameter("@p" & i, JetSql.ToSqliteValue(_parameters(i), i)))
            Next
            Return cmd
        End Function

#Region "IDbCommand members the code does not call"
        Private Function IDbCommand_CreateParameter() As IDbDataParameter Implements IDbCommand.CreateParameter
            Return CreateParameter()
        End Function

        Private ReadOnly Property IDbCommand_Parameters As IDataParameterCollection Implements IDbCommand.Parameters
            Get
                Return _parameters
            End Get
        End Property

        ''' <summary>
        ''' Reading or setting the connection through IDbCommand throws in this stub, while the real
        ''' command returns or sets its OleDbConnection.
        ''' </summary>
        Private Property IDbCommand_Connection As IDbConnection Implements IDbCommand.Connection
            Get
                Throw New NotSupportedException()
            End Get
            Set(value As IDbConnection)
                Throw New NotSupportedException()
            End Set
        End Property

        Private Property IDbCommand_Transaction As IDbTransaction Implements IDbCommand.Transaction
            Get
                Throw New NotSupportedException()
            End Get
            Set(value As IDbTransaction)
                Throw New NotSupportedException()
            End Set
        End Property

        Private Property IDbCommand_CommandTimeout As Integer Implements IDbCommand.CommandTimeout
        Private Property IDbCommand_CommandType As CommandType = CommandType.Text Implements IDbCommand.CommandType
        Private Property IDbCommand_UpdatedRowSource As UpdateRowSource Implements IDbCommand.UpdatedRowSource

        Private Sub IDbCommand_Prepare() Implements IDbCommand.Prepare
        End Sub

        Private Sub IDbCommand_Cancel() Implements IDbCommand.Cancel
        End Sub

        ''' <summary>
        ''' This throws in this stub, whereas the real OleDbCommand returns a data reader through
        ''' IDbCommand. ExecuteScalar below throws too, so ExecuteNonQuery is the only way this
        ''' class runs SQL.
        ''' </summary>
        Private Function IDbCommand_ExecuteReader() As IDataReader Implements IDbCommand.ExecuteReader
            Throw New NotSupportedException()
        End Function

        Private Function IDbCommand_ExecuteReader(behavior As CommandBehavior) As IDataReader Implements IDbCommand.ExecuteReader
            Throw New NotSupportedException()
        End Function

        Private Function IDbCommand_ExecuteScalar() As Object Implements IDbCommand.ExecuteScalar
            Throw New NotSupportedException()
        End Function

#End Region

        ''' <summary>
        ''' This is empty in this stub; the real OleDbCommand is a Component whose Dispose releases
        ''' it.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Enum OleDbType
        VarBinary = 204
    End Enum

    Public Class OleDbParameter
        Implements IDbDataParameter

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The dataType argument is ignored in this stub, unlike the real OleDbParameter, whose
        ''' constructor sets its OleDbType from it.
        ''' </summary>
        Public Sub New(name As String, dataType As OleDbType, size As Integer)
            ParameterName = name
            Me.Size = size
        End Sub

        Public Property ParameterName As String Implements IDataParameter.ParameterName
        Public Property Value As Object Implements IDataParameter.Value
        Public Property Size As Integer Implements IDbDataParameter.Size

#Region "IDbDataParameter members the code does not call"
        Private Property IDataParameter_DbType As DbType Implements IDataParameter.DbType
        Private Property IDataParameter_Direction As ParameterDirection = ParameterDirection.Input Implements IDataParameter.Direction
        Private ReadOnly Property IDataParameter_IsNullable As Boolean Implements IDataParameter.IsNullable
        Private Property IDataParameter_SourceColumn As String Implements IDataParameter.SourceColumn
        Private Property IDataParameter_SourceVersion As DataRowVersion Implements IDataParameter.SourceVersion
        Private Property IDbDataParameter_Precision As Byte Implements IDbDataParameter.Precision
        Private Property IDbDataParameter_Scale As Byte Implements IDbDataParameter.Scale
#End Region
    End Class

    Public Class OleDbParameterCollection
        Inherits ObjectModel.Collection(Of OleDbParameter)
        Implements IDataParameterCollection

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Return Add(New OleDbParameter With {.ParameterName = parameterName, .Value = value})
        End Function

        Public Shadows Function Add(value As OleDbParameter) As OleDbParameter
            MyBase.Add(value)
            Return value
        End Function

#Region "IDataParameterCollection members the code does not call"
        ''' <summary>
        ''' Name-based access through IDataParameterCollection throws in this stub, where the real
        ''' collection finds parameters by name.
        ''' </summary>
        Private Property IDataParameterCollection_Item(parameterName As String) As Object Implements IDataParameterCollection.Item
            Get
                Throw New NotSupportedException()
            End Get
            Set(value As Object)
                Throw New NotSupportedException()
            End Set
        End Property

        Private Function IDataParameterCollection_Contains(parameterName As String) As Boolean Implements IDataParameterCollection.Contains
            Throw New NotSupportedException()
        End Function

        Private Function IDataParameterCollection_IndexOf(parameterName As String) As Integer Implements IDataParameterCollection.IndexOf
            Throw New NotSupportedException()
        End Function

        Private Sub IDataParameterCollection_RemoveAt(parameterName As String) Implements IDataParameterCollection.RemoveAt
            Throw New NotSupportedException()
        End Sub
#End Region
    End Class

End Namespace
