' Loads a saved remision into the editing form, keeps a working copy of its item lines, and later
' writes that copy back and marks the IVA as charged before invoicing. remfill reads the header
' from t_ventasdetalle and calls passarttemp, which copies the items from t_ventasREG into
' t_ventasTEMP. activarem reverses that copy inside one transaction and then updates the header
' totals. remfact1 opens the invoicing dialog with a folio proposed by makeidfact, and
' remdelettemp clears the working copies for the current Caja. All of them share the module-level
' remid, SERIAL and TIPCON, which picks OleDb over DBACC when it is 1 and SqlClient over BDEXP
' otherwise.
Partial Module MODRemisiones
    ''' <summary>
    ''' Takes the number from remisiones.TextBox1 and fills remisionesalta from the stored header.
    ''' It then uses the Pagada, Cancelada, Facturada and RemIVA flags to decide which groups and
    ''' buttons can be used, and finally shows the form inside MainMenu.
    ''' </summary>
    Public Sub remfill()
        Dim dtremisiones As New DataTable
        ' Val reads only the leading number, so "15A" gives 15 and empty or non-numeric text gives
        ' 0, which the next check rejects. remid stays set at module level, and passarttemp,
        ' activarem and remfact1 later rely on it.
        remid = Val(remisiones.TextBox1.Text)
        If remid = 0 Then
            MsgBox("Selecciona una remision", MsgBoxStyle.Information)
        Else
            If TIPCON = 1 Then
                Dim sqlcmd As New OleDb.OleDbCommand
                Dim SQLDAR As New OleDb.OleDbDataAdapter
                ' OleDb binds ? placeholders by position, so the parameters must be added in the
                ' order they appear: Caja first, then IDRem. If(SERIAL, "") passes an empty string
                ' when SERIAL is Nothing.
                sqlcmd.CommandText = "SELECT * from t_ventasdetalle where Caja = ? and IDRem = ?"
                sqlcmd.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                sqlcmd.Parameters.AddWithValue("@IDRem", CStr(remid))
                sqlcmd.Connection = DBACC
                SQLDAR = New OleDb.OleDbDataAdapter(sqlcmd)
                SQLDAR.Fill(dtremisiones)
            Else
                Dim sqlcmd As New SqlClient.SqlCommand
                Dim SQLDAR As New SqlClient.SqlDataAdapter
                ' SqlClient binds by the @ names, so in this branch the order of
                ' Parameters.AddWithValue does not matter.
                sqlcmd.CommandText = "SELECT * from t_ventasdetalle where Caja = @Caja and IDRem = @IDRem"
                sqlcmd.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                sqlcmd.Parameters.AddWithValue("@IDRem", CStr(remid))
                sqlcmd.Connection = BDEXP
                SQLDAR = New SqlClient.SqlDataAdapter(sqlcmd)
                SQLDAR.Fill(dtremisiones)
            End If
            Dim pagada As String = ""
            Dim canc As String = ""
            Dim fact As String = ""
            Dim ivarem As String = ""
            Dim monepag As String = ""
            ' Each matching row overwrites the same fields and flags, so with several rows the
            ' last one wins. With no rows the flags stay empty and the form controls keep whatever
            ' they held before.
            For Each dtr As DataRow In dtremisiones.Rows
                pagada = dtr.Item("Pagada").ToString
                canc = dtr.Item("Cancelada").ToString
                fact = dtr.Item("Facturada").ToString
                ivarem = dtr.Item("RemIVA").ToString
                monepag = dtr.Item("Monedapago").ToString
                remisionesalta.ComboBox1.Text = dtr.Item("NombreCli").ToString
                remisionesalta.DateTimePicker1.Text = dtr.Item("FechaRem").ToString
                remisionesalta.Label30.Text = dtr.Item("IDCliente").ToString
                remisionesalta.TextBox1.Text = dtr.Item("RfcCli").ToString    'RFC
                remisionesalta.TextBox2.Text = dtr.Item("DireccionCli").ToString 'CALLE
                remisionesalta.TextBox3.Text = dtr.Item("ColoniaCli").ToString 'COLONIA
                remisionesalta.TextBox4.Text = dtr.Item("CPCli").ToString 'CP
                remisionesalta.TextBox5.Text = dtr.Item("CiudadCli").ToString 'CIUDAD
                remisionesalta.TextBox6.Text = dtr.Item("EstadoCli").ToString 'ESTADO
                remisionesalta.TextBox7.Text = dtr.Item("PaisCli").ToString 'PAIS
                remisionesalta.TextBox8.Text = dtr.Item("FormaPago").ToString
                remisionesalta.Label9.Text = "Forma de Pago:"
                remisionesalta.Label33.Text = dtr.Item("IDSucursal").ToString
                remisionesalta.TextBox11.Text = dtr.Item("OCCli").ToString
                remisionesalta.TextBox17.Text = dtr.Item("Garantia").ToString
                ' This box gets remid itself rather than a column value, so it is filled even when
                ' the row has no IDRem column read.
                remisionesalta.TextBox19.Text = CStr(remid)
                remisionesalta.TextBox21.Text = dtr.Item("Subtotal").ToString
                remisionesalta.TextBox22.Text = dtr.Item("Impuesto").ToString
                remisionesalta.TextBox23.Text = dtr.Item("Neto").ToString
                remisionesalta.TextBox26.Text = dtr.Item("NumExtCli").ToString
                remisionesalta.TextBox25.Text = dtr.Item("NumIntCli").ToString
                remisionesalta.TextBox27.Text = dtr.Item("ReferenciaCli").ToString
            Next
            ' The items are copied into t_ventasTEMP before the form is set up. If that copy
            ' fails, passarttemp only reports the error, and loading continues.
            passarttemp()
            ' Any RemIVA other than "1", including the empty value left when no row was found,
            ' leaves the IVA box unchecked.
            If ivarem = "1" Then
                remisionesalta.CheckBox1.Checked = True
            Else
                remisionesalta.CheckBox1.Checked = False
            End If
            ' Monedapago "1" selects RadioButton2; any other value, including empty, selects
            ' RadioButton1.
            If monepag = "1" Then
                remisionesalta.RadioButton1.Checked = False
                remisionesalta.RadioButton2.Checked = True
            Else
                remisionesalta.RadioButton1.Checked = True
                remisionesalta.RadioButton2.Checked = False
            End If
            ' A cancelled or invoiced note is read-only: groups 1, 3 and 4 are disabled, only
            ' Button4 stays visible, and GroupBox2 keeps its previous state.
            If canc = "1" Or fact = "1" Then
                remisionesalta.GroupBox1.Enabled = False
                remisionesalta.GroupBox3.Enabled = False
                remisionesalta.GroupBox4.Enabled = False
                remisionesalta.Button4.Visible = True
                remisionesalta.Button2.Visible = False
                remisionesalta.Button6.Visible = False
            Else
                ' An open note starts fully enabled, and the payment checks below narrow that. For
                ' example, Pagada "1" with RemIVA "0" disables groups 1 to 3 and keeps all three
                ' buttons. A Pagada value that is neither "1" nor "0" matches no branch and keeps
                ' this enabled state.
                remisionesalta.GroupBox1.Enabled = True
                remisionesalta.GroupBox3.Enabled = True
                remisionesalta.GroupBox4.Enabled = True
                remisionesalta.Button4.Visible = True
                remisionesalta.Button2.Visible = True
                remisionesalta.Button6.Visible = True
                If pagada = "1" And ivarem = "1" Then 'esta completamente pagada y no tiene iva restante
                    remisionesalta.GroupBox1.Enabled = False
                    remisionesalta.GroupBox2.Enabled = False
                    remisionesalta.GroupBox3.Enabled = False
                    remisionesalta.GroupBox4.Enabled = True
                    remisionesalta.Button4.Visible = True
                    remisionesalta.Button2.Visible = True
                    remisionesalta.Button6.Visible = True
                ElseIf pagada = "1" And ivarem = "0" Then 'esta completamente pagada y le falta el IVA'Facturar esta pagada pero le falta el iva
                    remisionesalta.GroupBox1.Enabled = False
                    remisionesalta.GroupBox2.Enabled = False
                    remisionesalta.GroupBox3.Enabled = False
                    remisionesalta.GroupBox4.Enabled = True
                    remisionesalta.Button4.Visible = True
                    remisionesalta.Button2.Visible = True
                    remisionesalta.Button6.Visible = True
                ElseIf pagada = "0" Then 'esta incompleta no se puede facturar
                    remisionesalta.GroupBox1.Enabled = False
                    remisionesalta.GroupBox2.Enabled = False
                    remisionesalta.GroupBox3.Enabled = False
                    remisionesalta.GroupBox4.Enabled = True
                    remisionesalta.Button4.Visible = True
                    ' Only the unpaid case hides Button2 while the note otherwise stays editable
                    ' through GroupBox4.
                    remisionesalta.Button2.Visible = False
                    remisionesalta.Button6.Visible = True
                    MsgBox("Para facturar esta remision primero tiene que estar pagada completamente", MsgBoxStyle.Information)
                End If
            End If
            'desactiva menu
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False
            ' The list form is hidden rather than closed, and nothing in this module turns the
            ' menu buttons back on.
            remisiones.Hide()
            remisionesalta.Button3.Visible = False
            ' These run only after the fields, flags and working item copy are in place for the
            ' current remid.
            comboclirem()
            remestruclista()
            ventalistarem()
            ' Placed at the top-left corner of MainMenu as an MDI child before it is shown.
            remisionesalta.MdiParent = MainMenu
            remisionesalta.StartPosition = "0,0"
            remisionesalta.Left = 0
            remisionesalta.Top = 0
            remisionesalta.Show()
        End If
    End Sub
    ''' <summary>
    ''' Clears the working item rows of every loaded note for this Caja, not just the current remid.
    ''' IDRem is compared with '0' as text.
    ''' </summary>
    Public Sub remdelettemp()
        If TIPCON = 1 Then
            Dim sqlcmd As New OleDb.OleDbCommand
            sqlcmd.Connection = DBACC
            sqlcmd.CommandText = "DELETE FROM t_ventasTEMP where caja = ? and IDRem > '0'"
            sqlcmd.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            ' Errors from this delete are not caught here and reach the caller.
            sqlcmd.ExecuteNonQuery()
        Else
            Dim sqlcmd As New SqlClient.SqlCommand
            sqlcmd.Connection = BDEXP
            sqlcmd.CommandText = "DELETE FROM t_ventasTEMP where caja = @Caja and IDRem > '0'"
            sqlcmd.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            sqlcmd.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Appends the current note's rows from t_ventasREG into t_ventasTEMP, carrying the same
    ''' fourteen columns across. Nothing here clears t_ventasTEMP first.
    ''' </summary>
    Public Sub passarttemp()
        If TIPCON = 1 Then
            Dim sqlcmd23 As New OleDb.OleDbCommand
            sqlcmd23.Connection = DBACC
            Try
                sqlcmd23.CommandText = "INSERT INTO t_ventasTEMP(Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasREG  where Caja = ? and IDRem = ?"
                sqlcmd23.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                sqlcmd23.Parameters.AddWithValue("@IDRem", CStr(remid))
                sqlcmd23.ExecuteNonQuery()
            Catch err As Exception
                ERR2 = "Error al tratar de situar el registro para actualizar."
                ERR3 = "Ocurrio un error al pasar los articulos de venta ORIGINAL a la TEMPORAl."
                ERRCAP = ERR3 & vbNewLine & err.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
        Else
            Dim sqlcmd23 As New SqlClient.SqlCommand
            sqlcmd23.Connection = BDEXP
            Try
                sqlcmd23.CommandText = "INSERT INTO t_ventasTEMP(Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasREG  where Caja = @Caja and IDRem = @IDRem"
                sqlcmd23.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                sqlcmd23.Parameters.AddWithValue("@IDRem", CStr(remid))
                sqlcmd23.ExecuteNonQuery()
            Catch err As Exception
                ERR2 = "Error al tratar de situar el registro para actualizar."
                ERR3 = "Ocurrio un error al pasar los articulos de venta ORIGINAL a la TEMPORAl."
                ERRCAP = ERR3 & vbNewLine & err.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Prepares remisionfact. When the IVA box is unchecked, it checks it, recalculates the form
    ''' totals, shows Button3 for collecting the remaining IVA, and copies the new tax from
    ''' TextBox22 into TextBox3. Otherwise it only shows the ready message.
    ''' </summary>
    Public Sub remfact1()
        If remisionesalta.CheckBox1.Checked = False Then
            ' The box is set before the recalculation calls so that they run with IVA checked.
            remisionesalta.CheckBox1.Checked = True
            remisionfact.TextBox1.Text = "NO SE HA COBRADO EL IVA DE LA REMISION, HAGA CLIC EN RECIBIR IVA PARA RECIBIR EL PAGO RESTANTE ANTES DE FACTURAR"
            remisionfact.Button3.Visible = True
            calcularventarem()
            ventalistarem()
            calcularnetorem()
            remisionfact.TextBox3.Text = remisionesalta.TextBox22.Text
        Else
            remisionfact.TextBox1.Text = "LA REMISION ESTA LISTA PARA FACTURACION, HAGA CLIC EN FACTURAR PARA GENERAR SU FOLIO"
        End If
        ' The proposed folio comes from makeidfact, which only reads the counter and does not
        ' store it.
        makeidfact()
        remisionfact.TextBox4.Text = CStr(factid)
        remisionfact.TextBox2.Text = CStr(remid)
        remisionfact.Show()
        ' The main menu stays disabled while remisionfact is open.
        MainMenu.Enabled = False
    End Sub
    ''' <summary>
    ''' Writes the edited items back: it deletes this note's rows in t_ventasREG, copies the rows
    ''' from t_ventasTEMP in, and commits both together. It then stores the form's tax and net on
    ''' the header with RemIVA = '1'. Only the transaction for the provider picked by TIPCON is
    ''' created.
    ''' </summary>
    Public Sub activarem()
        Dim trAcc As OleDb.OleDbTransaction = Nothing
        Dim trSql As SqlClient.SqlTransaction = Nothing
        If TIPCON = 1 Then
            Dim sqlcmd23 As New OleDb.OleDbCommand
            sqlcmd23.Connection = DBACC
            ' The old rows are deleted before the copy back so the insert does not duplicate them.
            ' An error here is rolled back and passed on before anything is copied.
            sqlcmd23.CommandText = "DELETE FROM t_ventasREG where caja = ? and IDRem = ?"
            sqlcmd23.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            sqlcmd23.Parameters.AddWithValue("@IDRem", CStr(remid))
            ' The transaction starts here and the insert below reuses it, so the delete and the
            ' insert commit or roll back together.
            trAcc = DBACC.BeginTransaction()
            sqlcmd23.Transaction = trAcc
            Try
                sqlcmd23.ExecuteNonQuery()
            Catch
                trAcc.Rollback()
                Throw
            End Try
        Else
            Dim sqlcmd23 As New SqlClient.SqlCommand
            sqlcmd23.Connection = BDEXP
            sqlcmd23.CommandText = "DELETE FROM t_ventasREG where caja = @Caja and IDRem = @IDRem"
            sqlcmd23.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            sqlcmd23.Parameters.AddWithValue("@IDRem", CStr(remid))
            trSql = BDEXP.BeginTransaction()
            sqlcmd23.Transaction = trSql
            Try
                sqlcmd23.ExecuteNonQuery()
            Catch
                trSql.Rollback()
                Throw
            End Try
        End If
        If TIPCON = 1 Then
            Dim sqlcmd23 As New OleDb.OleDbCommand
            sqlcmd23.Connection = DBACC
            Try
                sqlcmd23.CommandText = "INSERT INTO t_ventasREG(Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = ? and IDRem = ?"
                sqlcmd23.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                sqlcmd23.Parameters.AddWithValue("@IDRem", CStr(remid))
                ' Joining the open transaction is required here; a command on a connection with a
                ' pending local transaction must be assigned to it.
                sqlcmd23.Transaction = trAcc
                sqlcmd23.ExecuteNonQuery()
            Catch err As Exception
                trAcc.Rollback()
                ERR2 = "Error al tratar de situar el registro para actualizar."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAl a la ORIGINAL."
                ERRCAP = ERR3 & vbNewLine & err.Message
                capturapantalla()
                EnvioError.Show()
                ' Leaving here rolls back the delete, so t_ventasREG keeps its items for
                ' this note, and the totals update below is skipped.
                Exit Sub
            End Try
            ' The commit happens only after the insert has succeeded.
            trAcc.Commit()
        Else
            Dim sqlcmd23 As New SqlClient.SqlCommand
            sqlcmd23.Connection = BDEXP
            Try
                sqlcmd23.CommandText = "INSERT INTO t_ventasREG(Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = @Caja and IDRem = @IDRem"
                sqlcmd23.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                sqlcmd23.Parameters.AddWithValue("@IDRem", CStr(remid))
                ' This mirrors the OleDb path, so a rollback here also restores the deleted rows
                ' and skips the totals update.
                sqlcmd23.Transaction = trSql
                sqlcmd23.ExecuteNonQuery()
            Catch err As Exception
                trSql.Rollback()
                ERR2 = "Error al tratar de situar el registro para actualizar."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAl a la ORIGINAL."
                ERRCAP = ERR3 & vbNewLine & err.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
            trSql.Commit()
        End If
        ' The header update runs after the commit and outside the transaction. If it fails, the
        ' copied items stay committed while Impuesto, Neto and RemIVA keep their old values.
        If TIPCON = 1 Then
            Dim sqlcmd6 As New OleDb.OleDbCommand
            sqlcmd6.Connection = DBACC
            ' Val reads only the leading number, so "160.50" gives 160.5 while "1,160.00" stops at
            ' the comma and gives 1.
            Dim impactual As Decimal = Val(remisionesalta.TextBox22.Text)
            Dim netoactual As Decimal = Val(remisionesalta.TextBox23.Text)
            Try
                ' The OleDb parameter order must match the placeholders: Impuesto, Neto, Efectivo,
                ' Caja, IDRem.
                sqlcmd6.CommandText = "UPDATE t_ventasDetalle SET Impuesto=?,Neto=?,Efectivo=?,RemIVA = '1' where Caja = ? and IDRem = ?"
                sqlcmd6.Parameters.AddWithValue("@Impuesto", CStr(impactual))
                sqlcmd6.Parameters.AddWithValue("@Neto", CStr(netoactual))
                ' Efectivo receives the same value as Neto.
                sqlcmd6.Parameters.AddWithValue("@Efectivo", CStr(netoactual))
                sqlcmd6.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                sqlcmd6.Parameters.AddWithValue("@IDRem", CStr(remid))
                sqlcmd6.ExecuteNonQuery()
            Catch err As Exception
                ERR2 = "Error al tratar de actualizar el registro para facturar."
                ERR3 = "Ocurrio un error al situar los valores en la tabla ventasdetalle"
                ERRCAP = ERR3 & vbNewLine & err.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
        Else
            Dim sqlcmd6 As New SqlClient.SqlCommand
            sqlcmd6.Connection = BDEXP
            Dim impactual As Decimal = Val(remisionesalta.TextBox22.Text)
            Dim netoactual As Decimal = Val(remisionesalta.TextBox23.Text)
            Try
                sqlcmd6.CommandText = "UPDATE t_ventasDetalle SET Impuesto=@Impuesto,Neto=@Neto,Efectivo=@Efectivo,RemIVA = '1' where Caja = @Caja and IDRem = @IDRem"
                sqlcmd6.Parameters.AddWithValue("@Impuesto", CStr(impactual))
                sqlcmd6.Parameters.AddWithValue("@Neto", CStr(netoactual))
                sqlcmd6.Parameters.AddWithValue("@Efectivo", CStr(netoactual))
                sqlcmd6.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                sqlcmd6.Parameters.AddWithValue("@IDRem", CStr(remid))
                sqlcmd6.ExecuteNonQuery()
            Catch err As Exception
                ERR2 = "Error al tratar de actualizar el registro para facturar."
                ERR3 = "Ocurrio un error al situar los valores en la tabla ventasdetalle"
                ERRCAP = ERR3 & vbNewLine & err.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
        End If
        ' These lines run only after a successful update: the dialog switches to the ready
        ' message, the pending tax box reads 0, and the IVA button is hidden.
        remisionfact.TextBox1.Text = "LA REMISION ESTA LISTA PARA FACTURACION, HAGA CLIC EN FACTURAR PARA GENERAR SU FOLIO"
        remisionfact.TextBox3.Text = "0"
        remisionfact.Button3.Visible = False
    End Sub
    ''' <summary>
    ''' Proposes the next invoice folio from the counter row in t_ids with ID '3'; for example, Num
    ''' "41" gives factid 42. If no row matches, factid keeps its previous value; if several match,
    ''' the last one read wins. Nothing is written back.
    ''' </summary>
    Public Sub makeidfact()
        Dim dt As New DataTable
        If TIPCON = 1 Then
            Dim sqlcmd As New OleDb.OleDbCommand
            Dim SQLDAR As New OleDb.OleDbDataAdapter
            sqlcmd.CommandText = "SELECT * from t_ids where ID = '3'"
            sqlcmd.Connection = DBACC
            SQLDAR = New OleDb.OleDbDataAdapter(sqlcmd)
            SQLDAR.Fill(dt)
        Else
            Dim sqlcmd As New SqlClient.SqlCommand
            Dim SQLDAR As New SqlClient.SqlDataAdapter
            sqlcmd.CommandText = "SELECT * from t_ids where ID = '3'"
            sqlcmd.Connection = BDEXP
            SQLDAR = New SqlClient.SqlDataAdapter(sqlcmd)
            SQLDAR.Fill(dt)
        End If
        For Each dtr As DataRow In dt.Rows
            ' Val of an empty or non-numeric Num is 0, so the proposed folio would be 1.
            factid = Val(dtr.Item("Num").ToString) + 1
        Next
    End Sub
End Module
