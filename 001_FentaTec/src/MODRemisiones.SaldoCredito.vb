' Adds the current credit amount to a client's stored balance and logs that amount as a
' credit-detail row for the current remission. Both subs read the client ID from
' remisionesalta.Label30 and the amount from rempago.Label14. TIPCON chooses the provider: 1 uses
' OleDb on DBACC, and any other value uses SqlClient on BDEXP.
Partial Module MODRemisiones
    Public Sub actsaldocredrem()
        Dim dtx As New DataTable
        Dim aqumas, aqumas2 As Decimal
        ' Both branches run the same query. OleDb takes positional "?" markers, while SqlClient
        ' takes named parameters.
        If TIPCON = 1 Then
            Dim dacces As New OleDb.OleDbCommand
            Dim dadacc As New OleDb.OleDbDataAdapter
            dacces.CommandText = "SELECT * from t_clientes where ID = ?"
            dacces.Parameters.AddWithValue("?", remisionesalta.Label30.Text)
            dacces.Connection = DBACC
            dadacc = New OleDb.OleDbDataAdapter(dacces)
            dadacc.Fill(dtx)
        Else
            Dim dacces As New SqlClient.SqlCommand
            Dim dadacc As New SqlClient.SqlDataAdapter
            dacces.CommandText = "SELECT * from t_clientes where ID = @ID"
            dacces.Parameters.AddWithValue("@ID", remisionesalta.Label30.Text)
            dacces.Connection = BDEXP
            dadacc = New SqlClient.SqlDataAdapter(dacces)
            dadacc.Fill(dtx)
        End If

        ' Rows(0) expects the client to exist, so an empty result throws here. Val reads the
        ' leading numeric text and gives 0 for a blank or non-numeric balance.
        aqumas2 = Val(dtx.Rows(0).Item("Balance").ToString)
        ' The new balance is old plus amount. For example, a balance of 150.5 and a label reading
        ' "200" give 350.5, which is written back as text.
        aqumas = Val(rempago.Label14.Text) + aqumas2
        If TIPCON = 1 Then
            Dim dace As New OleDb.OleDbCommand
            dace.Connection = DBACC
            dace.CommandText = "UPDATE t_clientes SET Balance = ? where ID = ?"
            ' OleDb binds by position, so the balance must be added before the ID to match the
            ' order of the "?" markers.
            dace.Parameters.AddWithValue("?", CStr(aqumas))
            dace.Parameters.AddWithValue("?", remisionesalta.Label30.Text)
            dace.ExecuteNonQuery()
        Else
            Dim dace As New SqlClient.SqlCommand
            dace.Connection = BDEXP
            dace.CommandText = "UPDATE t_clientes SET Balance = @Balance where ID = @ID"
            dace.Parameters.AddWithValue("@Balance", CStr(aqumas))
            dace.Parameters.AddWithValue("@ID", remisionesalta.Label30.Text)
            dace.ExecuteNonQuery()
        End If
    End Sub
    Public Sub regventcredrem()
        ' The date is stored as text in year/month/day form.
        Dim fechahoy As String = Date.Today.ToString("yyyy/MM/dd")
        If TIPCON = 1 Then
            Dim dace As New OleDb.OleDbCommand
            dace.Connection = DBACC
            dace.CommandText = " INSERT INTO t_creditoDETALLE ([Caja],[IDcliente],[IDRem],[Monto], [fecha], [estado], [ventatip], [cancelada]) Values (?,?,?,?,?,'0','1','0')"
            ' The parameter order must follow the column list, because the OleDb markers are
            ' positional.
            dace.Parameters.AddWithValue("?", SERIAL)
            dace.Parameters.AddWithValue("?", remisionesalta.Label30.Text)
            dace.Parameters.AddWithValue("?", CStr(remid))
            ' Val followed by CStr turns label text like "200abc" into "200" before it is stored.
            dace.Parameters.AddWithValue("?", CStr(Val(rempago.Label14.Text)))
            dace.Parameters.AddWithValue("?", fechahoy)
            dace.ExecuteNonQuery()
        Else
            Dim dace As New SqlClient.SqlCommand
            dace.Connection = BDEXP
            dace.CommandText = " INSERT INTO t_creditoDETALLE ([Caja],[IDcliente],[IDRem],[Monto], [fecha], [estado], [ventatip], [cancelada]) Values (@Caja,@IDcliente,@IDRem,@Monto,@fecha,'0','1','0')"
            dace.Parameters.AddWithValue("@Caja", SERIAL)
            dace.Parameters.AddWithValue("@IDcliente", remisionesalta.Label30.Text)
            dace.Parameters.AddWithValue("@IDRem", CStr(remid))
            dace.Parameters.AddWithValue("@Monto", CStr(Val(rempago.Label14.Text)))
            dace.Parameters.AddWithValue("@fecha", fechahoy)
            dace.ExecuteNonQuery()
        End If
    End Sub
End Module
