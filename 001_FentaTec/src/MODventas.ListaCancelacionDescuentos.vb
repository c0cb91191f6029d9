' Manages the temporary rows of the sale in progress for this register, identified by SERIAL and
' ventaid: it lists them, cancels the sale, and applies a global or per-article discount. Each
' routine picks OLE DB over DBACC when TIPCON is 1 and SqlClient over BDEXP otherwise, running the
' same query in each dialect. Every write is followed by ventalista, so the PuntoVenta list is
' reloaded from the database rather than edited in place. The discount routines also call
' calcularventa and calcularneto before reloading, and the cancel routines reset shared discount
' variables and form labels.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Module MODventas

    'LISTA DE VENTA
    Sub ventalista()
        ' Reloads the ListView4 grid with the current sale's lines for this register (caja =
        ' SERIAL, id = ventaid) from c_ventaTEMP.
        Dim dtventalista As New DataTable
        If TIPCON = 1 Then
            Dim comandomov As New OleDbCommand
            Dim adaptadormov As New OleDbDataAdapter
            comandomov.Connection = DBACC
            adaptadormov = New OleDbDataAdapter(comandomov)
            ' OLE DB binds "?" placeholders by position, not by name, so the parameters must be
            ' added in the order caja, then id.
            comandomov.CommandText = "SELECT codigoart,cantidad,descripcion,precio,descuento,descliente,desglobal,iva,neto from c_ventaTEMP where caja = ? and id = ?"
            ' A Nothing SERIAL is sent as an empty string, and ventaid is sent as text, so both
            ' backends compare against string values.
            comandomov.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            comandomov.Parameters.AddWithValue("@id", CStr(ventaid))
            adaptadormov.Fill(dtventalista)
        Else
            Dim comandomov As New SqlCommand
            Dim adaptadormov As New SqlDataAdapter
            comandomov.CommandText = "SELECT codigoart,cantidad,descripcion,precio,descuento,descliente,desglobal,iva,neto from c_ventaTEMP where caja = @caja and id = @id"
            comandomov.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            comandomov.Parameters.AddWithValue("@id", CStr(ventaid))
            comandomov.Connection = BDEXP
            adaptadormov = New SqlDataAdapter(comandomov)
            adaptadormov.Fill(dtventalista)
        End If
        ' The grid is always emptied first, so a sale with no rows leaves it blank.
        PuntoVenta.ListView4.Items.Clear()
        ' The column layout depends on Panel2: while it is visible the grid gets a compact
        ' four-column row, otherwise the full nine-column breakdown.
        If PuntoVenta.Panel2.Visible = True Then
            For Each row As DataRow In dtventalista.Rows
                ' Only code, quantity, description and net appear here, with neto formatted as
                ' currency in the current culture (for example 150 shows as the local money format
                ' of 150).
                PuntoVenta.ListView4.Items.Add(New ListViewItem(New String() {row.Item("codigoart").ToString, row.Item("cantidad").ToString, row.Item("descripcion").ToString, FormatCurrency(row.Item("neto").ToString)}))
            Next
        Else
            For Each row As DataRow In dtventalista.Rows
                ' Full row order: code, quantity, description, price, line discount, customer
                ' discount, global discount, VAT, net. Only price and net are currency-formatted.
                PuntoVenta.ListView4.Items.Add(New ListViewItem(New String() {row.Item("codigoart").ToString, row.Item("cantidad").ToString, row.Item("descripcion").ToString, FormatCurrency(row.Item("precio").ToString), row.Item("descuento").ToString, row.Item("descliente").ToString, row.Item("desglobal").ToString, row.Item("iva").ToString, FormatCurrency(row.Item("neto").ToString)}))
            Next
        End If
        ' After the grid is filled, showventalista runs and TimerCOD is switched back on.
        showventalista()
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    'CANCELA VENTA
    Sub cancelaventa()
        ' Cancels the current sale. If t_ventasTEMP has rows for this register and id, it deletes
        ' them and resets discounts, totals and inputs. If it has none, the reset still happens
        ' when Panel11 is disabled.
        Dim dtgrid As New DataTable
        If TIPCON = 1 Then
            Dim cmdgrid As New OleDbCommand
            Dim daggrid As New OleDbDataAdapter

            cmdgrid.CommandText = "SELECT * from t_ventasTEMP where caja = ? and id = ?"
            cmdgrid.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmdgrid.Parameters.AddWithValue("@id", CStr(ventaid))
            cmdgrid.Connection = DBACC
            daggrid = New OleDbDataAdapter(cmdgrid)
            daggrid.Fill(dtgrid)
            ' No temporary rows for this sale. A disabled Panel11 is treated as a sale that was
            ' started but has no lines, so it is reset and reported as cancelled. Otherwise the
            ' user is told there is nothing to cancel.
            If dtgrid.Rows.Count = 0 Then
                If Not PuntoVenta.Panel11.Enabled Then
                    desglob = 0
                    descli = 0
                    PuntoVenta.Label20.Text = "**"
                    PuntoVenta.Label21.Text = "**"
                    PagosMIXPV.Label12.Text = "0"
                    PagosMIXPV.Label13.Text = "0"
                    PuntoVenta.Label14.Text = "0"
                    PagosMIXPV.Label15.Text = "0"
                    PagosMIXPV.Label16.Text = "0"
                    PuntoVenta.Label20.Text = "**"
                    PuntoVenta.Label21.Text = "**"
                    PuntoVenta.Label27.Text = "0"
                    PuntoVenta.Label31.Text = "0"
                    PVAdmin.ListView3.Enabled = True
                    PuntoVenta.Panel11.Enabled = True
                    PuntoVenta.Panel9.Enabled = True
                    acompuntoventa()
                    PuntoVenta.TextBox3.Clear()
                    PuntoVenta.TextBox4.Clear()
                    PuntoVenta.TextBox1.Clear()
                    PuntoVenta.TextBox2.Clear()
                    PuntoVenta.TextBox2.Focus()
                    ' Control and message order matches the non-empty path so the screen ends in
                    ' the same state either way.
                    MsgBox("Venta Cancelada Correctamente", MsgBoxStyle.Information)
                Else
                    MsgBox("No existe una venta a cancelar", MsgBoxStyle.Information)
                End If

                ' Leaving here skips the DELETE, which would affect no rows anyway.
                Exit Sub
            End If

            ' Only the DELETE and the reset are guarded. A failure in the SELECT above is not
            ' caught here and propagates to the caller.
            Try
                ' The command keeps the caja and id parameters added for the SELECT, so the DELETE
                ' targets exactly the rows just counted. For OLE DB their order still matches the
                ' two placeholders.
                cmdgrid.CommandText = "DELETE FROM t_ventasTEMP where caja = ? and id = ?"
                cmdgrid.ExecuteNonQuery()
                MsgBox("Venta Cancelada Correctamente", MsgBoxStyle.Information)
                ' The grid is reloaded right after the delete, before the labels and discounts are
                ' reset.
                ventalista()
                ' Both global and customer discounts go back to 0, and the "**" and "0" labels
                ' restore the idle display on PuntoVenta and PagosMIXPV.
                desglob = 0
                descli = 0
                PuntoVenta.Label20.Text = "**"
                PuntoVenta.Label21.Text = "**"
                PagosMIXPV.Label12.Text = "0"
                PagosMIXPV.Label13.Text = "0"
                PuntoVenta.Label14.Text = "0"
                PagosMIXPV.Label15.Text = "0"
                PagosMIXPV.Label16.Text = "0"
                PuntoVenta.Label20.Text = "**"
                PuntoVenta.Label21.Text = "**"
                PuntoVenta.Label27.Text = "0"
                PuntoVenta.Label31.Text = "0"
                PuntoVenta.Panel11.Enabled = True
                PuntoVenta.Panel9.Enabled = True
                acompuntoventa()
                PVAdmin.ListView3.Enabled = True
                PuntoVenta.TextBox3.Clear()
                PuntoVenta.TextBox4.Clear()
                PuntoVenta.TextBox1.Clear()
                PuntoVenta.TextBox2.Clear()
                PuntoVenta.TextBox2.Focus()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            ' The SQL Server branch repeats the OLE DB logic with named @caja and @id parameters
            ' on BDEXP.
            Dim cmdgrid As New SqlCommand
            Dim daggrid As New SqlDataAdapter
            cmdgrid.CommandText = "SELECT * from t_ventasTEMP where caja = @caja and id = @id"
            cmdgrid.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmdgrid.Parameters.AddWithValue("@id", CStr(ventaid))

            cmdgrid.Connection = BDEXP
            daggrid = New SqlDataAdapter(cmdgrid)
            daggrid.Fill(dtgrid)
            If dtgrid.Rows.Count = 0 Then
                If Not PuntoVenta.Panel11.Enabled Then
                    desglob = 0
                    descli = 0
                    PuntoVenta.Label20.Text = "**"
                    PuntoVenta.Label21.Text = "**"
                    PagosMIXPV.Label12.Text = "0"
                    PagosMIXPV.Label13.Text = "0"
                    PuntoVenta.Label14.Text = "0"
                    PagosMIXPV.Label15.Text = "0"
                    PagosMIXPV.Label16.Text = "0"
                    PuntoVenta.Label20.Text = "**"
                    PuntoVenta.Label21.Text = "**"
                    PuntoVenta.Label27.Text = "0"
                    PuntoVenta.Label31.Text = "0"
                    PVAdmin.ListView3.Enabled = True
                    PuntoVenta.Panel11.Enabled = True
                    PuntoVenta.Panel9.Enabled = True
                    acompuntoventa()
                    PuntoVenta.TextBox3.Clear()
                    PuntoVenta.TextBox4.Clear()
                    PuntoVenta.TextBox1.Clear()
                    PuntoVenta.TextBox2.Clear()
                    PuntoVenta.TextBox2.Focus()
                    MsgBox("Venta Cancelada Correctamente", MsgBoxStyle.Information)
                Else
                    MsgBox("No existe una venta a cancelar", MsgBoxStyle.Information)
                End If
                Exit Sub
            End If
            Try
                ' Same parameter reuse as the OLE DB branch: the DELETE runs with the values bound
                ' for the SELECT.
                cmdgrid.CommandText = "DELETE FROM t_ventasTEMP where caja = @caja and id = @id"
                cmdgrid.ExecuteNonQuery()
                MsgBox("Venta Cancelada Correctamente", MsgBoxStyle.Information)
                ventalista()
                desglob = 0
                descli = 0
                PuntoVenta.Label20.Text = "**"
                PuntoVenta.Label21.Text = "**"
                PagosMIXPV.Label12.Text = "0"
                PagosMIXPV.Label13.Text = "0"
                PuntoVenta.Label14.Text = "0"
                PagosMIXPV.Label15.Text = "0"
                PagosMIXPV.Label16.Text = "0"
                PuntoVenta.Label20.Text = "**"
                PuntoVenta.Label21.Text = "**"
                PuntoVenta.Label27.Text = "0"
                PuntoVenta.Label31.Text = "0"
                PuntoVenta.Panel11.Enabled = True
                PuntoVenta.Panel9.Enabled = True
                acompuntoventa()
                PVAdmin.ListView3.Enabled = True
                PuntoVenta.TextBox3.Clear()
                PuntoVenta.TextBox4.Clear()
                PuntoVenta.TextBox1.Clear()
                PuntoVenta.TextBox2.Clear()
                PuntoVenta.TextBox2.Focus()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    'Proceso para cancelar la venta
    Sub cancelaventaclean()
        ' Silent variant of cancelaventa: it shows no confirmation, does nothing when the sale has
        ' no rows, and resets a smaller set of state.
        Dim dtgrid As New DataTable
        If TIPCON = 1 Then
            Dim cmdgrid As New OleDbCommand
            Dim daggrid As New OleDbDataAdapter
            cmdgrid.CommandText = "SELECT * from t_ventasTEMP where caja = ? and id = ?"
            cmdgrid.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmdgrid.Parameters.AddWithValue("@id", CStr(ventaid))
            cmdgrid.Connection = DBACC
            daggrid = New OleDbDataAdapter(cmdgrid)
            daggrid.Fill(dtgrid)
            ' An empty sale ends the routine with no message and no reset at all.
            If dtgrid.Rows.Count = 0 Then Exit Sub
            Try
                cmdgrid.CommandText = "DELETE FROM t_ventasTEMP where caja = ? and id = ?"
                cmdgrid.ExecuteNonQuery()
                ventalista()
                ' Unlike cancelaventa, only desglob is cleared: descli, Label27, Label31, the
                ' panels and TextBox1, 3 and 4 are left as they are.
                desglob = 0
                PuntoVenta.Label20.Text = "**"
                PuntoVenta.Label21.Text = "**"
                PagosMIXPV.Label12.Text = "0"
                PagosMIXPV.Label13.Text = "0"
                PuntoVenta.Label14.Text = "0"
                PagosMIXPV.Label15.Text = "0"
                PagosMIXPV.Label16.Text = "0"
                PuntoVenta.TextBox2.Clear()
                PuntoVenta.TextBox2.Focus()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Dim cmdgrid As New SqlCommand
            Dim daggrid As New SqlDataAdapter
            cmdgrid.CommandText = "SELECT * from t_ventasTEMP where caja = @caja and id = @id"
            cmdgrid.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmdgrid.Parameters.AddWithValue("@id", CStr(ventaid))

            cmdgrid.Connection = BDEXP
            daggrid = New SqlDataAdapter(cmdgrid)
            daggrid.Fill(dtgrid)
            ' Same empty-sale exit as the OLE DB branch.
            If dtgrid.Rows.Count = 0 Then Exit Sub
            Try

                cmdgrid.CommandText = "DELETE FROM t_ventasTEMP where caja = @caja and id = @id"
                cmdgrid.ExecuteNonQuery()
                ventalista()
                desglob = 0
                PuntoVenta.Label20.Text = "**"
                PuntoVenta.Label21.Text = "**"
                PagosMIXPV.Label12.Text = "0"
                PagosMIXPV.Label13.Text = "0"
                PuntoVenta.Label14.Text = "0"
                PagosMIXPV.Label15.Text = "0"
                PagosMIXPV.Label16.Text = "0"
                PuntoVenta.TextBox2.Clear()
                PuntoVenta.TextBox2.Focus()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub


    Sub desglobal()
        ' Takes the global discount from ComboBox2 into the shared desglob, which the label update
        ' and the recalculation routines use afterwards.
        desglob = PVOpciones.ComboBox2.Text
        ' An empty selection stops before any database access.
        If desglob = "" Then
            MsgBox("Primero selecciona un descuento de la lista", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' A non-numeric entry clears the combo and stops. For example, "10" passes and is stored,
        ' while "abc" is rejected and nothing is updated.
        If Not (IsNumeric(desglob)) Then
            MsgBox("Solo valores numericos, para el descuento.")
            PVOpciones.ComboBox2.Text = ""
            Exit Sub
        End If
        Dim dtgrid As New DataTable
        If TIPCON = 1 Then
            Dim cmdgrid As New OleDbCommand
            cmdgrid.Connection = DBACC
            ' Every row of the current sale for this register gets the same desglobal value,
            ' unlike desprod, which targets one article.
            cmdgrid.CommandText = "UPDATE t_ventasTEMP SET desglobal = ? where caja = ? and id = ?"
            cmdgrid.Parameters.AddWithValue("@desglobal", desglob)
            cmdgrid.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmdgrid.Parameters.AddWithValue("@id", CStr(ventaid))
            cmdgrid.ExecuteNonQuery()
        Else
            Dim cmdgrid As New SqlCommand
            cmdgrid.Connection = BDEXP
            cmdgrid.CommandText = "UPDATE t_ventasTEMP SET desglobal = @desglobal where caja = @caja and id = @id"
            cmdgrid.Parameters.AddWithValue("@desglobal", desglob)
            cmdgrid.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmdgrid.Parameters.AddWithValue("@id", CStr(ventaid))
            cmdgrid.ExecuteNonQuery()
        End If
        ' Re-enables Panel9, Button22 and TextBox1, then shows the applied discount in Label27.
        PuntoVenta.Panel9.Enabled = True
        PuntoVenta.Button22.Enabled = True
        PuntoVenta.TextBox1.Enabled = True
        PuntoVenta.Label27.Text = desglob
        ' calcularventa and calcularneto run before ventalista, so the reloaded grid reflects
        ' whatever those routines have written.
        calcularventa()
        calcularneto()
        ventalista()
    End Sub

    Sub desprod()
        ' Applies a discount to a single article, chosen by the code in TextBox3, within the
        ' current sale. The value comes from ComboBox3 and is validated the same way as the global
        ' discount.
        Dim desc As String = PVOpciones.ComboBox3.Text
        If desc = "" Then
            MsgBox("Primero selecciona un descuento de la lista", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not (IsNumeric(desc)) Then
            MsgBox("Solo valores numericos, para el descuento.")
            PVOpciones.ComboBox3.Text = ""
            Exit Sub
        End If

        Dim dtgrid As New DataTable
        If TIPCON = 1 Then
            Dim cmdgrid As New OleDbCommand
            cmdgrid.Connection = DBACC
            ' Only rows matching register, article code and sale id are updated. If the code in
            ' TextBox3 matches no line, nothing changes, but the recalculation and reload below
            ' still run.
            cmdgrid.CommandText = "UPDATE t_ventasTEMP SET descuento = ? where caja = ? and codigoart = ? and ID = ?"
            ' For OLE DB the add order descuento, caja, codigoart, id must match the four "?"
            ' positions in the statement.
            cmdgrid.Parameters.AddWithValue("@descuento", desc)
            cmdgrid.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmdgrid.Parameters.AddWithValue("@codigoart", PuntoVenta.TextBox3.Text)
            cmdgrid.Parameters.AddWithValue("@id", CStr(ventaid))
            cmdgrid.ExecuteNonQuery()
        Else
            Dim cmdgrid As New SqlCommand
            cmdgrid.Connection = BDEXP
            cmdgrid.CommandText = "UPDATE t_ventasTEMP SET descuento = @descuento where caja = @caja and codigoart = @codigoart and ID = @id"
            cmdgrid.Parameters.AddWithValue("@descuento", desc)
            cmdgrid.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmdgrid.Parameters.AddWithValue("@codigoart", PuntoVenta.TextBox3.Text)
            cmdgrid.Parameters.AddWithValue("@id", CStr(ventaid))
            cmdgrid.ExecuteNonQuery()
        End If
        PuntoVenta.Panel9.Enabled = True
        PuntoVenta.Button22.Enabled = True
        PuntoVenta.TextBox1.Enabled = True
        ' The article code and TextBox4 are cleared after the update, so another line needs a new
        ' article selected first.
        PuntoVenta.TextBox3.Clear()
        PuntoVenta.TextBox4.Clear()
        ' Recalculation and reload happen in the same order as after a global discount.
        calcularventa()
        calcularneto()
        ventalista()
    End Sub

End Module
