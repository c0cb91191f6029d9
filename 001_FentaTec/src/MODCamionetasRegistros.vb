' Looks up verified truck shipments within a date range and fills a list on the
' CamionetasRegistros form. When a row is chosen, it copies that shipment into the form's text
' boxes and lists its item lines. TIPCON selects the database path: 1 uses OleDb on DBACC, and any
' other value uses SqlClient on BDEXP. busRegistros must run first, because CamionetasDetalle
' reads ListView2's column positions. CamionetasDetalle then passes the selected box and ID to
' DetalleCamionetaslist through Caja1 and TextBox1.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Management
Module MODCamionetasRegistros
    Dim embid As Integer
    Dim veriopen As String
    ''' <summary>
    ''' Holds the Caja of the selected shipment. CamionetasDetalle sets it and DetalleCamionetaslist
    ''' reads it as its query filter, so it only changes when a row is opened.
    ''' </summary>
    Public Caja1 As String

    Public Sub busRegistros()
        Dim ffinal As String = ""
        Dim finicio As String = ""

        ' DateTimePicker1 supplies the lower bound and DateTimePicker2 the upper bound. If the
        ' lower date is later than the upper one, the range is empty and the list comes back with
        ' no rows.
        finicio = CamionetasRegistros.DateTimePicker2.Text
        ffinal = CamionetasRegistros.DateTimePicker1.Text

        Dim DT As New DataTable
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim DA As New OleDbDataAdapter

            ' OleDb binds the ? markers by position, not by name. The first parameter added,
            ' ffinal, becomes the lower bound. Verificado is compared with the literal '1'.
            cmd.CommandText = "SELECT * from t_embarquesCamioneta_detalle where Fecha_Salida >= ? AND Fecha_Salida <= ? AND Verificado = '" & 1 & "'"
            cmd.Parameters.AddWithValue("@ffinal", ffinal)
            cmd.Parameters.AddWithValue("@finicio", finicio)
            cmd.Connection = DBACC

            DA = New OleDbDataAdapter(cmd)
            DA.Fill(DT)
        Else
            Dim cmd As New SqlCommand
            Dim DA As New SqlDataAdapter

            ' The SQL branch binds by name, so the bounds match the OleDb branch: @ffinal is the
            ' lower bound and @finicio the upper.
            cmd.CommandText = "SELECT * from t_embarquesCamioneta_detalle where Fecha_Salida >= @ffinal AND Fecha_Salida <= @finicio AND Verificado = '" & 1 & "'"
            cmd.Parameters.AddWithValue("@ffinal", ffinal)
            cmd.Parameters.AddWithValue("@finicio", finicio)
            cmd.Connection = BDEXP

            DA = New SqlDataAdapter(cmd)
            DA.Fill(DT)
        End If
        ' Clear removes both the items and the columns, so the headers below are rebuilt on every
        ' search.
        CamionetasRegistros.ListView2.Clear()
        Dim Cabecera As ColumnHeader
        Dim Cabecera2 As ColumnHeader
        Dim Cabecera3 As ColumnHeader
        Dim Cabecera4 As ColumnHeader
        Dim Cabecera5 As ColumnHeader
        Dim Cabecera6 As ColumnHeader

        Cabecera = New ColumnHeader
        Cabecera2 = New ColumnHeader
        Cabecera3 = New ColumnHeader
        Cabecera4 = New ColumnHeader
        Cabecera5 = New ColumnHeader
        Cabecera6 = New ColumnHeader

        ' The column order fixes the subitem indexes that CamionetasDetalle reads: 2 is Caja, 3 is
        ' ID and 5 is Fecha_Salida. Reordering these headers means changing those indexes too.
        Cabecera.Text = "N° Camioneta"
        Cabecera.Width = 120
        Cabecera2.Text = "Nombre de Camioneta"
        Cabecera2.Width = 120
        Cabecera3.Text = "Caja"
        Cabecera3.Width = 120
        Cabecera4.Text = "ID"
        Cabecera4.Width = 120
        Cabecera5.Text = "Embarco"
        Cabecera5.Width = 120
        Cabecera6.Text = "Fecha_Salida"
        Cabecera6.Width = 120

        CamionetasRegistros.ListView2.Columns.Clear()

        CamionetasRegistros.ListView2.Columns.Add(Cabecera)
        CamionetasRegistros.ListView2.Columns.Add(Cabecera2)
        CamionetasRegistros.ListView2.Columns.Add(Cabecera3)
        CamionetasRegistros.ListView2.Columns.Add(Cabecera4)
        CamionetasRegistros.ListView2.Columns.Add(Cabecera5)
        CamionetasRegistros.ListView2.Columns.Add(Cabecera6)

        CamionetasRegistros.ListView2.View = View.Details

        ' Each returned row becomes one list entry, added in the order the query returned them.
        For Each dr As DataRow In DT.Rows
            CamionetasRegistros.ListView2.Items.Add(New ListViewItem(New String() {dr("IDCamionetaE").ToString(), dr("NombreCamioneta").ToString(), dr("Caja").ToString(), dr("ID").ToString(), dr("Embarco").ToString(), dr("Fecha_Salida").ToString()}))
        Next
    End Sub

    Public Sub CamionetasDetalle()

        Dim hoy As DateTime = DateTime.Now
        Dim Fecha As String
        ' Requires ListView2 to have a focused item. With none, FocusedItem is Nothing and this
        ' line throws.
        Dim idcam As String = CamionetasRegistros.ListView2.Items(CamionetasRegistros.ListView2.FocusedItem.Index()).SubItems(0).Text
        Dim nombrecamioneta As String = CamionetasRegistros.ListView2.Items(CamionetasRegistros.ListView2.FocusedItem.Index()).SubItems(1).Text
        ' Stored in the module field rather than a local, so DetalleCamionetaslist can use it as
        ' the Caja filter.
        Caja1 = CamionetasRegistros.ListView2.Items(CamionetasRegistros.ListView2.FocusedItem.Index()).SubItems(2).Text
        Dim idempart As String = CamionetasRegistros.ListView2.Items(CamionetasRegistros.ListView2.FocusedItem.Index()).SubItems(3).Text
        Dim Embar As String = CamionetasRegistros.ListView2.Items(CamionetasRegistros.ListView2.FocusedItem.Index()).SubItems(4).Text

        Dim FechaSal As String = CamionetasRegistros.ListView2.Items(CamionetasRegistros.ListView2.FocusedItem.Index()).SubItems(5).Text
        CamionetasRegistros.TextBox2.Text = idcam
        CamionetasRegistros.TextBox7.Text = nombrecamioneta
        ' DetalleCamionetaslist reads TextBox1 back as the ID filter, so this must be assigned
        ' before that call.
        CamionetasRegistros.TextBox1.Text = idempart
        CamionetasRegistros.TextBox4.Text = Embar
        CamionetasRegistros.TextBox5.Text = FechaSal
        ' The day and month are zero-padded and separated by slashes, so the fourth of May becomes
        ' 04/05 followed by the year.
        Fecha = hoy.ToString("dd/MM/yyyy")
        CamionetasRegistros.TextBox9.Text = Fecha
        CamionetasRegistros.GroupBox1.Visible = False
        CamionetasRegistros.TextBox8.Text = Usuario
        ' Called last, after Caja1 and TextBox1 hold the selected row's values.
        DetalleCamionetaslist()
    End Sub

    Public Sub DetalleCamionetaslist()
        ' Together with Caja1, this picks out the item lines of one shipment.
        Dim VarID As String = CamionetasRegistros.TextBox1.Text
        Dim DT As New DataTable
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim DA As New OleDbDataAdapter

            ' The Caja parameter is added before ID, matching the order of the ? markers. Swapping
            ' the AddWithValue calls would swap the filters on the OleDb path.
            cmd.CommandText = "SELECT * from c_embarques where Caja = ? and ID = ?"
            cmd.Parameters.AddWithValue("@Caja", Caja1)
            cmd.Parameters.AddWithValue("@ID", VarID)
            cmd.Connection = DBACC

            DA = New OleDbDataAdapter(cmd)
            DA.Fill(DT)
        Else
            Dim cmd As New SqlCommand
            Dim DA As New SqlDataAdapter

            cmd.CommandText = "SELECT * from c_embarques where Caja = @Caja and ID = @ID"
            cmd.Parameters.AddWithValue("@Caja", Caja1)
            cmd.Parameters.AddWithValue("@ID", VarID)
            cmd.Connection = BDEXP

            DA = New SqlDataAdapter(cmd)
            DA.Fill(DT)
        End If
        ' The detail list is rebuilt from scratch, so opening another shipment replaces the
        ' previous lines rather than appending to them.
        CamionetasRegistros.ListView1.Clear()
        Dim Cabecera1 As ColumnHeader
        Dim Cabecera2 As ColumnHeader
        Dim Cabecera3 As ColumnHeader
        Dim Cabecera As ColumnHeader
        Dim Cabecera4 As ColumnHeader

        Cabecera1 = New ColumnHeader
        Cabecera2 = New ColumnHeader
        Cabecera3 = New ColumnHeader
        Cabecera = New ColumnHeader
        Cabecera4 = New ColumnHeader

        Cabecera1.Text = "Codigo"
        Cabecera1.Width = 110
        Cabecera2.Text = "Descripcion"
        Cabecera2.Width = 400
        Cabecera3.Text = "Medida"
        Cabecera3.Width = 80
        Cabecera.Text = "Cantidad Emb"
        Cabecera.Width = 100
        Cabecera4.Text = "Cantidad Rec"
        Cabecera4.Width = 100



        CamionetasRegistros.ListView1.Columns.Clear()
        CamionetasRegistros.ListView1.Columns.Add(Cabecera1)
        CamionetasRegistros.ListView1.Columns.Add(Cabecera2)
        CamionetasRegistros.ListView1.Columns.Add(Cabecera3)
        CamionetasRegistros.ListView1.Columns.Add(Cabecera)
        CamionetasRegistros.ListView1.Columns.Add(Cabecera4)

        CamionetasRegistros.ListView1.View = View.Details
        For Each dr As DataRow In DT.Rows
            ' The embarked and received quantities appear side by side, taken from
            ' Cantidad_Embarcada and Cantidad_Recibida.
            CamionetasRegistros.ListView1.Items.Add(New ListViewItem(New String() {dr("Codigo").ToString(), dr("Descripcion").ToString(), dr("Medida").ToString(), dr("Cantidad_Embarcada").ToString(), dr("Cantidad_Recibida").ToString()}))
        Next
    End Sub

End Module
