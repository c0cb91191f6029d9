' Lists invoiced sales in a date range and loads one invoice into the edit form with its line
' items, client list, column layout and lock state. facturaslist fills the list form's grid.
' facturafill reads the id typed in the list form, fills facturasalta from the matching
' t_ventasdetalle rows and rebuilds that invoice's temporary line items by deleting and then
' copying them. artfillfact looks up a product code on the edit form. Every query routine branches
' on TIPCON: 1 runs the SQL through OleDb with positional ? parameters on DBACC, any other value
' runs matching SQL through SqlClient with named parameters on BDEXP. The shared factid, set by
' facturafill, is the key that factdelettempID and passarttempfact act on.
Partial Module MODfacturas
    Public Sub facturaslist()
        Dim MV As Integer
        Dim ESTADO, PAG, PRECIO, FechaInicio, FechaFinal As String
        Dim Columna1, Columna2, Columna3, Columna5, Columna7, Columna8, Columna4, Columna6, Columna9, Columna10 As ColumnHeader
        Dim MYTABLE As New DataTable
        FechaInicio = ""
        FechaFinal = ""
        ' Both bounds go to the query as the pickers' display text (string parameters), so the
        ' database converts that text when it compares it with Fechaventa.
        FechaInicio = facturas.DateTimePicker2.Text
        FechaFinal = facturas.DateTimePicker1.Text
        If TIPCON = 1 Then 'entra en este bloque si la conexion esta configurada para RUTA LOCAL u ONLINE
            Dim vendelcomACC As New OleDb.OleDbCommand
            Dim ADAP As New OleDb.OleDbDataAdapter
            ' OleDb binds ? by position and ignores the names given to AddWithValue, so the first
            ' value added (FechaFinal, from DateTimePicker1) is the lower bound and FechaInicio
            ' (DateTimePicker2) is the upper bound. The filter uses Fechaventa, while the grid
            ' shows Fechafact.
            vendelcomACC.CommandText = "SELECT * from t_ventasDetalle where Facturada = '1' AND Fechaventa >= ? AND Fechaventa <= ? ORDER BY IDMOV DESC"
            vendelcomACC.Parameters.AddWithValue("@FechaFinal", FechaFinal)
            vendelcomACC.Parameters.AddWithValue("@FechaInicio", FechaInicio)
            vendelcomACC.Connection = DBACC
            ADAP = New OleDb.OleDbDataAdapter(vendelcomACC)
            ADAP.Fill(MYTABLE)
        Else 'entra en este bloque si la conexion esta configurada para RUTA SERVER
            Dim vendelcomSQL As New SqlClient.SqlCommand
            Dim ADAP As New SqlClient.SqlDataAdapter
            ' SqlClient binds by name, and the names map the same way as the OleDb order:
            ' @FechaFinal is the lower bound and @FechaInicio the upper, so both branches select
            ' the same range.
            vendelcomSQL.CommandText = "SELECT * from t_ventasDetalle where Facturada = '1' AND Fechaventa >= @FechaFinal AND Fechaventa <= @FechaInicio ORDER BY IDMOV DESC"
            vendelcomSQL.Parameters.AddWithValue("@FechaFinal", FechaFinal)
            vendelcomSQL.Parameters.AddWithValue("@FechaInicio", FechaInicio)
            vendelcomSQL.Connection = BDEXP
            ADAP = New SqlClient.SqlDataAdapter(vendelcomSQL)
            ADAP.Fill(MYTABLE)
        End If
        ' The grid height follows the form. For example, a 600-pixel form with an 80-pixel
        ' GroupBox1 gives 600 - 120 = 480.
        facturas.ListView1.Height = (facturas.Height - facturas.GroupBox1.Height * 1.5)
        ' Clear on a ListView drops both columns and items, so the headers are rebuilt on every
        ' call and stale rows never survive a new date range.
        facturas.ListView1.Clear()
        Columna1 = New ColumnHeader()
        Columna2 = New ColumnHeader()
        Columna3 = New ColumnHeader()
        Columna4 = New ColumnHeader()
        Columna5 = New ColumnHeader()
        Columna6 = New ColumnHeader()
        Columna7 = New ColumnHeader()
        Columna8 = New ColumnHeader()
        Columna9 = New ColumnHeader()
        Columna10 = New ColumnHeader()
        ' Column widths scale with the form width and are rounded into Integer widths. For MV =
        ' 1200: /15 gives 80, /5.3 gives about 226 and /11.42 gives about 105.
        MV = facturas.Width
        Columna1.Text = "ID FACTURA" : Columna1.Width = MV / 15
        Columna2.Text = "Cliente" : Columna2.Width = MV / 5.3
        Columna3.Text = "ID TICKET" : Columna3.Width = MV / 15
        Columna4.Text = "ID REMISION" : Columna4.Width = MV / 15
        Columna5.Text = "Fecha" : Columna5.Width = MV / 11.42
        Columna6.Text = "Moneda" : Columna6.Width = MV / 11.42
        Columna7.Text = "Total" : Columna7.Width = MV / 11.42
        Columna8.Text = "Pagada" : Columna8.Width = MV / 11.42
        Columna9.Text = "Cancelada" : Columna9.Width = MV / 11.42
        Columna10.Text = "Forma de Pago" : Columna10.Width = MV / 5.3
        facturas.ListView1.Columns.Clear()
        facturas.ListView1.Columns.Add(Columna1)
        facturas.ListView1.Columns.Add(Columna2)
        facturas.ListView1.Columns.Add(Columna3)
        facturas.ListView1.Columns.Add(Columna4)
        facturas.ListView1.Columns.Add(Columna5)
        facturas.ListView1.Columns.Add(Columna6)
        facturas.ListView1.Columns.Add(Columna7)
        facturas.ListView1.Columns.Add(Columna8)
        facturas.ListView1.Columns.Add(Columna9)
        facturas.ListView1.Columns.Add(Columna10)
        facturas.ListView1.View = View.Details
        facturas.ListView1.Items.Clear()
        ' Each row's flags are turned into text. Pagada and Cancelada show SI only for the exact
        ' string "1" and NO otherwise. Monedapago shows PESOS only for "0".
        For Each objeto As DataRow In MYTABLE.Rows
            PAG = objeto.Item("Pagada").ToString
            ESTADO = objeto.Item("Cancelada").ToString
            PRECIO = objeto.Item("Monedapago").ToString
            If PAG = "1" Then
                PAG = "SI"
            Else
                PAG = "NO"
            End If
            If ESTADO = "1" Then
                ESTADO = "SI"
            Else
                ESTADO = "NO"
            End If
            ' Any other currency value, including the empty string a null column yields, is shown
            ' as DOLARES.
            If PRECIO = "0" Then
                PRECIO = "PESOS"
            Else
                PRECIO = "DOLARES"
            End If
            ' The subitem order must match the column order added above. Neto is formatted with
            ' FormatCurrency, which uses the current culture's currency format.
            facturas.ListView1.Items.Add(New ListViewItem(New String() {objeto.Item("IDFact").ToString, objeto.Item("NombreCli").ToString, objeto.Item("ID").ToString, objeto.Item("IDRem").ToString, objeto.Item("Fechafact").ToString, PRECIO, FormatCurrency(objeto.Item("Neto").ToString), PAG, ESTADO, objeto.Item("Formapago").ToString}))
        Next
        ' showfacturas runs only after the grid is fully rebuilt.
        showfacturas()
    End Sub
    Public Sub facturafill()
        Dim Mytable As New DataTable
        ' Val reads only the leading number of the text box. The Nothing check below decides
        ' whether the routine stops with a prompt or goes on to load the invoice.
        factid = Val(facturas.TextBox1.Text)
        If factid = Nothing Then
            MsgBox("Selecciona una Factura", vbInformation)
        Else
            If TIPCON = 1 Then 'entra en este bloque si la conexion esta configurada para RUTA LOCAL u ONLINE
                Dim ACCmyadap As New OleDb.OleDbCommand
                Dim ADAP1 As New OleDb.OleDbDataAdapter
                ACCmyadap.CommandText = "SELECT * from t_ventasdetalle where IDFact = ?"
                ACCmyadap.Parameters.AddWithValue("@IDFact", CStr(factid))
                ACCmyadap.Connection = DBACC
                ADAP1 = New OleDb.OleDbDataAdapter(ACCmyadap)
                ADAP1.Fill(Mytable)
            Else 'entra en este bloque si la conexion esta configurada para RUTA SERVER
                Dim SQLcomando As New SqlClient.SqlCommand
                Dim ADAP As New SqlClient.SqlDataAdapter
                SQLcomando.CommandText = "SELECT * from t_ventasdetalle where IDFact = @IDFact"
                SQLcomando.Parameters.AddWithValue("@IDFact", CStr(factid))
                SQLcomando.Connection = BDEXP
                ADAP = New SqlClient.SqlDataAdapter(SQLcomando)
                ADAP.Fill(Mytable)
            End If
            Dim estatus As String = ""
            Dim estatus2 As String = ""
            Dim estatus3 As String = ""
            Dim estatus4 As String = ""
            Dim estatus5 As String = ""
            ' When several rows share the IDFact, the last one wins for every field and flag. When
            ' there are no rows, the fields keep their old values and the estatus strings stay "".
            For Each obj As DataRow In Mytable.Rows
                estatus = obj.Item("Pagada").ToString
                estatus2 = obj.Item("Cancelada").ToString
                estatus3 = obj.Item("Facturada").ToString
                estatus4 = obj.Item("RemIVA").ToString
                estatus5 = obj.Item("Monedapago").ToString
                facturasalta.ComboBox1.Text = obj.Item("NombreCli").ToString
                facturasalta.DateTimePicker1.Text = obj.Item("FechaFact").ToString
                facturasalta.Label30.Text = obj.Item("IDCliente").ToString
                facturasalta.TextBox1.Text = obj.Item("RfcCli").ToString
                facturasalta.TextBox2.Text = obj.Item("DireccionCli").ToString
                facturasalta.TextBox3.Text = obj.Item("ColoniaCli").ToString
                facturasalta.TextBox4.Text = obj.Item("CPCli").ToString
                facturasalta.TextBox5.Text = obj.Item("CiudadCli").ToString
                facturasalta.TextBox6.Text = obj.Item("EstadoCli").ToString
                facturasalta.TextBox7.Text = obj.Item("PaisCli").ToString
                facturasalta.TextBox8.Text = obj.Item("FormaPago").ToString
                facturasalta.Label9.Text = "Forma de Pago:"
                facturasalta.Label33.Text = obj.Item("IDSucursal").ToString
                facturasalta.TextBox11.Text = obj.Item("OCCli").ToString
                facturasalta.TextBox17.Text = obj.Item("Garantia").ToString
                ' TextBox19 receives the id that was searched for, not a column value, so it is
                ' set even when no row matched.
                facturasalta.TextBox19.Text = factid
                facturasalta.TextBox21.Text = obj.Item("Subtotal").ToString
                facturasalta.TextBox22.Text = obj.Item("Impuesto").ToString
                facturasalta.TextBox23.Text = obj.Item("Neto").ToString
                facturasalta.TextBox26.Text = obj.Item("NumExtCli").ToString
                facturasalta.TextBox25.Text = obj.Item("NumIntCli").ToString
                facturasalta.TextBox27.Text = obj.Item("ReferenciaCli").ToString
            Next
            ' The delete runs before the copy so that reopening an invoice does not duplicate its
            ' temporary lines. Both calls read factid, which must already be set above.
            factdelettempID()
            passarttempfact()
            ' Monedapago "1" selects RadioButton2, and anything else, including "" when no row was
            ' found, selects RadioButton1. artfillfact later reads RadioButton1 to choose between
            ' pre_venta and pre_ventaDOLLAR.
            If estatus5 = "1" Then
                facturasalta.RadioButton1.Checked = False
                facturasalta.RadioButton2.Checked = True
            Else
                facturasalta.RadioButton1.Checked = True
                facturasalta.RadioButton2.Checked = False
            End If
            ' The lock state comes from the Cancelada and Facturada strings. With Cancelada "1"
            ' and Facturada "1", the groups are locked and Button6 is hidden. With Cancelada "0"
            ' and Facturada "1", the groups stay locked but Button6 shows. Any other pair, such as
            ' "" and "" when no row matched, leaves the form editable.
            If estatus2 = "1" And estatus3 = "1" Then
                facturasalta.GroupBox1.Enabled = False
                facturasalta.GroupBox3.Enabled = False
                facturasalta.GroupBox4.Enabled = False
                facturasalta.Button4.Visible = True
                facturasalta.Button6.Visible = False
            ElseIf estatus2 = "0" And estatus3 = "1" Then
                facturasalta.GroupBox1.Enabled = False
                facturasalta.GroupBox3.Enabled = False
                facturasalta.GroupBox4.Enabled = False
                facturasalta.Button4.Visible = True
                facturasalta.Button6.Visible = True
            Else
                facturasalta.GroupBox1.Enabled = True
                facturasalta.GroupBox3.Enabled = True
                facturasalta.GroupBox4.Enabled = True
                facturasalta.Button4.Visible = True
                facturasalta.Button6.Visible = True

            End If
            ' Four main menu buttons are disabled and the list form is hidden while the edit form
            ' is open.
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False
            facturas.Hide()
            facturasalta.Button3.Visible = False

            ' These three steps refill the client combo, rebuild the line-item columns and run
            ' ventalistafact, in that order, before the form is shown.
            comboclifact()
            factestruclista()
            ventalistafact()
            ' The edit form opens as an MDI child of MainMenu, placed at its top-left corner.
            facturasalta.MdiParent = MainMenu
            facturasalta.StartPosition = "0,0"
            facturasalta.Left = 0
            facturasalta.Top = 0
            facturasalta.Show()
        End If
    End Sub
    ''' <summary>
    ''' Clears this register's temporary rows (caja = SERIAL) that carry an IDFact greater than '0'.
    ''' Rows with IDFact '0' are kept.
    ''' </summary>
    Public Sub factdelettemp()
        If TIPCON = 1 Then 'entra en este bloque si la conexion esta configurada para RUTA LOCAL u ONLINE
            Dim myacccomm2 As New OleDb.OleDbCommand
            myacccomm2.Connection = DBACC
            myacccomm2.CommandText = "DELETE FROM t_ventasTEMP where caja = ? and IDFact > '0'"
            myacccomm2.Parameters.AddWithValue("@caja", SERIAL)
            myacccomm2.ExecuteNonQuery()
        Else 'entra en este bloque si la conexion esta configurada para RUTA SERVER
            Dim MYSQLcomm2 As New SqlClient.SqlCommand
            MYSQLcomm2.Connection = BDEXP
            MYSQLcomm2.CommandText = "DELETE FROM t_ventasTEMP where caja = @caja and IDFact > '0'"
            MYSQLcomm2.Parameters.AddWithValue("@caja", SERIAL)
            MYSQLcomm2.ExecuteNonQuery()
        End If
    End Sub
    Public Sub factdelettempID()
        If TIPCON = 1 Then 'entra en este bloque si la conexion esta configurada para RUTA LOCAL u ONLINE
            Dim myacccomm2 As New OleDb.OleDbCommand
            myacccomm2.Connection = DBACC
            ' The match is on IDFACT alone, so rows for this invoice are removed whatever their
            ' caja value.
            myacccomm2.CommandText = "DELETE FROM t_ventasTEMP where IDFACT = ?"
            myacccomm2.Parameters.AddWithValue("@IDFact", CStr(factid))
            myacccomm2.ExecuteNonQuery()
        Else 'entra en este bloque si la conexion esta configurada para RUTA SERVER
            Dim MYSQLcomm2 As New SqlClient.SqlCommand
            MYSQLcomm2.Connection = BDEXP
            MYSQLcomm2.CommandText = "DELETE FROM t_ventasTEMP where IDFACT = @IDFact"
            MYSQLcomm2.Parameters.AddWithValue("@IDFact", CStr(factid))
            MYSQLcomm2.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Copies the stored line items of invoice factid from t_ventasREG into t_ventasTEMP, column
    ''' for column, so they can be edited there without touching the stored rows.
    ''' </summary>
    Public Sub passarttempfact()
        If TIPCON = 1 Then 'entra en este bloque si la conexion esta configurada para RUTA LOCAL u ONLINE
            Dim ACCMYCOM As New OleDb.OleDbCommand
            ACCMYCOM.Connection = DBACC
            Try
                ACCMYCOM.CommandText = "INSERT INTO t_ventasTEMP(Caja, IDRem, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDRem, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasREG  where IDFact = ?"
                ACCMYCOM.Parameters.AddWithValue("@IDFact", CStr(factid))
                ACCMYCOM.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Error al tratar de situar el registro para actualizar."
                ERR3 = "Ocurrio un error al pasar los articulos de venta ORIGINAL a la TEMPORAl."
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
        Else 'entra en este bloque si la conexion esta configurada para RUTA SERVER
            Dim MYSQLCOM As New SqlClient.SqlCommand
            MYSQLCOM.Connection = BDEXP
            Try
                MYSQLCOM.CommandText = "INSERT INTO t_ventasTEMP(Caja, IDRem, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDRem, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasREG  where IDFact = @IDFact"
                MYSQLCOM.Parameters.AddWithValue("@IDFact", CStr(factid))
                MYSQLCOM.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Error al tratar de situar el registro para actualizar."
                ERR3 = "Ocurrio un error al pasar los articulos de venta ORIGINAL a la TEMPORAl."
                Dim ErroPas As New ErrorWIN
                ErroPas.Show()
                Exit Sub
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Fills the edit form's client combo with the names of clients whose activo is '1', in
    ''' ascending name order.
    ''' </summary>
    Public Sub comboclifact()
        Dim myacccliFACT As New DataTable
        If TIPCON = 1 Then 'entra en este bloque si la conexion esta configurada para RUTA LOCAL u ONLINE
            Dim ACCcliFACTcomm As New OleDb.OleDbCommand
            Dim ADAPFACTcli As New OleDb.OleDbDataAdapter
            ACCcliFACTcomm.CommandText = "SELECT * from t_clientes where activo = '1' order by nombre asc"
            ACCcliFACTcomm.Connection = DBACC
            ADAPFACTcli = New OleDb.OleDbDataAdapter(ACCcliFACTcomm)
            ADAPFACTcli.Fill(myacccliFACT)
        Else 'entra en este bloque si la conexion esta configurada para RUTA SERVER
            Dim SQLcliFACTcomm As New SqlClient.SqlCommand
            Dim MyADAPFACTcli As New SqlClient.SqlDataAdapter
            SQLcliFACTcomm.CommandText = "SELECT * from t_clientes where activo = '1' order by nombre asc"
            SQLcliFACTcomm.Connection = BDEXP
            MyADAPFACTcli = New SqlClient.SqlDataAdapter(SQLcliFACTcomm)
            MyADAPFACTcli.Fill(myacccliFACT)
        End If
        ' The items are cleared first so that repeated calls do not stack duplicate names.
        facturasalta.ComboBox1.Items.Clear()
        For Each obj5 As DataRow In myacccliFACT.Rows
            facturasalta.ComboBox1.Items.Add("" & obj5.Item("Nombre").ToString & "")
        Next
    End Sub
    ''' <summary>
    ''' Defines the line-item grid of the edit form with fixed pixel widths, unlike the
    ''' form-relative widths in facturaslist.
    ''' </summary>
    Public Sub factestruclista()
        Dim Columna1, Columna2, Columna3, Columna5, Columna7, Columna8, Columna4, Columna6, Columna9 As ColumnHeader
        facturasalta.ListView1.Clear()
        Columna1 = New ColumnHeader()
        Columna2 = New ColumnHeader()
        Columna3 = New ColumnHeader()
        Columna4 = New ColumnHeader()
        Columna5 = New ColumnHeader()
        Columna6 = New ColumnHeader()
        Columna7 = New ColumnHeader()
        Columna8 = New ColumnHeader()
        Columna9 = New ColumnHeader()
        Columna1.Text = "Cantidad" : Columna1.Width = 80
        Columna2.Text = "Descripcion" : Columna2.Width = 190
        Columna3.Text = "Precio" : Columna3.Width = 60
        Columna4.Text = "D.Prod" : Columna4.Width = 60
        Columna5.Text = "D.Cliente" : Columna5.Width = 60
        Columna6.Text = "IVA" : Columna6.Width = 60
        Columna7.Text = "Total" : Columna7.Width = 80
        Columna8.Text = "Codigo" : Columna8.Width = 50
        Columna9.Text = "Subtotal" : Columna9.Width = 80
        facturasalta.ListView1.Columns.Clear()
        ' The columns are added in display order Codigo, Cantidad, Descripcion, Precio, D.Prod,
        ' D.Cliente, IVA, Subtotal, Total, not in creation order. Items added to this grid must
        ' follow that sequence.
        facturasalta.ListView1.Columns.Add(Columna8)
        facturasalta.ListView1.Columns.Add(Columna1)
        facturasalta.ListView1.Columns.Add(Columna2)
        facturasalta.ListView1.Columns.Add(Columna3)
        facturasalta.ListView1.Columns.Add(Columna4)
        facturasalta.ListView1.Columns.Add(Columna5)
        facturasalta.ListView1.Columns.Add(Columna6)
        facturasalta.ListView1.Columns.Add(Columna9)
        facturasalta.ListView1.Columns.Add(Columna7)
        facturasalta.ListView1.View = View.Details
    End Sub
    ''' <summary>
    ''' Looks up the code typed in TextBox12 among active products and copies the code, description,
    ''' a default quantity, a price and a tax value into the entry boxes.
    ''' </summary>
    Public Sub artfillfact()
        Dim myacccampfact As New DataTable
        If TIPCON = 1 Then 'entra en este bloque si la conexion esta configurada para RUTA LOCAL u ONLINE
            Dim ACCfactcomm As New OleDb.OleDbCommand
            Dim ADAPfact As New OleDb.OleDbDataAdapter
            ACCfactcomm.CommandText = "SELECT codigo,descripcion,pre_venta,pre_ventaDOLLAR,impuesto from t_productos where codigo = ? and activo = '1'"
            ACCfactcomm.Parameters.AddWithValue("@codigo", facturasalta.TextBox12.Text)
            ACCfactcomm.Connection = DBACC
            ADAPfact = New OleDb.OleDbDataAdapter(ACCfactcomm)
            ADAPfact.Fill(myacccampfact)
        Else 'entra en este bloque si la conexion esta configurada para RUTA SERVER
            Dim SQLfactcomm As New SqlClient.SqlCommand
            Dim MyADAPfact As New SqlClient.SqlDataAdapter
            SQLfactcomm.CommandText = "SELECT codigo,descripcion,pre_venta,pre_ventaDOLLAR,impuesto from t_productos where codigo = @codigo and activo = '1'"
            SQLfactcomm.Parameters.AddWithValue("@codigo", facturasalta.TextBox12.Text)
            SQLfactcomm.Connection = BDEXP
            MyADAPfact = New SqlClient.SqlDataAdapter(SQLfactcomm)
            MyADAPfact.Fill(myacccampfact)
        End If
        ' An unknown or inactive code shows a message and leaves the entry boxes unchanged.
        If myacccampfact.Rows.Count = 0 Then
            MsgBox("No existe articulo.")
            Exit Sub
        Else
            For Each obj17 As DataRow In myacccampfact.Rows
                facturasalta.TextBox13.Text = obj17.Item("codigo").ToString
                facturasalta.TextBox14.Text = obj17.Item("descripcion").ToString
                ' Each lookup resets the quantity to 1.
                facturasalta.TextBox15.Text = 1
                ' RadioButton1 takes pre_venta and RadioButton2 takes pre_ventaDOLLAR. Val accepts
                ' only a period as the decimal separator and returns 0 for text it cannot read.
                If facturasalta.RadioButton1.Checked = True Then
                    facturasalta.TextBox16.Text = Val(obj17.Item("pre_venta").ToString)
                Else : facturasalta.TextBox16.Text = Val(obj17.Item("pre_ventaDOLLAR").ToString)
                End If
                facturasalta.TextBox18.Text = Val(obj17.Item("impuesto").ToString)
            Next
        End If

    End Sub
End Module
