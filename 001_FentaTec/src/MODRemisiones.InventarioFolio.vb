' Deducts the quantities of a remission's pending sale lines from per-branch product stock, then
' records and advances the remission counter. Both routines branch on TIPCON. A value of 1 sends
' positional-parameter OleDb commands over DBACC, and any other value sends named-parameter
' SqlClient commands over BDEXP. actualizainvrem selects lines by the current remid, and
' actualizaremid saves remid for this machine before incrementing it, so stock must be deducted
' before the counter moves.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Module MODRemisiones
    Public Sub actualizainvrem()
        Dim TVENTA As New DataTable
        Dim INV As New DataTable
        If TIPCON = 1 Then
            Dim COMVIS As New OleDbCommand
            Dim Adaptador As New OleDbDataAdapter
            COMVIS.CommandText = "SELECT * from t_ventasTEMP where Caja = ? and IDRem = ? and tipo = '2'"
            ' A Nothing SERIAL is sent as an empty string rather than as a null parameter.
            COMVIS.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            COMVIS.Parameters.AddWithValue("@IDRem", CStr(remid))
            COMVIS.Connection = DBACC
            Adaptador = New OleDbDataAdapter(COMVIS)
            Adaptador.Fill(TVENTA)
        Else
            Dim COMVIS As New SqlCommand
            Dim Adaptador As New SqlDataAdapter
            COMVIS.CommandText = "SELECT * from t_ventasTEMP where Caja = @Caja and IDRem = @IDRem and tipo = '2'"
            COMVIS.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            COMVIS.Parameters.AddWithValue("@IDRem", CStr(remid))
            COMVIS.Connection = BDEXP
            Adaptador = New SqlDataAdapter(COMVIS)
            Adaptador.Fill(TVENTA)
        End If
        For Each reg As DataRow In TVENTA.Rows
            Dim ST As Integer = 0
            Dim NETVAL As Integer = 0
            Dim PROC As String = reg.Item("codigoart").ToString
            Dim [ME] As Integer
            ' Val yields 0 for non-numeric text, and a fractional quantity is rounded when it is
            ' stored in the Integer.
            [ME] = Val(reg.Item("cantidad").ToString)
            ' Fill appends to the table, so clearing it keeps Rows(0) on the current product
            ' rather than an earlier one.
            INV.Clear()
            If TIPCON = 1 Then
                Dim COMVIS As New OleDbCommand
                Dim Adaptador As New OleDbDataAdapter
                COMVIS.CommandText = "SELECT * from t_productos where Codigo = ?"
                COMVIS.Parameters.AddWithValue("@Codigo", PROC)
                COMVIS.Connection = DBACC
                Adaptador = New OleDbDataAdapter(COMVIS)
                Adaptador.Fill(INV)
            Else
                Dim COMVIS As New SqlCommand
                Dim Adaptador As New SqlDataAdapter
                COMVIS.CommandText = "SELECT * from t_productos where Codigo = @Codigo"
                COMVIS.Parameters.AddWithValue("@Codigo", PROC)
                COMVIS.Connection = BDEXP
                Adaptador = New SqlDataAdapter(COMVIS)
                Adaptador.Fill(INV)
            End If
            ' The branch's stock lives in a column named suc plus idsucursal, for example suc3; if
            ' no product matches the code, Rows(0) throws and the remaining lines are left
            ' undeducted.
            ST = Val(INV.Rows(0).Item("suc" & idsucursal & "").ToString)
            ' Stock 10 and quantity 3 stores 7, while stock 2 and quantity 5 stores -3, since
            ' nothing here stops stock going negative.
            NETVAL = ST - [ME]
            If TIPCON = 1 Then
                Dim COMVIS As New OleDbCommand
                COMVIS.Connection = DBACC
                ' The column name is concatenated because parameters cannot name columns; OleDb
                ' binds ? markers by position, so @Valor must be added before @Codigo.
                COMVIS.CommandText = "UPDATE t_productos SET suc" & idsucursal & " = ? where Codigo = ?"
                COMVIS.Parameters.AddWithValue("@Valor", CStr(NETVAL))
                COMVIS.Parameters.AddWithValue("@Codigo", PROC)
                COMVIS.ExecuteNonQuery()
            Else
                Dim COMVIS As New SqlCommand
                COMVIS.Connection = BDEXP
                COMVIS.CommandText = "UPDATE t_productos SET suc" & idsucursal & " = @Valor where Codigo = @Codigo"
                COMVIS.Parameters.AddWithValue("@Valor", CStr(NETVAL))
                COMVIS.Parameters.AddWithValue("@Codigo", PROC)
                COMVIS.ExecuteNonQuery()
            End If
        Next
    End Sub
    Public Sub actualizaremid()
        If TIPCON = 1 Then
            Dim COMVIS As New OleDbCommand
            COMVIS.Connection = DBACC
            COMVIS.CommandText = "UPDATE t_maquinas SET idremisiones = ? where Nombre = ?"
            COMVIS.Parameters.AddWithValue("@IdRemisiones", CStr(remid))
            COMVIS.Parameters.AddWithValue("@Nombre", If(SERIAL, ""))
            COMVIS.ExecuteNonQuery()
        Else
            Dim COMVIS As New SqlCommand
            COMVIS.Connection = BDEXP
            COMVIS.CommandText = "UPDATE t_maquinas SET idremisiones = @IdRemisiones where Nombre = @Nombre"
            COMVIS.Parameters.AddWithValue("@IdRemisiones", CStr(remid))
            COMVIS.Parameters.AddWithValue("@Nombre", If(SERIAL, ""))
            COMVIS.ExecuteNonQuery()
        End If
        ' Only the in-memory counter moves here; the row written above keeps the value from before
        ' the increment.
        remid = remid + 1
    End Sub

End Module
