' Checks a wallet's balance before finishing a payment. The t_monedero row for moneid is read from
' Access or SQL Server, and its Saldo is shown on the mixed-payment form and compared with the
' amount in TextBox8. Only a sufficient balance lets pagofinal4 run with the caller's ByRef
' values.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Module MODventas

    Public Sub checkpagofinal4(ByRef RetIDCaja As String, ByRef RetVentaIID As Integer)
        Dim tabla As New DataTable
        Dim comandoAcc As OleDbCommand
        Dim adaptadorAcc As OleDbDataAdapter
        Dim comandoSql As SqlCommand
        Dim adaptadorSql As SqlDataAdapter
        ' TIPCON 1 uses the OleDb connection, where the parameter is positional; any other value
        ' uses the named SQL Server parameter.
        If TIPCON = 1 Then
            comandoAcc = New OleDbCommand
            adaptadorAcc = New OleDbDataAdapter
            comandoAcc.Connection = DBACC
            adaptadorAcc = New OleDbDataAdapter(comandoAcc)
            comandoAcc.CommandText = "SELECT * from t_monedero where Codigo = ?"
            ' A Nothing moneid is sent as an empty string.
            comandoAcc.Parameters.AddWithValue("@Codigo", If(moneid, String.Empty))
            adaptadorAcc.Fill(tabla)
        Else
            comandoSql = New SqlCommand
            adaptadorSql = New SqlDataAdapter
            comandoSql.CommandText = "SELECT * from t_monedero where Codigo = @Codigo"
            comandoSql.Parameters.AddWithValue("@Codigo", If(moneid, String.Empty))
            comandoSql.Connection = BDEXP
            adaptadorSql = New SqlDataAdapter(comandoSql)
            adaptadorSql.Fill(tabla)
        End If
        My.Forms.PagosMIXPV.TextBox10.Text = tabla.Rows(0)("Saldo").ToString()
        ' Val reads only leading numeric text, so a non-numeric value counts as 0. A Saldo of 50
        ' against 80 is rejected, while 80 against 80 proceeds.
        If Val(tabla.Rows(0)("Saldo").ToString()) < Val(My.Forms.PagosMIXPV.TextBox8.Text) Then
            MsgBox("El saldo del monedero es insuficiente para efectuar la operacion", MsgBoxStyle.Critical)
        Else
            pagofinal4(RetIDCaja, RetVentaIID)
        End If
    End Sub

End Module
