' Manages the invoice draft stored in t_ventasTEMP for the current till, which is identified by
' SERIAL. It works against either an OleDb connection (when TIPCON = 1) or a SQL Server
' connection. newfactload picks the next invoice number into the shared factid and clears leftover
' draft lines for it. The client lookups copy a client's row from t_clientes into the facturasalta
' form and then push that client's discount onto the draft lines, while factaltadelete removes one
' article. Each change to draft lines ends with the same three recalculation calls, and factid
' must be set before the discount update can reach the right rows.
Partial Module MODfacturas
    ''' <summary>
    ''' Removes the article whose code is shown in Label34 from the draft. An empty label means
    ''' nothing is selected, so the sub returns without asking.
    ''' </summary>
    Public Sub factaltadelete()
        Dim delitem As String = facturasalta.Label34.Text
        If (delitem = "") Then
            Exit Sub
        Else
            Dim msgresult As Integer = MsgBox("Estas seguro de eliminar el registro seleccionado?", vbOKCancel)
            ' Cancel or closing the box deletes nothing.
            If (msgresult = MsgBoxResult.Ok) Then
                If (TIPCON = 1) Then
                    Dim cmd As New OleDb.OleDbCommand
                    cmd.Connection = DBACC
                    ' The OleDb provider binds ? placeholders by position, so parameters must be
                    ' added in placeholder order; their names are not used for matching. The
                    ' delete is keyed on article code and till only, so every draft line of that
                    ' article on this till goes, whatever its IDFact.
                    cmd.CommandText = "DELETE FROM t_ventasTEMP where codigoart = ? and Caja = ?"
                    cmd.Parameters.AddWithValue("@codigoart", delitem)
                    ' Concatenating with "" turns a Nothing SERIAL into an empty string, so the
                    ' parameter never receives a null reference.
                    cmd.Parameters.AddWithValue("@caja", SERIAL & "")
                    cmd.ExecuteNonQuery()
                Else
                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = BDEXP
                    cmd.CommandText = "DELETE FROM t_ventasTEMP where codigoart = @codigoart and Caja = @caja"
                    cmd.Parameters.AddWithValue("@codigoart", delitem)
                    cmd.Parameters.AddWithValue("@caja", SERIAL & "")
                    cmd.ExecuteNonQuery()
                End If
                ' Recalculation follows the delete so the form's totals and line list no longer
                ' include the removed article.
                calcularventafact()
                calcularnetofact()
                ventalistafact()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Prepares a new invoice by reading the invoice counter row from t_ids and emptying the draft
    ''' for the resulting number.
    ''' </summary>
    Public Sub newfactload()
        Dim dtrfact As New DataTable
        If (TIPCON = 1) Then
            Dim cmd As New OleDb.OleDbCommand
            Dim cmd1 As New OleDb.OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_ids where ID = '3'"
            cmd.Connection = DBACC
            cmd1 = New OleDb.OleDbDataAdapter(cmd)
            cmd1.Fill(dtrfact)

        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim cmd1 As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from t_ids where ID = '3'"
            cmd.Connection = BDEXP
            cmd1 = New SqlClient.SqlDataAdapter(cmd)
            cmd1.Fill(dtrfact)
        End If
        ' factid becomes the stored counter plus one: Num 41 gives 42, and non-numeric text gives
        ' Val 0, so factid 1. With no row the previous factid is kept; with several rows the last
        ' one wins.
        For Each data As DataRow In dtrfact.Rows
            factid = CInt(Val(data.Item("Num").ToString))
            factid = factid + 1
        Next
        If (TIPCON = 1) Then
            Dim cmctmp As New OleDb.OleDbCommand
            Dim cmd1ctmp As New OleDb.OleDbDataAdapter
            cmctmp.Connection = DBACC
            cmd1ctmp = New OleDb.OleDbDataAdapter(cmctmp)
            ' Clears any draft lines already saved under this till and the new number, so the
            ' invoice starts empty. The t_ids counter itself is not written here.
            cmctmp.CommandText = "DELETE FROM t_ventasTEMP where caja = ? and IDFact = ?"
            cmctmp.Parameters.AddWithValue("@caja", SERIAL & "")
            cmctmp.Parameters.AddWithValue("@idfact", CStr(factid))
            cmctmp.ExecuteNonQuery()
        Else
            Dim cmctmp As New SqlClient.SqlCommand
            Dim cmd1ctmp As New SqlClient.SqlDataAdapter
            cmctmp.Connection = BDEXP
            cmd1ctmp = New SqlClient.SqlDataAdapter(cmctmp)
            cmctmp.CommandText = "DELETE FROM t_ventasTEMP where caja = @caja and IDFact = @idfact"
            cmctmp.Parameters.AddWithValue("@caja", SERIAL & "")
            cmctmp.Parameters.AddWithValue("@idfact", CStr(factid))
            cmctmp.ExecuteNonQuery()
        End If

    End Sub


    ''' <summary>
    ''' Looks up the client named in ComboBox1 and copies its data into the form, taking the street
    ''' from the Direccion column.
    ''' </summary>
    Public Sub fillfactrem()
        Dim dtllist As New DataTable
        If (TIPCON = 1) Then
            Dim cmd As New OleDb.OleDbCommand
            Dim cmd1 As New OleDb.OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_clientes where Nombre = ?"
            cmd.Parameters.AddWithValue("@nombre", facturasalta.ComboBox1.Text)
            cmd.Connection = DBACC
            cmd1 = New OleDb.OleDbDataAdapter(cmd)
            cmd1.Fill(dtllist)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim cmd1 As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from t_clientes where Nombre = @nombre"
            cmd.Parameters.AddWithValue("@nombre", facturasalta.ComboBox1.Text)
            cmd.Connection = BDEXP
            cmd1 = New SqlClient.SqlDataAdapter(cmd)
            cmd1.Fill(dtllist)
        End If

        ' If several clients share the name, the last row's values stay. If none match, the boxes
        ' keep their previous contents, yet the discount update and the enabling of GroupBox4
        ' below still run.
        For Each data As DataRow In dtllist.Rows
            facturasalta.TextBox1.Text = data.Item("Rfc").ToString
            facturasalta.TextBox2.Text = data.Item("Direccion").ToString
            facturasalta.TextBox3.Text = data.Item("Colonia").ToString
            facturasalta.TextBox4.Text = data.Item("CP").ToString
            facturasalta.TextBox5.Text = data.Item("Ciudad").ToString
            facturasalta.TextBox6.Text = data.Item("Estado").ToString
            facturasalta.TextBox7.Text = data.Item("Pais").ToString
            facturasalta.TextBox8.Text = data.Item("Terminos").ToString
            facturasalta.TextBox9.Text = data.Item("LimiteCredito").ToString
            facturasalta.TextBox10.Text = data.Item("Balance").ToString
            facturasalta.TextBox20.Text = data.Item("NDescuento").ToString
            ' Label30 keeps the client ID on the form.
            facturasalta.Label30.Text = data.Item("ID").ToString
        Next
        ' Runs only after TextBox20 holds the client's discount, because actdesclientefact reads
        ' it from there.
        actdesclientefact()
        facturasalta.GroupBox4.Enabled = True
    End Sub

    ''' <summary>
    ''' Same lookup as fillfactrem, but reads the street from Calle and also fills exterior and
    ''' interior numbers, reference and the client account number into their boxes and Label37.
    ''' </summary>
    Public Sub fillclifact()
        Dim dtllist As New DataTable
        If (TIPCON = 1) Then
            Dim cmd As New OleDb.OleDbCommand
            Dim cmd1 As New OleDb.OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_clientes where Nombre = ?"
            cmd.Parameters.AddWithValue("@nombre", facturasalta.ComboBox1.Text)
            cmd.Connection = DBACC
            cmd1 = New OleDb.OleDbDataAdapter(cmd)
            cmd1.Fill(dtllist)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim cmd1 As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from t_clientes where Nombre = @nombre"
            cmd.Parameters.AddWithValue("@nombre", facturasalta.ComboBox1.Text)
            cmd.Connection = BDEXP
            cmd1 = New SqlClient.SqlDataAdapter(cmd)
            cmd1.Fill(dtllist)
        End If

        For Each data As DataRow In dtllist.Rows
            facturasalta.TextBox1.Text = data.Item("Rfc").ToString
            facturasalta.TextBox2.Text = data.Item("Calle").ToString
            facturasalta.TextBox3.Text = data.Item("Colonia").ToString
            facturasalta.TextBox4.Text = data.Item("CP").ToString
            facturasalta.TextBox5.Text = data.Item("Ciudad").ToString
            facturasalta.TextBox6.Text = data.Item("Estado").ToString
            facturasalta.TextBox7.Text = data.Item("Pais").ToString
            facturasalta.TextBox8.Text = data.Item("Terminos").ToString
            facturasalta.TextBox9.Text = data.Item("LimiteCredito").ToString
            facturasalta.TextBox10.Text = data.Item("Balance").ToString
            facturasalta.TextBox20.Text = data.Item("NDescuento").ToString
            facturasalta.Label30.Text = data.Item("ID").ToString()
            facturasalta.TextBox26.Text = data.Item("NoExterior").ToString()
            facturasalta.TextBox25.Text = data.Item("NoInterior").ToString()
            facturasalta.TextBox27.Text = data.Item("Referencia").ToString()
            facturasalta.Label37.Text = data.Item("NumCuentaCliente").ToString()

        Next
        ' Pushes the newly loaded discount onto the draft and recalculates, then enables
        ' GroupBox4.
        actdesclientefact()
        facturasalta.GroupBox4.Enabled = True
    End Sub

    ''' <summary>
    ''' Copies the discount text in TextBox20 onto every draft line of this till and invoice. It
    ''' therefore depends on factid having been set by newfactload; until then it updates rows under
    ''' whatever number factid already holds.
    ''' </summary>
    Public Sub actdesclientefact()

        If (TIPCON = 1) Then
            Dim cmd As New OleDb.OleDbCommand
            Dim cmd1 As New OleDb.OleDbDataAdapter
            cmd.Connection = DBACC
            cmd1 = New OleDb.OleDbDataAdapter(cmd)
            cmd.CommandText = "UPDATE t_ventasTEMP SET descliente = ? where caja = ? and IDFact = ?"
            ' The text is sent as entered, so an empty box stores an empty value rather than zero.
            cmd.Parameters.AddWithValue("@descliente", facturasalta.TextBox20.Text)
            cmd.Parameters.AddWithValue("@caja", SERIAL & "")
            cmd.Parameters.AddWithValue("@idfact", CStr(factid))
            cmd.ExecuteNonQuery()

        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim cmd1 As New SqlClient.SqlDataAdapter
            cmd.Connection = BDEXP
            cmd1 = New SqlClient.SqlDataAdapter(cmd)
            cmd.CommandText = "UPDATE t_ventasTEMP SET descliente = @descliente where caja = @caja and IDFact = @idfact"
            cmd.Parameters.AddWithValue("@descliente", facturasalta.TextBox20.Text)
            cmd.Parameters.AddWithValue("@caja", SERIAL & "")
            cmd.Parameters.AddWithValue("@idfact", CStr(factid))
            cmd.ExecuteNonQuery()

        End If
        ' The same recalculation sequence as after a delete, so totals reflect the new discount.
        calcularventafact()
        calcularnetofact()
        ventalistafact()

    End Sub

End Module
