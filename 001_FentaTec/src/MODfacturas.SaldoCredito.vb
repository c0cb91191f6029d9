' Records a credit sale for the customer whose ID is in facturasalta.Label30. One routine adds the
' amount in factpago.Label14 to that customer's stored Balance. The other inserts a
' t_creditoDETALLE row for invoice factid. Both use the OleDb connection DBACC when TIPCON is 1
' and the SqlClient connection BDEXP otherwise. Neither routine calls the other.
Partial Module MODfacturas


    Public Sub actsaldocredfact()

        Dim DT As New DataTable
        Dim valaux, valant As Decimal
        If TIPCON = 1 Then
            Dim ADP As New OleDb.OleDbDataAdapter
            Dim CMD As New OleDb.OleDbCommand
            CMD.CommandText = "SELECT * from t_clientes where ID = ?"
            CMD.Parameters.AddWithValue("?", facturasalta.Label30.Text)
            CMD.Connection = DBACC
            ADP = New OleDb.OleDbDataAdapter(CMD)
            ADP.Fill(DT)
        Else
            Dim ADP As New SqlClient.SqlDataAdapter
            Dim CMD As New SqlClient.SqlCommand
            CMD.CommandText = "SELECT * from t_clientes where ID = @ID"
            CMD.Parameters.AddWithValue("@ID", facturasalta.Label30.Text)
            CMD.Connection = BDEXP
            ADP = New SqlClient.SqlDataAdapter(CMD)
            ADP.Fill(DT)
        End If
        ' Requires the lookup to return a row, since Rows(0) throws on an empty table. Val reads
        ' only the leading numeric text and yields 0 for empty text, so a Balance of 200 plus a
        ' label of "50" stores 250.
        valant = Val(DT.Rows(0).Item("Balance").ToString)
        valaux = Val(factpago.Label14.Text) + valant
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            cmd.Connection = DBACC
            cmd.CommandText = "UPDATE t_clientes SET Balance = ? where ID = ?"
            ' OleDb binds parameters by position, so the balance must be added before the ID to
            ' match the order of the two ? markers.
            cmd.Parameters.AddWithValue("?", CStr(valaux))
            cmd.Parameters.AddWithValue("?", facturasalta.Label30.Text)
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_clientes SET Balance = @Balance where ID = @ID"
            cmd.Parameters.AddWithValue("@Balance", CStr(valaux))
            cmd.Parameters.AddWithValue("@ID", facturasalta.Label30.Text)
            cmd.ExecuteNonQuery()
        End If

    End Sub

    Public Sub regventcredfact()

        ' The date goes in as text, with a four-digit year, month and day separated by slashes.
        Dim FECHA As String = Date.Today.ToString("yyyy/MM/dd")

        If TIPCON = 1 Then
            Dim CMD = New OleDb.OleDbCommand
            CMD.Connection = DBACC
            CMD.CommandText = " INSERT INTO t_creditoDETALLE ([Caja],[IDcliente],[IDFact],[Monto], [fecha], [estado], [ventatip], [cancelada]) Values (?,?,?,?,?,'0','2','0')"
            CMD.Parameters.AddWithValue("?", SERIAL)
            CMD.Parameters.AddWithValue("?", facturasalta.Label30.Text)
            ' factid must already hold the invoice's ID when this runs.
            CMD.Parameters.AddWithValue("?", CStr(factid))
            ' Passing the label through Val and CStr stores "0" when its text is not numeric.
            CMD.Parameters.AddWithValue("?", CStr(Val(factpago.Label14.Text)))
            CMD.Parameters.AddWithValue("?", FECHA)
            CMD.ExecuteNonQuery()
        Else
            Dim CMD = New SqlClient.SqlCommand
            CMD.Connection = BDEXP
            CMD.CommandText = " INSERT INTO t_creditoDETALLE ([Caja],[IDcliente],[IDFact],[Monto], [fecha], [estado], [ventatip], [cancelada]) Values (@Caja,@IDcliente,@IDFact,@Monto,@fecha,'0','2','0')"
            CMD.Parameters.AddWithValue("@Caja", SERIAL)
            CMD.Parameters.AddWithValue("@IDcliente", facturasalta.Label30.Text)
            CMD.Parameters.AddWithValue("@IDFact", CStr(factid))
            CMD.Parameters.AddWithValue("@Monto", CStr(Val(factpago.Label14.Text)))
            CMD.Parameters.AddWithValue("@fecha", FECHA)
            CMD.ExecuteNonQuery()
        End If

    End Sub


End Module
