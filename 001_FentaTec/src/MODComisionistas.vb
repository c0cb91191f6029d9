''' <summary>
''' Maintains the t_comisionistas table of commission earners and builds commission totals and
''' reports from the sales tables. Every query is written twice: when TIPCON is 1 it runs through
''' OleDb on DBACC with positional ? parameters, and otherwise through SqlClient on BDEXP with named
''' @ parameters. comifill copies a selected record into the comialta form. cominew or comiupdate
''' then validate that form, write the row, dispose comialta and reopen comicionistas, whose
''' ListView comilist refills. For reports, comilistREP calls RealizarTablaComisiones, which calls
''' ComisionVendedorporFecha once per earner, which adds layaway totals from
''' ComisionVendedorporFecha_Apartados; calculacomi and ComisionVendedorporCorteX build their own
''' per-earner summaries.
''' </summary>
Module MODComisionistas
    ''' <summary>
    ''' Rebuilds comicionistas.ListView1 from every row of t_comisionistas and then hands off to
    ''' showcomisionistas, so it can be called again after any insert or update to show the current
    ''' table.
    ''' </summary>
    Public Sub comilist()
        Dim dt As New DataTable
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_comisionistas order by IDCOM ASC"
            cmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(cmd)
            da.Fill(dt)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from t_comisionistas order by IDCOM ASC"
            cmd.Connection = BDEXP
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
        End If
        ' ListView.Clear removes the columns as well as the items, so the headers below must be
        ' created again on every call.
        comicionistas.ListView1.Clear()

        Dim columnHeader1 As New ColumnHeader
        Dim columnHeader2 As New ColumnHeader
        Dim columnHeader3 As New ColumnHeader
        ' Widths are fractions of the control's current width, and the Double results are rounded
        ' when assigned to the Integer Width: a 700 px list gives 100, 233 and 100 px.
        Dim wid As Integer = comicionistas.ListView1.Width

        columnHeader1.Text = "Codigo"
        columnHeader1.Width = wid / 7

        columnHeader2.Text = "Nombre"
        columnHeader2.Width = wid / 3

        columnHeader3.Text = "% Comision"
        columnHeader3.Width = wid / 7

        comicionistas.ListView1.Columns.Clear()
        comicionistas.ListView1.Columns.Add(columnHeader1)
        comicionistas.ListView1.Columns.Add(columnHeader2)
        comicionistas.ListView1.Columns.Add(columnHeader3)
        ' Details view is what makes the three column headers and the subitems visible.
        comicionistas.ListView1.View = View.Details
        'Recorremos el datatable para mostrar los datos.
        For Each dr As DataRow In dt.Rows

            ' Each table row becomes one item whose texts follow the header order: IDCOM as the
            ' item text, then Nombre and Comision as subitems; ToString turns a DBNull field into
            ' an empty cell.
            comicionistas.ListView1.Items.Add(New ListViewItem(New String() {dr("IDCOM").ToString(), dr("Nombre").ToString(), dr("Comision").ToString()}))

        Next

        showcomisionistas()
    End Sub

    ''' <summary>
    ''' Validates the comialta form and adds a new earner. The checks run in a fixed order (name,
    ''' empty ID, ID "0", empty commission, missing dot, non-numeric commission, commission above 1,
    ''' non-numeric ID), and the first failure shows a message, focuses the offending box and leaves
    ''' without touching the database. After the insert, the same screen change as comiupdate brings
    ''' back the refreshed list.
    ''' </summary>
    Public Sub cominew()
        Dim Comi As String

        Dim namecomi As String = comialta.TextBox2.Text
        Dim idcomi As String = comialta.TextBox1.Text
        Comi = comialta.TextBox3.Text

        If namecomi = "" Then
            MsgBox("Favor de Escribir el Nombre", MsgBoxStyle.Exclamation)
            comialta.TextBox2.Focus()
            Exit Sub
        End If

        If idcomi = "" Then
            MsgBox("Favor de escribir el ID", MsgBoxStyle.Exclamation)
            comialta.TextBox1.Focus()
            Exit Sub
        End If

        ' Only the exact text "0" is caught here; "00" passes this test and IsNumeric.
        If idcomi = "0" Then
            MsgBox("0 no es un ID Valido", MsgBoxStyle.Exclamation)
            comialta.TextBox1.Focus()
            Exit Sub
        End If

        If Comi = "" Then
            MsgBox("Favor de escribir la comision", MsgBoxStyle.Exclamation)
            comialta.TextBox3.Focus()
            Exit Sub
        End If

        ' A commission has to be typed with a dot, so "1" is turned away here even though it would
        ' convert, while "0.15" or "1.0" goes on to the next check.
        If Not Comi.Contains(".") Then
            MsgBox("Favor de escribir la comision en Decimal", MsgBoxStyle.Exclamation)
            comialta.TextBox3.Focus()
            Exit Sub
        End If

        Dim DeciComi As Decimal = 0
        Try
            ' Text that contains a dot but is not a number, such as "a.b", makes Convert.ToDecimal
            ' throw, and the catch reports it instead.
            DeciComi = Convert.ToDecimal(Comi)
        Catch ex As Exception
            MsgBox("La comision tiene que ser un dato numerico", MsgBoxStyle.Exclamation)
            comialta.TextBox3.Focus()
            Exit Sub
        End Try


        ' Only an upper limit is applied: 1.00 passes, 1.01 is rejected, and no lower limit is
        ' checked.
        If DeciComi > 1 Then
            MsgBox("La comision no puede ser mayor a 1", MsgBoxStyle.Exclamation)
            comialta.TextBox3.Focus()
            Exit Sub
        End If


        ' The ID is tested for being numeric only after all the commission checks, so commission
        ' errors are reported first; an invalid ID is also cleared from the box.
        If IsNumeric(idcomi) = False Then
            MsgBox("Solo valores numericos en el ID", MsgBoxStyle.Exclamation)
            comialta.TextBox1.Clear()
            comialta.TextBox1.Focus()
            Exit Sub
        End If

        'BUSCANDO LA EXISTENCIA DEL COMISIONISTA
        Dim dt As New DataTable
        ' Looks for an existing earner with the same ID; any row returned aborts the insert, so
        ' IDCOM values stay unique through this form.
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_comisionistas where IDCOM = ?"
            ' OleDb ignores the parameter name and binds by position, so the single ? takes this
            ' value.
            cmd.Parameters.AddWithValue("@IDCOM", idcomi)
            cmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(cmd)
            da.Fill(dt)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from t_comisionistas where IDCOM = @IDCOM"
            cmd.Parameters.AddWithValue("@IDCOM", idcomi)
            cmd.Connection = BDEXP
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
        End If
        'SI NO TRAE INFORMACIÓN
        If dt.Rows.Count = 0 Then

        Else
            MsgBox("El ID ya existe, favor de seleccionar algun otro.", MsgBoxStyle.Exclamation)
            comialta.TextBox1.Focus()
            Exit Sub
        End If


        'No hay problema para insertar el nuevo

        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            cmd.Connection = DBACC
            ' The three ? placeholders are filled in the order the parameters are added below, so
            ' that order must follow the column list IDCOM, Nombre, Comision.
            cmd.CommandText = " INSERT INTO t_comisionistas ([IDCOM],[Nombre],[Comision]) Values (?,?,?)"
            cmd.Parameters.AddWithValue("@IDCOM", idcomi)
            cmd.Parameters.AddWithValue("@Nombre", namecomi)
            ' The commission is sent as the text form of the parsed Decimal, not as the raw text
            ' typed in the box.
            cmd.Parameters.AddWithValue("@Comision", CStr(DeciComi))
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = " INSERT INTO t_comisionistas ([IDCOM],[Nombre],[Comision]) Values (@IDCOM,@Nombre,@Comision)"
            cmd.Parameters.AddWithValue("@IDCOM", idcomi)
            cmd.Parameters.AddWithValue("@Nombre", namecomi)
            cmd.Parameters.AddWithValue("@Comision", CStr(DeciComi))
            cmd.ExecuteNonQuery()
        End If


        ' The entry form is closed only after the write has succeeded; an exception from
        ' ExecuteNonQuery leaves it open with the typed values.
        comialta.Dispose()

        salirclick()


        ' Sets the main menu for the earner list screen, with Button3 off and the other three on,
        ' the same state comiupdate leaves.
        MainMenu.TextBox1.Text = "comisionistas"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True

        ' The list form is hidden before MdiParent changes, then shown at the top-left corner of
        ' MainMenu and maximized, and comilist reloads it so the new row appears.
        comicionistas.Hide()
        comicionistas.MdiParent = MainMenu
        comicionistas.StartPosition = "0,0"
        comicionistas.Left = 0
        comicionistas.Top = 0
        comicionistas.Show()
        comicionistas.WindowState = FormWindowState.Maximized
        comilist()
    End Sub

    ''' <summary>
    ''' Saves edits from comialta to the row with the shown IDCOM. It repeats cominew's checks
    ''' except the "0" ID test and the duplicate lookup, and it tests the ID for being numeric
    ''' before converting the commission. If no row has that ID, the UPDATE changes nothing and no
    ''' message is shown.
    ''' </summary>
    Public Sub comiupdate()
        Dim Comi As String

        Dim namecomi As String = comialta.TextBox2.Text
        Dim idcomi As String = comialta.TextBox1.Text
        Comi = comialta.TextBox3.Text

        If namecomi = "" Then
            MsgBox("Favor de Escribir el Nombre", MsgBoxStyle.Exclamation)
            comialta.TextBox2.Focus()
            Exit Sub
        End If

        If idcomi = "" Then
            MsgBox("Favor de escribir el ID", MsgBoxStyle.Exclamation)
            comialta.TextBox1.Focus()
            Exit Sub
        End If

        If Comi = "" Then
            MsgBox("Favor de escribir la comision", MsgBoxStyle.Exclamation)
            comialta.TextBox3.Focus()
            Exit Sub
        End If

        If Not Comi.Contains(".") Then
            MsgBox("Favor de escribir la comision en Decimal", MsgBoxStyle.Exclamation)
            comialta.TextBox3.Focus()
            Exit Sub
        End If

        If IsNumeric(idcomi) = False Then
            MsgBox("Solo valores numericos en el ID", MsgBoxStyle.Exclamation)
            comialta.TextBox1.Clear()
            comialta.TextBox1.Focus()
            Exit Sub
        End If

        Dim DeciComi As Decimal = 0
        Try
            DeciComi = Convert.ToDecimal(Comi)
        Catch ex As Exception
            MsgBox("La comision tiene que ser un dato numerico", MsgBoxStyle.Exclamation)
            comialta.TextBox3.Focus()
            Exit Sub
        End Try

        If DeciComi > 1 Then
            MsgBox("La comision no puede ser mayor a 1", MsgBoxStyle.Exclamation)
            comialta.TextBox3.Focus()
            Exit Sub
        End If

        'No hay problema para actualizar

        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            cmd.Connection = DBACC
            ' Positional placeholders here take Nombre, Comision and IDCOM in that order, which is
            ' the order the Add calls below follow.
            cmd.CommandText = "UPDATE t_comisionistas SET Nombre = ?, Comision = ? where IDCOM = ?"
            cmd.Parameters.AddWithValue("@Nombre", namecomi)
            cmd.Parameters.AddWithValue("@Comision", CStr(DeciComi))
            cmd.Parameters.AddWithValue("@IDCOM", idcomi)
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_comisionistas SET Nombre = @Nombre, Comision = @Comision where IDCOM = @IDCOM"
            cmd.Parameters.AddWithValue("@Nombre", namecomi)
            cmd.Parameters.AddWithValue("@Comision", CStr(DeciComi))
            cmd.Parameters.AddWithValue("@IDCOM", idcomi)
            cmd.ExecuteNonQuery()
        End If


        ' Leaves the form and returns to the list the same way cominew does, so both paths end on
        ' an up-to-date comicionistas screen.
        comialta.Dispose()

        salirclick()


        MainMenu.TextBox1.Text = "comisionistas"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True

        comicionistas.Hide()
        comicionistas.MdiParent = MainMenu
        comicionistas.StartPosition = "0,0"
        comicionistas.Left = 0
        comicionistas.Top = 0
        comicionistas.Show()
        comicionistas.WindowState = FormWindowState.Maximized
        comilist()
    End Sub

    ''' <summary>
    ''' Opens the selected earner for editing. The ID comes from comicionistas.TextBox1, the row is
    ''' copied into comialta's three boxes, all four menu buttons are disabled while editing, and
    ''' the list form is disposed before comialta is shown inside MainMenu.
    ''' </summary>
    Public Sub comifill()
        Dim IDCOMIS As String = ""
        IDCOMIS = comicionistas.TextBox1.Text
        ' An empty ID only shows a notice and leaves every form as it was.
        If IDCOMIS = "" Then
            MsgBox("Selecciona para editar", MsgBoxStyle.Information)
        Else
            Dim dt As New DataTable
            If TIPCON = 1 Then
                Dim cmd As New OleDb.OleDbCommand
                Dim da As New OleDb.OleDbDataAdapter
                cmd.CommandText = "SELECT * from t_comisionistas where IDCOM = ?"
                cmd.Parameters.AddWithValue("@IDCOM", IDCOMIS)
                cmd.Connection = DBACC
                da = New OleDb.OleDbDataAdapter(cmd)
                da.Fill(dt)
            Else
                Dim cmd As New SqlClient.SqlCommand
                Dim da As New SqlClient.SqlDataAdapter
                cmd.CommandText = "SELECT * from t_comisionistas where IDCOM = @IDCOM"
                cmd.Parameters.AddWithValue("@IDCOM", IDCOMIS)
                cmd.Connection = BDEXP
                da = New SqlClient.SqlDataAdapter(cmd)
                da.Fill(dt)
            End If

            ' Rows(0) needs the lookup to have found a row; an ID with no match leaves the table
            ' empty and this line throws.
            comialta.TextBox1.Text = dt.Rows(0).Item("IDCOM").ToString
            comialta.TextBox2.Text = dt.Rows(0).Item("Nombre").ToString
            comialta.TextBox3.Text = dt.Rows(0).Item("Comision").ToString


            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False

            comialta.Button1.Visible = True
            ' The ID box is locked so that comiupdate's WHERE IDCOM uses the same ID that was
            ' loaded.
            comialta.TextBox1.Enabled = False

            ' comicionistas is disposed here, and cominew or comiupdate show it again after
            ' saving.
            comicionistas.Dispose()

            comialta.MdiParent = MainMenu
            comialta.StartPosition = "0,0"
            comialta.Left = 0
            comialta.Top = 0
            comialta.Show()
        End If
    End Sub

    'Function para darle su numero de comisionista a específica venta.
    Public Function AltaComisionVenta(ByVal NumCaja As String, ByVal NumVenta As String, ByVal NumComisionista As Integer) As Boolean
        ' Stamps the earner number on the t_ventasDetalle rows of one sale, chosen by register and
        ' sale ID. The result is True once the UPDATE runs, even when no row matched, and False
        ' when any exception is thrown.
        Try
            If TIPCON = 1 Then
                Dim cmd As New OleDb.OleDbCommand
                cmd.Connection = DBACC
                ' NumComisionista is written into the SQL text as a quoted literal, while Caja and
                ' ID are bound, in that order, to the two placeholders.
                cmd.CommandText = "UPDATE t_ventasDetalle SET IDComi = '" & NumComisionista & "' where Caja = ? AND ID = ?"
                cmd.Parameters.AddWithValue("@Caja", NumCaja)
                cmd.Parameters.AddWithValue("@ID", NumVenta)
                cmd.ExecuteNonQuery()
                Return True
            Else
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = BDEXP
                cmd.CommandText = "UPDATE t_ventasDetalle SET IDComi = '" & NumComisionista & "' where Caja = @Caja AND ID = @ID"
                cmd.Parameters.AddWithValue("@Caja", NumCaja)
                cmd.Parameters.AddWithValue("@ID", NumVenta)
                cmd.ExecuteNonQuery()
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Binds the given combo to all earners sorted by name, showing Nombre and returning IDCOM as
    ''' SelectedValue.
    ''' </summary>
    Public Sub FillComboComisionistas(ByRef Combo As ComboBox)
        Dim dt As New DataTable
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_comisionistas Order by nombre ASC"
            cmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(cmd)
            da.Fill(dt)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from t_comisionistas Order by nombre ASC"
            cmd.Connection = BDEXP
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
        End If
        ' Items.Clear throws when the combo already has a DataSource from an earlier call; the
        ' empty catch lets a refill go ahead anyway, and the new DataSource replaces the old list.
        Try
            Combo.Items.Clear()
        Catch ex As Exception

        End Try

        Combo.DataSource = dt
        Combo.DisplayMember = "Nombre"
        Combo.ValueMember = "IDCOM"
        ' Binding selects the first earner, so the index is reset to -1 and the combo starts
        ' empty.
        Combo.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Rebuilds t_COMIREP for one earner as a quantity per article code. It deletes that earner's
    ''' rows, reads their c_ventas sales within the picker range, reads each sale's lines from
    ''' t_ventasREG, and for each line inserts a new article row or adds the quantity to the
    ''' existing one.
    ''' </summary>
    Public Sub calculacomi()
        ' Val reads the leading number of the combo text, so text starting with "12" gives 12, and
        ' text with no leading number gives 0, which stops here.
        Dim ID As Integer = Val(ComiREP.ComboBox1.Text)
        If ID = 0 Then
            MsgBox("Selecciona Un ID", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim dt As New DataTable

        ' FEF comes from DateTimePicker1 and is the lower bound (>=), FEI from DateTimePicker2 is
        ' the upper bound (<=); both are the pickers' display text and are bound in that order.
        Dim FEF As String = ComiREP.DateTimePicker1.Text
        Dim FEI As String = ComiREP.DateTimePicker2.Text

        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            cmd.Connection = DBACC
            ' Clearing this earner's rows first makes each run start from zero instead of adding
            ' to the totals of an earlier run.
            cmd.CommandText = "Delete from t_COMIREP where IDCOMIS = '" & ID & "'"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "Delete from t_COMIREP where IDCOMIS = '" & ID & "'"
            cmd.ExecuteNonQuery()
        End If


        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            cmd.CommandText = "SELECT * from c_ventas where IDCOMI = '" & ID & "' and FechaVenta >= ? and FechaVenta <= ?"
            cmd.Parameters.AddWithValue("@FEF", FEF)
            cmd.Parameters.AddWithValue("@FEI", FEI)
            cmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(cmd)
            da.Fill(dt)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from c_ventas where IDCOMI = '" & ID & "' and FechaVenta >= @FEF and FechaVenta <= @FEI"
            cmd.Parameters.AddWithValue("@FEF", FEF)
            cmd.Parameters.AddWithValue("@FEI", FEI)
            cmd.Connection = BDEXP
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
        End If
        Dim ART As String
        Dim canti As Decimal
        Dim dt2 As New DataTable
        Dim dato As New DataTable
        For Each drx As DataRow In dt.Rows
            Dim id2 As String = drx.Item("ID").ToString
            Dim caj As String = drx.Item("Caja").ToString
            ' dt2 is reused for every sale; Fill adds rows to what a table already holds, so
            ' without Clear the lines of earlier sales would be counted again.
            dt2.Clear()
            If TIPCON = 1 Then
                Dim cmd As New OleDb.OleDbCommand
                Dim da As New OleDb.OleDbDataAdapter
                cmd.CommandText = "SELECT * from t_ventasREG where ID = ? and Caja = ?"
                cmd.Parameters.AddWithValue("@ID", id2)
                cmd.Parameters.AddWithValue("@Caja", caj)
                cmd.Connection = DBACC
                da = New OleDb.OleDbDataAdapter(cmd)
                da.Fill(dt2)
            Else
                Dim cmd As New SqlClient.SqlCommand
                Dim da As New SqlClient.SqlDataAdapter
                cmd.CommandText = "SELECT * from t_ventasREG where ID = @ID and Caja = @Caja"
                cmd.Parameters.AddWithValue("@ID", id2)
                cmd.Parameters.AddWithValue("@Caja", caj)
                cmd.Connection = BDEXP
                da = New SqlClient.SqlDataAdapter(cmd)
                da.Fill(dt2)
            End If
            For Each dry As DataRow In dt2.Rows

                ART = dry.Item("codigoart").ToString
                ' The text of cantidad is converted implicitly to Decimal; a non-numeric value
                ' throws and ends the whole run.
                canti = dry.Item("cantidad").ToString
                dato.Clear()
                If TIPCON = 1 Then
                    Dim cmd As New OleDb.OleDbCommand
                    Dim da As New OleDb.OleDbDataAdapter
                    cmd.CommandText = "SELECT * from t_COMIREP where CodArti = ? and IDCOMIS = '" & ID & "'"
                    cmd.Parameters.AddWithValue("@CodArti", ART)
                    cmd.Connection = DBACC
                    da = New OleDb.OleDbDataAdapter(cmd)
                    da.Fill(dato)
                Else
                    Dim cmd As New SqlClient.SqlCommand
                    Dim da As New SqlClient.SqlDataAdapter
                    cmd.CommandText = "SELECT * from t_COMIREP where CodArti = @CodArti and IDCOMIS = '" & ID & "'"
                    cmd.Parameters.AddWithValue("@CodArti", ART)
                    cmd.Connection = BDEXP
                    da = New SqlClient.SqlDataAdapter(cmd)
                    da.Fill(dato)
                End If


                ' The first time an article is seen for this earner a row is inserted with its
                ' quantity; later lines update it, so a sale with 2 of an article and a later sale
                ' with 3 leave Cantidad at 5.
                If dato.Rows.Count = 0 Then

                    If TIPCON = 1 Then
                        Dim cmd As New OleDb.OleDbCommand
                        cmd.Connection = DBACC
                        cmd.CommandText = " INSERT INTO t_COMIREP ([IDCOMIS],[CodArti],[Cantidad]) Values ('" & ID & "',?,'" & canti & "')"
                        cmd.Parameters.AddWithValue("@CodArti", ART)
                        cmd.ExecuteNonQuery()
                    Else
                        Dim cmd As New SqlClient.SqlCommand
                        cmd.Connection = BDEXP
                        cmd.CommandText = " INSERT INTO t_COMIREP ([IDCOMIS],[CodArti],[Cantidad]) Values ('" & ID & "',@CodArti,'" & canti & "')"
                        cmd.Parameters.AddWithValue("@CodArti", ART)
                        cmd.ExecuteNonQuery()
                    End If
                Else
                    ' The stored quantity is read back with Val and added to this line's quantity:
                    ' 2 stored plus 3 gives 5.
                    canti = (Val(dato.Rows(0).Item("Cantidad").ToString) + Val(canti))
                    If TIPCON = 1 Then
                        Dim cmd As New OleDb.OleDbCommand
                        cmd.Connection = DBACC
                        cmd.CommandText = "UPDATE t_COMIREP SET Cantidad = '" & canti & "' where IDCOMIS = '" & ID & "' and CodArti = ?"
                        cmd.Parameters.AddWithValue("@CodArti", ART)
                        cmd.ExecuteNonQuery()
                    Else
                        Dim cmd As New SqlClient.SqlCommand
                        cmd.Connection = BDEXP
                        cmd.CommandText = "UPDATE t_COMIREP SET Cantidad = '" & canti & "' where IDCOMIS = '" & ID & "' and CodArti = @CodArti"
                        cmd.Parameters.AddWithValue("@CodArti", ART)
                        cmd.ExecuteNonQuery()
                    End If
                End If


            Next
        Next
    End Sub
    ''' <summary>
    ''' Builds one "name: - $total" text per earner with commissions, summing ComiPagar from
    ''' c_ComisionesN and c_ComisionesNApartados either for the CorteX ID given (CorteX True) or for
    ''' a single sale date (False). Existencias becomes True if any earner has an amount. No Return
    ''' statement runs, so the Boolean result is always False, and callers get the outcome through
    ''' ArrayComi and Existencias.
    ''' </summary>
    Public Function ComisionVendedorporCorteX(ByVal CorteX As Boolean, ByVal FechaCorteZ As Date, ByVal IDCorteX As String, ByRef ArrayComi As String(), ByRef Existencias As Boolean) As Boolean
        Dim dt As New DataTable
        Existencias = False
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_comisionistas"
            cmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(cmd)
            da.Fill(dt)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from t_comisionistas"
            cmd.Connection = BDEXP
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
        End If
        ' VB sizes an array by its upper bound, so n earners give n + 1 slots; j fills them from
        ' 0, and unused slots stay Nothing, e.g. 3 earners with 2 having amounts leave slots 2 and
        ' 3 empty.
        Dim ArrayX(dt.Rows.Count) As String
        Dim j As Integer = 0
        Dim ii As String = ""
        Dim Name As String
        For Each drx As DataRow In dt.Rows
            Dim dtAbonados As New DataTable
            If TIPCON = 1 Then
                Dim cmd As New OleDb.OleDbCommand
                Dim da As New OleDb.OleDbDataAdapter
                If CorteX = True Then
                    ' IDCOM is placed into the SQL text without quotes; only the CorteX value is a
                    ' parameter.
                    cmd.CommandText = "SELECT SUM(ComiPagar) As Comision from c_ComisionesN where CorteX = ? AND IDCOM = " & drx.Item("IDCOM").ToString & ""
                    cmd.Parameters.AddWithValue("@CorteX", IDCorteX)
                Else
                    ' In date mode the Date is turned into text by the concatenation and compared
                    ' as a quoted literal, with no parameter.
                    cmd.CommandText = "SELECT SUM(ComiPagar) As Comision from c_ComisionesN where Fechaventa = '" & FechaCorteZ & "' AND IDCOM = " & drx.Item("IDCOM").ToString & ""
                End If
                cmd.Connection = DBACC
                da = New OleDb.OleDbDataAdapter(cmd)
                da.Fill(dtAbonados)
            Else
                Dim cmd As New SqlClient.SqlCommand
                Dim da As New SqlClient.SqlDataAdapter
                If CorteX = True Then
                    cmd.CommandText = "SELECT SUM(ComiPagar) As Comision from c_ComisionesN where CorteX = @CorteX AND IDCOM = " & drx.Item("IDCOM").ToString & ""
                    cmd.Parameters.AddWithValue("@CorteX", IDCorteX)
                Else
                    cmd.CommandText = "SELECT SUM(ComiPagar) As Comision from c_ComisionesN where Fechaventa = '" & FechaCorteZ & "' AND IDCOM = " & drx.Item("IDCOM").ToString & ""
                End If
                cmd.Connection = BDEXP
                da = New SqlClient.SqlDataAdapter(cmd)
                da.Fill(dtAbonados)
            End If

            'Ahora buscamos Comisiones de Apartados 
            Dim dtAbonadosApar As New DataTable
            If TIPCON = 1 Then
                Dim cmd As New OleDb.OleDbCommand
                Dim da As New OleDb.OleDbDataAdapter
                If CorteX = True Then
                    cmd.CommandText = "SELECT SUM(ComiPagar) As Comision from c_ComisionesNApartados where CorteX = ? AND IDCOM = " & drx.Item("IDCOM").ToString & ""
                    cmd.Parameters.AddWithValue("@CorteX", IDCorteX)
                Else
                    cmd.CommandText = "SELECT SUM(ComiPagar) As Comision from c_ComisionesNApartados where Fechaventa = '" & FechaCorteZ & "' AND IDCOM = " & drx.Item("IDCOM").ToString & ""
                End If
                cmd.Connection = DBACC
                da = New OleDb.OleDbDataAdapter(cmd)
                da.Fill(dtAbonadosApar)
            Else
                Dim cmd As New SqlClient.SqlCommand
                Dim da As New SqlClient.SqlDataAdapter
                If CorteX = True Then
                    cmd.CommandText = "SELECT SUM(ComiPagar) As Comision from c_ComisionesNApartados where CorteX = @CorteX AND IDCOM = " & drx.Item("IDCOM").ToString & ""
                    cmd.Parameters.AddWithValue("@CorteX", IDCorteX)
                Else
                    cmd.CommandText = "SELECT SUM(ComiPagar) As Comision from c_ComisionesNApartados where Fechaventa = '" & FechaCorteZ & "' AND IDCOM = " & drx.Item("IDCOM").ToString & ""
                End If

                cmd.Connection = BDEXP
                da = New SqlClient.SqlDataAdapter(cmd)
                da.Fill(dtAbonadosApar)
            End If
            ' Name and ii are reset for each earner so one earner's amounts are never carried into
            ' the next.
            Name = ""
            ii = ""
            If Not dtAbonados.Rows.Count = 0 Then
                ' SUM over no matching rows still returns one row holding NULL, whose ToString is
                ' "", so an empty text means this earner had nothing.
                If Not dtAbonados.Rows(0).Item(0).ToString = "" Then
                    Existencias = True
                    Try
                        Name = drx.Item("Nombre").ToString
                        ii = dtAbonados.Rows(0).Item(0).ToString
                    Catch ex As Exception

                    End Try

                End If
            End If
            If Not dtAbonadosApar.Rows.Count = 0 Then
                If Not dtAbonadosApar.Rows(0).Item(0).ToString = "" Then
                    Existencias = True
                    Try
                        Name = drx.Item("Nombre").ToString
                        ' ii holds the regular total as text, and the layaway sum is added to it,
                        ' or to 0 when ii is empty: "120.50" plus 30 gives "150.50".
                        ii = (If(ii = "", 0D, CDec(ii)) + CDec(dtAbonadosApar.Rows(0).Item(0))).ToString
                    Catch ex As Exception

                    End Try
                End If
            End If
            ' An earner enters the array only if either sum was present, since Name is set only
            ' then.
            If Not Name = "" Then
                ArrayX(j) = drx.Item("Nombre").ToString & ": - $" & ii
                j += 1
            End If
            ' ArrayComi is pointed at the same array on every pass, so it ends up with the
            ' complete array; with no earners the loop never runs and ArrayComi keeps whatever the
            ' caller passed in.
            ArrayComi = ArrayX
        Next

    End Function
    Public Function RealizarTablaComisiones(ByRef TodoslosVendedores As Boolean, ByVal IDComisionista As Integer, ByVal FechaFin As String, ByVal FechaIni As String) As DataTable
        Dim dt As New DataTable
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            If TodoslosVendedores Then
                cmd.CommandText = "SELECT * from t_comisionistas"
            Else
                cmd.CommandText = "SELECT * from t_comisionistas WHERE IDCOM = " & IDComisionista & ""
            End If

            cmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(cmd)
            da.Fill(dt)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            If TodoslosVendedores Then
                cmd.CommandText = "SELECT * from t_comisionistas"
            Else
                cmd.CommandText = "SELECT * from t_comisionistas WHERE IDCOM = " & IDComisionista & ""
            End If
            cmd.Connection = BDEXP
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
        End If

        Dim dtVendedores As New DataTable
        ' Columns are added without a type, so they are String columns and the Decimal totals are
        ' stored as their text.
        dtVendedores.Columns.Add("ID")
        dtVendedores.Columns.Add("Nombre")
        dtVendedores.Columns.Add("Comision")
        dtVendedores.Columns.Add("Ventas")

        Dim drVendedores As DataRow
        drVendedores = dtVendedores.NewRow
        Dim Comision As Decimal = 0
        Dim Ventas As Decimal = 0
        For Each drx As DataRow In dt.Rows
            ' Both totals are reset before each call because ComisionVendedorporFecha can return
            ' early without assigning them, which would otherwise repeat the previous earner's
            ' figures.
            Comision = 0
            Ventas = 0
            ' IDCOM text is converted to the Integer parameter here, and the Boolean result is not
            ' checked; a failed sum shows up as zeros.
            ComisionVendedorporFecha(drx.Item("IDCOM").ToString, FechaFin, FechaIni, Comision, Ventas)
            drVendedores = dtVendedores.NewRow
            drVendedores.Item("ID") = drx.Item("IDCOM").ToString
            drVendedores.Item("Nombre") = drx.Item("Nombre").ToString
            drVendedores.Item("Comision") = Comision
            drVendedores.Item("Ventas") = Ventas
            dtVendedores.Rows.Add(drVendedores)
        Next
        Return dtVendedores
    End Function
    ''' <summary>
    ''' Sums ComiPagar and Neto from c_ComisionesN for Fechaventa from FechaIni to FechaFin
    ''' inclusive, for one earner or for all when IDComisionista is 0, and writes them to Comision
    ''' and Ventas before adding the layaway sums. It returns False when no row comes back or an
    ''' exception is thrown, and may leave Comision and Ventas untouched in that case.
    ''' </summary>
    Public Function ComisionVendedorporFecha(ByVal IDComisionista As Integer, ByVal FechaFin As String, ByVal FechaIni As String, ByRef Comision As Decimal, ByRef Ventas As Decimal) As Boolean
        Dim dt As New DataTable
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            ' An ID of 0 drops the earner filter and yields the grand total, which is one reason
            ' cominew rejects 0 as an ID.
            If Not IDComisionista = 0 Then
                cmd.CommandText = "SELECT SUM(ComiPagar) As Comision, SUM(Neto) As Ventas from c_ComisionesN WHERE Fechaventa <= ? AND Fechaventa >= ? AND IDCOM = " & IDComisionista & ""
            Else
                cmd.CommandText = "SELECT SUM(ComiPagar) As Comision, SUM(Neto) As Ventas from c_ComisionesN WHERE Fechaventa <= ? AND Fechaventa >= ?"
            End If
            ' With OleDb the first ? is the upper bound, so FechaFin has to be added before
            ' FechaIni.
            cmd.Parameters.AddWithValue("@FechaFin", FechaFin)
            cmd.Parameters.AddWithValue("@FechaIni", FechaIni)
            cmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(cmd)
            da.Fill(dt)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            If Not IDComisionista = 0 Then
                cmd.CommandText = "SELECT SUM(ComiPagar) As Comision, SUM(Neto) As Ventas from c_ComisionesN WHERE Fechaventa <= @FechaFin AND Fechaventa >= @FechaIni AND IDCOM = " & IDComisionista & ""
            Else
                cmd.CommandText = "SELECT SUM(ComiPagar) As Comision, SUM(Neto) As Ventas from c_ComisionesN WHERE Fechaventa <= @FechaFin AND Fechaventa >= @FechaIni"
            End If
            cmd.Parameters.AddWithValue("@FechaFin", FechaFin)
            cmd.Parameters.AddWithValue("@FechaIni", FechaIni)
            cmd.Connection = BDEXP
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
        End If
        If Not dt.Rows.Count = 0 Then
            Try
                ' A NULL sum (no matching sales) sets both totals to 0 instead of failing the
                ' conversion.
                If Not dt.Rows(0).Item(0).ToString = "" Then
                    Comision = dt.Rows(0).Item(0).ToString
                    Ventas = dt.Rows(0).Item(1).ToString
                Else
                    Comision = 0
                    Ventas = 0
                End If
                ' The layaway call must come after the assignments above because it adds to
                ' Comision and Ventas with +=.
                If Not ComisionVendedorporFecha_Apartados(IDComisionista, FechaFin, FechaIni, Comision, Ventas) Then
                    Return False
                End If
                Return True
            Catch ex As Exception
                Return False
            End Try
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Adds the ComiPagar and Neto sums of c_ComisionesNApartados for the same date range and
    ''' earner filter to the Comision and Ventas values passed in, leaving them unchanged when the
    ''' sum is NULL.
    ''' </summary>
    Public Function ComisionVendedorporFecha_Apartados(ByVal IDComisionista As Integer, ByVal FechaFin As String, ByVal FechaIni As String, ByRef Comision As Decimal, ByRef Ventas As Decimal) As Boolean
        Dim dt As New DataTable
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            If Not IDComisionista = 0 Then
                cmd.CommandText = "SELECT SUM(ComiPagar) As Comision, SUM(Neto) As Ventas from c_ComisionesNApartados WHERE Fechaventa <= ? AND Fechaventa >= ? AND IDCOM = " & IDComisionista & ""
            Else
                cmd.CommandText = "SELECT SUM(ComiPagar) As Comision, SUM(Neto) As Ventas from c_ComisionesNApartados WHERE Fechaventa <= ? AND Fechaventa >= ?"
            End If
            cmd.Parameters.AddWithValue("@FechaFin", FechaFin)
            cmd.Parameters.AddWithValue("@FechaIni", FechaIni)
            cmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(cmd)
            da.Fill(dt)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            If Not IDComisionista = 0 Then
                cmd.CommandText = "SELECT SUM(ComiPagar) As Comision, SUM(Neto) As Ventas from c_ComisionesNApartados WHERE Fechaventa <= @FechaFin AND Fechaventa >= @FechaIni AND IDCOM = " & IDComisionista & ""
            Else
                cmd.CommandText = "SELECT SUM(ComiPagar) As Comision, SUM(Neto) As Ventas from c_ComisionesNApartados WHERE Fechaventa <= @FechaFin AND Fechaventa >= @FechaIni"
            End If
            cmd.Parameters.AddWithValue("@FechaFin", FechaFin)
            cmd.Parameters.AddWithValue("@FechaIni", FechaIni)
            cmd.Connection = BDEXP
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
        End If

        If Not dt.Rows.Count = 0 Then
            Try
                If Not dt.Rows(0).Item(0).ToString = "" Then
                    ' Adds to the amount already found in c_ComisionesN: 100 in regular commission
                    ' plus 25 from layaways gives 125.
                    Comision += dt.Rows(0).Item(0)
                    Ventas += dt.Rows(0).Item(1)
                End If
                Return True
            Catch ex As Exception
                Return False
            End Try
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Fills ComiREP.ListView1 with the table from RealizarTablaComisiones, one line per earner,
    ''' showing commission and sales as currency.
    ''' </summary>
    Public Sub comilistREP(ByRef TodoslosVendedores As Boolean, ByVal IDComisionista As Integer, ByVal FechaFin As String, ByVal FechaIni As String)

        Dim dt As New DataTable
        dt = RealizarTablaComisiones(TodoslosVendedores, IDComisionista, FechaFin, FechaIni)
        ComiREP.ListView1.Clear()

        Dim columnHeader1 As New ColumnHeader
        Dim columnHeader2 As New ColumnHeader
        Dim columnHeader3 As New ColumnHeader
        Dim columnHeader4 As New ColumnHeader
        Dim wid As Integer = ComiREP.ListView1.Width

        columnHeader1.Text = "ID"
        ' The ID column takes a seventh of the width and each of the other three about 28%: a 720
        ' px list gives 103, 200, 200 and 200 px.
        columnHeader1.Width = wid / 7

        columnHeader2.Text = "Nombre"
        columnHeader2.Width = wid / 3.6

        columnHeader3.Text = "Comision"
        columnHeader3.Width = wid / 3.6

        columnHeader4.Text = "Ventas"
        columnHeader4.Width = wid / 3.6

        ComiREP.ListView1.Columns.Clear()
        ComiREP.ListView1.Columns.Add(columnHeader1)
        ComiREP.ListView1.Columns.Add(columnHeader2)
        ComiREP.ListView1.Columns.Add(columnHeader3)
        ComiREP.ListView1.Columns.Add(columnHeader4)
        ComiREP.ListView1.View = View.Details
        'Recorremos el datatable para mostrar los datos.
        If Not dt.Rows.Count = 0 Then
            For Each dr As DataRow In dt.Rows
                ' FormatCurrency turns the stored text totals into currency strings in the current
                ' regional format.
                ComiREP.ListView1.Items.Add(New ListViewItem(New String() {dr("ID").ToString(), dr("Nombre").ToString(), FormatCurrency(dr("Comision").ToString), FormatCurrency(dr("Ventas").ToString)}))
            Next
        End If
    End Sub
End Module
