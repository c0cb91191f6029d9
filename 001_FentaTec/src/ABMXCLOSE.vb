''' <summary>
''' Each public sub counts the rows of t_ventasDetalle and compares that count with CHECKVentas to
''' choose between two branches. The count is read from the same query through one of two providers:
''' OleDb on DBACC when TIPCON is 1, otherwise SqlClient on BDEXP. At or above the threshold every
''' sub shows INFOCompra. CLOSEVENTAS also restores MainMenu. Below it, CLOSEVENTAS shows DemoPant,
''' CHEKOVENTAS calls cutx, and the REM, FACT and COT variants disable MainMenu's four buttons and
''' open their own entry form inside MainMenu.
''' </summary>
Module ABMXCLOSE
    ''' <summary>
    ''' Module-level row limit shared by all five subs. With the value 50, a table holding 50 or
    ''' more rows sends every sub to its INFOCompra branch.
    ''' </summary>
    Dim CHECKVentas As Integer = 50


    ''' <summary>
    ''' At the threshold this sub disposes PuntoVenta and brings MainMenu back enabled and visible.
    ''' Below it, PuntoVenta stays open but disabled while DemoPant is shown.
    ''' </summary>
    Public Sub CLOSEVENTAS()
        Dim PBuscar As New DataTable
        Dim CMDBUS As OleDb.OleDbCommand
        Dim DABUS As OleDb.OleDbDataAdapter
        Dim CMDBUSSQL As SqlClient.SqlCommand
        Dim DASQLBUS As SqlClient.SqlDataAdapter

        ' Both provider branches fill the same PBuscar table, so the comparison after End If works
        ' the same whichever database is in use.
        If TIPCON = 1 Then
            CMDBUS = New OleDb.OleDbCommand
            DABUS = New OleDb.OleDbDataAdapter
            ' Only PBuscar.Rows.Count is used afterwards. Fill still loads one row per IDMOV to
            ' obtain that number, so the cost grows with the size of the table.
            CMDBUS.CommandText = "SELECT IDMOV from t_ventasDetalle"
            CMDBUS.Connection = DBACC
            DABUS = New OleDb.OleDbDataAdapter(CMDBUS)
            DABUS.Fill(PBuscar)
        Else
            CMDBUSSQL = New SqlClient.SqlCommand
            DASQLBUS = New SqlClient.SqlDataAdapter
            CMDBUSSQL.CommandText = "SELECT IDMOV from t_ventasDetalle"
            CMDBUSSQL.Connection = BDEXP
            DASQLBUS = New SqlClient.SqlDataAdapter(CMDBUSSQL)
            DASQLBUS.Fill(PBuscar)
        End If

        ' With the limit at 50, 50 rows take the first branch and 49 rows take the Else branch.
        If (PBuscar.Rows.Count >= CHECKVentas) Then
            PuntoVenta.Dispose()
            MainMenu.Enabled = True
            MainMenu.Visible = True
            MainMenu.Show()
            INFOCompra.Show()
        Else
            ' The label shows how many rows remain before the limit, for example 50 - 47 = 3. The
            ' value is at least 1 here because this branch runs only when the count is below the
            ' limit.
            DemoPant.Label1.Text = CStr(CHECKVentas - PBuscar.Rows.Count)
            PuntoVenta.Enabled = False
            DemoPant.Show()
            DemoPant.Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same count as CLOSEVENTAS. Below the limit it changes no form directly and delegates to
    ''' cutx.
    ''' </summary>
    Public Sub CHEKOVENTAS()
        Dim PBuscar As New DataTable
        Dim CMDBUS As OleDb.OleDbCommand
        Dim DABUS As OleDb.OleDbDataAdapter
        Dim CMDBUSSQL As SqlClient.SqlCommand
        Dim DASQLBUS As SqlClient.SqlDataAdapter

        If TIPCON = 1 Then
            CMDBUS = New OleDb.OleDbCommand
            DABUS = New OleDb.OleDbDataAdapter
            CMDBUS.CommandText = "SELECT IDMOV from t_ventasDetalle"
            CMDBUS.Connection = DBACC
            DABUS = New OleDb.OleDbDataAdapter(CMDBUS)
            DABUS.Fill(PBuscar)
        Else
            CMDBUSSQL = New SqlClient.SqlCommand
            DASQLBUS = New SqlClient.SqlDataAdapter
            CMDBUSSQL.CommandText = "SELECT IDMOV from t_ventasDetalle"
            CMDBUSSQL.Connection = BDEXP
            DASQLBUS = New SqlClient.SqlDataAdapter(CMDBUSSQL)
            DASQLBUS.Fill(PBuscar)
        End If

        If (PBuscar.Rows.Count >= CHECKVentas) Then
            INFOCompra.Show()

        Else
            cutx()
        End If
    End Sub

    ''' <summary>
    ''' Below the limit this opens remisionesalta as an MDI child of MainMenu while MainMenu's
    ''' Button1 to Button4 are disabled.
    ''' </summary>
    Public Sub CHEKOVENTASREM()

        Dim PBuscar As New DataTable
        Dim CMDBUS As OleDb.OleDbCommand
        Dim DABUS As OleDb.OleDbDataAdapter
        Dim CMDBUSSQL As SqlClient.SqlCommand
        Dim DASQLBUS As SqlClient.SqlDataAdapter

        If TIPCON = 1 Then
            CMDBUS = New OleDb.OleDbCommand
            DABUS = New OleDb.OleDbDataAdapter
            CMDBUS.CommandText = "SELECT IDMOV from t_ventasDetalle"
            CMDBUS.Connection = DBACC
            DABUS = New OleDb.OleDbDataAdapter(CMDBUS)
            DABUS.Fill(PBuscar)
        Else
            CMDBUSSQL = New SqlClient.SqlCommand
            DASQLBUS = New SqlClient.SqlDataAdapter
            CMDBUSSQL.CommandText = "SELECT IDMOV from t_ventasDetalle"
            CMDBUSSQL.Connection = BDEXP
            DASQLBUS = New SqlClient.SqlDataAdapter(CMDBUSSQL)
            DASQLBUS.Fill(PBuscar)
        End If

        If (PBuscar.Rows.Count >= CHECKVentas) Then
            INFOCompra.Show()

        Else

            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False


            remisiones.Hide()
            ' The three setup calls run before remid is read on the next line. Any value they
            ' assign to remid is therefore what TextBox19 receives.
            comboclirem()
            newremload()
            remestruclista()
            remisionesalta.TextBox19.Text = remid
            ' Setting MdiParent places the form inside MainMenu. Setting Left and Top to 0 then
            ' pins it to the top-left corner of MainMenu's client area.
            remisionesalta.MdiParent = MainMenu
            remisionesalta.StartPosition = "0,0"
            remisionesalta.Left = 0
            remisionesalta.Top = 0
            remisionesalta.Show()

        End If
    End Sub

    ''' <summary>
    ''' Invoice counterpart of CHEKOVENTASREM. It follows the same steps in the same order: disable
    ''' the buttons, hide the list form, run comboclifact, newfactload and factestruclista, copy
    ''' factid, then show facturasalta.
    ''' </summary>
    Public Sub CHEKOVENTASFACT()

        Dim PBuscar As New DataTable
        Dim CMDBUS As OleDb.OleDbCommand
        Dim DABUS As OleDb.OleDbDataAdapter
        Dim CMDBUSSQL As SqlClient.SqlCommand
        Dim DASQLBUS As SqlClient.SqlDataAdapter

        If TIPCON = 1 Then
            CMDBUS = New OleDb.OleDbCommand
            DABUS = New OleDb.OleDbDataAdapter
            CMDBUS.CommandText = "SELECT IDMOV from t_ventasDetalle"
            CMDBUS.Connection = DBACC
            DABUS = New OleDb.OleDbDataAdapter(CMDBUS)
            DABUS.Fill(PBuscar)
        Else
            CMDBUSSQL = New SqlClient.SqlCommand
            DASQLBUS = New SqlClient.SqlDataAdapter
            CMDBUSSQL.CommandText = "SELECT IDMOV from t_ventasDetalle"
            CMDBUSSQL.Connection = BDEXP
            DASQLBUS = New SqlClient.SqlDataAdapter(CMDBUSSQL)
            DASQLBUS.Fill(PBuscar)
        End If

        If (PBuscar.Rows.Count >= CHECKVentas) Then
            INFOCompra.Show()

        Else
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False

            facturas.Hide()
            comboclifact()
            newfactload()
            factestruclista()
            facturasalta.TextBox19.Text = factid
            facturasalta.MdiParent = MainMenu
            facturasalta.StartPosition = "0,0"
            facturasalta.Left = 0
            facturasalta.Top = 0
            facturasalta.Show()

        End If
    End Sub

    ''' <summary>
    ''' Quotation counterpart of the REM and FACT subs. Unlike those two it makes no client-combo
    ''' call before newCOTload and COTestruclista.
    ''' </summary>
    Public Sub CHEKOVENTASCOT()

        Dim PBuscar As New DataTable
        Dim CMDBUS As OleDb.OleDbCommand
        Dim DABUS As OleDb.OleDbDataAdapter
        Dim CMDBUSSQL As SqlClient.SqlCommand
        Dim DASQLBUS As SqlClient.SqlDataAdapter

        If TIPCON = 1 Then
            CMDBUS = New OleDb.OleDbCommand
            DABUS = New OleDb.OleDbDataAdapter
            CMDBUS.CommandText = "SELECT IDMOV from t_ventasDetalle"
            CMDBUS.Connection = DBACC
            DABUS = New OleDb.OleDbDataAdapter(CMDBUS)
            DABUS.Fill(PBuscar)
        Else
            CMDBUSSQL = New SqlClient.SqlCommand
            DASQLBUS = New SqlClient.SqlDataAdapter
            CMDBUSSQL.CommandText = "SELECT IDMOV from t_ventasDetalle"
            CMDBUSSQL.Connection = BDEXP
            DASQLBUS = New SqlClient.SqlDataAdapter(CMDBUSSQL)
            DASQLBUS.Fill(PBuscar)
        End If

        If (PBuscar.Rows.Count >= CHECKVentas) Then
            INFOCompra.Show()

        Else
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False

            cotizaciones.Hide()
            newCOTload()
            COTestruclista()
            cotizacionesalta.TextBox19.Text = COTID
            cotizacionesalta.MdiParent = MainMenu
            cotizacionesalta.StartPosition = "0,0"
            cotizacionesalta.Left = 0
            cotizacionesalta.Top = 0
            cotizacionesalta.Show()
            ' Button5 is hidden after Show, so it is hidden on every opening through this path.
            cotizacionesalta.Button5.Visible = False
        End If
    End Sub
End Module
