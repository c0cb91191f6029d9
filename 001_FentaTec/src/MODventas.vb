' Holds the sale state that the point-of-sale forms share, and the routines that start, reset and
' check a sale. Each query is written twice: OleDb on DBACC when TIPCON is 1, otherwise SqlClient
' on BDEXP, with the same SQL text. preparaPV gets the next ticket number through idventa, fills
' the sale screen and then calls veriIDVENTA. If that number already has rows in t_ventasDetalle
' for this register, AUTORREPARARBD moves ventaid to the first free number, stores it in
' t_maquinas and runs preparaPV again. acompuntoventa resets payments and forms after a sale, and
' the cat* routines fill the product lists on PVAdmin.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Module MODventas
    Public comtcred As Decimal
    Public comdeb As Decimal

    ''' <summary>
    ''' Current ticket number. idventa sets it to the stored idticket plus 1, AUTORREPARARBD raises
    ''' it while searching for a free number, and it is shown in PuntoVenta.Label11.
    ''' </summary>
    Public ventaid As Integer


    Dim saldoACU As Decimal
    Dim saldoABO As Decimal


    Public CorteXid As Integer

    Public isgranel As String
    Public granelpeso As Decimal

    ''' <summary>
    ''' Zero hides PuntoVenta.Button1 and Label37 at the end of preparaPV, and any other value shows
    ''' them.
    ''' </summary>
    Public moneactivo As Integer = 0
    Public moneporcent As Decimal = 0

    Public comisionactiva As Integer = 0
    ''' <summary>
    ''' Declared as String but given the number 0, so after implicit conversion it holds the text
    ''' "0"; acompuntoventa assigns 0 again the same way.
    ''' </summary>
    Public desglob As String = 0
    Public descli As String = 0
    Public efectivo As Decimal = 0
    Public tcredito As Decimal = 0
    Public credito As Decimal = 0
    Public cheque As Decimal = 0
    Public monederov As Decimal = 0
    Public moneid As String = ""
    Public nomcli As String = ""

    Public puntosotorg As Decimal = 0

    Public bytBLOBData() As Byte
    Public CV As String
    Public CA As String
    Public KG As String
    Public GR As String
    Public NV As String
    Public tipopagomon As String

    Public monedvalidate As String = ""

    ''' <summary>
    ''' Set to 0 by veriIDVENTA when the ticket number is free, and to 1 when rows were found and
    ''' the repair was started.
    ''' </summary>
    Private PINGFAIL As Integer = 0

    ''' <summary>
    ''' Checks that ventaid has not already been used by this register. A free number leaves the
    ''' sale screen open. A taken number closes the sale forms, shows MainMenu and hands over to
    ''' AUTORREPARARBD.
    ''' </summary>
    Sub veriIDVENTA()
        Dim tabla As New DataTable
        If TIPCON = 1 Then
            Dim comand As New OleDbCommand
            Dim dataAd As New OleDbDataAdapter
            comand.CommandText = "SELECT IDMOV from t_ventasDetalle where Caja = '" & SERIAL & "' AND ID = '" & ventaid & "'"
            comand.Connection = DBACC
            dataAd = New OleDbDataAdapter(comand)
            dataAd.Fill(tabla)
        Else
            Dim comand As New SqlCommand
            Dim dataAd As New SqlDataAdapter
            comand.CommandText = "SELECT IDMOV from t_ventasDetalle where Caja = '" & SERIAL & "' AND ID = '" & ventaid & "'"
            comand.Connection = BDEXP
            dataAd = New SqlDataAdapter(comand)
            dataAd.Fill(tabla)
        End If

        If tabla.Rows.Count = 0 Then
            PINGFAIL = 0

        Else
            PINGFAIL = 1
            ' The sale forms are disposed before the repair because AUTORREPARARBD ends in
            ' preparaPV, which builds and shows PuntoVenta again.
            PuntoVenta.Dispose()
            PagosMIXPV.Dispose()
            MainMenu.Visible = True
            MainMenu.Enabled = True
            AUTORREPARARBD()
        End If
    End Sub

    ''' <summary>
    ''' Moves ventaid forward one step at a time until no t_ventasDetalle row has that ID for this
    ''' register. Example: if 41, 42 and 43 are tried in order and only 43 is free, the loop stops
    ''' at 43 and stores 42. The loop ends only when a free number is found.
    ''' </summary>
    Sub AUTORREPARARBD()
        Dim tabla As New DataTable


        Dim ita As String = "DO"
        Do Until ita = ""
            ' Clears the rows left by the previous pass, so that Rows.Count reflects only the
            ' number now being tested.
            tabla.Clear()
            ' Incremented before the query, so the number that veriIDVENTA found taken is never
            ' tested again.
            ventaid = ventaid + 1

            If TIPCON = 1 Then

                Dim comand As New OleDbCommand
                Dim dataAd As New OleDbDataAdapter
                comand.CommandText = "SELECT IDMOV from t_ventasDetalle where Caja = '" & SERIAL & "' AND ID = '" & ventaid & "'"
                comand.Connection = DBACC
                dataAd = New OleDbDataAdapter(comand)
                dataAd.Fill(tabla)
            Else
                Dim comand As New SqlCommand
                Dim dataAd As New SqlDataAdapter
                comand.CommandText = "SELECT IDMOV from t_ventasDetalle where Caja = '" & SERIAL & "' AND ID = '" & ventaid & "'"
                comand.Connection = BDEXP
                dataAd = New SqlDataAdapter(comand)
                dataAd.Fill(tabla)
            End If

            If tabla.Rows.Count = 0 Then
                ita = ""

                Dim id As Integer
                ' Stores one less than the free number because idventa adds 1 when it reads
                ' idticket back, which makes the next sale use exactly the free number.
                id = CInt(ventaid - 1)
                If TIPCON = 1 Then
                    Dim cmd As New OleDbCommand
                    cmd.Connection = DBACC
                    cmd.CommandText = "UPDATE t_maquinas SET idticket = '" & id & "' where Nombre = '" & SERIAL & "'"
                    cmd.ExecuteNonQuery()

                Else
                    Dim cmd As New SqlCommand
                    cmd.Connection = BDEXP
                    cmd.CommandText = "UPDATE t_maquinas SET idticket = '" & id & "' where Nombre = '" & SERIAL & "'"
                    cmd.ExecuteNonQuery()
                End If

            End If
        Loop
        ' Restarts the whole loading path; its idventa reads the repaired idticket, and its final
        ' veriIDVENTA should then find the number free.
        preparaPV()

    End Sub

    ''' <summary>
    ''' Runs after a sale to prepare the next one. It zeroes the payment and points totals, clears
    ''' the PuntoVenta and PagosMIXPV inputs, and unlocks the panels and lists. It then recalculates
    ''' through ventalista, calcularventa and calcularneto, disposes the mixed-payment form and
    ''' restarts TimerCOD.
    ''' </summary>
    Sub acompuntoventa()
        desglob = 0
        descli = 0
        efectivo = 0
        tcredito = 0
        credito = 0
        cheque = 0
        monederov = 0
        moneid = ""
        nomcli = ""
        puntosotorg = 0
        tpagoconcred = 0
        tpagocon = 0
        tpuntosobt = 0
        tnsaldo = 0
        PuntoVenta.Label46.Text = ""
        PuntoVenta.Label47.Text = ""
        PagosMIXPV.Label15.Text = "0"
        PuntoVenta.Label20.Text = "**"
        PuntoVenta.Label21.Text = "**"
        PuntoVenta.Label27.Text = "0"
        PuntoVenta.Label31.Text = "0"
        PuntoVenta.TextBox1.Clear()
        PuntoVenta.Panel11.Enabled = True
        PuntoVenta.Panel9.Enabled = True
        PVAdmin.ListView3.Enabled = True
        PagosMIXPV.TextBox1.Clear()
        PagosMIXPV.TextBox14.Clear()
        PagosMIXPV.TextBox13.Clear()
        PagosMIXPV.TextBox12.Clear()
        'acompanamiento mixtos
        PagosMIXPV.TextBox3.Clear()
        PagosMIXPV.TextBox4.Clear()
        PagosMIXPV.TextBox9.Clear()
        PagosMIXPV.TextBox11.Clear()
        PagosMIXPV.TextBox10.Clear()
        PagosMIXPV.TextBox8.Clear()
        PagosMIXPV.TextBox2.Clear()

        PuntoVenta.GroupBox5.Visible = False
        PuntoVenta.TextBox1.Enabled = True
        PuntoVenta.Button22.Enabled = True
        PuntoVenta.ListView4.Enabled = True

        ' Puts the placeholder text back into the phone search box.
        PuntoVenta.TextBox6.Text = "TELEFONO"
        '*************************************************

        ventalista()

        calcularventa()

        calcularneto()

        PuntoVenta.Enabled = True
        PagosMIXPV.Dispose()

        PuntoVenta.TimerCOD.Enabled = True
        ' Repeats the ticket check. A taken number closes the forms here and starts the repair
        ' before the rest of this routine runs.
        veriIDVENTA()
        ' When trial is 1 the routine stops here, so ABMXCLOSE.CLOSEVENTAS is not called.
        If trial = 1 Then
            Exit Sub
        End If

        ABMXCLOSE.CLOSEVENTAS()
    End Sub


    ''' <summary>
    ''' Loads everything the sale screen needs while PVCargando shows progress from 0 to 50. idventa
    ''' runs first, so the ticket number and the labels for user and date are set before the screen
    ''' appears. veriIDVENTA runs last and can start the repair cycle, which calls this routine
    ''' again.
    ''' </summary>
    Sub preparaPV()
        MainMenu.Visible = False

        PVCargando.ProgressBar1.Value = 0

        PVCargando.Label1.Text = "FentaTec V." & VERSIONSYS

        idventa()

        sucFIND()

        PVCargando.ProgressBar1.Value = 10
        ' The loading runs on the UI thread, so Refresh is needed to repaint the progress bar
        ' between steps.
        PVCargando.Refresh()
        cancelaventaclean()

        PVCargando.ProgressBar1.Value = 20
        PVCargando.Refresh()


        monestatus()
        PVCargando.ProgressBar1.Value = 30
        PVCargando.Refresh()
        PuntoVenta.Label13.Text = tnombre
        ' Builds the address line from street, colonia and postal code separated by commas, with
        ' city and state on the next label.
        PuntoVenta.Label15.Text = tdireccion & ", " & tcolonia & ", " & tcp
        PuntoVenta.Label16.Text = tciudad & ", " & testado

        PuntoVenta.Label6.Text = "Sucursal: " & namesucursal

        loadIMPV()

        PVCargando.ProgressBar1.Value = 40
        PVCargando.Refresh()

        clilistPV()

        PVCargando.ProgressBar1.Value = 50
        PVCargando.Refresh()

        ' The loading form is disposed before PuntoVenta is shown and maximized, so it never stays
        ' behind the sale screen.
        PVCargando.Dispose()
        PuntoVenta.Show()
        PuntoVenta.WindowState = FormWindowState.Maximized
        acomodaPV()
        If moneactivo = 0 Then
            PuntoVenta.Button1.Visible = False
            PuntoVenta.Label37.Visible = False
        Else
            PuntoVenta.Button1.Visible = True
            PuntoVenta.Label37.Visible = True
        End If
        PuntoVenta.TextBox2.Focus()
        veriIDVENTA()
    End Sub

    ''' <summary>
    ''' Fills PVAdmin.ListView3 with the ID and name of every client whose activo is '1'.
    ''' </summary>
    Sub clilistPV()
        Dim tabla As New DataTable

        If TIPCON = 1 Then
            Dim comand As New OleDbCommand
            Dim dataAd As New OleDbDataAdapter
            comand.CommandText = "SELECT ID,Nombre from t_clientes where activo = '1'"
            comand.Connection = DBACC
            dataAd = New OleDbDataAdapter(comand)
            dataAd.Fill(tabla)
        Else
            Dim comand As New SqlCommand
            Dim dataAd As New SqlDataAdapter
            comand.CommandText = "SELECT ID,Nombre from t_clientes where activo = '1'"
            comand.Connection = BDEXP
            dataAd = New SqlDataAdapter(comand)
            dataAd.Fill(tabla)
        End If


        ' ListView.Clear removes both the items and the columns, so the headers are built again on
        ' every call.
        PVAdmin.ListView3.Clear()

        Dim nom As New ColumnHeader()
        Dim dep As New ColumnHeader()


        Dim listwidth As Integer
        listwidth = PVAdmin.ListView3.Width
        '-------------------------------------------------------------------------
        nom.Text = "ID"
        ' Column widths are fractions of the list width. For a 400-pixel list, ID gets
        ' CInt(400/5.33) = 75 and Nombre gets CInt(400/1.23) = 325, which together fill the 400
        ' pixels.
        nom.Width = CInt(listwidth / 5.33)
        '*************************************************************************
        dep.Text = "Nombre"
        dep.Width = CInt(listwidth / 1.23)
        '*************************************************************************


        PVAdmin.ListView3.Columns.Clear()
        PVAdmin.ListView3.Columns.Add(nom)
        PVAdmin.ListView3.Columns.Add(dep)
        PVAdmin.ListView3.View = View.Details

        For Each row As DataRow In tabla.Rows
            PVAdmin.ListView3.Items.Add(New ListViewItem(New String() {row("ID").ToString(), row("Nombre").ToString()}))
        Next
        MODListvista.showclilistPV()
    End Sub

    ''' <summary>
    ''' Fills PVAdmin.ComboBox1 with the names of categories whose TipoCAT is 2, in alphabetical
    ''' order.
    ''' </summary>
    Sub catlistPV()


        Dim tabla As New DataTable

        If TIPCON = 1 Then
            Dim comand As New OleDbCommand
            Dim dataAd As New OleDbDataAdapter
            comand.CommandText = "SELECT nombre from t_categorias where TipoCAT = 2 Order by nombre asc"
            comand.Connection = DBACC
            dataAd = New OleDbDataAdapter(comand)
            dataAd.Fill(tabla)
        Else
            Dim comand As New SqlCommand
            Dim dataAd As New SqlDataAdapter
            comand.CommandText = "SELECT nombre from t_categorias where TipoCAT = 2 Order by nombre asc"
            comand.Connection = BDEXP
            dataAd = New SqlDataAdapter(comand)
            dataAd.Fill(tabla)
        End If


        PVAdmin.ComboBox1.Items.Clear()
        ' Added first, at index 0. catselePV compares the combo text with this exact string to
        ' choose the unfiltered query.
        PVAdmin.ComboBox1.Items.Add("Mostrar Todos")

        For Each row As DataRow In tabla.Rows
            PVAdmin.ComboBox1.Items.Add(row("nombre").ToString())

        Next

    End Sub

    Sub catselePV()
        Dim tabla As New DataTable
        Dim idcat As String
        Dim catnom As String

        catnom = PVAdmin.ComboBox1.Text

        If catnom = "Mostrar Todos" Then
            If TIPCON = 1 Then


                Dim comand As New OleDbCommand
                Dim dataAd As New OleDbDataAdapter
                comand.CommandText = "SELECT codigo,descripcion,pre_venta from t_productos where activo = '1'"
                comand.Connection = DBACC
                dataAd = New OleDbDataAdapter(comand)
                dataAd.Fill(tabla)
            Else
                Dim comand As New SqlCommand
                Dim dataAd As New SqlDataAdapter
                comand.CommandText = "SELECT codigo,descripcion,pre_venta from t_productos where activo = '1'"
                comand.Connection = BDEXP
                dataAd = New SqlDataAdapter(comand)
                dataAd.Fill(tabla)
            End If
        Else


            If TIPCON = 1 Then
                Dim comand As New OleDbCommand
                Dim dataAd As New OleDbDataAdapter
                ' The name is passed as a parameter, so a category name containing quotes is
                ' compared as typed.
                comand.CommandText = "SELECT * from t_categorias where nombre = ?"
                comand.Parameters.AddWithValue("?", catnom)
                comand.Connection = DBACC
                dataAd = New OleDbDataAdapter(comand)
                dataAd.Fill(tabla)
            Else
                Dim comand As New SqlCommand
                Dim dataAd As New SqlDataAdapter
                comand.CommandText = "SELECT * from t_categorias where nombre = @nombre"
                comand.Parameters.AddWithValue("@nombre", catnom)
                comand.Connection = BDEXP
                dataAd = New SqlDataAdapter(comand)
                dataAd.Fill(tabla)
            End If

            ' Precondition: the combo text must match a category name. If it matches none, Rows(0)
            ' throws, and nothing in this routine catches it.
            idcat = tabla.Rows(0).Item("ID").ToString

            ' Clear keeps the t_categorias columns, so the product query adds its own columns
            ' beside them; the loop below reads only codigo, descripcion and pre_venta.
            tabla.Clear()

            If TIPCON = 1 Then
                Dim comand As New OleDbCommand
                Dim dataAd As New OleDbDataAdapter
                comand.CommandText = "SELECT codigo,descripcion,pre_venta from t_productos where categoria = '" & idcat & "' AND activo = '1'"
                comand.Connection = DBACC
                dataAd = New OleDbDataAdapter(comand)
                dataAd.Fill(tabla)
            Else
                Dim comand As New SqlCommand
                Dim dataAd As New SqlDataAdapter
                comand.CommandText = "SELECT codigo,descripcion,pre_venta from t_productos where categoria = '" & idcat & "' AND activo = '1'"
                comand.Connection = BDEXP
                dataAd = New SqlDataAdapter(comand)
                dataAd.Fill(tabla)
            End If

        End If


        PVAdmin.ListView1.Clear()

        Dim cod As New ColumnHeader()
        Dim nom As New ColumnHeader()
        Dim pre As New ColumnHeader()

        Dim listwidth As Integer
        listwidth = PVAdmin.ListView1.Width
        '-------------------------------------------------------------------------
        cod.Text = "Codigo"
        ' For a 450-pixel list the columns are 100, 250 and 100 pixels wide, which together fill
        ' the list.
        cod.Width = CInt(listwidth / 4.5)
        '-------------------------------------------------------------------------
        nom.Text = "Descripcion"
        nom.Width = CInt(listwidth / 1.8)
        '-------------------------------------------------------------------------
        pre.Text = "Precio"
        pre.Width = CInt(listwidth / 4.5)
        '*************************************************************************

        PVAdmin.ListView1.Columns.Clear()
        PVAdmin.ListView1.Columns.Add(cod)
        PVAdmin.ListView1.Columns.Add(nom)
        PVAdmin.ListView1.Columns.Add(pre)
        PVAdmin.ListView1.View = View.Details


        For Each row As DataRow In tabla.Rows
            ' FormatCurrency shows the price with the currency format of the current culture.
            PVAdmin.ListView1.Items.Add(New ListViewItem(New String() {row("codigo").ToString(), row("descripcion").ToString(), FormatCurrency(row("pre_venta").ToString)}))

        Next

    End Sub

    ''' <summary>
    ''' Lists active products whose description starts with the text in PVAdmin.TextBox1. For
    ''' example, "Pa" becomes the pattern "Pa%". Empty text gives "%", which matches every active
    ''' product.
    ''' </summary>
    Sub catseleFILTRO()

        Dim tabla As New DataTable
        Dim FOFI As String

        FOFI = PVAdmin.TextBox1.Text

        If TIPCON = 1 Then
            Dim comand As New OleDbCommand
            Dim dataAd As New OleDbDataAdapter
            comand.CommandText = "SELECT codigo,descripcion,pre_venta from t_productos where descripcion LIKE ? AND activo = '1'"
            comand.Parameters.AddWithValue("?", FOFI & "%")
            comand.Connection = DBACC
            dataAd = New OleDbDataAdapter(comand)
            dataAd.Fill(tabla)
        Else
            Dim comand As New SqlCommand
            Dim dataAd As New SqlDataAdapter
            comand.CommandText = "SELECT codigo,descripcion,pre_venta from t_productos where descripcion LIKE @filtro AND activo = '1'"
            comand.Parameters.AddWithValue("@filtro", FOFI & "%")
            comand.Connection = BDEXP
            dataAd = New SqlDataAdapter(comand)
            dataAd.Fill(tabla)
        End If

        PVAdmin.ListView1.Clear()

        Dim cod As New ColumnHeader()
        Dim nom As New ColumnHeader()
        Dim pre As New ColumnHeader()

        Dim listwidth As Integer
        listwidth = PVAdmin.ListView1.Width
        '-------------------------------------------------------------------------
        cod.Text = "Codigo"
        cod.Width = CInt(listwidth / 4.5)
        '-------------------------------------------------------------------------
        nom.Text = "Descripcion"
        nom.Width = CInt(listwidth / 1.8)
        '-------------------------------------------------------------------------
        pre.Text = "Precio"
        pre.Width = CInt(listwidth / 4.5)
        '*************************************************************************


        PVAdmin.ListView1.Columns.Clear()
        PVAdmin.ListView1.Columns.Add(cod)
        PVAdmin.ListView1.Columns.Add(nom)
        PVAdmin.ListView1.Columns.Add(pre)
        PVAdmin.ListView1.View = View.Details

        For Each row As DataRow In tabla.Rows
            PVAdmin.ListView1.Items.Add(New ListViewItem(New String() {row("codigo").ToString(), row("descripcion").ToString(), FormatCurrency(row("pre_venta").ToString)}))

        Next
    End Sub

    ''' <summary>
    ''' Reads idticket for this register from t_maquinas and sets ventaid to that value plus 1; for
    ''' example, a stored "41" gives 42. Val reads only the leading number in the text.
    ''' </summary>
    Sub idventa()
        Dim tabla As New DataTable
        Try

            If TIPCON = 1 Then
                Dim cmd As New OleDbCommand
                Dim dataAd As New OleDbDataAdapter
                cmd.CommandText = "SELECT idticket from t_maquinas where Nombre = '" & SERIAL & "'"
                cmd.Connection = DBACC
                dataAd = New OleDbDataAdapter(cmd)
                dataAd.Fill(tabla)
            Else
                Dim cmd As New SqlCommand
                Dim dataAd As New SqlDataAdapter
                cmd.CommandText = "SELECT idticket from t_maquinas where Nombre = '" & SERIAL & "'"
                cmd.Connection = BDEXP
                dataAd = New SqlDataAdapter(cmd)
                dataAd.Fill(tabla)
            End If
            ventaid = CInt(Val(tabla.Rows(0)("idticket").ToString) + 1)
        Catch ex As Exception
            ERRCAP = "NO SE PUDO GENERAR ID DE VENTA-------- SUB idventa"
            capturapantalla()
            EnvioError.Show()
        End Try
        ' These labels are set outside the Try, so they are filled even after an error, showing
        ' whatever ventaid holds.
        PuntoVenta.Label9.Text = Usuario
        PuntoVenta.Label10.Text = Date.Today
        PuntoVenta.Label11.Text = ventaid
    End Sub

End Module
