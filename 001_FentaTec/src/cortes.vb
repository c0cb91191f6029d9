''' <summary>
''' Closes and reports cash-register cuts: an X cut for each numbered session, a Z cut for each
''' sales date, and reprints of stored X cuts. Every query exists twice. When TIPCON is 1 it uses
''' OLE DB with positional ? placeholders; otherwise it uses SqlClient with named parameters. Every
''' query is scoped to this machine through SERIAL. The module-level totals are shared state: each
''' counting routine zeroes them, scans the sales register, then lets the layaway and calcula*venta
''' routines add payment totals before saving or printing. The live X path is fillcortexfin, which
''' loads the open cut and its fund, then conteosx, which counts, saves, advances the machine's cut
''' counter and closes the form.
''' </summary>
Module cortes

    ''' <summary>
    ''' Sum of Neto over cancelled register rows. montocalculado below holds the same sum for rows
    ''' that are not cancelled.
    ''' </summary>
    Public montocalculadoX As Decimal
    ''' <summary>
    ''' Quantity of cancelled items, leaving out type "4" rows. Because this is an Integer, each
    ''' running sum is rounded when it is assigned.
    ''' </summary>
    Public xartucloscan As Integer
    Public montocalculado As Decimal
    ''' <summary>
    ''' Cash kept in the drawer: sale cash minus change, plus layaway payments once a
    ''' conteoXApartados routine runs. It is the cash term of diferencia.
    ''' </summary>
    Public Xefectivo As Decimal
    ''' <summary>
    ''' Payment totals summed from the Tcredito, Cheque, Creditocli, Monedero and Descuentos columns
    ''' of non-cancelled sale detail rows. The calcula*venta routines only add to them.
    ''' </summary>
    Public Xtcredito As Decimal
    Public Xtcheques As Decimal
    Public Xcredito As Decimal
    Public Xmonedero As Decimal
    Public Xdescuentos As Decimal
    ''' <summary>
    ''' Ticket header values, filled from the t_cortex row by calculaXventa or calculaXventaREIMP.
    ''' The Z path never sets them, so they keep whatever an earlier X run left.
    ''' </summary>
    Public xfechain As String
    Public xfechafin As String
    Public xncaja As String
    Public xidcorte As String
    ''' <summary>
    ''' Amount the cashier declared. diferencia compares it with cash plus fund.
    ''' </summary>
    Public montouser As Decimal
    Public diferencia As Decimal
    ''' <summary>
    ''' Opening fund of the cut. It is set only by fillcortexfin, so that call has to run for the
    ''' same CorteXid before conteosx computes diferencia.
    ''' </summary>
    Public xfondouser As Decimal
    ''' <summary>
    ''' Integer count of quantities from non-cancelled, non-type-4 rows. xgranel keeps type "4"
    ''' quantities as Decimal, so fractional amounts survive.
    ''' </summary>
    Public xarticulos As Integer
    Public xgranel As Decimal
    ''' <summary>
    ''' Sum of ComisionCobra from non-cancelled sale detail rows.
    ''' </summary>
    Public xcomision As Decimal

    ''' <summary>
    ''' Loads the open X cut for this machine into the close form and keeps its fund in xfondouser.
    ''' It expects a matching t_cortex row; with none, Rows(0) throws before anything is set.
    ''' </summary>
    Public Sub fillcortexfin()
        Dim dt As New DataTable
        Dim mycmd As OleDb.OleDbCommand
        Dim da As OleDb.OleDbDataAdapter
        Dim myCmd2 As SqlClient.SqlCommand
        Dim da2 As SqlClient.SqlDataAdapter
        ' TIPCON 1 selects the OLE DB connection DBACC; any other value selects the SqlClient
        ' connection BDEXP.
        If TIPCON = 1 Then
            mycmd = New OleDb.OleDbCommand
            da = New OleDb.OleDbDataAdapter
            mycmd.Connection = DBACC
            ' The adapter wraps this same command object, so setting CommandText and parameters
            ' after this line still shapes what Fill runs.
            da = New OleDb.OleDbDataAdapter(mycmd)
            mycmd.CommandText = "SELECT * from t_cortex where Caja = ? and NumCorteX = ?"
            ' OLE DB binds parameters by position and ignores their names, so the AddWithValue
            ' calls must follow the order of the ? marks.
            mycmd.Parameters.AddWithValue("@Caja", SERIAL)
            mycmd.Parameters.AddWithValue("@NumCorteX", CStr(CorteXid))
            da.Fill(dt)
        Else
            myCmd2 = New SqlClient.SqlCommand
            da2 = New SqlClient.SqlDataAdapter
            ' SqlClient binds by name, so here the @ names must match the ones in the text.
            myCmd2.CommandText = "SELECT * from t_cortex where Caja = @Caja and NumCorteX = @NumCorteX"
            myCmd2.Parameters.AddWithValue("@Caja", SERIAL)
            myCmd2.Parameters.AddWithValue("@NumCorteX", CStr(CorteXid))
            myCmd2.Connection = BDEXP
            da2 = New SqlClient.SqlDataAdapter(myCmd2)
            da2.Fill(dt)
        End If
        cortexfin.TextBox1.Text = dt.Rows(0).Item("Caja").ToString
        cortexfin.TextBox2.Text = dt.Rows(0).Item("InicioFecha").ToString
        ' Val reads a leading number and yields 0 for empty or non-numeric text, so a null Fondo
        ' becomes a zero fund.
        xfondouser = Val(dt.Rows(0).Item("Fondo").ToString)
    End Sub
    ''' <summary>
    ''' Saves the counted totals into the current t_cortex row, then advances the machine's cut
    ''' number so the next session starts a new cut. ExecuteNonQuery does not open a connection, so
    ''' DBACC or BDEXP must already be open. conteosx calls this only after the totals and
    ''' diferencia are final.
    ''' </summary>
    Public Sub cortexfin1()
        Dim fechafinal2 As String
        ' Day-only text that CorteXlist1 filters by range. In this custom format each / is
        ' replaced by the current culture's date separator.
        fechafinal2 = Date.Today.ToString("yyyy/MM/dd")
        If TIPCON = 1 Then
            Dim mycmd As New OleDb.OleDbCommand
            mycmd.Connection = DBACC
            mycmd.CommandText = "UPDATE t_cortex SET ConteoEfectivo = ?, ConteoCajero = ?, Diferencia = ?, FinalFecha = ?, FinalFecha2 = ? where Caja = ? AND NumCorteX = ?"
            mycmd.Parameters.AddWithValue("@ConteoEfectivo", CStr(Xefectivo))
            mycmd.Parameters.AddWithValue("@ConteoCajero", CStr(montouser))
            mycmd.Parameters.AddWithValue("@Diferencia", CStr(diferencia))
            ' FinalFecha gets the full current timestamp as culture-formatted text, while
            ' FinalFecha2 keeps only the day.
            mycmd.Parameters.AddWithValue("@FinalFecha", CStr(Date.Now))
            mycmd.Parameters.AddWithValue("@FinalFecha2", fechafinal2)
            mycmd.Parameters.AddWithValue("@Caja", SERIAL)
            mycmd.Parameters.AddWithValue("@NumCorteX", CStr(CorteXid))
            mycmd.ExecuteNonQuery()
        Else
            Dim myCmd2 As New SqlClient.SqlCommand
            myCmd2.Connection = BDEXP
            myCmd2.CommandText = "UPDATE t_cortex SET ConteoEfectivo = @ConteoEfectivo, ConteoCajero = @ConteoCajero, Diferencia = @Diferencia, FinalFecha = @FinalFecha, FinalFecha2 = @FinalFecha2 where Caja = @Caja AND NumCorteX = @NumCorteX"
            myCmd2.Parameters.AddWithValue("@ConteoEfectivo", CStr(Xefectivo))
            myCmd2.Parameters.AddWithValue("@ConteoCajero", CStr(montouser))
            myCmd2.Parameters.AddWithValue("@Diferencia", CStr(diferencia))
            myCmd2.Parameters.AddWithValue("@FinalFecha", CStr(Date.Now))
            myCmd2.Parameters.AddWithValue("@FinalFecha2", fechafinal2)
            myCmd2.Parameters.AddWithValue("@Caja", SERIAL)
            myCmd2.Parameters.AddWithValue("@NumCorteX", CStr(CorteXid))
            myCmd2.ExecuteNonQuery()
        End If
        Dim Cons As Double
        ' Next cut number for this machine: for example, CorteXid 17 writes 18 to
        ' t_maquinas.CorteX. If the totals update above throws, the exception leaves the Sub and
        ' the counter stays unchanged.
        Cons = CorteXid + 1

        If TIPCON = 1 Then
            Dim mycmd As New OleDb.OleDbCommand
            mycmd.Connection = DBACC
            mycmd.CommandText = "UPDATE t_maquinas SET CorteX = ? where Nombre = ?"
            mycmd.Parameters.AddWithValue("@CorteX", CStr(Cons))
            mycmd.Parameters.AddWithValue("@Nombre", SERIAL)
            mycmd.ExecuteNonQuery()
        Else
            Dim myCmd2 As New SqlClient.SqlCommand
            myCmd2.Connection = BDEXP
            myCmd2.CommandText = "UPDATE t_maquinas SET CorteX = @CorteX where Nombre = @Nombre"
            myCmd2.Parameters.AddWithValue("@CorteX", CStr(Cons))
            myCmd2.Parameters.AddWithValue("@Nombre", SERIAL)
            myCmd2.ExecuteNonQuery()
        End If

    End Sub
    ''' <summary>
    ''' Runs the full X close. It resets the shared totals, scans the register rows of the current
    ''' cut and records per-article quantities in t_corteXDetalle. It then adds layaway and payment
    ''' totals, computes diferencia, saves the cut, optionally prints and returns to the main menu.
    ''' Each later stage is wrapped so that a failure shows ErrorWIN and the next stage still runs.
    ''' </summary>
    Public Sub conteosx()
        Dim dt As New DataTable
        Dim da As New DataTable
        Dim estado As String
        Dim tipomov As String
        Dim codigox As String
        Dim canx As Decimal
        Dim can2 As Decimal
        Dim cantfinal As Decimal
        ' Val stops at the first character it cannot read as a number. For example, "1,200" reads
        ' as 1 and "$1,200" reads as 0.
        montouser = Val(cortexfin.TextBox3.Text)
        ' Every total is zeroed first, because the routines called below only add to them.
        montocalculadoX = 0
        xcomision = 0
        montocalculado = 0
        xartucloscan = 0
        Xefectivo = 0
        Xtcredito = 0
        Xtcheques = 0
        Xcredito = 0
        Xmonedero = 0
        Xdescuentos = 0
        diferencia = 0
        xarticulos = 0
        xgranel = 0
        xarticulos = 0
        xgranel = 0
        If TIPCON = 1 Then
            Dim mycmd As New OleDb.OleDbCommand
            Dim da2 As New OleDb.OleDbDataAdapter
            mycmd.Connection = DBACC
            da2 = New OleDb.OleDbDataAdapter(mycmd)
            mycmd.CommandText = "SELECT * from t_ventasREG where caja = ? AND CorteX = ?"
            mycmd.Parameters.AddWithValue("@caja", SERIAL)
            mycmd.Parameters.AddWithValue("@CorteX", CStr(CorteXid))
            da2.Fill(dt)
        Else
            Dim myCmd2 As New SqlClient.SqlCommand
            Dim da2 As New SqlClient.SqlDataAdapter
            myCmd2.CommandText = "SELECT * from t_ventasREG where caja = @caja AND CorteX = @CorteX"
            myCmd2.Parameters.AddWithValue("@caja", SERIAL)
            myCmd2.Parameters.AddWithValue("@CorteX", CStr(CorteXid))
            myCmd2.Connection = BDEXP
            da2 = New SqlClient.SqlDataAdapter(myCmd2)
            da2.Fill(dt)
        End If

        ' Cancelled rows feed only the cancelled sum and the cancelled item count. All other rows
        ' feed the net sum, the quantity counters and the article detail table.
        For Each row As DataRow In dt.Rows
            estado = row("Cancelada").ToString
            tipomov = row("Tipo").ToString
            If estado = "1" Then 'VENTA CANCELADA 
                montocalculadoX = montocalculadoX + Val(row("Neto").ToString)
                ' Type "4" rows stay out of the cancelled item count. In the non-cancelled branch
                ' they go to xgranel instead of xarticulos.
                If tipomov = "4" Then
                Else
                    xartucloscan = xartucloscan + Val(row("Cantidad").ToString)
                End If
            Else
                montocalculado = montocalculado + Val(row("Neto").ToString)

            If tipomov = "4" Then
                xgranel = xgranel + Val(row("Cantidad").ToString)
            Else
                xarticulos = xarticulos + Val(row("Cantidad").ToString)
            End If
            ' Per-article upsert: look for a detail row for this machine, cut and code, then
            ' insert one or add to it.
            codigox = row("codigoart").ToString
            can2 = Val(row("Cantidad").ToString)
            ' Clears rows left by the previous article's lookup, so Rows.Count reflects only this
            ' code.
            da.Clear()
            If TIPCON = 1 Then
                Dim mycmd3 As New OleDb.OleDbCommand
                Dim da3 As New OleDb.OleDbDataAdapter
                mycmd3.Connection = DBACC
                da3 = New OleDb.OleDbDataAdapter(mycmd3)
                mycmd3.CommandText = "SELECT * from t_corteXDetalle where Maquina = ? AND ID = ? AND Codigo = ?"
                mycmd3.Parameters.AddWithValue("@Maquina", SERIAL)
                mycmd3.Parameters.AddWithValue("@ID", CStr(CorteXid))
                mycmd3.Parameters.AddWithValue("@Codigo", codigox)
                da3.Fill(da)
            Else
                Dim myCmd3 As New SqlClient.SqlCommand
                Dim da3 As New SqlClient.SqlDataAdapter
                myCmd3.CommandText = "SELECT * from t_corteXDetalle where Maquina = @Maquina AND ID = @ID AND Codigo = @Codigo"
                myCmd3.Parameters.AddWithValue("@Maquina", SERIAL)
                myCmd3.Parameters.AddWithValue("@ID", CStr(CorteXid))
                myCmd3.Parameters.AddWithValue("@Codigo", codigox)
                myCmd3.Connection = BDEXP
                da3 = New SqlClient.SqlDataAdapter(myCmd3)
                da3.Fill(da)

            End If
            If da.Rows.Count = 0 Then 'NO EXISTE REGISTRO DE ESE ARTICULO PARA EL MISMO CORTEX
                If TIPCON = 1 Then
                    Dim mycmd As New OleDb.OleDbCommand
                    mycmd.Connection = DBACC
                    mycmd.CommandText = " INSERT INTO t_corteXDetalle ([Maquina],[ID],[Cantidad],[Codigo]) Values (?,?,?,?)"
                    mycmd.Parameters.AddWithValue("@Maquina", SERIAL)
                    mycmd.Parameters.AddWithValue("@ID", CStr(CorteXid))
                    mycmd.Parameters.AddWithValue("@Cantidad", CStr(can2))
                    mycmd.Parameters.AddWithValue("@Codigo", codigox)
                    mycmd.ExecuteNonQuery()
                Else
                    Dim myCmd As New SqlClient.SqlCommand
                    myCmd.Connection = BDEXP
                    myCmd.CommandText = " INSERT INTO t_corteXDetalle ([Maquina],[ID],[Cantidad],[Codigo]) Values (@Maquina,@ID,@Cantidad,@Codigo)"
                    myCmd.Parameters.AddWithValue("@Maquina", SERIAL)
                    myCmd.Parameters.AddWithValue("@ID", CStr(CorteXid))
                    myCmd.Parameters.AddWithValue("@Cantidad", CStr(can2))
                    myCmd.Parameters.AddWithValue("@Codigo", codigox)
                    myCmd.ExecuteNonQuery()
                End If
            Else 'EXISTE REGISTRO DE ESE ARTICULO (SE DEBEN SUMAR)
                ' Adds this row's quantity to the stored one: a stored 3 plus this row's 2 writes
                ' 5. Only the first matching row is read, but the UPDATE sets every row that
                ' matches machine, cut and code.
                canx = Val(da.Rows(0).Item("Cantidad").ToString)
                cantfinal = can2 + canx
                If TIPCON = 1 Then
                    Dim mycmd As New OleDb.OleDbCommand
                    mycmd.Connection = DBACC
                    mycmd.CommandText = "UPDATE t_corteXDetalle SET Cantidad = ? where Maquina = ? AND ID = ? AND Codigo = ?"
                    mycmd.Parameters.AddWithValue("@Cantidad", CStr(cantfinal))
                    mycmd.Parameters.AddWithValue("@Maquina", SERIAL)
                    mycmd.Parameters.AddWithValue("@ID", CStr(CorteXid))
                    mycmd.Parameters.AddWithValue("@Codigo", codigox)
                    mycmd.ExecuteNonQuery()
                Else
                    Dim myCmd As New SqlClient.SqlCommand
                    myCmd.Connection = BDEXP
                    myCmd.CommandText = "UPDATE t_corteXDetalle SET Cantidad = @Cantidad where Maquina = @Maquina AND ID = @ID AND Codigo = @Codigo"
                    myCmd.Parameters.AddWithValue("@Cantidad", CStr(cantfinal))
                    myCmd.Parameters.AddWithValue("@Maquina", SERIAL)
                    myCmd.Parameters.AddWithValue("@ID", CStr(CorteXid))
                    myCmd.Parameters.AddWithValue("@Codigo", codigox)
                    myCmd.ExecuteNonQuery()
                End If

            End If
            End If

        Next

        ' Layaway cash and sale cash are both added to Xefectivo. Both must run after the reset
        ' above and before diferencia is computed.
        Try
            conteoXApartados()
        Catch ex As Exception
            ERR2 = "El error se produjo al intentar calcular apartados"
            ERR3 = "Impresion de ticket de corte X"
            Dim error1 As New ErrorWIN
            error1.Show()
        End Try
        Try
            calculaXventa()
        Catch ex As Exception
            ERR2 = "El error se produjo al intentar imprimir el ticket"
            ERR3 = "Impresion de ticket de corte X"
            Dim error1 As New ErrorWIN
            error1.Show()
        End Try
        ' Positive when the declared amount falls short of cash plus fund. For example, cash 1500,
        ' fund 500 and a declared 1950 give 50; a declared 2100 gives -100.
        diferencia = (Xefectivo + xfondouser) - montouser
        Try
            ' Saving runs even if an earlier stage failed, so the stored totals are whatever was
            ' summed before that failure.
            cortexfin1()
        Catch ex As Exception
            ERR2 = "Error Considerable, Puede ser que el consecutivo del corte no se haya actualizado correctamente"
            ERR3 = "Actualizacion de Consecutivo de corte cortefin1"
            Dim error1 As New ErrorWIN
            error1.Show()
        End Try
        ' Printing happens only when a printer name is configured. CheckBox1 sets IMPArtiCUT to 1
        ' or 0 before conteosxCO is called for this cut.
        If imppos <> "" Then
            COidcortePRINT = CorteXid
            If cortexfin.CheckBox1.Checked = False Then
                IMPArtiCUT = 0
            Else : IMPArtiCUT = 1
            End If
            conteosxCO(1)
        End If
        ' The close form is disposed whether or not any stage failed, and cutx runs after the main
        ' menu is visible again.
        cortexfin.Dispose()
        MainMenu.Visible = True
        cutx()
    End Sub
    ''' <summary>
    ''' Adds the payment totals of the current cut's non-cancelled sale details to the shared
    ''' accumulators, then reads the cut header for the ticket. It only adds, so the caller must
    ''' zero the totals first.
    ''' </summary>
    Public Sub calculaXventa()
        Dim estado As String
        Dim dt2 As New DataTable

        If TIPCON = 1 Then
            Dim mycmd As New OleDb.OleDbCommand
            Dim da2 As New OleDb.OleDbDataAdapter
            mycmd.Connection = DBACC
            da2 = New OleDb.OleDbDataAdapter(mycmd)
            mycmd.CommandText = "SELECT * from t_ventasDetalle where caja = ? AND CorteX = ?"
            mycmd.Parameters.AddWithValue("@caja", SERIAL)
            mycmd.Parameters.AddWithValue("@CorteX", CStr(CorteXid))
            da2.Fill(dt2)
        Else
            Dim myCmd4 As New SqlClient.SqlCommand
            Dim da4 As New SqlClient.SqlDataAdapter
            myCmd4.CommandText = "SELECT * from t_ventasDetalle where caja = @caja AND CorteX = @CorteX"
            myCmd4.Parameters.AddWithValue("@caja", SERIAL)
            myCmd4.Parameters.AddWithValue("@CorteX", CStr(CorteXid))
            myCmd4.Connection = BDEXP
            da4 = New SqlClient.SqlDataAdapter(myCmd4)
            da4.Fill(dt2)
        End If

        For Each row As DataRow In dt2.Rows
            estado = row("Cancelada").ToString
            ' Rows whose Cancelada is 1 contribute nothing to any payment total.
            If estado = 1 Then
            Else
                ' Net cash per sale is tendered cash minus change: paying 200 with 35 change adds
                ' 165.
                Xefectivo = Xefectivo + Val(row("Efectivo").ToString) - Val(row("cambio").ToString)
                Xtcredito = Xtcredito + Val(row("Tcredito").ToString)
                Xcredito = Xcredito + Val(row("Creditocli").ToString)
                Xtcheques = Xtcheques + Val(row("Cheque").ToString)
                Xmonedero = Xmonedero + Val(row("Monedero").ToString)
                Xdescuentos = Xdescuentos + Val(row("Descuentos").ToString)
                xcomision = xcomision + Val(row("ComisionCobra").ToString)
            End If
        Next

        ' Clear empties the rows so the same table can hold the header lookup.
        dt2.Clear()
        If TIPCON = 1 Then
            Dim mycmd As New OleDb.OleDbCommand
            Dim da4 As New OleDb.OleDbDataAdapter
            mycmd.Connection = DBACC
            da4 = New OleDb.OleDbDataAdapter(mycmd)
            mycmd.CommandText = "SELECT * from t_cortex where Caja = ? AND NumCorteX = ?"
            mycmd.Parameters.AddWithValue("@Caja", SERIAL)
            mycmd.Parameters.AddWithValue("@NumCorteX", CStr(CorteXid))
            da4.Fill(dt2)
        Else
            Dim myCmd4 As New SqlClient.SqlCommand
            Dim da4 As New SqlClient.SqlDataAdapter
            myCmd4.CommandText = "SELECT * from t_cortex where Caja = @Caja AND NumCorteX = @NumCorteX"
            myCmd4.Parameters.AddWithValue("@Caja", SERIAL)
            myCmd4.Parameters.AddWithValue("@NumCorteX", CStr(CorteXid))
            myCmd4.Connection = BDEXP
            da4 = New SqlClient.SqlDataAdapter(myCmd4)
            da4.Fill(dt2)
        End If

        ' If several header rows match, the last one wins; if none match, the previous header
        ' values stay. xfechafin is the current time because the cut is being closed now.
        xidcorte = CorteXid
        For Each row5 As DataRow In dt2.Rows
            xfechain = row5("InicioFecha").ToString
            xfechafin = Date.Now
            xncaja = row5("Caja").ToString
        Next
    End Sub
    ''' <summary>
    ''' Sends cortexfin's PrintDocument1 to the configured printer as one copy. Any error only shows
    ''' its message.
    ''' </summary>
    Public Sub imprimircortex()
        Try
            cortexfin.PrintDocument1.PrinterSettings.PrinterName = imppos
            cortexfin.PrintDocument1.PrinterSettings.Copies = 1
            cortexfin.PrintDocument1.Print()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Prints CorteXlist's document and clears both selection boxes only after a successful print,
    ''' so a failed print keeps the chosen cut for another try.
    ''' </summary>
    Public Sub imprimircortexREIMP()
        Try
            CorteXlist.PrintDocument1.PrinterSettings.PrinterName = imppos
            CorteXlist.PrintDocument1.PrinterSettings.Copies = 1
            CorteXlist.PrintDocument1.Print()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        CorteXlist.TextBox1.Clear()
        CorteXlist.TextBox2.Clear()
    End Sub

     ''' <summary>
     ''' Builds the Z cut for the date in cortez.TextBox2 from c_ventasREG. With no sales it only
     ''' shows a message and leaves the forms open. Otherwise it rebuilds t_corteZDetalle for this
     ''' machine, sums the totals, prints and returns to the main menu.
     ''' </summary>
     Public Sub conteosz()
        Dim dt As New DataTable
        Dim da As New DataTable
        Dim estado As String
        Dim tipomov As String
        Dim codigoz As String
        Dim canz As Decimal
        Dim can2 As Decimal
        Dim cantfinal As Decimal
        ' montouser is zero here because this path reads no declared amount.
        montouser = 0
        montocalculadoX = 0
        xcomision = 0
        montocalculado = 0
        xartucloscan = 0
        Xefectivo = 0
        Xtcredito = 0
        Xtcheques = 0
        Xcredito = 0
        Xmonedero = 0
        Xdescuentos = 0
        diferencia = 0
        xarticulos = 0
        xgranel = 0
        xarticulos = 0
        xgranel = 0
        If TIPCON = 1 Then
            Dim mycmd As New OleDb.OleDbCommand
            Dim da2 As New OleDb.OleDbDataAdapter
            mycmd.Connection = DBACC
            da2 = New OleDb.OleDbDataAdapter(mycmd)
            ' Fechaventa is compared with the text from TextBox2 exactly as typed, so rows match
            ' only when that text equals the stored value.
            mycmd.CommandText = "SELECT * from c_ventasREG where caja = ? AND Fechaventa = ?"
            mycmd.Parameters.AddWithValue("@caja", SERIAL)
            mycmd.Parameters.AddWithValue("@Fechaventa", cortez.TextBox2.Text)
            da2.Fill(dt)
        Else
            Dim myCmd2 As New SqlClient.SqlCommand
            Dim da2 As New SqlClient.SqlDataAdapter
            myCmd2.CommandText = "SELECT * from c_ventasREG where caja = @caja AND Fechaventa = @Fechaventa"
            myCmd2.Parameters.AddWithValue("@caja", SERIAL)
            myCmd2.Parameters.AddWithValue("@Fechaventa", cortez.TextBox2.Text)
            myCmd2.Connection = BDEXP
            da2 = New SqlClient.SqlDataAdapter(myCmd2)
            da2.Fill(dt)
        End If

        If dt.Rows.Count = 0 Then
            MsgBox("No existen ventas que imprimir.", vbInformation)
        ELSE
            'LIMPIAR TABLA TEMPORAL
            Try
                ' The per-article table is emptied for this machine before counting, so it holds
                ' only this run. If that delete fails, the whole Z cut is abandoned.
                If TIPCON = 1 Then
                    Dim mycmd As New OleDb.OleDbCommand
                    mycmd.Connection = DBACC
                    mycmd.CommandText = "DELETE from t_corteZDetalle where Maquina = ?"
                    mycmd.Parameters.AddWithValue("@Maquina", SERIAL)
                    mycmd.ExecuteNonQuery()
                Else
                    Dim myCmd As New SqlClient.SqlCommand
                    myCmd.Connection = BDEXP
                    myCmd.CommandText = "DELETE from t_corteZDetalle where Maquina = @Maquina"
                    myCmd.Parameters.AddWithValue("@Maquina", SERIAL)
                    myCmd.ExecuteNonQuery()
                End If

            Catch ex As Exception
                MsgBox("Error al limpiar la base de datos.", vbInformation)
                Exit Sub
            End Try
            'FIN

            For Each row As DataRow In dt.Rows
                estado = row("Cancelada").ToString
                tipomov = row("Tipo").ToString
                If estado = "1" Then 'VENTA CANCELADA 
                    montocalculadoX = montocalculadoX + Val(row("Neto").ToString)
                    If tipomov = "4" Then
                    Else
                        xartucloscan = xartucloscan + Val(row("Cantidad").ToString)
                    End If
                Else
                    montocalculado = montocalculado + Val(row("Neto").ToString)

                If tipomov = "4" Then
                    xgranel = xgranel + Val(row("Cantidad").ToString)
                Else
                    xarticulos = xarticulos + Val(row("Cantidad").ToString)
                End If
                codigoz = row("codigoart").ToString
                can2 = Val(row("Cantidad").ToString)
                da.Clear()
                If TIPCON = 1 Then
                    Dim mycmd3 As New OleDb.OleDbCommand
                    Dim da3 As New OleDb.OleDbDataAdapter
                    mycmd3.Connection = DBACC
                    da3 = New OleDb.OleDbDataAdapter(mycmd3)
                    ' Matched on machine and code only. The table was emptied above for this
                    ' machine, and the ID written on insert plays no part in the match.
                    mycmd3.CommandText = "SELECT * from t_corteZDetalle where Maquina = ? AND Codigo = ?"
                    mycmd3.Parameters.AddWithValue("@Maquina", SERIAL)
                    mycmd3.Parameters.AddWithValue("@Codigo", codigoz)
                    da3.Fill(da)
                Else
                    Dim myCmd3 As New SqlClient.SqlCommand
                    Dim da3 As New SqlClient.SqlDataAdapter
                    myCmd3.CommandText = "SELECT * from t_corteZDetalle where Maquina = @Maquina AND Codigo = @Codigo"
                    myCmd3.Parameters.AddWithValue("@Maquina", SERIAL)
                    myCmd3.Parameters.AddWithValue("@Codigo", codigoz)
                    myCmd3.Connection = BDEXP
                    da3 = New SqlClient.SqlDataAdapter(myCmd3)
                    da3.Fill(da)

                End If
                If da.Rows.Count = 0 Then 'NO EXISTE REGISTRO DE ESE ARTICULO PARA EL MISMO CORTEZ
                    If TIPCON = 1 Then
                        Dim mycmd As New OleDb.OleDbCommand
                        mycmd.Connection = DBACC
                        mycmd.CommandText = " INSERT INTO t_corteZDetalle ([Maquina],[ID],[Cantidad],[Codigo]) Values (?,?,?,?)"
                        mycmd.Parameters.AddWithValue("@Maquina", SERIAL)
                        ' New rows are tagged with the current X cut number.
                        mycmd.Parameters.AddWithValue("@ID", CStr(CorteXid))
                        mycmd.Parameters.AddWithValue("@Cantidad", CStr(can2))
                        mycmd.Parameters.AddWithValue("@Codigo", codigoz)
                        mycmd.ExecuteNonQuery()
                    Else
                        Dim myCmd As New SqlClient.SqlCommand
                        myCmd.Connection = BDEXP
                        myCmd.CommandText = " INSERT INTO t_corteZDetalle ([Maquina],[ID],[Cantidad],[Codigo]) Values (@Maquina,@ID,@Cantidad,@Codigo)"
                        myCmd.Parameters.AddWithValue("@Maquina", SERIAL)
                        myCmd.Parameters.AddWithValue("@ID", CStr(CorteXid))
                        myCmd.Parameters.AddWithValue("@Cantidad", CStr(can2))
                        myCmd.Parameters.AddWithValue("@Codigo", codigoz)
                        myCmd.ExecuteNonQuery()
                    End If


                Else 'EXISTE REGISTRO DE ESE ARTICULO (SE DEBEN SUMAR)
                    canz = Val(da.Rows(0).Item("Cantidad").ToString)
                    ' Same accumulation as the X detail: a stored 4 plus this row's 1 writes 5.
                    cantfinal = can2 + canz
                    If TIPCON = 1 Then
                        Dim mycmd As New OleDb.OleDbCommand
                        mycmd.Connection = DBACC
                        mycmd.CommandText = "UPDATE t_corteZDetalle SET Cantidad = ? where Maquina = ? AND Codigo = ?"
                        mycmd.Parameters.AddWithValue("@Cantidad", CStr(cantfinal))
                        mycmd.Parameters.AddWithValue("@Maquina", SERIAL)
                        mycmd.Parameters.AddWithValue("@Codigo", codigoz)
                        mycmd.ExecuteNonQuery()
                    Else
                        Dim myCmd As New SqlClient.SqlCommand
                        myCmd.Connection = BDEXP
                        myCmd.CommandText = "UPDATE t_corteZDetalle SET Cantidad = @Cantidad where Maquina = @Maquina AND Codigo = @Codigo"
                        myCmd.Parameters.AddWithValue("@Cantidad", CStr(cantfinal))
                        myCmd.Parameters.AddWithValue("@Maquina", SERIAL)
                        myCmd.Parameters.AddWithValue("@Codigo", codigoz)
                        myCmd.ExecuteNonQuery()
                    End If

                End If
                End If

            Next
            ' Totals and printing share one Try, so a calculation failure skips printing. The
            ' forms are disposed and the menu shown either way.
            Try
                calculaZventa()
                imprimircortez()
            Catch ex As Exception
                ERR2 = "El error se produjo al intentar imprimir el ticket"
                ERR3 = "Impresion de ticket de corte Z"
                Dim error1 As New ErrorWIN
                error1.Show()
            End Try
            cortez.Dispose()
            PuntoVenta.Dispose()
            MainMenu.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same payment accumulation as calculaXventa, but filtered by the sale date text from cortez
    ''' and without loading any cut header. It only adds, relying on conteosz to zero the totals.
    ''' </summary>
    Public Sub calculaZventa()
        Dim estado As String
        Dim dt2 As New DataTable

        If TIPCON = 1 Then
            Dim mycmd As New OleDb.OleDbCommand
            Dim da2 As New OleDb.OleDbDataAdapter
            mycmd.Connection = DBACC
            da2 = New OleDb.OleDbDataAdapter(mycmd)
            mycmd.CommandText = "SELECT * from t_ventasDetalle where caja = ? AND Fechaventa = ?"
            mycmd.Parameters.AddWithValue("@caja", SERIAL)
            mycmd.Parameters.AddWithValue("@Fechaventa", cortez.TextBox2.Text)
            da2.Fill(dt2)
        Else
            Dim myCmd4 As New SqlClient.SqlCommand
            Dim da4 As New SqlClient.SqlDataAdapter
            myCmd4.CommandText = "SELECT * from t_ventasDetalle where caja = @caja AND Fechaventa = @Fechaventa"
            myCmd4.Parameters.AddWithValue("@caja", SERIAL)
            myCmd4.Parameters.AddWithValue("@Fechaventa", cortez.TextBox2.Text)
            myCmd4.Connection = BDEXP
            da4 = New SqlClient.SqlDataAdapter(myCmd4)
            da4.Fill(dt2)
        End If

        For Each row As DataRow In dt2.Rows
            estado = row("Cancelada").ToString
            If estado = 1 Then
            Else
                Xefectivo = Xefectivo + Val(row("Efectivo").ToString) - Val(row("cambio").ToString)
                Xtcredito = Xtcredito + Val(row("Tcredito").ToString)
                Xcredito = Xcredito + Val(row("Creditocli").ToString)
                Xtcheques = Xtcheques + Val(row("Cheque").ToString)
                Xmonedero = Xmonedero + Val(row("Monedero").ToString)
                Xdescuentos = Xdescuentos + Val(row("Descuentos").ToString)
                xcomision = xcomision + Val(row("ComisionCobra").ToString)

            End If
        Next
    End Sub
    ''' <summary>
    ''' Sends cortez's PrintDocument1 to the configured printer as one copy. Errors only show their
    ''' message.
    ''' </summary>
    Public Sub imprimircortez()
        Try
            cortez.PrintDocument1.PrinterSettings.PrinterName = imppos
            cortez.PrintDocument1.PrinterSettings.Copies = 1
            cortez.PrintDocument1.Print()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#Region "// COMANDOS DE REIMPRESION DE TICKETS <> CORTES X"
    ''' <summary>
    ''' Number of the stored X cut chosen for reprint, kept as the text from CorteXlist.TextBox1.
    ''' Every REIMP query uses it in place of CorteXid.
    ''' </summary>
    Public IDCorteXReimp As String = ""

    ''' <summary>
    ''' Recomputes an already closed X cut from its stored rows and prints it. Unlike conteosx it
    ''' writes nothing: no article detail, no t_cortex update and no counter change.
    ''' </summary>
    Public Sub conteosxREIMP()
        Dim dt As New DataTable
        Dim da As New DataTable
        Dim estado As String
        Dim tipomov As String
        ' An empty selection stops here before any shared total is touched.
        If CorteXlist.TextBox1.Text = "" Then
            MsgBox("Selecciona un registro...", vbExclamation)
            Exit Sub
        Else
            IDCorteXReimp = CorteXlist.TextBox1.Text
        End If
        ' The declared amount comes from the list's second box. diferencia is not recomputed in
        ' this path and keeps the zero set below.
        montouser = FormatCurrency(CorteXlist.TextBox2.Text)
        xcomision = 0
        montocalculadoX = 0
        montocalculado = 0
        xartucloscan = 0
        Xefectivo = 0
        Xtcredito = 0
        Xtcheques = 0
        Xcredito = 0
        Xmonedero = 0
        Xdescuentos = 0
        diferencia = 0
        xarticulos = 0
        xgranel = 0
        xarticulos = 0
        xgranel = 0
        If TIPCON = 1 Then
            Dim mycmd As New OleDb.OleDbCommand
            Dim da2 As New OleDb.OleDbDataAdapter
            mycmd.Connection = DBACC
            da2 = New OleDb.OleDbDataAdapter(mycmd)
            mycmd.CommandText = "SELECT * from t_ventasREG where caja = ? AND CorteX = ?"
            mycmd.Parameters.AddWithValue("@caja", SERIAL)
            mycmd.Parameters.AddWithValue("@CorteX", IDCorteXReimp)
            da2.Fill(dt)
        Else
            Dim myCmd2 As New SqlClient.SqlCommand
            Dim da2 As New SqlClient.SqlDataAdapter
            myCmd2.CommandText = "SELECT * from t_ventasREG where caja = @caja AND CorteX = @CorteX"
            myCmd2.Parameters.AddWithValue("@caja", SERIAL)
            myCmd2.Parameters.AddWithValue("@CorteX", IDCorteXReimp)
            myCmd2.Connection = BDEXP
            da2 = New SqlClient.SqlDataAdapter(myCmd2)
            da2.Fill(dt)
        End If

        ' Same classification as conteosx: cancelled rows feed the cancelled sum and count, and
        ' the rest feed the net sum and quantity counters.
        For Each row As DataRow In dt.Rows
            estado = row("Cancelada").ToString
            tipomov = row("Tipo").ToString
            If estado = "1" Then 'VENTA CANCELADA 
                montocalculadoX = montocalculadoX + Val(row("Neto").ToString)
                If tipomov = "4" Then
                Else
                    xartucloscan = xartucloscan + Val(row("Cantidad").ToString)
                End If
            Else
                montocalculado = montocalculado + Val(row("Neto").ToString)

            If tipomov = "4" Then
                xgranel = xgranel + Val(row("Cantidad").ToString)
            Else
                xarticulos = xarticulos + Val(row("Cantidad").ToString)
            End If
            End If
        Next
        Try
            conteoXApartadosREIMP()
        Catch ex As Exception
            ERR2 = "El error se produjo al intentar calcular apartados"
            ERR3 = "Impresion de ticket de corte X"
            Dim error1 As New ErrorWIN
            error1.Show()
        End Try
        ' Calculation and printing share one Try. On failure the error text and a screen capture
        ' are prepared, EnvioError is shown instead of ErrorWIN, and the routine exits.
        Try
            calculaXventaREIMP()
            imprimircortexREIMP()
        Catch ex As Exception
            ERR2 = "El error se produjo al intentar imprimir el ticket"
            ERR3 = "Impresion de ticket de corte X"
            ERRCAP = ERR3 & vbCrLf & ex.Message
            capturapantalla()
            EnvioError.Show()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Adds the payment totals of the selected stored cut and loads its header. Unlike the live
    ''' path, xfechafin comes from the stored FinalFecha, not the current time.
    ''' </summary>
    Public Sub calculaXventaREIMP()
        Dim estado As String
        Dim dt2 As New DataTable

        If TIPCON = 1 Then
            Dim mycmd As New OleDb.OleDbCommand
            Dim da2 As New OleDb.OleDbDataAdapter
            mycmd.Connection = DBACC
            da2 = New OleDb.OleDbDataAdapter(mycmd)
            mycmd.CommandText = "SELECT * from t_ventasDetalle where caja = ? AND CorteX = ?"
            mycmd.Parameters.AddWithValue("@caja", SERIAL)
            mycmd.Parameters.AddWithValue("@CorteX", IDCorteXReimp)
            da2.Fill(dt2)
        Else
            Dim myCmd4 As New SqlClient.SqlCommand
            Dim da4 As New SqlClient.SqlDataAdapter
            myCmd4.CommandText = "SELECT * from t_ventasDetalle where caja = @caja AND CorteX = @CorteX"
            myCmd4.Parameters.AddWithValue("@caja", SERIAL)
            myCmd4.Parameters.AddWithValue("@CorteX", IDCorteXReimp)
            myCmd4.Connection = BDEXP
            da4 = New SqlClient.SqlDataAdapter(myCmd4)
            da4.Fill(dt2)
        End If

        For Each row As DataRow In dt2.Rows
            estado = row("Cancelada").ToString
            If estado = 1 Then
            Else
                Xefectivo = Xefectivo + Val(row("Efectivo").ToString) - Val(row("cambio").ToString)
                Xtcredito = Xtcredito + Val(row("Tcredito").ToString)
                Xcredito = Xcredito + Val(row("Creditocli").ToString)
                Xtcheques = Xtcheques + Val(row("Cheque").ToString)
                Xmonedero = Xmonedero + Val(row("Monedero").ToString)
                Xdescuentos = Xdescuentos + Val(row("Descuentos").ToString)
                xcomision = xcomision + Val(row("ComisionCobra").ToString)

            End If
        Next

        dt2.Clear()
        If TIPCON = 1 Then
            Dim mycmd As New OleDb.OleDbCommand
            Dim da4 As New OleDb.OleDbDataAdapter
            mycmd.Connection = DBACC
            da4 = New OleDb.OleDbDataAdapter(mycmd)
            mycmd.CommandText = "SELECT * from t_cortex where Caja = ? AND NumCorteX = ?"
            mycmd.Parameters.AddWithValue("@Caja", SERIAL)
            mycmd.Parameters.AddWithValue("@NumCorteX", IDCorteXReimp)
            da4.Fill(dt2)
        Else
            Dim myCmd4 As New SqlClient.SqlCommand
            Dim da4 As New SqlClient.SqlDataAdapter
            myCmd4.CommandText = "SELECT * from t_cortex where Caja = @Caja AND NumCorteX = @NumCorteX"
            myCmd4.Parameters.AddWithValue("@Caja", SERIAL)
            myCmd4.Parameters.AddWithValue("@NumCorteX", IDCorteXReimp)
            myCmd4.Connection = BDEXP
            da4 = New SqlClient.SqlDataAdapter(myCmd4)
            da4.Fill(dt2)
        End If

        xidcorte = IDCorteXReimp
        For Each row5 As DataRow In dt2.Rows
            xfechain = row5("InicioFecha").ToString
            xfechafin = row5("FinalFecha").ToString
            xncaja = row5("Caja").ToString
        Next
    End Sub
    ''' <summary>
    ''' Fills CorteXlist's list with this machine's X cuts whose FinalFecha2 lies between the two
    ''' picker values, newest first, then calls showCorteXlist. The bounds are the pickers' Text,
    ''' compared against the stored day text.
    ''' </summary>
    Public Sub CorteXlist1()
        Dim dt As New DataTable
        Dim escala As Integer

        Dim X1 As String = ""
        Dim X2 As String = ""
        X2 = CorteXlist.DateTimePicker2.Text
        X1 = CorteXlist.DateTimePicker1.Text

        If TIPCON = 1 Then
            Dim mycmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            mycmd.CommandText = "SELECT * from t_cortex where Caja = ? AND FinalFecha2 >= ? AND FinalFecha2 <= ? ORDER BY FinalFecha2 DESC"
            mycmd.Parameters.AddWithValue("@Caja", SERIAL)
            mycmd.Parameters.AddWithValue("@Desde", X1)
            mycmd.Parameters.AddWithValue("@Hasta", X2)
            mycmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(mycmd)
            da.Fill(dt)
        Else
            Dim myCmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            myCmd.CommandText = "SELECT * from t_cortex where Caja = @Caja AND FinalFecha2 >= @Desde AND FinalFecha2 <= @Hasta ORDER BY FinalFecha2 DESC"
            myCmd.Parameters.AddWithValue("@Caja", SERIAL)
            myCmd.Parameters.AddWithValue("@Desde", X1)
            myCmd.Parameters.AddWithValue("@Hasta", X2)
            myCmd.Connection = BDEXP
            da = New SqlClient.SqlDataAdapter(myCmd)
            da.Fill(dt)
        End If

        ' List height is the form height less one and a half group-box heights: a form 600 high
        ' with a box 80 high gives 480.
        CorteXlist.ListView1.Height = CorteXlist.Height - (CorteXlist.GroupBox1.Height * 1.5)
        ' ListView.Clear removes the columns as well as the items, so the headers are rebuilt on
        ' every call.
        CorteXlist.ListView1.Clear()
        Dim ch1 As New ColumnHeader
        Dim ch2 As New ColumnHeader
        Dim ch3 As New ColumnHeader
        Dim ch4 As New ColumnHeader
        Dim ch5 As New ColumnHeader
        Dim ch6 As New ColumnHeader
        Dim ch7 As New ColumnHeader

        ' Column widths are fractions of the form width and are rounded when assigned. For
        ' example, a width of 1400 gives NumID 100, Fondo about 122 and each date column about
        ' 311.
        escala = CorteXlist.Width
        ch1.Text = "NumID"
        ch1.Width = (escala / 14)
        ch2.Text = "Fondo"
        ch2.Width = (escala / 11.5)
        ch3.Text = "Conteo Efectivo"
        ch3.Width = (escala / 8)
        ch4.Text = "ConteoCajero"
        ch4.Width = (escala / 8)
        ch5.Text = "Diferencia"
        ch5.Width = (escala / 8)
        ch6.Text = "Fecha de Inicio"
        ch6.Width = (escala / 4.5)
        ch7.Text = "Fecha Final"
        ch7.Width = (escala / 4.5)

        CorteXlist.ListView1.Columns.Clear()
        CorteXlist.ListView1.Columns.Add(ch1)
        CorteXlist.ListView1.Columns.Add(ch2)
        CorteXlist.ListView1.Columns.Add(ch3)
        CorteXlist.ListView1.Columns.Add(ch4)
        CorteXlist.ListView1.Columns.Add(ch5)
        CorteXlist.ListView1.Columns.Add(ch6)
        CorteXlist.ListView1.Columns.Add(ch7)
        CorteXlist.ListView1.View = View.Details
        CorteXlist.ListView1.Items.Clear()

        For Each row As DataRow In dt.Rows
            ' One row per cut. Money columns go through FormatCurrency for display, while
            ' NumCorteX and both dates are shown as stored.
            CorteXlist.ListView1.Items.Add(New ListViewItem(New String() {row("NumCorteX").ToString, FormatCurrency(row("Fondo").ToString), FormatCurrency(row("ConteoEfectivo").ToString), FormatCurrency(row("ConteoCajero").ToString), FormatCurrency(row("Diferencia").ToString), row("InicioFecha").ToString, row("FinalFecha").ToString}))
        Next
        showCorteXlist()
    End Sub
    ''' <summary>
    ''' Sums the Abono of non-cancelled layaway payments with MontoSeparado 0 for the selected
    ''' stored cut. It keeps that sum in XApartadosEfectivo and adds it to Xefectivo.
    ''' </summary>
    Public Sub conteoXApartadosREIMP()
        Dim dt4 As New DataTable
        If TIPCON = 1 Then
            Dim mycmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            mycmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(mycmd)
            mycmd.CommandText = "SELECT * from t_apartadosAbonos where caja = ? AND CorteX = ? AND MontoSeparado = 0 AND Cancelada = '0'"
            mycmd.Parameters.AddWithValue("@caja", SERIAL)
            mycmd.Parameters.AddWithValue("@CorteX", IDCorteXReimp)
            da.Fill(dt4)
        Else
            Dim myCmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            myCmd.CommandText = "SELECT * from t_apartadosAbonos where caja = @caja AND CorteX = @CorteX AND MontoSeparado = 0 AND Cancelada = '0'"
            myCmd.Parameters.AddWithValue("@caja", SERIAL)
            myCmd.Parameters.AddWithValue("@CorteX", IDCorteXReimp)
            myCmd.Connection = BDEXP
            da = New SqlClient.SqlDataAdapter(myCmd)
            da.Fill(dt4)
        End If
        ' Reset here so an earlier sum is not carried over; Xefectivo, by contrast, is only added
        ' to and must be zeroed by the caller.
        XApartadosEfectivo = 0
        For Each row As DataRow In dt4.Rows
            XApartadosEfectivo = XApartadosEfectivo + Val(row("Abono").ToString)
        Next
        Xefectivo = Xefectivo + XApartadosEfectivo
    End Sub
    ''' <summary>
    ''' Layaway cash of the most recently counted cut, set by both conteoXApartados routines.
    ''' </summary>
    Public XApartadosEfectivo As Decimal
    ''' <summary>
    ''' Same as conteoXApartadosREIMP, but for the open cut CorteXid; conteosx calls it before
    ''' calculaXventa.
    ''' </summary>
    Public Sub conteoXApartados()
        Dim dt4 As New DataTable
        If TIPCON = 1 Then
            Dim mycmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            mycmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(mycmd)
            mycmd.CommandText = "SELECT * from t_apartadosAbonos where caja = ? AND CorteX = ? AND MontoSeparado = 0 AND Cancelada = '0'"
            mycmd.Parameters.AddWithValue("@caja", SERIAL)
            mycmd.Parameters.AddWithValue("@CorteX", CStr(CorteXid))
            da.Fill(dt4)
        Else
            Dim myCmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            myCmd.CommandText = "SELECT * from t_apartadosAbonos where caja = @caja AND CorteX = @CorteX AND MontoSeparado = 0 AND Cancelada = '0'"
            myCmd.Parameters.AddWithValue("@caja", SERIAL)
            myCmd.Parameters.AddWithValue("@CorteX", CStr(CorteXid))
            myCmd.Connection = BDEXP
            da = New SqlClient.SqlDataAdapter(myCmd)
            da.Fill(dt4)
        End If
        XApartadosEfectivo = 0
        For Each row As DataRow In dt4.Rows
            XApartadosEfectivo = XApartadosEfectivo + Val(row("Abono").ToString)
        Next
        Xefectivo = Xefectivo + XApartadosEfectivo
    End Sub

    ''' <summary>
    ''' Returns the sum of non-cancelled layaway payments with MontoSeparado 1 for the given cut:
    ''' payments of 100 and 250 return 350. Unlike the conteoXApartados routines it changes no
    ''' shared total, so these amounts never reach Xefectivo.
    ''' </summary>
    Public Function Monto_Abonos_CorteX(ByVal IDCorte As String) As Decimal
        Dim dt As New DataTable
        Monto_Abonos_CorteX = 0
        If TIPCON = 1 Then
            Dim mycmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            mycmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(mycmd)
            mycmd.CommandText = "SELECT * from t_apartadosAbonos where caja = ? AND CorteX = ? AND MontoSeparado = 1 AND Cancelada = '0'"
            mycmd.Parameters.AddWithValue("@caja", SERIAL)
            ' Concatenating with an empty string turns a Nothing argument into an empty string
            ' parameter rather than a null one.
            mycmd.Parameters.AddWithValue("@CorteX", "" & IDCorte)
            da.Fill(dt)
        Else
            Dim myCmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            myCmd.CommandText = "SELECT * from t_apartadosAbonos where caja = @caja AND CorteX = @CorteX AND MontoSeparado = 1 AND Cancelada = '0'"
            myCmd.Parameters.AddWithValue("@caja", SERIAL)
            myCmd.Parameters.AddWithValue("@CorteX", "" & IDCorte)
            myCmd.Connection = BDEXP
            da = New SqlClient.SqlDataAdapter(myCmd)
            da.Fill(dt)
        End If
        Monto_Abonos_CorteX = 0
        For Each row As DataRow In dt.Rows
            Monto_Abonos_CorteX = Monto_Abonos_CorteX + Val(row("Abono").ToString)
        Next
        Return Monto_Abonos_CorteX
    End Function
    ''' <summary>
    ''' Recomputes the totals of the selected stored cut the same way conteosxREIMP does, but does
    ''' not print. The results stay in the shared totals for whatever reads them next.
    ''' </summary>
    Public Sub ConteosXIMP()
        Dim dt As New DataTable
        Dim da As New DataTable
        Dim estado As String
        Dim tipomov As String
        If CorteXlist.TextBox1.Text = "" Then
            MsgBox("Selecciona un registro...", vbExclamation)
            Exit Sub
        Else
            IDCorteXReimp = CorteXlist.TextBox1.Text
        End If
        montouser = FormatCurrency(CorteXlist.TextBox2.Text)
        xcomision = 0
        montocalculadoX = 0
        montocalculado = 0
        xartucloscan = 0
        Xefectivo = 0
        Xtcredito = 0
        Xtcheques = 0
        Xcredito = 0
        Xmonedero = 0
        Xdescuentos = 0
        diferencia = 0
        xarticulos = 0
        xgranel = 0
        xarticulos = 0
        xgranel = 0
        If TIPCON = 1 Then
            Dim mycmd As New OleDb.OleDbCommand
            Dim da2 As New OleDb.OleDbDataAdapter
            mycmd.Connection = DBACC
            da2 = New OleDb.OleDbDataAdapter(mycmd)
            mycmd.CommandText = "SELECT * from t_ventasREG where caja = ? AND CorteX = ?"
            mycmd.Parameters.AddWithValue("@caja", SERIAL)
            mycmd.Parameters.AddWithValue("@CorteX", IDCorteXReimp)
            da2.Fill(dt)
        Else
            Dim myCmd2 As New SqlClient.SqlCommand
            Dim da2 As New SqlClient.SqlDataAdapter
            myCmd2.CommandText = "SELECT * from t_ventasREG where caja = @caja AND CorteX = @CorteX"
            myCmd2.Parameters.AddWithValue("@caja", SERIAL)
            myCmd2.Parameters.AddWithValue("@CorteX", IDCorteXReimp)
            myCmd2.Connection = BDEXP
            da2 = New SqlClient.SqlDataAdapter(myCmd2)
            da2.Fill(dt)
        End If

        ' As in the other counting routines, the quantity counters are updated only for rows that
        ' are not cancelled.
        For Each row As DataRow In dt.Rows
            estado = row("Cancelada").ToString
            tipomov = row("Tipo").ToString
            If estado = "1" Then 'VENTA CANCELADA 
                montocalculadoX = montocalculadoX + Val(row("Neto").ToString)
                If tipomov = "4" Then
                Else
                    xartucloscan = xartucloscan + Val(row("Cantidad").ToString)
                End If
            Else
                montocalculado = montocalculado + Val(row("Neto").ToString)

                If tipomov = "4" Then
                    xgranel = xgranel + Val(row("Cantidad").ToString)
                Else
                    xarticulos = xarticulos + Val(row("Cantidad").ToString)
                End If
            End If
        Next
        Try
            conteoXApartadosREIMP()
        Catch ex As Exception
            ERR2 = "El error se produjo al intentar calcular apartados"
            ERR3 = "Impresion de ticket de corte X"
            Dim error1 As New ErrorWIN
            error1.Show()
        End Try
        Try
            calculaXventaREIMP()
        Catch ex2 As Exception
            ERR2 = "El error se produjo al intentar imprimir el ticket"
            ERR3 = "Impresion de ticket de corte X"
            ERRCAP = ERR3 & vbCrLf & ex2.Message
            capturapantalla()
            EnvioError.Show()
            Exit Sub
        End Try
    End Sub
#End Region
End Module
