' Loads this machine's printer names and fills the label form's product list, querying through
' OleDb when TIPCON is 1 and through SqlClient otherwise, with the same SQL in each branch. The
' printer names go into module-level strings shared with other code. vlistaestrucetiqu builds the
' four columns that articulosetiq's rows fill, one value per column.
Imports System.Data.SqlClient

Module MODetiquetas
    ''' <summary>
    ''' Set by cargimpresoraeti from the t_maquinas row for this machine; they keep earlier values
    ''' when no row matches.
    ''' </summary>
    Public imppos, impfact, impeti, impmone As String
    Sub cargimpresoraeti()
        Dim dta As New DataTable

        If TIPCON = 1 Then

            Dim Dtc As New OleDb.OleDbCommand
            Dim dah As New OleDb.OleDbDataAdapter
            Dtc.Connection = DBACC
            dah = New OleDb.OleDbDataAdapter(Dtc)
            Dtc.CommandText = "SELECT * from t_maquinas where Nombre = ?"
            ' Appending "" turns a Nothing SERIAL into an empty string, so the parameter always
            ' has a value.
            Dtc.Parameters.AddWithValue("?", SERIAL & "")
            dah.Fill(dta)

        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim sqlDat As New SqlClient.SqlDataAdapter

            cmd.CommandText = "SELECT * from t_maquinas where Nombre = @nombre"
            cmd.Parameters.AddWithValue("@nombre", SERIAL & "")
            cmd.Connection = bdexp
            sqlDat = New SqlClient.SqlDataAdapter(cmd)
            sqlDat.Fill(dta)

        End If

        ' If several rows share the name, the last row's values win.
        For Each row As DataRow In dta.Rows
            imppos = row("ImpresoraPOS").ToString
            impfact = row("ImpresoraLaser").ToString
            impeti = row("ImpresoraEtiqueta").ToString
            impmone = row("ImpresoraCrede").ToString
        Next

    End Sub

    Sub vlistaestrucetiqu()
        Etiquetas.ListView1.Clear()
        Dim wids As Integer = Etiquetas.Width

        Dim COPIAS As New ColumnHeader()
        COPIAS.Text = "Copias"
        ' Widths are fractions of the form width; a 1000-wide form gives 100, 185, 694 and 100.
        COPIAS.Width = CInt(wids / 10)

        Dim codigi As New ColumnHeader()
        codigi.Text = "Codigo"
        codigi.Width = CInt(wids / 5.416)

        Dim DESCRIP As New ColumnHeader()
        DESCRIP.Text = "Descripcion"
        DESCRIP.Width = CInt(wids / 1.44)

        Dim prec As New ColumnHeader()
        prec.Text = "Precio"
        prec.Width = CInt(wids / 10)

        ' For example, a 600-high form with a 100-high group box at top 50 gives a 410-high list.
        Etiquetas.ListView1.Height = CInt(Etiquetas.Height - (Etiquetas.GroupBox1.Height * 1.4) - Etiquetas.GroupBox1.Top)
        Etiquetas.ListView1.Columns.Clear()
        Etiquetas.ListView1.Columns.Add(COPIAS)
        Etiquetas.ListView1.Columns.Add(codigi)
        Etiquetas.ListView1.Columns.Add(DESCRIP)
        Etiquetas.ListView1.Columns.Add(prec)
        Etiquetas.ListView1.View = View.Details
    End Sub
    Sub articulosetiq()
        Dim dta As New DataTable

        If TIPCON = 1 Then

            Dim Dtc As New OleDb.OleDbCommand
            Dim dah As New OleDb.OleDbDataAdapter
            Dtc.Connection = DBACC
            dah = New OleDb.OleDbDataAdapter(Dtc)
            Dtc.CommandText = "SELECT codigo,Descripcion,pre_venta from t_productos where activo = '1' AND Descripcion LIKE ?"
            ' The search text is wrapped in % so it matches anywhere in Descripcion; empty text
            ' matches every active product.
            Dtc.Parameters.AddWithValue("?", "%" & Etiquetas.TextBox3.Text & "%")
            dah.Fill(dta)

        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim sqlDat As New SqlClient.SqlDataAdapter

            cmd.CommandText = "SELECT codigo,Descripcion,pre_venta from t_productos where activo = '1' AND Descripcion LIKE @descripcion"
            cmd.Parameters.AddWithValue("@descripcion", "%" & Etiquetas.TextBox3.Text & "%")
            cmd.Connection = bdexp
            sqlDat = New SqlClient.SqlDataAdapter(cmd)
            sqlDat.Fill(dta)

        End If
        Etiquetas.ListView1.Items.Clear()

        For Each row As DataRow In dta.Rows

            ' Each row starts with 1 copy, and its price is shown in the current culture's
            ' currency format.
            Etiquetas.ListView1.Items.Add(New ListViewItem(New String() {"1", row("codigo").ToString, row("Descripcion").ToString, FormatCurrency(row("pre_venta").ToString)}))

        Next
        showetiquetas()

    End Sub

End Module
