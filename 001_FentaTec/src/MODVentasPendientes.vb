''' <summary>
''' Parks the current sale of this register in one of nine numbered slots and brings it back later,
''' using OleDb when TIPCON is 1 and SqlClient otherwise. A saved sale has two parts: a header row
''' in t_ventasTEMPSAVE, keyed by CajaTemp and slot ID, and the sale's t_ventasTEMP lines. The lines
''' are set aside by writing the slot number into TEMPVent and blanking ID. cargarpanelVPGUARDA and
''' cargarpanelVP fill the PVPendientes slot panel for saving or for loading. GuardaventaTEMP then
''' parks sale ventaid in slot IDLOOKPV2, and fillCargaPanelPV moves that slot back into ventaid and
''' calls buscacliTEMP2 to reapply the customer. Every query filters on SERIAL through the Caja or
''' CajaTemp column, so slots belong to a single register.
''' </summary>
Module MODVentasPendientes
    ''' <summary>
    ''' Customer ID passed from fillCargaPanelPV to buscacliTEMP2 through module state, because
    ''' buscacliTEMP2 takes no parameters; it must be assigned just before each call.
    ''' </summary>
    Dim idclientetemp As String
    Public CLEARPENDIENTES As Integer = 1
    ''' <summary>
    ''' Set to 1 by cargarpanelVP (load mode) and to 0 by cargarpanelVPGUARDA (save mode), so it
    ''' records which way the slot panel was last opened.
    ''' </summary>
    Public MODOTEMP As Integer = 0
    ''' <summary>
    ''' Slot number that GuardaventaTEMP writes to and fillCargaPanelPV reads from; it must hold the
    ''' chosen slot before either of them runs.
    ''' </summary>
    Public IDLOOKPV2 As Integer = 0
    ''' <summary>
    ''' Opens the slot panel for loading. Each slot that has a saved header shows the stored
    ''' description and gets its button enabled. Buttons of empty slots are left as the form already
    ''' has them.
    ''' </summary>
    Public Sub cargarpanelVP()
        MODOTEMP = 1
        Dim DataTableTemp As DataTable = New DataTable
        ' Every data access in this module branches on TIPCON the same way: 1 uses the DBACC OleDb
        ' connection with ? placeholders, anything else uses the BDEXP SqlClient connection with
        ' named parameters.
        If TIPCON = 1 Then
            Dim oleDbCommandTemp As New OleDb.OleDbCommand
            Dim oleDbDataAdapterTemp As New OleDb.OleDbDataAdapter
            oleDbCommandTemp.CommandText = "SELECT * from t_ventasTEMPSAVE where CajaTemp = ?"
            ' OleDb binds ? placeholders by position, not by name, so the order of AddWithValue
            ' calls must match the order of ? in the SQL throughout this module.
            oleDbCommandTemp.Parameters.AddWithValue("@caja", SERIAL)
            oleDbCommandTemp.Connection = DBACC
            oleDbDataAdapterTemp = New OleDb.OleDbDataAdapter(oleDbCommandTemp)
            oleDbDataAdapterTemp.Fill(DataTableTemp)
        Else
            Dim sqlcommandtemp As New SqlClient.SqlCommand
            Dim ssdataadapter As New SqlClient.SqlDataAdapter
            sqlcommandtemp.CommandText = "SELECT * from t_ventasTEMPSAVE where CajaTemp = @caja"
            sqlcommandtemp.Parameters.AddWithValue("@caja", SERIAL)
            sqlcommandtemp.Connection = BDEXP
            ssdataadapter = New SqlClient.SqlDataAdapter(sqlcommandtemp)
            ssdataadapter.Fill(DataTableTemp)
        End If
        ' With no saved sales the panel is not shown and PVPendientesmenu is not disposed, so the
        ' user stays on the menu.
        If DataTableTemp.Rows.Count = 0 Then
            MsgBox("No hay ventas pendientes que mostrar", MsgBoxStyle.Information)

        Else
            For Each fila As DataRow In DataTableTemp.Rows
                ' Maps slot IDs 1 to 9 onto Label2..Label10 and Button1..Button9. The ID text is
                ' converted to a number for the comparison, so a stored "01" also fills slot 1.
                ' Rows whose ID is outside 1 to 9 are ignored.
                If fila("ID").ToString = 1 Then
                    PVPendientes.Label2.Text = fila("NombreCliente").ToString
                    PVPendientes.Button1.Enabled = True
                End If
                If fila("ID").ToString = 2 Then
                    PVPendientes.Label3.Text = fila("NombreCliente").ToString
                    PVPendientes.Button2.Enabled = True
                End If
                If fila("ID").ToString = 3 Then
                    PVPendientes.Label4.Text = fila("NombreCliente").ToString
                    PVPendientes.Button3.Enabled = True
                End If
                If fila("ID").ToString = 4 Then
                    PVPendientes.Label5.Text = fila("NombreCliente").ToString
                    PVPendientes.Button4.Enabled = True
                End If
                If fila("ID").ToString = 5 Then
                    PVPendientes.Label6.Text = fila("NombreCliente").ToString
                    PVPendientes.Button5.Enabled = True
                End If
                If fila("ID").ToString = 6 Then
                    PVPendientes.Label7.Text = fila("NombreCliente").ToString
                    PVPendientes.Button6.Enabled = True
                End If
                If fila("ID").ToString = 7 Then
                    PVPendientes.Label8.Text = fila("NombreCliente").ToString
                    PVPendientes.Button7.Enabled = True
                End If
                If fila("ID").ToString = 8 Then
                    PVPendientes.Label9.Text = fila("NombreCliente").ToString
                    PVPendientes.Button8.Enabled = True
                End If
                If fila("ID").ToString = 9 Then
                    PVPendientes.Label10.Text = fila("NombreCliente").ToString
                    PVPendientes.Button9.Enabled = True
                End If
            Next
            ' The slot panel is shown before the menu form is disposed.
            PVPendientes.Show()
            PVPendientesmenu.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Restores the sale saved in slot IDLOOKPV2 into the current sale ventaid. The steps must run
    ''' in this order: drop the current lines, reattach the parked lines, read the header, reapply
    ''' the customer, delete the header, then return to PuntoVenta.
    ''' </summary>
    Public Sub fillCargaPanelPV()
        Dim DataTableTemp As DataTable = New DataTable
        If TIPCON = 1 Then
            Dim oleDbCommandTemp2 As New OleDb.OleDbCommand
            oleDbCommandTemp2.Connection = DBACC
            ' The current sale's lines are deleted before the parked lines are moved back. In the
            ' reverse order, the restored lines would already carry ID = ventaid and would be
            ' deleted with them.
            oleDbCommandTemp2.CommandText = "DELETE FROM t_ventasTEMP where Caja = ? AND ID = ?"
            oleDbCommandTemp2.Parameters.AddWithValue("@caja", SERIAL)
            oleDbCommandTemp2.Parameters.AddWithValue("@id", CStr(ventaid))
            oleDbCommandTemp2.ExecuteNonQuery()
        Else
            Dim sqlDbCommandTemp2 As New SqlClient.SqlCommand
            sqlDbCommandTemp2.Connection = BDEXP
            sqlDbCommandTemp2.CommandText = "DELETE FROM t_ventasTEMP where Caja = @caja AND ID = @id"
            sqlDbCommandTemp2.Parameters.AddWithValue("@caja", SERIAL)
            sqlDbCommandTemp2.Parameters.AddWithValue("@id", CStr(ventaid))
            sqlDbCommandTemp2.ExecuteNonQuery()
        End If

        If TIPCON = 1 Then
            Dim oleDbCommandTemp2 As New OleDb.OleDbCommand
            oleDbCommandTemp2.Connection = DBACC
            ' Reattaches the parked lines: rows whose TEMPVent holds the slot number get ID =
            ' ventaid, and TEMPVent is cleared so the slot's lines no longer match. For example,
            ' slot 3 lines with TEMPVent "3" become lines of the current sale.
            oleDbCommandTemp2.CommandText = "UPDATE t_ventasTEMP SET TEMPVent = '', ID = ? where Caja = ? AND TEMPVent = ?"
            oleDbCommandTemp2.Parameters.AddWithValue("@id", CStr(ventaid))
            oleDbCommandTemp2.Parameters.AddWithValue("@caja", SERIAL)
            oleDbCommandTemp2.Parameters.AddWithValue("@tempvent", CStr(IDLOOKPV2))
            oleDbCommandTemp2.ExecuteNonQuery()
        Else
            Dim sqlcommandtemp2 As New SqlClient.SqlCommand
            sqlcommandtemp2.Connection = BDEXP
            sqlcommandtemp2.CommandText = "UPDATE t_ventasTEMP SET TEMPVent = '', ID = @id where Caja = @caja AND TEMPVent = @tempvent"
            sqlcommandtemp2.Parameters.AddWithValue("@id", CStr(ventaid))
            sqlcommandtemp2.Parameters.AddWithValue("@caja", SERIAL)
            sqlcommandtemp2.Parameters.AddWithValue("@tempvent", CStr(IDLOOKPV2))
            sqlcommandtemp2.ExecuteNonQuery()
        End If

        If TIPCON = 1 Then
            Dim oleDbCommandTemp As New OleDb.OleDbCommand
            Dim oleDbDataAdapterTemp As New OleDb.OleDbDataAdapter
            ' Reads the slot's header to recover the customer and the global discount saved with
            ' it. If no header exists, the lines are still restored but no customer is reapplied.
            oleDbCommandTemp.CommandText = "SELECT * from t_ventasTEMPSAVE where CajaTEMP = ? AND ID = ?"
            oleDbCommandTemp.Parameters.AddWithValue("@caja", SERIAL)
            oleDbCommandTemp.Parameters.AddWithValue("@id", CStr(IDLOOKPV2))
            oleDbCommandTemp.Connection = DBACC
            oleDbDataAdapterTemp = New OleDb.OleDbDataAdapter(oleDbCommandTemp)
            oleDbDataAdapterTemp.Fill(DataTableTemp)
        Else
            Dim sqlcommandtemp As New SqlClient.SqlCommand
            Dim ssdataadapter As New SqlClient.SqlDataAdapter
            sqlcommandtemp.CommandText = "SELECT * from t_ventasTEMPSAVE where CajaTEMP = @caja AND ID = @id"
            sqlcommandtemp.Parameters.AddWithValue("@caja", SERIAL)
            sqlcommandtemp.Parameters.AddWithValue("@id", CStr(IDLOOKPV2))
            sqlcommandtemp.Connection = BDEXP
            ssdataadapter = New SqlClient.SqlDataAdapter(sqlcommandtemp)
            ssdataadapter.Fill(DataTableTemp)
        End If

        ' Both idclientetemp and desglob are set before buscacliTEMP2 runs. buscacliTEMP2 writes
        ' descliente onto rows with ID = ventaid, so it has to come after the update that moved
        ' the lines back.
        For Each fila As DataRow In DataTableTemp.Rows
            idclientetemp = fila("ClienteID").ToString
            desglob = fila("DescuentoGlobal").ToString
            buscacliTEMP2()
        Next
        If TIPCON = 1 Then
            Dim oleDbCommandTemp2 As New OleDb.OleDbCommand
            oleDbCommandTemp2.Connection = DBACC
            ' The header is deleted only after it has been read. Once it is gone,
            ' cargarpanelVPGUARDA lists the slot as free again.
            oleDbCommandTemp2.CommandText = "DELETE FROM t_ventasTEMPSAVE where CajaTEMP = ? AND ID = ?"
            oleDbCommandTemp2.Parameters.AddWithValue("@caja", SERIAL)
            oleDbCommandTemp2.Parameters.AddWithValue("@id", CStr(IDLOOKPV2))
            oleDbCommandTemp2.ExecuteNonQuery()
        Else
            Dim sqlcommandtemp2 As New SqlClient.SqlCommand
            sqlcommandtemp2.Connection = BDEXP
            sqlcommandtemp2.CommandText = "DELETE FROM t_ventasTEMPSAVE where CajaTEMP = @caja AND ID = @id"
            sqlcommandtemp2.Parameters.AddWithValue("@caja", SERIAL)
            sqlcommandtemp2.Parameters.AddWithValue("@id", CStr(IDLOOKPV2))
            sqlcommandtemp2.ExecuteNonQuery()
        End If

        ' Closes the slot panel and returns to PuntoVenta with Panel11 and Panel9 disabled and
        ' TimerCOD running again.
        PVPendientes.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.Panel11.Enabled = False
        PuntoVenta.Panel9.Enabled = False
        PuntoVenta.Enabled = True
        PuntoVenta.Show()
        PuntoVenta.Focus()
        PuntoVenta.TimerCOD.Enabled = True
    End Sub
    ''' <summary>
    ''' Loads customer idclientetemp into the PuntoVenta labels, sets descli, stamps that discount
    ''' on every line of sale ventaid, then calls calcularventa, calcularneto and ventalista. If the
    ''' customer is not found, only a message is shown and nothing is written.
    ''' </summary>
    Public Sub buscacliTEMP2()
        Dim balance As Decimal
        Dim textabono As Decimal
        Dim limitecredito As Decimal
        Dim dtClientesTemp As DataTable = New DataTable
        If TIPCON = 1 Then
            Dim oleDbCommandClientes As New OleDb.OleDbCommand
            Dim oleDbDataAdapterUsers As New OleDb.OleDbDataAdapter
            oleDbCommandClientes.Connection = DBACC
            ' The adapter is built around the command object before CommandText and parameters are
            ' set. Fill uses the command as it is at call time.
            oleDbDataAdapterUsers = New OleDb.OleDbDataAdapter(oleDbCommandClientes)
            oleDbCommandClientes.CommandText = "SELECT Nombre,NDescuento,ID,Balance,LimiteCredito from t_clientes where ID = ?"
            oleDbCommandClientes.Parameters.AddWithValue("@id", idclientetemp)
            oleDbDataAdapterUsers.Fill(dtClientesTemp)
            If dtClientesTemp.Rows.Count = 0 Then
                MsgBox("No se encontro el cliente", MsgBoxStyle.Exclamation)
            Else
                PuntoVenta.Label20.Text = dtClientesTemp.Rows(0).Item("Nombre").ToString
                descli = dtClientesTemp.Rows(0).Item("NDescuento").ToString
                PuntoVenta.Label21.Text = descli
                PuntoVenta.Label31.Text = dtClientesTemp.Rows(0).Item("ID").ToString
                ' Val reads the leading numeric part of the text and gives 0 for empty text. A
                ' DBNull balance therefore counts as 0.
                balance = Val(dtClientesTemp.Rows(0).Item("Balance").ToString)
                limitecredito = Val(dtClientesTemp.Rows(0).Item("LimiteCredito").ToString)
                ' Remaining credit is the limit minus the balance. For example, a limit of 5000
                ' and a balance of 1200 give 3800, which is shown in Label47. A balance above the
                ' limit gives a negative figure.
                textabono = limitecredito - balance
                PuntoVenta.Label46.Text = balance
                PuntoVenta.Label47.Text = textabono
                ' The same command object is reused for the update. Parameters.Clear is required
                ' because otherwise the @id from the SELECT would stay first in the list and shift
                ' the positional binding.
                oleDbCommandClientes.CommandText = "UPDATE t_ventasTEMP SET descliente = ? where caja = ? and id = ?"
                oleDbCommandClientes.Parameters.Clear()
                oleDbCommandClientes.Parameters.AddWithValue("@descliente", descli)
                oleDbCommandClientes.Parameters.AddWithValue("@caja", SERIAL)
                oleDbCommandClientes.Parameters.AddWithValue("@id", CStr(ventaid))
                oleDbCommandClientes.ExecuteNonQuery()
                ' These three calls run only when the customer was found; a missing customer
                ' leaves the totals untouched.
                calcularventa()
                calcularneto()
                ventalista()
            End If
        Else
            ' Same steps as the OleDb branch, with named parameters against BDEXP.
            Dim sqlDbCommandClientes As New SqlClient.SqlCommand
            Dim ssDbDataAdapterUsers As New SqlClient.SqlDataAdapter
            sqlDbCommandClientes.Connection = BDEXP
            ssDbDataAdapterUsers = New SqlClient.SqlDataAdapter(sqlDbCommandClientes)
            sqlDbCommandClientes.CommandText = "SELECT Nombre,NDescuento,ID,Balance,LimiteCredito from t_clientes where ID = @id"
            sqlDbCommandClientes.Parameters.AddWithValue("@id", idclientetemp)
            ssDbDataAdapterUsers.Fill(dtClientesTemp)
            If dtClientesTemp.Rows.Count = 0 Then
                MsgBox("No se encontro el cliente", MsgBoxStyle.Exclamation)
            Else
                PuntoVenta.Label20.Text = dtClientesTemp.Rows(0).Item("Nombre").ToString
                descli = dtClientesTemp.Rows(0).Item("NDescuento").ToString
                PuntoVenta.Label21.Text = descli
                PuntoVenta.Label31.Text = dtClientesTemp.Rows(0).Item("ID").ToString
                balance = Val(dtClientesTemp.Rows(0).Item("Balance").ToString)
                limitecredito = Val(dtClientesTemp.Rows(0).Item("LimiteCredito").ToString)
                textabono = limitecredito - balance
                PuntoVenta.Label46.Text = balance
                PuntoVenta.Label47.Text = textabono
                sqlDbCommandClientes.CommandText = "UPDATE t_ventasTEMP SET descliente = @descliente where caja = @caja and id = @id"
                sqlDbCommandClientes.Parameters.Clear()
                sqlDbCommandClientes.Parameters.AddWithValue("@descliente", descli)
                sqlDbCommandClientes.Parameters.AddWithValue("@caja", SERIAL)
                sqlDbCommandClientes.Parameters.AddWithValue("@id", CStr(ventaid))
                sqlDbCommandClientes.ExecuteNonQuery()
                calcularventa()
                calcularneto()
                ventalista()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Opens the slot panel for saving. Free slots are enabled and occupied slots are disabled, so
    ''' only an empty slot can be picked.
    ''' </summary>
    Public Sub cargarpanelVPGUARDA()
        MODOTEMP = 0
        Dim DataTableTemp As DataTable = New DataTable
        If TIPCON = 1 Then
            Dim oleDbCommandTemp As New OleDb.OleDbCommand
            Dim oleDbDataAdapterTemp As New OleDb.OleDbDataAdapter
            oleDbCommandTemp.CommandText = "SELECT * from t_ventasTEMPSAVE where CajaTemp = ?"
            oleDbCommandTemp.Parameters.AddWithValue("@caja", SERIAL)
            oleDbCommandTemp.Connection = DBACC
            oleDbDataAdapterTemp = New OleDb.OleDbDataAdapter(oleDbCommandTemp)
            oleDbDataAdapterTemp.Fill(DataTableTemp)
        Else
            Dim sqlcommandtemp As New SqlClient.SqlCommand
            Dim ssdataadapter As New SqlClient.SqlDataAdapter
            sqlcommandtemp.CommandText = "SELECT * from t_ventasTEMPSAVE where CajaTemp = @caja"
            sqlcommandtemp.Parameters.AddWithValue("@caja", SERIAL)
            sqlcommandtemp.Connection = BDEXP
            ssdataadapter = New SqlClient.SqlDataAdapter(sqlcommandtemp)
            ssdataadapter.Fill(DataTableTemp)
        End If
        ' All nine slots are reset to free and enabled before the loop, so slots that were filled
        ' on an earlier showing of the form do not carry over.
        PVPendientes.Label2.Text = "Libre para guardar"
        PVPendientes.Label3.Text = "Libre para guardar"
        PVPendientes.Label4.Text = "Libre para guardar"
        PVPendientes.Label5.Text = "Libre para guardar"
        PVPendientes.Label6.Text = "Libre para guardar"
        PVPendientes.Label7.Text = "Libre para guardar"
        PVPendientes.Label8.Text = "Libre para guardar"
        PVPendientes.Label9.Text = "Libre para guardar"
        PVPendientes.Label10.Text = "Libre para guardar"
        PVPendientes.Button1.Enabled = True
        PVPendientes.Button2.Enabled = True
        PVPendientes.Button3.Enabled = True
        PVPendientes.Button4.Enabled = True
        PVPendientes.Button5.Enabled = True
        PVPendientes.Button6.Enabled = True
        PVPendientes.Button7.Enabled = True
        PVPendientes.Button8.Enabled = True
        PVPendientes.Button9.Enabled = True
        ' Each slot with a saved header shows its description and has its button disabled. IDs
        ' outside 1 to 9 leave every slot free.
        For Each fila As DataRow In DataTableTemp.Rows
            If fila("ID").ToString = 1 Then
                PVPendientes.Label2.Text = fila("NombreCliente").ToString
                PVPendientes.Button1.Enabled = False
            End If
            If fila("ID").ToString = 2 Then
                PVPendientes.Label3.Text = fila("NombreCliente").ToString
                PVPendientes.Button2.Enabled = False
            End If
            If fila("ID").ToString = 3 Then
                PVPendientes.Label4.Text = fila("NombreCliente").ToString
                PVPendientes.Button3.Enabled = False
            End If
            If fila("ID").ToString = 4 Then
                PVPendientes.Label5.Text = fila("NombreCliente").ToString
                PVPendientes.Button4.Enabled = False
            End If
            If fila("ID").ToString = 5 Then
                PVPendientes.Label6.Text = fila("NombreCliente").ToString
                PVPendientes.Button5.Enabled = False
            End If
            If fila("ID").ToString = 6 Then
                PVPendientes.Label7.Text = fila("NombreCliente").ToString
                PVPendientes.Button6.Enabled = False
            End If
            If fila("ID").ToString = 7 Then
                PVPendientes.Label8.Text = fila("NombreCliente").ToString
                PVPendientes.Button7.Enabled = False
            End If
            If fila("ID").ToString = 8 Then
                PVPendientes.Label9.Text = fila("NombreCliente").ToString
                PVPendientes.Button8.Enabled = False
            End If
            If fila("ID").ToString = 9 Then
                PVPendientes.Label10.Text = fila("NombreCliente").ToString
                PVPendientes.Button9.Enabled = False
            End If
        Next
        PVPendientes.Show()
        PVPendientesmenu.Dispose()
    End Sub
    ''' <summary>
    ''' Parks the current sale ventaid in slot IDLOOKPV2: it writes a header row, then detaches the
    ''' sale's lines into that slot, then returns to PuntoVenta.
    ''' </summary>
    Public Sub GuardaventaTEMP()
        Dim clienteid2 As String
        clienteid2 = PuntoVenta.Label31.Text

        Dim nombretemp As String
        ' Label31 = "0" means no customer is assigned. The description then combines a fixed text
        ' with the amount in Label14, formatted by FormatCurrency in the current culture. For
        ' example, 150 becomes "...venta por: $150.00" under US settings.
        If clienteid2 = "0" Then
            nombretemp = "Venta Guardada - Sin cliente asignado, venta por: " & FormatCurrency(PuntoVenta.Label14.Text)
        Else
            nombretemp = PuntoVenta.Label20.Text & ", venta por: " & FormatCurrency(PuntoVenta.Label14.Text)
        End If
        If TIPCON = 1 Then
            Dim oleDbCommandTemp As New OleDb.OleDbCommand
            oleDbCommandTemp.Connection = DBACC
            ' Nothing here checks whether slot IDLOOKPV2 already has a header; only
            ' cargarpanelVPGUARDA disabling occupied buttons keeps slots apart.
            oleDbCommandTemp.CommandText = " INSERT INTO t_ventasTEMPSAVE ([CajaTemp],[ID],[ClienteID],[NombreCliente],[DescuentoGlobal]) Values (?,?,?,?,?)"
            oleDbCommandTemp.Parameters.AddWithValue("@caja", SERIAL)
            oleDbCommandTemp.Parameters.AddWithValue("@id", CStr(IDLOOKPV2))
            oleDbCommandTemp.Parameters.AddWithValue("@clienteid", clienteid2)
            oleDbCommandTemp.Parameters.AddWithValue("@nombre", nombretemp)
            ' Appending an empty string sends desglob as text, and an unset desglob as an empty
            ' string.
            oleDbCommandTemp.Parameters.AddWithValue("@descuento", desglob & "")
            oleDbCommandTemp.ExecuteNonQuery()
        Else
            Dim sqlcommandtemp As New SqlClient.SqlCommand
            sqlcommandtemp.Connection = BDEXP
            sqlcommandtemp.CommandText = " INSERT INTO t_ventasTEMPSAVE ([CajaTemp],[ID],[ClienteID],[NombreCliente],[DescuentoGlobal]) Values (@caja,@id,@clienteid,@nombre,@descuento)"
            sqlcommandtemp.Parameters.AddWithValue("@caja", SERIAL)
            sqlcommandtemp.Parameters.AddWithValue("@id", CStr(IDLOOKPV2))
            sqlcommandtemp.Parameters.AddWithValue("@clienteid", clienteid2)
            sqlcommandtemp.Parameters.AddWithValue("@nombre", nombretemp)
            sqlcommandtemp.Parameters.AddWithValue("@descuento", desglob & "")
            sqlcommandtemp.ExecuteNonQuery()
        End If

        If TIPCON = 1 Then
            Dim oleDbCommandTemp2 As New OleDb.OleDbCommand
            oleDbCommandTemp2.Connection = DBACC
            ' Moves the slot number into TEMPVent and blanks ID, so the lines no longer belong to
            ' ventaid. fillCargaPanelPV reverses exactly this by matching on TEMPVent.
            oleDbCommandTemp2.CommandText = "UPDATE t_ventasTEMP SET TEMPVent = ?, ID = '' where Caja = ? AND ID = ?"
            oleDbCommandTemp2.Parameters.AddWithValue("@tempvent", CStr(IDLOOKPV2))
            oleDbCommandTemp2.Parameters.AddWithValue("@caja", SERIAL)
            oleDbCommandTemp2.Parameters.AddWithValue("@id", CStr(ventaid))
            oleDbCommandTemp2.ExecuteNonQuery()
        Else
            Dim sqlcommandtemp2 As New SqlClient.SqlCommand
            sqlcommandtemp2.Connection = BDEXP
            sqlcommandtemp2.CommandText = "UPDATE t_ventasTEMP SET TEMPVent = @tempvent, ID = '' where Caja = @caja AND ID = @id"
            sqlcommandtemp2.Parameters.AddWithValue("@tempvent", CStr(IDLOOKPV2))
            sqlcommandtemp2.Parameters.AddWithValue("@caja", SERIAL)
            sqlcommandtemp2.Parameters.AddWithValue("@id", CStr(ventaid))
            sqlcommandtemp2.ExecuteNonQuery()
        End If

        ' Unlike fillCargaPanelPV, this path also calls acompuntoventa before TimerCOD is
        ' re-enabled.
        PVPendientes.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.Panel11.Enabled = False
        PuntoVenta.Panel9.Enabled = False
        PuntoVenta.Enabled = True
        PuntoVenta.Show()
        PuntoVenta.Focus()
        acompuntoventa()
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

End Module
