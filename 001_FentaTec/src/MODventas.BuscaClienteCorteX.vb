' Loads the company settings, looks up a customer for the current sale, opens or resumes the
' register's CorteX shift record, and sends a scanned product code to the right add routine. Every
' database routine picks its provider from TIPCON: 1 uses OleDb on DBACC with positional "?"
' parameters, and any other value uses SqlClient on BDEXP with named parameters, running the same
' SQL. Results pass through module-level variables such as descli, CorteXid and bytBLOBData, and
' through controls on the PuntoVenta, PVAdmin and cortex forms. loadIMPV shows the image bytes
' that monestatus stores, and altacortex writes the CorteXid that cutx reads, so each depends on
' the other having run first.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data
Imports System.IO
Partial Module MODventas

    ''' <summary>
    ''' Copies the single t_empresa row with ID '1' into module variables. There is no empty check,
    ''' so if that row is missing, Rows(0) raises an exception to the caller.
    ''' </summary>
    Sub monestatus()
        Dim album As New DataTable
        Dim moneporctxt As String
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_empresa where ID = '1'"
            cmd.Connection = DBACC
            da = New OleDbDataAdapter(cmd)
            da.Fill(album)
        Else
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            cmd.CommandText = "SELECT * from t_empresa where ID = '1'"
            cmd.Connection = BDEXP
            da = New SqlDataAdapter(cmd)
            da.Fill(album)
        End If

        ' Val reads only the leading number of the text and returns 0 for empty or non-numeric
        ' text. For example, "1" gives 1 and "" gives 0.
        moneactivo = Val(album.Rows(0)("terminal").ToString)

        ' The raw text is kept before Val parses it, so "15.5" becomes moneporcent = 15.5.
        moneporctxt = album.Rows(0)("moneporc").ToString
        moneporcent = Val(moneporctxt)
        ' The commission settings are stored as the raw column text, not parsed, so callers
        ' compare or convert them themselves.
        comtcred = album.Rows(0)("ComTCredito").ToString
        comdeb = album.Rows(0)("ComDebito").ToString
        comisionactiva = album.Rows(0)("comisionistas").ToString


        tnombre = album.Rows(0)("Nombre").ToString
        trfc = album.Rows(0)("RFC").ToString
        tdireccion = album.Rows(0)("Direccion").ToString
        tcolonia = album.Rows(0)("Colonia").ToString
        tciudad = album.Rows(0)("ciudad").ToString
        testado = album.Rows(0)("estado").ToString
        tcp = album.Rows(0)("cp").ToString
        ttelefono = album.Rows(0)("Tel").ToString

        ' Any exception while reading the image column is swallowed, which leaves bytBLOBData as
        ' it was before this call.
        Try
            bytBLOBData = album.Rows(0)("IMAGEN")
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Decodes the bytes left by monestatus into an image and uses it as the point-of-sale picture.
    ''' If the bytes are Nothing or not an image, the exception is swallowed and the picture is
    ''' unchanged.
    ''' </summary>
    Sub loadIMPV()

        Try
            Dim memoryStream As New MemoryStream(bytBLOBData)
            PuntoVenta.PictureBox1.BackgroundImage = Image.FromStream(memoryStream)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Finds a customer by the phone number typed in PuntoVenta.TextBox1 and shows their name,
    ''' discount, ID, balance and remaining credit. It then saves the discount on the current sale's
    ''' row in t_ventasTEMP and reruns the sale totals.
    ''' </summary>
    Sub buscacli()
        Dim strBusca As String
        Dim tabla As New DataTable

        strBusca = PuntoVenta.TextBox1.Text
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim da As New OleDbDataAdapter
            Dim limitec As Decimal
            Dim balancec As Decimal
            Dim creditoc As Decimal
            cmd.Connection = DBACC
            ' The adapter keeps a reference to cmd, so the CommandText and parameter set on the
            ' next lines are what Fill uses.
            da = New OleDbDataAdapter(cmd)
            cmd.CommandText = "SELECT * from t_clientes where telefono = ?"
            ' OleDb binds parameters by position, so the name here is only a label.
            cmd.Parameters.AddWithValue("@telefono", strBusca)
            da.Fill(tabla)
            ' When no customer matches, the box is cleared and TimerCOD is re-enabled before the
            ' early exit, so the later panel changes are skipped.
            If tabla.Rows.Count = 0 Then
                MsgBox("No se encontro el cliente", vbExclamation)
                PuntoVenta.TextBox1.Clear()
                PuntoVenta.TimerCOD.Enabled = True
                Exit Sub
            End If
            PuntoVenta.Label20.Text = tabla.Rows(0)("Nombre").ToString
            descli = tabla.Rows(0)("NDescuento").ToString
            PuntoVenta.Label21.Text = descli
            PuntoVenta.Label31.Text = tabla.Rows(0)("ID").ToString
            balancec = Val(tabla.Rows(0)("Balance").ToString)
            limitec = Val(tabla.Rows(0)("LimiteCredito").ToString)
            ' Remaining credit is the limit minus the balance. For example, a limit of 5000 and a
            ' balance of 1200 shows 3800; an empty column counts as 0.
            creditoc = limitec - balancec
            PuntoVenta.Label46.Text = balancec
            PuntoVenta.Label47.Text = creditoc
            ' The same command object is reused for the UPDATE. Clearing is needed because
            ' otherwise the old telefono value would still be bound first and shift every
            ' positional parameter.
            cmd.Parameters.Clear()
            ' Only the temporary sale row of this register (SERIAL) and this sale (ventaid)
            ' receives the customer's discount.
            cmd.CommandText = "UPDATE t_ventasTEMP SET descliente = ? where caja = ? and id = ?"
            cmd.Parameters.AddWithValue("@descliente", descli)
            cmd.Parameters.AddWithValue("@caja", SERIAL)
            cmd.Parameters.AddWithValue("@id", CStr(ventaid))
            cmd.ExecuteNonQuery()
            ' These recalculations run only on the found path, after the discount has been
            ' written.
            calcularventa()
            calcularneto()
            ventalista()
        Else
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            Dim limitec As Decimal
            Dim balancec As Decimal
            Dim creditoc As Decimal
            cmd.Connection = BDEXP
            da = New SqlDataAdapter(cmd)
            cmd.CommandText = "SELECT * from t_clientes where telefono = @telefono"
            cmd.Parameters.AddWithValue("@telefono", strBusca)
            da.Fill(tabla)
            If tabla.Rows.Count = 0 Then
                MsgBox("No se encontro el cliente", vbExclamation)
                PuntoVenta.TextBox1.Clear()
                PuntoVenta.TimerCOD.Enabled = True
                Exit Sub
            End If
            PuntoVenta.Label20.Text = tabla.Rows(0)("Nombre").ToString
            descli = tabla.Rows(0)("NDescuento").ToString
            PuntoVenta.Label21.Text = descli
            PuntoVenta.Label31.Text = tabla.Rows(0)("ID").ToString
            balancec = Val(tabla.Rows(0)("Balance").ToString)
            limitec = Val(tabla.Rows(0)("LimiteCredito").ToString)
            creditoc = limitec - balancec
            PuntoVenta.Label46.Text = balancec
            PuntoVenta.Label47.Text = creditoc
            cmd.Parameters.Clear()
            cmd.CommandText = "UPDATE t_ventasTEMP SET descliente = @descliente where caja = @caja and id = @id"
            cmd.Parameters.AddWithValue("@descliente", descli)
            cmd.Parameters.AddWithValue("@caja", SERIAL)
            cmd.Parameters.AddWithValue("@id", CStr(ventaid))
            cmd.ExecuteNonQuery()
            calcularventa()
            calcularneto()
            ventalista()
        End If
        ' These controls are disabled only after a customer was found. The not-found path has
        ' already left the routine.
        PVAdmin.ListView3.Enabled = False
        PuntoVenta.Panel11.Enabled = False
        PuntoVenta.Panel9.Enabled = False

        ' TimerCOD ends up enabled on both the found and not-found paths.
        PuntoVenta.TimerCOD.Enabled = True
    End Sub
    ''' <summary>
    ''' Works like buscacli, but the key is the customer ID typed in PVAdmin.TextBox22. It also puts
    ''' the customer's phone into PuntoVenta.TextBox1, then closes PVAdmin and brings PuntoVenta
    ''' back to the front.
    ''' </summary>
    Sub buscacli2()
        Dim strBusca As String
        Dim tabla As New DataTable
        strBusca = PVAdmin.TextBox22.Text
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim da As New OleDbDataAdapter
            Dim limitec As Decimal
            Dim balancec As Decimal
            Dim creditoc As Decimal
            cmd.Connection = DBACC
            da = New OleDbDataAdapter(cmd)
            cmd.CommandText = "SELECT * from t_clientes where ID = ?"
            cmd.Parameters.AddWithValue("@ID", strBusca)
            da.Fill(tabla)
            ' On a miss this routine only shows the message. PVAdmin stays open and TimerCOD is
            ' not touched, unlike in buscacli.
            If tabla.Rows.Count = 0 Then
                MsgBox("No se encontro el cliente", vbExclamation)
                Exit Sub
            End If
            PuntoVenta.Label20.Text = tabla.Rows(0)("Nombre").ToString
            PuntoVenta.TextBox1.Text = tabla.Rows(0)("Telefono").ToString
            descli = tabla.Rows(0)("NDescuento").ToString
            PuntoVenta.Label21.Text = descli
            PuntoVenta.Label31.Text = tabla.Rows(0)("ID").ToString
            balancec = Val(tabla.Rows(0)("Balance").ToString)
            limitec = Val(tabla.Rows(0)("LimiteCredito").ToString)
            ' This uses the same rule as buscacli: a limit of 2000 and a balance of 500 leaves
            ' 1500 of credit.
            creditoc = limitec - balancec
            PuntoVenta.Label46.Text = balancec
            PuntoVenta.Label47.Text = creditoc
            ' Clearing the old ID parameter keeps the three UPDATE values in their positional
            ' order.
            cmd.Parameters.Clear()
            cmd.CommandText = "UPDATE t_ventasTEMP SET descliente = ? where caja = ? and id = ?"
            cmd.Parameters.AddWithValue("@descliente", descli)
            cmd.Parameters.AddWithValue("@caja", SERIAL)
            cmd.Parameters.AddWithValue("@id", CStr(ventaid))
            cmd.ExecuteNonQuery()
            calcularventa()
            calcularneto()
            ventalista()

        Else
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            Dim limitec As Decimal
            Dim balancec As Decimal
            Dim creditoc As Decimal
            cmd.Connection = BDEXP
            da = New SqlDataAdapter(cmd)
            cmd.CommandText = "SELECT * from t_clientes where ID = @ID"
            cmd.Parameters.AddWithValue("@ID", strBusca)
            da.Fill(tabla)
            If tabla.Rows.Count = 0 Then
                MsgBox("No se encontro el cliente", vbExclamation)
                Exit Sub
            End If
            PuntoVenta.Label20.Text = tabla.Rows(0)("Nombre").ToString
            PuntoVenta.TextBox1.Text = tabla.Rows(0)("Telefono").ToString
            descli = tabla.Rows(0)("NDescuento").ToString
            PuntoVenta.Label21.Text = descli
            PuntoVenta.Label31.Text = tabla.Rows(0)("ID").ToString
            balancec = Val(tabla.Rows(0)("Balance").ToString)
            limitec = Val(tabla.Rows(0)("LimiteCredito").ToString)
            creditoc = limitec - balancec
            PuntoVenta.Label46.Text = balancec
            PuntoVenta.Label47.Text = creditoc
            cmd.Parameters.Clear()
            cmd.CommandText = "UPDATE t_ventasTEMP SET descliente = @descliente where caja = @caja and id = @id"
            cmd.Parameters.AddWithValue("@descliente", descli)
            cmd.Parameters.AddWithValue("@caja", SERIAL)
            cmd.Parameters.AddWithValue("@id", CStr(ventaid))
            cmd.ExecuteNonQuery()
            calcularventa()
            calcularneto()
            ventalista()
        End If
        ' After a successful lookup the admin form is released and PuntoVenta is re-enabled, shown
        ' and focused so the sale can go on.
        PVAdmin.Dispose()
        PuntoVenta.Enabled = True
        PVAdmin.ListView3.Enabled = False
        PuntoVenta.Panel11.Enabled = False
        PuntoVenta.Panel9.Enabled = False
        PuntoVenta.Enabled = True
        PuntoVenta.Show()
        PuntoVenta.Focus()

        PuntoVenta.TimerCOD.Enabled = True

    End Sub

    ''' <summary>
    ''' Decides whether the register needs a new CorteX shift record. It reads the register's
    ''' current CorteX number from t_maquinas, then looks for a t_cortex row with that number for
    ''' the same register. With no such row it opens the cortex form to start one; otherwise it
    ''' shows PVCargando and starts its timer.
    ''' </summary>
    Sub cutx()
        Dim album As New DataTable
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cmd.Connection = DBACC
            da = New OleDbDataAdapter(cmd)
            ' SERIAL identifies this register in both t_maquinas and t_cortex. If t_maquinas has
            ' no row for it, Rows(0) raises an exception.
            cmd.CommandText = "SELECT CorteX from t_maquinas where Nombre = ?"
            cmd.Parameters.AddWithValue("@Nombre", SERIAL)
            da.Fill(album)
            ' Val turns the stored text into a number, so "7" becomes 7 and an empty value becomes
            ' 0.
            CorteXid = Val(album.Rows(0)("CorteX").ToString)
            ' Clear removes the rows but keeps the table object, so the second Fill reuses it. The
            ' row count below reflects only the t_cortex query.
            album.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT NumCorteX from t_cortex where NumCorteX = ? and Caja = ?"
            cmd.Parameters.AddWithValue("@NumCorteX", CStr(CorteXid))
            cmd.Parameters.AddWithValue("@Caja", SERIAL)
            da.Fill(album)
            ' Zero rows means the number read from t_maquinas has no shift opened for this
            ' register yet.
            If album.Rows.Count = 0 Then
                cortex.Show()
            Else
                PVCargando.Show()
                PVCargando.Timer1.Enabled = True
            End If
        Else
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            cmd.Connection = BDEXP
            da = New SqlDataAdapter(cmd)
            cmd.CommandText = "SELECT CorteX from t_maquinas where Nombre = @Nombre"
            cmd.Parameters.AddWithValue("@Nombre", SERIAL)
            da.Fill(album)
            CorteXid = Val(album.Rows(0)("CorteX").ToString)
            album.Clear()
            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT NumCorteX from t_cortex where NumCorteX = @NumCorteX and Caja = @Caja"
            cmd.Parameters.AddWithValue("@NumCorteX", CStr(CorteXid))
            cmd.Parameters.AddWithValue("@Caja", SERIAL)
            da.Fill(album)
            If album.Rows.Count = 0 Then
                cortex.Show()
            Else
                PVCargando.Show()
                PVCargando.Timer1.Enabled = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Opens a CorteX record: it inserts a t_cortex row with the register, CorteXid, the opening
    ''' cash amount and the current time, then stores CorteXid on the register's t_maquinas row. It
    ''' relies on cutx having set CorteXid first.
    ''' </summary>
    Sub altacortex()
        Dim fondo As Decimal
        ' The opening amount comes from the cortex form. Val gives 500.5 for "500.50" and 0 for
        ' text that is not a number.
        fondo = Val(cortex.TextBox1.Text)
        Try

            If TIPCON = 1 Then
                Dim cmd As New OleDbCommand
                cmd.Connection = DBACC
                cmd.CommandText = " INSERT INTO t_cortex ([Caja],[NumCorteX],[Fondo], [InicioFecha]) Values (?,?,?,?)"
                cmd.Parameters.AddWithValue("@Caja", SERIAL)
                cmd.Parameters.AddWithValue("@NumCorteX", CStr(CorteXid))
                ' The amount and Date.Now are sent as strings, so their text form follows the
                ' current culture's number and date formats.
                cmd.Parameters.AddWithValue("@Fondo", CStr(fondo))
                cmd.Parameters.AddWithValue("@InicioFecha", CStr(Date.Now))
                cmd.ExecuteNonQuery()
                ' Clearing the parameters stops the four INSERT values from being bound ahead of
                ' the two UPDATE values.
                cmd.Parameters.Clear()
                cmd.CommandText = "UPDATE t_maquinas SET CorteX = ? where Nombre = ?"
                cmd.Parameters.AddWithValue("@CorteX", CStr(CorteXid))
                cmd.Parameters.AddWithValue("@Nombre", SERIAL)
                cmd.ExecuteNonQuery()
            Else
                Dim cmd As New SqlCommand
                cmd.Connection = BDEXP
                cmd.CommandText = " INSERT INTO t_cortex ([Caja],[NumCorteX],[Fondo], [InicioFecha]) Values (@Caja,@NumCorteX,@Fondo,@InicioFecha)"
                cmd.Parameters.AddWithValue("@Caja", SERIAL)
                cmd.Parameters.AddWithValue("@NumCorteX", CStr(CorteXid))
                cmd.Parameters.AddWithValue("@Fondo", CStr(fondo))
                cmd.Parameters.AddWithValue("@InicioFecha", CStr(Date.Now))
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                cmd.CommandText = "UPDATE t_maquinas SET CorteX = @CorteX where Nombre = @Nombre"
                cmd.Parameters.AddWithValue("@CorteX", CStr(CorteXid))
                cmd.Parameters.AddWithValue("@Nombre", SERIAL)
                cmd.ExecuteNonQuery()
            End If
        Catch ex As Exception
            ' If either statement fails, the error text, a screen capture and the error form are
            ' raised. An INSERT that already succeeded is not undone when the UPDATE fails.
            ERRCAP = "NO SE PUDO GENERAR CORTE X-------- SUB altacortex"
            capturapantalla()
            EnvioError.Show()
        End Try


        ' These steps run whether or not the database work succeeded, so the cortex form always
        ' closes and PVCargando always starts.
        cortex.Dispose()
        PVCargando.Show()
        PVCargando.Timer1.Enabled = True

    End Sub


    ''' <summary>
    ''' Looks up the product code typed in PuntoVenta.TextBox2 among the active products. A type "4"
    ''' product goes to the Granel form; any other type goes to agregaprod.
    ''' </summary>
    Sub agregaprodtipo()
        Dim serie As String
        Dim activo As String = "0"
        Dim tabla As New DataTable
        Dim tipo As String = ""
        serie = PuntoVenta.TextBox2.Text
        ' Apostrophes are turned into hyphens before the lookup, so "AB'12" is searched as
        ' "AB-12".
        serie = serie.Replace("'", "-")
        If activo = 0 Then

            If TIPCON = 1 Then
                Dim cmd As New OleDbCommand
                Dim da As New OleDbDataAdapter
                cmd.Connection = DBACC
                da = New OleDbDataAdapter(cmd)
                ' Products with activo other than '1' are treated the same as unknown codes.
                cmd.CommandText = "SELECT Tipo from t_productos where codigo = ? and activo = '1'"
                cmd.Parameters.AddWithValue("@codigo", serie)
                da.Fill(tabla)
                ' An unknown or inactive code clears the box and returns focus to it so the next
                ' code can be scanned.
                If tabla.Rows.Count = 0 Then
                    MsgBox("El articulo no se encuentra registrado", vbExclamation)
                    PuntoVenta.TextBox2.Clear()
                    PuntoVenta.TextBox2.Focus()
                    Exit Sub
                Else
                    tipo = tabla.Rows(0)("Tipo").ToString
                    ' Tipo is compared as text, so only exactly "4" matches. That path disables
                    ' PuntoVenta and sets isgranel to "BAR" before Granel opens.
                    If tipo = "4" Then
                        PuntoVenta.Enabled = False
                        isgranel = "BAR"
                        Granel.Show()
                    Else
                        Call agregaprod()
                    End If

                End If

            Else
                Dim cmd As New SqlCommand
                Dim da As New SqlDataAdapter
                cmd.Connection = BDEXP
                da = New SqlDataAdapter(cmd)
                cmd.CommandText = "SELECT Tipo from t_productos where codigo = @codigo and activo = '1'"
                cmd.Parameters.AddWithValue("@codigo", serie)
                da.Fill(tabla)
                If tabla.Rows.Count = 0 Then
                    MsgBox("El articulo no se encuentra registrado", vbExclamation)
                    PuntoVenta.TextBox2.Clear()
                    PuntoVenta.TextBox2.Focus()
                    Exit Sub
                Else
                    tipo = tabla.Rows(0)("Tipo").ToString
                    If tipo = "4" Then
                        PuntoVenta.Enabled = False
                        isgranel = "BAR"
                        Granel.Show()
                    Else
                        Call agregaprod()
                    End If

                End If

            End If

        Else
            CV = ""
            CA = ""
            KG = ""
            GR = ""
            NV = ""
            Dim textotemp As String
            textotemp = PuntoVenta.TextBox2.Text
            If Len(textotemp) = 13 Then
                CV = Mid(textotemp, 1, 1)
                CA = Mid(textotemp, 2, 6)
                KG = Mid(textotemp, 8, 2)
                GR = Mid(textotemp, 10, 3)
                NV = Mid(textotemp, 13, 1)

            Else
                MsgBox("El codigo no es valido", vbInformation)
                Exit Sub
            End If

            If TIPCON = 1 Then
                Dim cmd As New OleDbCommand
                Dim da As New OleDbDataAdapter
                cmd.Connection = DBACC
                da = New OleDbDataAdapter(cmd)
                cmd.CommandText = "SELECT Tipo from t_productos where codigo = ? and activo = '1'"
                cmd.Parameters.AddWithValue("@codigo", CA)
                da.Fill(tabla)
                If tabla.Rows.Count = 0 Then
                    MsgBox("El articulo no se encuentra registrado", vbExclamation)
                    PuntoVenta.TextBox2.Clear()
                    PuntoVenta.TextBox2.Focus()
                    Exit Sub
                Else
                    Call agregaprodX()
                End If
            End If

        End If

    End Sub

End Module
