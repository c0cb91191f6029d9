' Database routines behind a point-of-sale: they credit and debit loyalty wallet points, raise a
' customer's credit balance and log the credit sale, take sold quantities out of the branch stock,
' advance the ticket counter, and fill the machine and branch selectors of the Listareg and
' REPVentas forms. Each routine sends the same SQL through OleDb on DBACC when TIPCON is 1, and
' through SqlClient on BDEXP otherwise. The routines share module-level state rather than
' arguments: moneid, SERIAL, ventaid and idsucursal, plus values read from form controls.
' disminuyepunt leaves saldoABO, saldoACU and monedvalidate for its callers, and regresapuntos
' relies on the saldoABO and saldoACU values from an earlier disminuyepunt. maquinaselect hands
' the branch ID to sucursalfill through Listareg.Label4.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Module MODventas

    ''' <summary>
    ''' Needs a t_monedero row for moneid. With none, Rows(0) throws before anything is written. A
    ''' null moneid is sent as an empty string.
    ''' </summary>
    Public Sub agregapuntos()
        Dim DT55 As New DataTable
        Dim sumsaldo As Decimal
        Dim saldo2 As Decimal
        'ACTUALIZA SALDO EN CUENTA
        If TIPCON = 1 Then
            ' TIPCON = 1 uses OleDb with positional ? placeholders. Any other value uses SqlClient
            ' with named @ parameters. Every routine here repeats this split with matching SQL.
            Dim da50 As New OleDb.OleDbDataAdapter
            Dim cm50 As New OleDbCommand
            cm50.CommandText = "SELECT * from t_monedero where Codigo = ?"
            cm50.Parameters.AddWithValue("@Codigo", If(moneid, ""))
            cm50.Connection = DBACC
            da50 = New OleDb.OleDbDataAdapter(cm50)
            da50.Fill(DT55)
        Else
            Dim da50 As New SqlClient.SqlDataAdapter
            Dim cm50 As New SqlClient.SqlCommand
            cm50.CommandText = "SELECT * from t_monedero where Codigo = @Codigo"
            cm50.Parameters.AddWithValue("@Codigo", If(moneid, ""))
            cm50.Connection = BDEXP
            da50 = New SqlClient.SqlDataAdapter(cm50)
            da50.Fill(DT55)
        End If
        ' Val reads only the leading number of the text, so an empty or non-numeric Saldo counts
        ' as 0.
        saldo2 = Val(DT55.Rows(0).Item("Saldo").ToString)
        ' Points are added to both the spendable Saldo and the running SaldoAcu. Example: Saldo
        ' 120, SaldoAcu 300, puntosotorg 15 gives 135 and 315. tnsaldo gets the new Saldo for the
        ' ticket; the row is updated by adding the points, so a change that another point of sale
        ' made meanwhile is kept.
        sumsaldo = puntosotorg + saldo2
        tnsaldo = sumsaldo

        If TIPCON = 1 Then
            Dim CM48 As New OleDb.OleDbCommand
            CM48.Connection = DBACC
            ' OleDb binds parameters by position and ignores their names, so the order of the
            ' AddWithValue calls must match the order of the ? marks.
            CM48.CommandText = "UPDATE t_monedero SET Saldo = Saldo + ?, SaldoAcu = SaldoAcu + ? where Codigo = ?"
            CM48.Parameters.AddWithValue("@Saldo", puntosotorg)
            CM48.Parameters.AddWithValue("@SaldoAcu", puntosotorg)
            CM48.Parameters.AddWithValue("@Codigo", If(moneid, ""))
            CM48.ExecuteNonQuery()
        Else
            Dim CM48 As New SqlClient.SqlCommand
            CM48.Connection = BDEXP
            CM48.CommandText = "UPDATE t_monedero SET Saldo = Saldo + @Saldo, SaldoAcu = SaldoAcu + @SaldoAcu where Codigo = @Codigo"
            CM48.Parameters.AddWithValue("@Saldo", puntosotorg)
            CM48.Parameters.AddWithValue("@SaldoAcu", puntosotorg)
            CM48.Parameters.AddWithValue("@Codigo", If(moneid, ""))
            CM48.ExecuteNonQuery()
        End If

    End Sub
    ''' <summary>
    ''' Adds the amount typed in PagosMIXPV.TextBox12 to the Balance of the customer whose ID is in
    ''' PuntoVenta.Label31. For example, Balance 500 and TextBox12 "250" write "750". A matching
    ''' t_clientes row must exist, or Rows(0) throws.
    ''' </summary>
    Public Sub actsaldocred()
        Dim DT55 As New DataTable
        Dim sumsaldo As Decimal
        Dim sumsaldo2 As Decimal
        'ACTUALIZA SALDO EN CUENTA
        If TIPCON = 1 Then
            Dim da50 As New OleDb.OleDbDataAdapter
            Dim cm50 As New OleDbCommand
            cm50.CommandText = "SELECT * from t_clientes where ID = ?"
            cm50.Parameters.AddWithValue("@ID", PuntoVenta.Label31.Text)
            cm50.Connection = DBACC
            da50 = New OleDb.OleDbDataAdapter(cm50)
            da50.Fill(DT55)
        Else
            Dim da50 As New SqlClient.SqlDataAdapter
            Dim cm50 As New SqlClient.SqlCommand
            cm50.CommandText = "SELECT * from t_clientes where ID = @ID"
            cm50.Parameters.AddWithValue("@ID", PuntoVenta.Label31.Text)
            cm50.Connection = BDEXP
            da50 = New SqlClient.SqlDataAdapter(cm50)
            da50.Fill(DT55)
        End If
        sumsaldo = Val(DT55.Rows(0).Item("Balance").ToString)
        ' Val turns empty text into 0, so a blank amount leaves the balance as it was.
        sumsaldo2 = Val(PagosMIXPV.TextBox12.Text) + sumsaldo
        If TIPCON = 1 Then
            Dim CM48 As New OleDb.OleDbCommand
            CM48.Connection = DBACC
            ' The new Balance is the value computed in memory, not an increment done in SQL, so it
            ' replaces whatever the row held when it was read.
            CM48.CommandText = "UPDATE t_clientes SET Balance = ? where ID = ?"
            CM48.Parameters.AddWithValue("@Balance", CStr(sumsaldo2))
            CM48.Parameters.AddWithValue("@ID", PuntoVenta.Label31.Text)
            CM48.ExecuteNonQuery()
        Else
            Dim CM48 As New SqlClient.SqlCommand
            CM48.Connection = BDEXP
            CM48.CommandText = "UPDATE t_clientes SET Balance = @Balance where ID = @ID"
            CM48.Parameters.AddWithValue("@Balance", CStr(sumsaldo2))
            CM48.Parameters.AddWithValue("@ID", PuntoVenta.Label31.Text)
            CM48.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Logs one credit sale for this register (SERIAL), customer and ventaid, with the amount from
    ''' TextBox12. The estado, ventatip and cancelada columns always start as '0'.
    ''' </summary>
    Public Sub regventcred()
        ' In a custom .NET format the "/" is replaced by the current culture's date separator, so
        ' the stored text follows the machine's regional settings.
        Dim dia As String = Date.Today.ToString("yyyy/MM/dd")

        If TIPCON = 1 Then
            Dim cm52 As New OleDb.OleDbCommand
            cm52.Connection = DBACC
            cm52.CommandText = " INSERT INTO t_creditoDETALLE ([Caja],[IDcliente],[IDventa],[Monto], [fecha], [estado], [ventatip], [cancelada]) Values (?,?,?,?,?,'0','0','0')"
            cm52.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            cm52.Parameters.AddWithValue("@IDcliente", PuntoVenta.Label31.Text)
            cm52.Parameters.AddWithValue("@IDventa", CStr(ventaid))
            ' Val followed by CStr normalizes the amount, so "150.50" is stored as "150.5" and
            ' non-numeric text as "0".
            cm52.Parameters.AddWithValue("@Monto", CStr(Val(PagosMIXPV.TextBox12.Text)))
            cm52.Parameters.AddWithValue("@fecha", dia)
            cm52.ExecuteNonQuery()
        Else
            Dim cm52 As New SqlClient.SqlCommand
            cm52.Connection = BDEXP
            cm52.CommandText = " INSERT INTO t_creditoDETALLE ([Caja],[IDcliente],[IDventa],[Monto], [fecha], [estado], [ventatip], [cancelada]) Values (@Caja,@IDcliente,@IDventa,@Monto,@fecha,'0','0','0')"
            cm52.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            cm52.Parameters.AddWithValue("@IDcliente", PuntoVenta.Label31.Text)
            cm52.Parameters.AddWithValue("@IDventa", CStr(ventaid))
            cm52.Parameters.AddWithValue("@Monto", CStr(Val(PagosMIXPV.TextBox12.Text)))
            cm52.Parameters.AddWithValue("@fecha", dia)
            cm52.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Subtracts each sold quantity from the current branch's stock column in t_productos. Only the
    ''' lines of this register and sale with tipo '2' or '4' are counted.
    ''' </summary>
    Public Sub actualizainv()
        Dim invdisp As Decimal
        Dim idproducto As String
        Dim cantidaddisp As Decimal
        Dim restainv As Decimal
        Dim dt999 As New DataTable
        Dim dti As New DataTable
        dt999.Clear()
        If TIPCON = 1 Then
            Dim cm50 As New OleDbCommand
            Dim daservicio As New OleDb.OleDbDataAdapter
            cm50.CommandText = "SELECT * from t_ventasTEMP where Caja = ? and id = ? and tipo = '2'"
            cm50.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            cm50.Parameters.AddWithValue("@id", CStr(ventaid))
            cm50.Connection = DBACC
            daservicio = New OleDb.OleDbDataAdapter(cm50)
            daservicio.Fill(dt999)
            ' The adapter keeps cm50 as its SelectCommand, so changing only the text reruns the
            ' query with the same two parameters. The second Fill appends the tipo '4' rows to the
            ' same table.
            cm50.CommandText = "SELECT * from t_ventasTEMP where Caja = ? and id = ? and tipo = '4'"
            daservicio.Fill(dt999)
        Else
            Dim cm50 As New SqlClient.SqlCommand
            Dim daservicio As New SqlClient.SqlDataAdapter
            cm50.CommandText = "SELECT * from t_ventasTEMP where Caja = @Caja and id = @id and tipo = '2'"
            cm50.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            cm50.Parameters.AddWithValue("@id", CStr(ventaid))
            cm50.Connection = BDEXP
            daservicio = New SqlClient.SqlDataAdapter(cm50)
            daservicio.Fill(dt999)
            cm50.CommandText = "SELECT * from t_ventasTEMP where Caja = @Caja and id = @id and tipo = '4'"
            daservicio.Fill(dt999)
        End If

        For Each renglon As DataRow In dt999.Rows

            invdisp = 0.0
            restainv = 0.0
            idproducto = renglon("codigoart").ToString
            cantidaddisp = Val(renglon("cantidad").ToString)
            ' Cleared on each pass so that Rows(0) is this product's row and not one left from the
            ' previous line. A code with no product row makes Rows(0) throw.
            dti.Clear()

            If TIPCON = 1 Then
                Dim cm5 As New OleDbCommand
                Dim da5 As New OleDb.OleDbDataAdapter
                cm5.CommandText = "SELECT * from t_productos where Codigo = ?"
                cm5.Parameters.AddWithValue("@Codigo", idproducto)
                cm5.Connection = DBACC
                da5 = New OleDb.OleDbDataAdapter(cm5)
                da5.Fill(dti)
            Else
                Dim cm5 As New SqlClient.SqlCommand
                Dim da5 As New SqlClient.SqlDataAdapter
                cm5.CommandText = "SELECT * from t_productos where Codigo = @Codigo"
                cm5.Parameters.AddWithValue("@Codigo", idproducto)
                cm5.Connection = BDEXP
                da5 = New SqlClient.SqlDataAdapter(cm5)
                da5.Fill(dti)
            End If
            ' Stock is kept per branch in columns named "suc" plus the branch ID. For example,
            ' idsucursal 3 reads column suc3.
            invdisp = Val(dti.Rows(0).Item("suc" & idsucursal & "").ToString)
            ' For example, stock 10 and quantity 2.5 give 7.5. A quantity above the stock writes a
            ' negative value.
            restainv = invdisp - cantidaddisp
            If TIPCON = 1 Then
                Dim cm48 As New OleDb.OleDbCommand
                cm48.Connection = DBACC
                ' A column name cannot be a query parameter, so the branch column is joined into
                ' the SQL text. Only the value and the product code are bound.
                cm48.CommandText = "UPDATE t_productos SET suc" & idsucursal & " = ? where Codigo = ?"
                cm48.Parameters.AddWithValue("@Existencia", CStr(restainv))
                cm48.Parameters.AddWithValue("@Codigo", idproducto)
                cm48.ExecuteNonQuery()
            Else
                Dim cm48 As New SqlClient.SqlCommand
                cm48.Connection = BDEXP
                cm48.CommandText = "UPDATE t_productos SET suc" & idsucursal & " = @Existencia where Codigo = @Codigo"
                cm48.Parameters.AddWithValue("@Existencia", CStr(restainv))
                cm48.Parameters.AddWithValue("@Codigo", idproducto)
                cm48.ExecuteNonQuery()
            End If
        Next

    End Sub
    ''' <summary>
    ''' Saves the current ventaid as idticket on the t_maquinas row named SERIAL, then moves the
    ''' in-memory counter on and shows it on PuntoVenta.
    ''' </summary>
    Public Sub actualizaventaid()

        If TIPCON = 1 Then
            Dim CM48 As New OleDb.OleDbCommand
            CM48.Connection = DBACC
            CM48.CommandText = "UPDATE t_maquinas SET idticket = ? where Nombre = ?"
            CM48.Parameters.AddWithValue("@idticket", CStr(ventaid))
            CM48.Parameters.AddWithValue("@Nombre", If(SERIAL, ""))
            CM48.ExecuteNonQuery()
        Else
            Dim CM48 As New SqlClient.SqlCommand
            CM48.Connection = BDEXP
            CM48.CommandText = "UPDATE t_maquinas SET idticket = @idticket where Nombre = @Nombre"
            CM48.Parameters.AddWithValue("@idticket", CStr(ventaid))
            CM48.Parameters.AddWithValue("@Nombre", If(SERIAL, ""))
            CM48.ExecuteNonQuery()
        End If

        ' The increment comes after the write, so the table holds the id just used. For example,
        ' ventaid 57 stores "57", and then 58 is shown in Label11 with today's date in Label10.
        ventaid = ventaid + 1
        PuntoVenta.Label11.Text = ventaid
        PuntoVenta.Label10.Text = Date.Today
    End Sub
    ''' <summary>
    ''' Pays the amount in PagosMIXPV.TextBox8 out of the wallet moneid. The amount comes first from
    ''' SaldoAbo and then from SaldoAcu. monedvalidate ends at 1 when the balance is too low or the
    ''' guarded update touched no row, and at 0 otherwise.
    ''' </summary>
    Public Sub disminuyepunt()
        Dim sumsaldo As Decimal
        Dim sumsaldoacu As Decimal
        Dim montoa33 As Decimal
        Dim DTX As New DataTable
        ' Reset first, so a 1 left over from an earlier call cannot block this payment.
        monedvalidate = 0
        'ACTUALIZA SALDO EN CUENTA
        If TIPCON = 1 Then
            Dim da50 As New OleDb.OleDbDataAdapter
            Dim cm50 As New OleDbCommand
            cm50.CommandText = "SELECT * from t_monedero where Codigo = ?"
            cm50.Parameters.AddWithValue("@Codigo", If(moneid, ""))
            cm50.Connection = DBACC
            da50 = New OleDb.OleDbDataAdapter(cm50)
            da50.Fill(DTX)
        Else
            Dim da50 As New SqlClient.SqlDataAdapter
            Dim cm50 As New SqlClient.SqlCommand
            cm50.CommandText = "SELECT * from t_monedero where Codigo = @Codigo"
            cm50.Parameters.AddWithValue("@Codigo", If(moneid, ""))
            cm50.Connection = BDEXP
            da50 = New SqlClient.SqlDataAdapter(cm50)
            da50.Fill(DTX)
        End If
        Dim saldoactual2 As Decimal
        Dim saldoabogado As Decimal
        ' FormatCurrency turns the value into currency text, rounded as the current culture sets.
        ' That text is then converted back to Decimal on assignment.
        sumsaldoacu = FormatCurrency(DTX.Rows(0).Item("SaldoAcu").ToString)
        saldoabogado = FormatCurrency(DTX.Rows(0).Item("SaldoAbo").ToString)
        saldoactual2 = FormatCurrency(DTX.Rows(0).Item("Saldo").ToString)

        ' Not enough balance: the available balance goes to TextBox10, monedvalidate becomes 1,
        ' and no row is written.
        If saldoactual2 < FormatCurrency(PagosMIXPV.TextBox8.Text) Then


            PagosMIXPV.TextBox10.Text = saldoactual2

            monedvalidate = 1

        Else
            ' Example: Saldo 100, SaldoAbo 30, SaldoAcu 200 and a payment of 50 give Saldo 50,
            ' SaldoAbo 0 and SaldoAcu 180. This leaves saldoABO 30 and saldoACU 20 for
            ' regresapuntos.
            sumsaldo = saldoactual2 - FormatCurrency(PagosMIXPV.TextBox8.Text)
            ' SaldoAbo is used first. When it covers the whole payment, SaldoAcu stays as it was.
            If saldoabogado >= FormatCurrency(PagosMIXPV.TextBox8.Text) Then
                saldoabogado = saldoabogado - FormatCurrency(PagosMIXPV.TextBox8.Text)
                ' The old SaldoAbo minus the new one is the whole payment, and nothing is taken
                ' from SaldoAcu (saldoACU 0).
                saldoABO = FormatCurrency(DTX.Rows(0).Item("SaldoAbo").ToString) - saldoabogado
                saldoACU = 0.0
            Else
                'SI EL ABONGADO ES MENOR Q EL TOT
                montoa33 = (FormatCurrency(PagosMIXPV.TextBox8.Text)) - saldoabogado
                'ACUMULADO
                sumsaldoacu = sumsaldoacu - montoa33
                ' All of SaldoAbo is used, and the rest of the payment (montoa33) comes out of
                ' SaldoAcu.
                saldoABO = saldoabogado
                saldoACU = montoa33
                saldoabogado = 0.0
            End If

            If TIPCON = 1 Then
                Dim CM48 As New OleDb.OleDbCommand
                CM48.Connection = DBACC
                ' The write only happens if Saldo still equals the value read above. @SaldoPrev is
                ' the fifth parameter, matching the fifth ?.
                CM48.CommandText = "UPDATE t_monedero SET Saldo = ?, SaldoAcu = ?, SaldoAbo = ? where Codigo = ? AND Saldo = ?"
                CM48.Parameters.AddWithValue("@Saldo", CStr(sumsaldo))
                CM48.Parameters.AddWithValue("@SaldoAcu", CStr(sumsaldoacu))
                CM48.Parameters.AddWithValue("@SaldoAbo", CStr(saldoabogado))
                CM48.Parameters.AddWithValue("@Codigo", If(moneid, ""))
                ' The raw stored value is passed, not the FormatCurrency-rounded copy, so the
                ' comparison matches what the row holds.
                CM48.Parameters.AddWithValue("@SaldoPrev", DTX.Rows(0).Item("Saldo"))
                ' No row written: another terminal changed the balance since it was read.
                If CM48.ExecuteNonQuery() = 0 Then monedvalidate = 1
            Else
                Dim CM48 As New SqlClient.SqlCommand
                CM48.Connection = BDEXP
                CM48.CommandText = "UPDATE t_monedero SET Saldo = @Saldo, SaldoAcu = @SaldoAcu, SaldoAbo = @SaldoAbo where Codigo = @Codigo AND Saldo = @SaldoPrev"
                CM48.Parameters.AddWithValue("@Saldo", CStr(sumsaldo))
                CM48.Parameters.AddWithValue("@SaldoAcu", CStr(sumsaldoacu))
                CM48.Parameters.AddWithValue("@SaldoAbo", CStr(saldoabogado))
                CM48.Parameters.AddWithValue("@Codigo", If(moneid, ""))
                CM48.Parameters.AddWithValue("@SaldoPrev", DTX.Rows(0).Item("Saldo"))
                If CM48.ExecuteNonQuery() = 0 Then monedvalidate = 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Gives back to the wallet what disminuyepunt took from each bucket (saldoABO, saldoACU), when the
    ''' sale it paid could not be saved. The row is updated by adding, as agregapuntos does.
    ''' </summary>
    Public Sub regresapuntos()
        Try
            If TIPCON = 1 Then
                Dim CM48 As New OleDb.OleDbCommand
                CM48.Connection = DBACC
                CM48.CommandText = "UPDATE t_monedero SET Saldo = Saldo + ?, SaldoAcu = SaldoAcu + ?, SaldoAbo = SaldoAbo + ? where Codigo = ?"
                ' Saldo gets back both buckets together, because disminuyepunt took them from
                ' Saldo as one sum. For example, saldoABO 30 and saldoACU 20 add 50 to Saldo, 20
                ' to SaldoAcu and 30 to SaldoAbo.
                CM48.Parameters.AddWithValue("@Saldo", saldoABO + saldoACU)
                CM48.Parameters.AddWithValue("@SaldoAcu", saldoACU)
                CM48.Parameters.AddWithValue("@SaldoAbo", saldoABO)
                CM48.Parameters.AddWithValue("@Codigo", If(moneid, ""))
                CM48.ExecuteNonQuery()
            Else
                Dim CM48 As New SqlClient.SqlCommand
                CM48.Connection = BDEXP
                CM48.CommandText = "UPDATE t_monedero SET Saldo = Saldo + @Saldo, SaldoAcu = SaldoAcu + @SaldoAcu, SaldoAbo = SaldoAbo + @SaldoAbo where Codigo = @Codigo"
                CM48.Parameters.AddWithValue("@Saldo", saldoABO + saldoACU)
                CM48.Parameters.AddWithValue("@SaldoAcu", saldoACU)
                CM48.Parameters.AddWithValue("@SaldoAbo", saldoABO)
                CM48.Parameters.AddWithValue("@Codigo", If(moneid, ""))
                CM48.ExecuteNonQuery()
            End If
        Catch ex As Exception
            ' A failure is not rethrown. The wallet code and the exception message are put in the
            ' error texts, capturapantalla is called, and the EnvioError form is shown.
            ERR2 = "Los puntos de la venta no se regresaron al monedero " & moneid & ", favor de contactar a soporte"
            ERR3 = "Ocurrio un error al regresar los puntos al monedero"
            ERRCAP = ERR3 & vbCrLf & ex.Message
            capturapantalla()
            EnvioError.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the name of every t_maquinas row into Listareg.ComboBox1.
    ''' </summary>
    Public Sub maquinacombos()

        Dim DTX As New DataTable
        If TIPCON = 1 Then
            Dim da50 As New OleDb.OleDbDataAdapter
            Dim cm50 As New OleDbCommand
            cm50.CommandText = "SELECT * from t_maquinas"
            cm50.Connection = DBACC
            da50 = New OleDb.OleDbDataAdapter(cm50)
            da50.Fill(DTX)
        Else
            Dim da50 As New SqlClient.SqlDataAdapter
            Dim cm50 As New SqlClient.SqlCommand
            cm50.CommandText = "SELECT * from t_maquinas"
            cm50.Connection = BDEXP
            da50 = New SqlClient.SqlDataAdapter(cm50)
            da50.Fill(DTX)
        End If
        ' Cleared first, so calling this again does not repeat the names.
        Listareg.ComboBox1.Items.Clear()
        For Each renglon As DataRow In DTX.Rows
            Listareg.ComboBox1.Items.Add("" & renglon("Nombre").ToString & "")
        Next

    End Sub

    ''' <summary>
    ''' Same list as maquinacombos, loaded into REPVentas.ComboBox3.
    ''' </summary>
    Public Sub maquinacombosREPVENTAS()

        Dim DTX As New DataTable
        If TIPCON = 1 Then
            Dim da50 As New OleDb.OleDbDataAdapter
            Dim cm50 As New OleDbCommand
            cm50.CommandText = "SELECT * from t_maquinas"
            cm50.Connection = DBACC
            da50 = New OleDb.OleDbDataAdapter(cm50)
            da50.Fill(DTX)
        Else
            Dim da50 As New SqlClient.SqlDataAdapter
            Dim cm50 As New SqlClient.SqlCommand
            cm50.CommandText = "SELECT * from t_maquinas"
            cm50.Connection = BDEXP
            da50 = New SqlClient.SqlDataAdapter(cm50)
            da50.Fill(DTX)
        End If
        REPVentas.ComboBox3.Items.Clear()
        For Each renglon As DataRow In DTX.Rows
            REPVentas.ComboBox3.Items.Add("" & renglon("Nombre").ToString & "")
        Next

    End Sub

    ''' <summary>
    ''' Looks up the machine chosen in Listareg.ComboBox1 and shows its name and branch ID on
    ''' Listareg.
    ''' </summary>
    Public Sub maquinaselect()
        Dim maquina As String
        Dim DTMacx As New DataTable
        maquina = Listareg.ComboBox1.Text
        If TIPCON = 1 Then
            Dim da50 As New OleDb.OleDbDataAdapter
            Dim cm50 As New OleDbCommand
            cm50.CommandText = "SELECT * from t_maquinas where Nombre = ?"
            cm50.Parameters.AddWithValue("@Nombre", maquina)
            cm50.Connection = DBACC
            da50 = New OleDb.OleDbDataAdapter(cm50)
            da50.Fill(DTMacx)
        Else
            Dim da50 As New SqlClient.SqlDataAdapter
            Dim cm50 As New SqlClient.SqlCommand
            cm50.CommandText = "SELECT * from t_maquinas where Nombre = @Nombre"
            cm50.Parameters.AddWithValue("@Nombre", maquina)
            cm50.Connection = BDEXP
            da50 = New SqlClient.SqlDataAdapter(cm50)
            da50.Fill(DTMacx)
        End If
        ' Text typed in the combo that matches no machine leaves the table empty, and Rows(0)
        ' throws.
        Listareg.TextBox1.Text = DTMacx.Rows(0).Item("Nombre").ToString
        Listareg.Label4.Text = DTMacx.Rows(0).Item("Sucursal").ToString
        ' Called after Label4 is set, because sucursalfill reads the branch ID from Label4.
        sucursalfill()
    End Sub

    ''' <summary>
    ''' Shows in Listareg.TextBox2 the name of the branch whose ID is in Listareg.Label4.
    ''' </summary>
    Public Sub sucursalfill()
        Dim sucursa As String
        Dim DTX As New DataTable
        sucursa = Listareg.Label4.Text
        If TIPCON = 1 Then
            Dim da50 As New OleDb.OleDbDataAdapter
            Dim cm50 As New OleDbCommand
            cm50.CommandText = "SELECT * from t_sucursales where ID = ?"
            cm50.Parameters.AddWithValue("@ID", sucursa)
            cm50.Connection = DBACC
            da50 = New OleDb.OleDbDataAdapter(cm50)
            da50.Fill(DTX)

        Else
            Dim da50 As New SqlClient.SqlDataAdapter
            Dim cm50 As New SqlClient.SqlCommand
            cm50.CommandText = "SELECT * from t_sucursales where ID = @ID"
            cm50.Parameters.AddWithValue("@ID", sucursa)
            cm50.Connection = BDEXP
            da50 = New SqlClient.SqlDataAdapter(cm50)
            da50.Fill(DTX)
        End If
        ' With no t_sucursales row for this ID, the branch name is left empty.
        If DTX.Rows.Count > 0 Then
            Listareg.TextBox2.Text = DTX.Rows(0).Item("Nombre").ToString
        Else
            Listareg.TextBox2.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Prepares Listareg for this register: its own machine (SERIAL) and branch (idsucursal), the
    ''' machine list, and the date range.
    ''' </summary>
    Public Sub loadventas()
        Listareg.TextBox1.Text = SERIAL
        Listareg.Label4.Text = idsucursal
        ' Label4 has just been given idsucursal, which sucursalfill reads to look up the branch
        ' name.
        sucursalfill()
        maquinacombos()
        vlistaestruc()
        resilistareg()
        fechaactual()
        ' The pickers are set after fechaactual runs. The second picker is assigned through its
        ' Text, so FechaFINmes is parsed as date text.
        Listareg.DateTimePicker1.Value = FechaINImes
        Listareg.DateTimePicker2.Text = FechaFINmes
        ' vlista runs last, once the machine, branch and both pickers are in place.
        vlista()
    End Sub
End Module
