' Edits the current sale's temporary lines and prepares a mixed payment with a wallet and customer
' credit. It works against either an OleDb connection (DBACC, when TIPCON is 1) or a SQL Server
' connection (BDEXP), and both use the same table layout. Each routine reads its input from the
' PuntoVenta, monederoleer or PagosMIXPV forms and runs the same query in the two dialects. It
' then refreshes the sale through calcularventa, calcularneto and ventalista. Sale lines are
' addressed by the register SERIAL, the article code and the sale id ventaid together. monesearch
' ends by calling pagcredito, which fills the credit fields of the payment form from the customer
' in PuntoVenta.Label31.
Partial Module MODventas

    ''' <summary>
    ''' Changes the quantity of the selected sale line. The article code comes from TextBox3 and the
    ''' new quantity from TextBox5, the line's Tipo decides how that text becomes a number, and the
    ''' result is written back before the totals and list are rebuilt.
    ''' </summary>
    Sub prodcantlist()
        Dim dtok As DataTable

        ' UNIDAD
        Dim CODIGOSELECCIONADO As String = PuntoVenta.TextBox3.Text

        ' IsNumeric accepts text such as "1.5", so decimals pass this check; on failure the box is
        ' cleared and TimerCOD is restarted so code entry resumes.
        Dim Vvalid As Boolean = IsNumeric(PuntoVenta.TextBox5.Text)

        If Vvalid = True Then
            ' ok
        Else
            MsgBox("Solo valores numericos", vbExclamation + vbOKOnly)
            PuntoVenta.TextBox5.Clear()
            PuntoVenta.TimerCOD.Enabled = True
            Exit Sub
        End If

        ' CANTIDAD A CAMBIAR
        Dim cant As String = PuntoVenta.TextBox5.Text
        Dim cantidad As Integer
        Dim conta As Decimal
        Dim tiporep As String
       
        If CODIGOSELECCIONADO = "" Then
            MsgBox("Selecciona un articulo de la lista", vbInformation + vbOKOnly)
            Exit Sub
        End If


        If cant = "" Then
            MsgBox("Escribe la cantidad a modificar", vbInformation + vbOKOnly)
            Exit Sub
        End If

        Try

            ' Val reads the leading number and CInt rounds it, so "2.7" gives 3; the quantity that
            ' is stored is worked out again below from the raw text.
            cantidad = CInt(Val(cant)) ' CONSIGO EL INPUT
        Catch ex As Exception ' CONVERTI EL INPUY EN INTEGER
            MsgBox("Solamente valores numericos", vbInformation + vbOKOnly) 'MENSAJE DE ERROR SI NO PUEDO CONVERTIR EL INPUT EN INTEGER
            Exit Sub  ' SALIR DEL SUB
        End Try

        dtok = New DataTable()
        tiporep = ""
        ' VALIDO DE QUE TABLA TOMAR
        If TIPCON = 1 Then
            ' OFFLINE
            Dim cmd As New OleDb.OleDbCommand() 'conexion 
            Dim da As New OleDb.OleDbDataAdapter() 'TOMAR LA CONEXION PASADA
            cmd.Connection = DBACC 'DESTINO CONEXION


            da = New OleDb.OleDbDataAdapter(cmd) ' DA CONEXION
            ' OleDb binds positional ? markers, so parameters must be added in the same order as
            ' the markers; the names passed to AddWithValue are not used for matching.
            cmd.CommandText = "SELECT * from t_ventasTEMP where caja = ? and codigoart = ?  and ID = ?"
            cmd.Parameters.AddWithValue("@caja", SERIAL)
            cmd.Parameters.AddWithValue("@codigo", CODIGOSELECCIONADO)
            cmd.Parameters.AddWithValue("@id", CStr(ventaid))
            da.Fill(dtok)
            ' Only the first matching row is read, and Rows(0) requires the line to exist for this
            ' register, code and sale id.
            tiporep = dtok.Rows(0).Item("Tipo").ToString

            ' Tipo 4 lines take fractional quantities. If the text has any non-digit character,
            ' such as the point in "0.25", it is taken as written; if it is all digits it is read
            ' as thousandths, so "250" becomes 0.25.
            If tiporep = "4" Then
                ' VALIDAR SI TIENEN UNIDAD O CON 
                Dim unid As String = ""
                Dim con As String
                Dim so1 As String = PuntoVenta.TextBox5.Text
                Dim ri1 As Integer

                For ri1 = 0 To so1.Length - 1
                    con = so1(ri1)
                    Dim va As Boolean = Char.IsDigit(con)
                    If va = True Then
                    Else
                        unid = "normal"

                    End If
                Next

                If unid = "normal" Then
                    conta = Val(PuntoVenta.TextBox5.Text)
                Else
                    conta = Val(PuntoVenta.TextBox5.Text) / 1000
                End If


            Else
                ' Other types hold whole units; Math.Round on a Decimal uses banker's rounding, so
                ' "2.6" gives 3 and "2.5" gives 2.
                conta = Val(PuntoVenta.TextBox5.Text)
                conta = Math.Round(Conta, 0)
            End If

        Else
            ' ONLINE
            Dim cmdo As New SqlClient.SqlCommand() 'conexion 
            Dim dao As New SqlClient.SqlDataAdapter() 'TOMAR LA CONEXION PASADA
            cmdo.Connection = BDEXP 'DESTINO CONEXION

            ' Same lookup and Tipo rules as the OleDb branch, but with named @ parameters that SQL
            ' Server matches by name.
            dao = New SqlClient.SqlDataAdapter(cmdo) ' DA CONEXION
            cmdo.CommandText = "SELECT * from t_ventasTEMP where caja = @caja and codigoart = @codigo  and ID = @id"
            cmdo.Parameters.AddWithValue("@caja", SERIAL)
            cmdo.Parameters.AddWithValue("@codigo", CODIGOSELECCIONADO)
            cmdo.Parameters.AddWithValue("@id", CStr(ventaid))

            dao.Fill(dtok)
            tiporep = dtok.Rows(0).Item("Tipo").ToString


            If tiporep = "4" Then
                ' VALIDAR SI TIENEN UNIDAD O CON
                Dim unio As String = ""
                Dim cono As String
                Dim so1 As String = PuntoVenta.TextBox5.Text
                Dim ri1 As Integer

                For ri1 = 0 To so1.Length - 1
                    cono = so1(ri1)
                    Dim va As Boolean = Char.IsDigit(cono)
                    If va = True Then
                    Else
                        unio = "normal"

                    End If
                Next

                If unio = "normal" Then
                    conta = Val(PuntoVenta.TextBox5.Text)
                Else
                    conta = Val(PuntoVenta.TextBox5.Text) / 1000
                End If
            Else
                conta = Val(PuntoVenta.TextBox5.Text)
                conta = Math.Round(Conta, 0)
            End If
        End If

        ' SUBIR A BASE LA CANTIDAD
        If TIPCON = 1 Then
            ' OFFLINE
            Dim cmd As New OleDb.OleDbCommand 'conexion 
            cmd.Connection = DBACC 'DESTINO CONEXION
            cmd.CommandText = "UPDATE t_ventasTEMP SET cantidad = ? where caja = ? and codigoart = ? and ID = ?"
            ' The quantity is sent as text, and OleDb binds it to the first ? marker, so this
            ' parameter has to stay first.
            cmd.Parameters.AddWithValue("@cantidad", CStr(conta))
            cmd.Parameters.AddWithValue("@caja", SERIAL)
            cmd.Parameters.AddWithValue("@codigo", PuntoVenta.TextBox3.Text)
            cmd.Parameters.AddWithValue("@id", CStr(ventaid))
            cmd.ExecuteNonQuery()

        Else
            ' ONLINE
            Dim cmd As New SqlClient.SqlCommand 'conexion 
            cmd.Connection = BDEXP 'DESTINO CONEXION
            cmd.CommandText = "UPDATE t_ventasTEMP SET cantidad = @cantidad where caja = @caja and codigoart = @codigo and ID = @id"
            cmd.Parameters.AddWithValue("@cantidad", CStr(conta))
            cmd.Parameters.AddWithValue("@caja", SERIAL)
            cmd.Parameters.AddWithValue("@codigo", PuntoVenta.TextBox3.Text)
            cmd.Parameters.AddWithValue("@id", CStr(ventaid))
            cmd.ExecuteNonQuery()
        End If

        ' After the update the edit box is hidden, the input controls are re-enabled and Panel9
        ' follows the enabled state of Panel11.
        PuntoVenta.Button22.Enabled = True
        PuntoVenta.TextBox1.Enabled = True
        PuntoVenta.TextBox5.Clear()
        PuntoVenta.GroupBox5.Visible = False
        PuntoVenta.TextBox6.Text = "TELEFONO"
        If PuntoVenta.Panel11.Enabled = True Then
            PuntoVenta.Panel9.Enabled = True
        Else
            PuntoVenta.Panel9.Enabled = False
        End If
        calcularventa()
        calcularneto()
        ventalista()
        ' The edited row is highlighted by position, so cursorsit must still be a valid index into
        ' ListView4 after ventalista rebuilds it.
        PuntoVenta.ListView4.Items(cursorsit).BackColor = Color.DarkOrange

        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    ''' <summary>
    ''' Removes the selected line from the current sale after confirmation, then clears the
    ''' selection and rebuilds the list and totals.
    ''' </summary>
    Public Sub proddelete()
        Dim codart As String
        Dim desc As String
        Dim result As Integer
        codart = PuntoVenta.TextBox3.Text
        desc = PuntoVenta.TextBox4.Text

        If codart = "" Then
            MsgBox("Selecciona Un Registro Primero", vbInformation + vbOKOnly)
            Exit Sub
        End If

        result = MsgBox("Estas seguro de eliminar " & desc & "", vbOKCancel)
        ' MsgBox returns 1 (vbOK) only when OK is pressed; Cancel or closing the box leaves the
        ' sale unchanged.
        If result = 1 Then

            ' validar
            If TIPCON = 1 Then
                ' OFFLINE
                Dim cmd As New OleDb.OleDbCommand 'conexion 
                cmd.Connection = DBACC 'DESTINO CONEXION
                ' All three keys restrict the delete to the selected article of this sale on this
                ' register; any rows sharing all three are removed together.
                cmd.CommandText = "DELETE FROM t_ventasTEMP where caja = ? and codigoart = ? and ID = ?"
                cmd.Parameters.AddWithValue("@caja", SERIAL)
                cmd.Parameters.AddWithValue("@codigo", PuntoVenta.TextBox3.Text)
                cmd.Parameters.AddWithValue("@id", CStr(ventaid))
                cmd.ExecuteNonQuery()
            Else
                ' ONLINE
                Dim cmd As New SqlClient.SqlCommand 'conexion 
                cmd.Connection = BDEXP 'DESTINO CONEXION
                cmd.CommandText = "DELETE FROM t_ventasTEMP where caja = @caja and codigoart = @codigo and ID = @id"
                cmd.Parameters.AddWithValue("@caja", SERIAL)
                cmd.Parameters.AddWithValue("@codigo", PuntoVenta.TextBox3.Text)
                cmd.Parameters.AddWithValue("@id", CStr(ventaid))
                cmd.ExecuteNonQuery()

            End If
            PuntoVenta.TextBox3.Clear()
            PuntoVenta.TextBox4.Clear()
            ' With the selection cleared, the highlight position goes back to the first row before
            ' the list is shown again.
            cursorsit = 0
            showventalista()

            calcularventa()
            calcularneto()
            ventalista()
        End If


    End Sub



    ''' <summary>
    ''' Looks up the wallet code typed in monederoleer. When the wallet exists and is active, it
    ''' closes that form and opens PagosMIXPV filled with the wallet, the sale totals and the
    ''' customer's credit.
    ''' </summary>
    Sub monesearch()
        Dim dtok As New DataTable
        Dim monecod As String
        Dim Veriact As String

        monecod = monederoleer.TextBox1.Text
        If monecod = "" Then
            MsgBox("Favor de no dejar en blanco", vbInformation + vbOKOnly)
            Exit Sub
        End If

        If TIPCON = 1 Then
            ' OFFLINE
            Dim cmd As New OleDb.OleDbCommand() 'conexion 
            Dim da As New OleDb.OleDbDataAdapter() 'TOMAR LA CONEXION PASADA
            cmd.Connection = DBACC 'DESTINO CONEXION
            da = New OleDb.OleDbDataAdapter(cmd) ' DA CONEXION
            cmd.CommandText = "SELECT * from t_monedero where Codigo = ?"
            cmd.Parameters.AddWithValue("@codigo", monecod)
            da.Fill(dtok)
        Else
            ' ONLINE
            Dim cmd As New SqlClient.SqlCommand() 'conexion 
            Dim da As New SqlClient.SqlDataAdapter() 'TOMAR LA CONEXION PASADA
            cmd.CommandText = "SELECT * from t_monedero where Codigo = @codigo"
            cmd.Parameters.AddWithValue("@codigo", monecod)
            cmd.Connection = BDEXP 'DESTINO CONEXION
            da = New SqlClient.SqlDataAdapter(cmd) ' DA CONEXION
            da.Fill(dtok)

        End If

        ' validar si el monedero existe

        If dtok.Rows.Count = 0 Then
            'no encontrada
            MsgBox("No se encontro el monedero!", vbCritical + vbOKOnly)
            ' An unknown code leaves the reader open with an empty, focused box so another code
            ' can be read.
            monederoleer.TextBox1.Clear()
            monederoleer.TextBox1.Focus()

        Else
            ' moneid and nomcli are assigned before the active check, so an inactive wallet still
            ' leaves them set.
            moneid = monecod
            nomcli = dtok.Rows(0).Item("Nombre").ToString
            Veriact = dtok.Rows(0).Item("Activa").ToString

            Dim mosaldo As String =  dtok.Rows(0).Item("Saldo").ToString
            ' VALIDAR QUE ESTE ACTIVO
            If Veriact = 0 Then
                ' A value of 0 in Activa rejects the wallet and keeps the reading form open for
                ' another code.
                MsgBox("El monedero que se leyo esta desactivado.", vbExclamation + vbOKOnly)
                monederoleer.TextBox1.Clear()
                monederoleer.TextBox1.Focus()
                Exit Sub
            End If

            ' The reader form is disposed and PuntoVenta is disabled, so input goes to the payment
            ' form that is shown next.
            monederoleer.Dispose()
            PagosMIXPV.TextBox9.Text = monecod
            PagosMIXPV.TextBox11.Text = nomcli
            PagosMIXPV.TextBox10.Text = mosaldo
            PagosMIXPV.TextBox8.Text = PuntoVenta.Label14.Text
            PuntoVenta.Enabled = False
            PagosMIXPV.TextBox2.Text = "0"
            PagosMIXPV.TextBox8.Text = "0"
            PagosMIXPV.TextBox1.Focus()
            PagosMIXPV.Show()
            PagosMIXPV.TextBox1.Focus()
            calcularventa()
            calcularneto()
            ventalista()

            ' Both amount labels show the sale total from PuntoVenta.Label14 in the current
            ' culture's currency format.
            PagosMIXPV.Label1.Text = FormatCurrency(PuntoVenta.Label14.Text)
            PagosMIXPV.Label28.Text = FormatCurrency(PuntoVenta.Label14.Text)
            PagosMIXPV.TextBox1.Focus()
            PagosMIXPV.TextBox14.Text = PuntoVenta.Label46.Text
            PagosMIXPV.TextBox13.Text = PuntoVenta.Label47.Text
            ' TextBox13 and TextBox12 are reset here and then set again by pagcredito from the
            ' customer record.
            PagosMIXPV.TextBox13.Text = "0"
            PagosMIXPV.TextBox12.Text = "0"

            ' ============== CALCULO DE CREDITO ==================
            pagcredito()

            PagosMIXPV.TextBox2.Text = "0"
            PagosMIXPV.Show()
            PagosMIXPV.TextBox1.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Shows 2.36, the result of rounding 2.356 to two decimal places.
    ''' </summary>
    Sub decimales()
        Dim pru As Decimal = 2.356D
        pru = Math.Round(pru, 2)
        MsgBox(pru.ToString)
    End Sub

    ''' <summary>
    ''' Fills the credit part of the payment form for the customer whose ID is in
    ''' PuntoVenta.Label31. It puts the current balance in TextBox14 and the remaining credit in
    ''' TextBox13, and TextBox12 starts at 0 for the amount of credit to use.
    ''' </summary>
    Sub pagcredito()
        Dim dtok As New DataTable
        Dim ID As String
        ' CON ID BUSCAR EN LA DB CUANTO TIENE DE CREDITO
        ID = PuntoVenta.Label31.Text

        ' An empty ID or 0 means no customer is attached, so the credit entry and Button5 are
        ' disabled. OrElse skips the numeric comparison when the ID is empty.
        If ID = "" OrElse ID = 0 Then
            PagosMIXPV.TextBox14.Text = "-"
            PagosMIXPV.TextBox13.Text = "-"
            PagosMIXPV.TextBox12.Text = "0"
            PagosMIXPV.TextBox12.Enabled = False
            PagosMIXPV.Button5.Enabled = False

        Else

            PagosMIXPV.TextBox12.Enabled = True
            PagosMIXPV.Button5.Enabled = True
            ' SI HAY ID
            Dim Balance As Decimal
            Dim limite As Decimal
            Dim restante As Decimal

            If TIPCON = 1 Then
                ' OFFLINE
                Dim cmd As New OleDb.OleDbCommand() 'conexion 
                Dim da As New OleDb.OleDbDataAdapter() 'TOMAR LA CONEXION PASADA
                cmd.Connection = DBACC 'DESTINO CONEXION
                da = New OleDb.OleDbDataAdapter(cmd) ' DA CONEXION
                cmd.CommandText = "SELECT * from t_clientes where ID = ?"
                cmd.Parameters.AddWithValue("@id", ID)
                da.Fill(dtok)
                ' validar si el cliente existe

                If dtok.Rows.Count = 0 Then
                    ' cliente no existe
                    MsgBox("No se encontro el cliente", vbExclamation + vbOKOnly)

                    ' When the customer is not found, the credit controls stay enabled because
                    ' they were enabled before the lookup.
                    Exit Sub
                Else
                    'CONSEGUIR BALANCE Y LIMITE DE CREDITO
                    Balance = Val(dtok.Rows(0).Item("Balance").ToString)
                    limite = Val(dtok.Rows(0).Item("LimiteCredito").ToString)
                    ' Remaining credit is the limit minus what is owed: a limit of 5000 and a
                    ' balance of 1200 give 3800. Val turns an empty or non-numeric value into 0,
                    ' and a balance above the limit gives a negative result.
                    restante = limite - Balance

                    PagosMIXPV.TextBox14.Text = Balance
                    PagosMIXPV.TextBox13.Text = restante
                    PagosMIXPV.TextBox12.Text = "0"
                End If

            Else
                ' ONLINE
                Dim cmd As New SqlClient.SqlCommand 'conexion 
                Dim da As New SqlClient.SqlDataAdapter() 'TOMAR LA CONEXION PASADA

                cmd.Connection = BDEXP 'DESTINO CONEXION
                da = New SqlClient.SqlDataAdapter(cmd) ' DA CONEXION
                ' Same query and arithmetic as the OleDb branch, with a named parameter.
                cmd.CommandText = "SELECT * from t_clientes where ID = @id"
                cmd.Parameters.AddWithValue("@id", ID)
                da.Fill(dtok)
                ' validar si el cliente existe

                If dtok.Rows.Count = 0 Then
                    ' cliente no existe
                    MsgBox("No se encontro el cliente", vbExclamation + vbOKOnly)

                    Exit Sub
                Else
                    'CONSEGUIR BALANCE Y LIMITE DE CREDITO
                    Balance = Val(dtok.Rows(0).Item("Balance").ToString)
                    limite = Val(dtok.Rows(0).Item("LimiteCredito").ToString)
                    restante = limite - Balance


                    PagosMIXPV.TextBox14.Text = Balance
                    PagosMIXPV.TextBox13.Text = restante
                    PagosMIXPV.TextBox12.Text = "0"
                End If

            End If

        End If
    End Sub

   
End Module
