' Builds INSERT and UPDATE statements as text through shared module fields, then runs them on one
' of two connections. The caller sets TABLEGET and calls a MAKE routine. For each column it sets
' TIPOGET, CAMPOGET and DATOGET and calls a BODY routine, then handles the last column with a
' CLOSE routine that assembles SQLSINTAXRETURN. Problems set ERRSQSINT to 1 instead of throwing,
' and the example routines check that flag before executing. Because all state lives in shared
' fields, only one statement can be built at a time, starting with PREPARASQLSINTAX.
Imports System.data
Module AAMODSQLSINTAX

    Public SQLSINTAXRETURN As String = ""
    Public TABLEGET As String = ""
    Public CAMPOGET As String = ""
    Public DATOGET As String = ""
    Public TIPOGET As String = ""


    Public INSERTTABLE As String = ""
    Public INSERTCAMPOS As String = ""
    Public UPDATEWHERE As String = ""
    ''' <summary>
    ''' Once a failing step sets this flag, later steps leave it at 1. Only PREPARASQLSINTAX resets
    ''' it to 0.
    ''' </summary>
    Public ERRSQSINT As Integer = 0
    ''' <summary>
    ''' Call this first. Without it, columns and values left over from the previous statement would
    ''' be appended to the new one.
    ''' </summary>
    Public Sub PREPARASQLSINTAX()
        ERRSQSINT = 0

        SQLSINTAXRETURN = ""
        TABLEGET = ""
        CAMPOGET = ""
        DATOGET = ""
        TIPOGET = ""

        INSERTTABLE = ""
        INSERTCAMPOS = ""
        UPDATEWHERE = ""


    End Sub

    Private Function ESENTERO(ByVal VALOR As String) As Boolean
        Dim N As Long
        ' Integer style with the invariant culture accepts a sign and surrounding spaces but
        ' rejects "125.50", "1,000" and an empty string.
        Return Long.TryParse(VALOR, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, N)
    End Function

    Public Sub INSERTMAKE()
        ' An empty table name sets the error flag and leaves SQLSINTAXRETURN empty. Later steps
        ' still append to it.
        If TABLEGET = "" Then
            ERRSQSINT = 1
        Else
            SQLSINTAXRETURN = "INSERT INTO " & TABLEGET & " ("
        End If

    End Sub
    Public Sub INSERTBODY()

        ' Each BODY call leaves a trailing comma, so the final column must go through INSERTCLOSE
        ' to avoid a dangling separator.
        INSERTTABLE = INSERTTABLE & "[" & CAMPOGET & "],"
        If TIPOGET = "STRING" Then
            ' Embedded quotes are doubled, so O'Neil is written as 'O''Neil'.
            INSERTCAMPOS = INSERTCAMPOS & "'" & Replace(DATOGET, "'", "''") & "',"
        ElseIf TIPOGET = "INTEGER" Then
            If ESENTERO(DATOGET) Then
                ' Integers are written unquoted, which is why they are validated first.
                INSERTCAMPOS = INSERTCAMPOS & "" & DATOGET & ","
            Else
                ERRSQSINT = 1
            End If
        ElseIf TIPOGET = "DECIMAL" Then
            ' Decimals are quoted like strings, e.g. '125.50'. Conversion to a number is left to
            ' the database.
            INSERTCAMPOS = INSERTCAMPOS & "'" & Replace(DATOGET, "'", "''") & "',"
        Else
            ERRSQSINT = 1
        End If
    End Sub

    Public Sub INSERTCLOSE()
        INSERTTABLE = INSERTTABLE & "[" & CAMPOGET & "]"
        If TIPOGET = "STRING" Then
            INSERTCAMPOS = INSERTCAMPOS & "'" & Replace(DATOGET, "'", "''") & "'"
        ElseIf TIPOGET = "INTEGER" Then
            If ESENTERO(DATOGET) Then
                INSERTCAMPOS = INSERTCAMPOS & "" & DATOGET & ""
            Else
                ERRSQSINT = 1
            End If
        ElseIf TIPOGET = "DECIMAL" Then
            INSERTCAMPOS = INSERTCAMPOS & "'" & Replace(DATOGET, "'", "''") & "'"
        Else
            ERRSQSINT = 1
        End If


        ' For the example below this yields INSERT INTO t_productos
        ' ([ID],[Codigo],[Descripcion],[Precio]) VALUES (1,'123456','Ropa casual de
        ' lana','125.50').
        SQLSINTAXRETURN = SQLSINTAXRETURN & INSERTTABLE & ") VALUES (" & INSERTCAMPOS & ")"

    End Sub


    Public Sub COMOGENERAINSERT()
        PREPARASQLSINTAX()

        TABLEGET = "t_productos"
        INSERTMAKE()

        TIPOGET = "INTEGER"
        CAMPOGET = "ID"
        DATOGET = "1"
        INSERTBODY()
        TIPOGET = "STRING"
        CAMPOGET = "Codigo"
        DATOGET = "123456"
        INSERTBODY()
        TIPOGET = "STRING"
        CAMPOGET = "Descripcion"
        DATOGET = "Ropa casual de lana"
        INSERTBODY()
        TIPOGET = "DECIMAL"
        CAMPOGET = "Precio"
        DATOGET = "125.50"
        INSERTCLOSE()
        ' On error a message is shown and the routine returns without executing anything.
        If ERRSQSINT = 0 Then
        Else
            MsgBox("OCURRIO UN ERROR AL GENERAR AL GENERAR LA SENTENCIA SQL", MsgBoxStyle.Critical)
            SQLSINTAXRETURN = SQLSINTAXRETURN
            Exit Sub

        End If
        ' When TIPCON is 1 the text goes through an OleDb command on DBACC. Any other value uses a
        ' SqlClient command on BDEXP.
        If TIPCON = 1 Then
            Dim CA As New OleDb.OleDbCommand
            With CA
                .Connection = DBACC
                .CommandText = SQLSINTAXRETURN
                .ExecuteNonQuery()
            End With
        Else
            Dim CA As New SqlClient.SqlCommand
            With CA
                .Connection = BDEXP
                .CommandText = SQLSINTAXRETURN
                .ExecuteNonQuery()
            End With

        End If
    End Sub
    Public Sub UPDATEMAKE()
        If TABLEGET = "" Then
            ERRSQSINT = 1
        Else
            SQLSINTAXRETURN = "UPDATE " & TABLEGET & " SET "
        End If

    End Sub
    ''' <summary>
    ''' The SET list reuses INSERTCAMPOS. Each entry is written as "name = value, " and column names
    ''' are not bracketed.
    ''' </summary>
    Public Sub UPDATEBODY()
        If TIPOGET = "STRING" Then
            INSERTCAMPOS = INSERTCAMPOS & "" & CAMPOGET & " = '" & Replace(DATOGET, "'", "''") & "', "
        ElseIf TIPOGET = "INTEGER" Then
            If ESENTERO(DATOGET) Then
                INSERTCAMPOS = INSERTCAMPOS & "" & CAMPOGET & " = " & DATOGET & ", "
            Else
                ERRSQSINT = 1
            End If
        ElseIf TIPOGET = "DECIMAL" Then
            INSERTCAMPOS = INSERTCAMPOS & "" & CAMPOGET & " = '" & Replace(DATOGET, "'", "''") & "', "
        Else
            ERRSQSINT = 1
        End If
    End Sub

    Public Sub UPDATECLOSE()
        If TIPOGET = "STRING" Then
            INSERTCAMPOS = INSERTCAMPOS & "" & CAMPOGET & " = '" & Replace(DATOGET, "'", "''") & "'"
        ElseIf TIPOGET = "INTEGER" Then
            If ESENTERO(DATOGET) Then
                INSERTCAMPOS = INSERTCAMPOS & "" & CAMPOGET & " = " & DATOGET & ""
            Else
                ERRSQSINT = 1
            End If
        ElseIf TIPOGET = "DECIMAL" Then
            INSERTCAMPOS = INSERTCAMPOS & "" & CAMPOGET & " = '" & Replace(DATOGET, "'", "''") & "'"
        Else
            ERRSQSINT = 1
        End If

        ' UPDATEWHERE must be set before this call. If it is left empty, the statement has no
        ' WHERE clause.
        SQLSINTAXRETURN = SQLSINTAXRETURN & INSERTCAMPOS & UPDATEWHERE


    End Sub

    Public Sub COMOGENERAUPDATE()
        PREPARASQLSINTAX()

        TABLEGET = "t_productos"
        UPDATEMAKE()

        ' The example produces UPDATE t_productos SET ID = 1, Descripcion = 'Ropa casual de lana',
        ' Precio = '125.50' WHERE ID = 1.
        UPDATEWHERE = " WHERE ID = 1"

        TIPOGET = "INTEGER"
        CAMPOGET = "ID"
        DATOGET = "1"
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "Descripcion"
        DATOGET = "Ropa casual de lana"
        UPDATEBODY()

        TIPOGET = "DECIMAL"
        CAMPOGET = "Precio"
        DATOGET = "125.50"
        UPDATECLOSE()
        If ERRSQSINT = 0 Then
        Else
            MsgBox("OCURRIO UN ERROR AL GENERAR AL GENERAR LA SENTENCIA SQL", MsgBoxStyle.Critical)
            SQLSINTAXRETURN = SQLSINTAXRETURN
            Exit Sub

        End If
        ' Uses the same connection choice as the insert example.
        If TIPCON = 1 Then
            Dim CA As New OleDb.OleDbCommand
            With CA
                .Connection = DBACC
                .CommandText = SQLSINTAXRETURN
                .ExecuteNonQuery()
            End With
        Else
            Dim CA As New SqlClient.SqlCommand
            With CA
                .Connection = BDEXP
                .CommandText = SQLSINTAXRETURN
                .ExecuteNonQuery()
            End With

        End If

    End Sub


End Module
