' Fills report filter combo boxes and builds report data from lists already on screen. The lookup
' routines branch on TIPCON. A value of 1 runs the query through OleDb on DBACC, and any other
' value runs it through SqlClient on BDEXP; both branches handle the results the same way.
' provsrepload fills REPcompras.ComboBox1 with t_proveedores names, and provsrepsearch then turns
' the chosen text back into an ID in REPcompras.Label6, so it relies on the combo holding one of
' those names. The two list reports copy ListView rows into a DataSet shaped by DATAREPORTS.xsd
' and hand it to the report component on MainMenu.
Partial Module MODReportes
    ''' <summary>
    ''' Loads the Nombre column of every t_proveedores row into REPcompras.ComboBox1, replacing the
    ''' earlier items.
    ''' </summary>
    Public Sub provsrepload()
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            Dim dt As New DataTable
            Dim entxt As String
            cmd.CommandText = "SELECT * from t_proveedores"
            cmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(cmd)
            da.Fill(dt)
            ' On an empty table the sub exits before Clear, so any items the combo already holds
            ' stay in place.
            If dt.Rows.Count = 0 Then
                Exit Sub
            Else
                Dim contrepfrom As Integer = 0
                REPcompras.ComboBox1.Items.Clear()
                For Each r As DataRow In dt.Rows
                    entxt = r("Nombre").ToString
                    REPcompras.ComboBox1.Items.Add("" & entxt & "")
                Next
            End If
        Else
            ' Same steps as the OleDb branch, run through SqlClient on the BDEXP connection.
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            Dim dt As New DataTable
            Dim entxt As String
            cmd.CommandText = "SELECT * from t_proveedores"
            cmd.Connection = BDEXP
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                Exit Sub
            Else
                Dim contrepfrom As Integer = 0
                REPcompras.ComboBox1.Items.Clear()
                For Each r As DataRow In dt.Rows
                    entxt = r("Nombre").ToString
                    REPcompras.ComboBox1.Items.Add("" & entxt & "")
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Looks up the row whose Nombre equals the current combo text and writes that row's ID into
    ''' REPcompras.Label6.
    ''' </summary>
    Public Sub provsrepsearch()
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            Dim dt As New DataTable
            cmd.CommandText = "SELECT * from t_proveedores where Nombre = ?"
            ' OleDb binds parameters by position, so the "?" name only marks the single
            ' placeholder in the query.
            cmd.Parameters.AddWithValue("?", REPcompras.ComboBox1.Text)
            cmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(cmd)
            da.Fill(dt)
            ' If several rows match, Label6 ends with the last row's ID; if none match, Label6
            ' keeps its previous text.
            For Each r As DataRow In dt.Rows
                REPcompras.Label6.Text = r("ID").ToString
            Next
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            Dim dt As New DataTable
            cmd.CommandText = "SELECT * from t_proveedores where Nombre = @Nombre"
            cmd.Parameters.AddWithValue("@Nombre", REPcompras.ComboBox1.Text)
            cmd.Connection = BDEXP
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
            For Each r As DataRow In dt.Rows
                REPcompras.Label6.Text = r("ID").ToString
            Next
        End If
    End Sub
    ''' <summary>
    ''' Follows the provsrepload pattern, listing the Usuario column of t_user in
    ''' REPVentas.ComboBox1; an empty table leaves the combo as it was.
    ''' </summary>
    Public Sub usersrepload()
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            Dim dt As New DataTable
            Dim entxt As String
            cmd.CommandText = "SELECT * from t_user"
            cmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(cmd)
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                Exit Sub
            Else
                Dim contrepfrom As Integer = 0
                REPVentas.ComboBox1.Items.Clear()
                For Each r As DataRow In dt.Rows
                    entxt = r("Usuario").ToString
                    REPVentas.ComboBox1.Items.Add("" & entxt & "")
                Next
            End If
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            Dim dt As New DataTable
            Dim entxt As String
            cmd.CommandText = "SELECT * from t_user"
            cmd.Connection = BDEXP
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                Exit Sub
            Else
                Dim contrepfrom As Integer = 0
                REPVentas.ComboBox1.Items.Clear()
                For Each r As DataRow In dt.Rows
                    entxt = r("Usuario").ToString
                    REPVentas.ComboBox1.Items.Add("" & entxt & "")
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the VentasListas report from what Listareg.ListView1 currently shows, not from a
    ''' fresh query.
    ''' </summary>
    Public Sub RepVentasLista()
        ' When the list is empty, only a message appears and no report opens.
        If Listareg.ListView1.Items.Count = 0 Then
            MsgBox("No existen registros", vbInformation)
        Else
            Dim ptr As New DataSet("DataSource1")
            Try
                ' The schema file beside the executable defines the VentasListas table and its
                ' column types; if it cannot be read, there is no table to fill, so the sub stops
                ' after showing the error.
                ptr.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

            Dim drow As DataRow
            For Each rows As ListViewItem In Listareg.ListView1.Items
                ' Columns are mapped by position, from subitem 0 to ID through subitem 12 to
                ' Cancelada. Any failure in a row is swallowed and that row is left out of the
                ' report, for example an item with only 12 subitems, or text that does not convert
                ' to the schema's column type.
                Try
                    drow = ptr.Tables("VentasListas").NewRow()
                    drow("ID") = rows.SubItems(0).Text
                    drow("Tipo") = rows.SubItems(1).Text
                    drow("Cajero") = rows.SubItems(2).Text
                    drow("FdePago") = rows.SubItems(3).Text
                    drow("Fecha") = rows.SubItems(4).Text
                    drow("CantArt") = rows.SubItems(5).Text
                    drow("Moneda") = rows.SubItems(6).Text
                    drow("Descuentos") = rows.SubItems(7).Text
                    drow("Subtotal") = rows.SubItems(8).Text
                    drow("Impuestos") = rows.SubItems(9).Text
                    drow("Neto") = rows.SubItems(10).Text
                    drow("Pagada") = rows.SubItems(11).Text
                    drow("Cancelada") = rows.SubItems(12).Text
                    ptr.Tables("VentasListas").Rows.Add(drow)
                Catch ex As Exception
                End Try
            Next
            MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\VentasLista.mrt")
            ' The data is registered under the DataSet's name, DataSource1. The dictionary is
            ' synchronized after that, so the loaded template sees the registered tables before
            ' Show.
            MainMenu.StiReport2.RegData(ptr.DataSetName, ptr)
            MainMenu.StiReport2.Dictionary.Synchronize()
            MainMenu.StiReport2.Show()
        End If
    End Sub
    ''' <summary>
    ''' Same flow as RepVentasLista, reading Fcheques.ListView1 into the ComprasListas table and
    ''' showing the ComprasLista template.
    ''' </summary>
    Public Sub RepComprasLista()
        If Fcheques.ListView1.Items.Count = 0 Then
            MsgBox("No existen registros", vbInformation)
        Else
            Dim ptr As New DataSet("DataSource1")
            Try
                ptr.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

            Dim drow As DataRow
            For Each rows As ListViewItem In Fcheques.ListView1.Items
                ' Subitems 0 to 9 map to NoPoliza through Cancelado; a row that fails on any field
                ' is dropped without notice.
                Try
                    drow = ptr.Tables("ComprasListas").NewRow()
                    drow("NoPoliza") = rows.SubItems(0).Text
                    drow("NoCheque") = rows.SubItems(1).Text
                    drow("Banco") = rows.SubItems(2).Text
                    drow("AFavor") = rows.SubItems(3).Text
                    drow("Moneda") = rows.SubItems(4).Text
                    drow("Monto") = rows.SubItems(5).Text
                    drow("Creado") = rows.SubItems(6).Text
                    drow("Vence") = rows.SubItems(7).Text
                    drow("Concepto") = rows.SubItems(8).Text
                    drow("Cancelado") = rows.SubItems(9).Text
                    ptr.Tables("ComprasListas").Rows.Add(drow)
                Catch ex As Exception
                End Try
            Next
            MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\ComprasLista.mrt")
            MainMenu.StiReport2.RegData(ptr.DataSetName, ptr)
            MainMenu.StiReport2.Dictionary.Synchronize()
            MainMenu.StiReport2.Show()
        End If
    End Sub
End Module
