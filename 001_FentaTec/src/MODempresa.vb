Imports System.IO
''' <summary>
''' Company screen. t_empresa holds one row, ID '1', the same row that monestatus reads.
''' </summary>
Module MODempresa
    ''' <summary>
    ''' Fills the empresa form with the company row. With no row the boxes stay empty.
    ''' </summary>
    Public Sub empload()
        Dim dt As New DataTable

        ' TIPCON 1 reads Access through DBACC; any other value reads SQL Server through BDEXP.
        If TIPCON = 1 Then
            Dim oleCmd As New OleDb.OleDbCommand
            Dim oleDA As New OleDb.OleDbDataAdapter
            oleCmd.CommandText = "SELECT * from t_empresa where ID = ?"
            oleCmd.Parameters.AddWithValue("@id", "1")
            oleCmd.Connection = DBACC
            oleDA = New OleDb.OleDbDataAdapter(oleCmd)
            oleDA.Fill(dt)
        Else
            Dim sqlCmd As New SqlClient.SqlCommand
            Dim sqlDA As New SqlClient.SqlDataAdapter
            sqlCmd.CommandText = "SELECT * from t_empresa where ID = @id"
            sqlCmd.Parameters.AddWithValue("@id", "1")
            sqlCmd.Connection = BDEXP
            sqlDA = New SqlClient.SqlDataAdapter(sqlCmd)
            sqlDA.Fill(dt)
        End If

        For Each row As DataRow In dt.Rows
            empresa.TextBox1.Text = row("Nombre").ToString
            empresa.TextBox2.Text = row("RFC").ToString
            empresa.TextBox3.Text = row("Direccion").ToString
            empresa.TextBox4.Text = row("Colonia").ToString
            empresa.TextBox5.Text = row("ciudad").ToString
            empresa.TextBox6.Text = row("estado").ToString
            empresa.TextBox7.Text = row("cp").ToString
            empresa.TextBox8.Text = row("Tel").ToString
            empresa.TextBox9.Text = row("moneporc").ToString
            empresa.TextBox10.Text = row("ComTCredito").ToString
            empresa.TextBox11.Text = row("ComDebito").ToString
            ' Both flags are read as monestatus reads them: "1" is active.
            empresa.CheckBox1.Checked = (row("comisionistas").ToString = "1")
            empresa.CheckBox2.Checked = (Val(row("terminal").ToString) = 1)
            ' A company without a logo (DBNull) keeps the picture empty.
            Try
                empresa.PictureBox1.BackgroundImage = Image.FromStream(New MemoryStream(CType(row("IMAGEN"), Byte())))
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Writes the empresa form back to the company row, the logo as PictureBox1 shows it (none: no logo),
    ''' then monestatus reads the row again for the running program.
    ''' </summary>
    Public Sub empsave()
        Dim imagen As Object = DBNull.Value
        If empresa.PictureBox1.BackgroundImage IsNot Nothing Then
            Dim ms As New MemoryStream
            empresa.PictureBox1.BackgroundImage.Save(ms, empresa.PictureBox1.BackgroundImage.RawFormat)
            imagen = ms.ToArray
        End If
        ' In the order of the SET lists below; the three numbers and both flags are written as monestatus reads them.
        Dim valores() As Object = {empresa.TextBox1.Text, empresa.TextBox2.Text, empresa.TextBox3.Text, empresa.TextBox4.Text, empresa.TextBox5.Text, empresa.TextBox6.Text, empresa.TextBox7.Text, empresa.TextBox8.Text, CStr(Val(empresa.TextBox9.Text)), CStr(Val(empresa.TextBox10.Text)), CStr(Val(empresa.TextBox11.Text)), If(empresa.CheckBox1.Checked, "1", "0"), If(empresa.CheckBox2.Checked, 1, 0)}

        If TIPCON = 1 Then
            Dim cm As New OleDb.OleDbCommand
            cm.Connection = DBACC
            cm.CommandText = "UPDATE t_empresa SET Nombre = ?, RFC = ?, Direccion = ?, Colonia = ?, ciudad = ?, estado = ?, cp = ?, Tel = ?, moneporc = ?, ComTCredito = ?, ComDebito = ?, comisionistas = ?, terminal = ?, IMAGEN = ? where ID = '1'"
            For i As Integer = 0 To valores.Length - 1
                cm.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            cm.Parameters.Add(New OleDb.OleDbParameter("@imagen", OleDb.OleDbType.VarBinary, 0)).Value = imagen
            cm.ExecuteNonQuery()
        Else
            Dim cm As New SqlClient.SqlCommand
            cm.Connection = BDEXP
            cm.CommandText = "UPDATE t_empresa SET Nombre = @p0, RFC = @p1, Direccion = @p2, Colonia = @p3, ciudad = @p4, estado = @p5, cp = @p6, Tel = @p7, moneporc = @p8, ComTCredito = @p9, ComDebito = @p10, comisionistas = @p11, terminal = @p12, IMAGEN = @imagen where ID = '1'"
            For i As Integer = 0 To valores.Length - 1
                cm.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            cm.Parameters.Add("@imagen", SqlDbType.Image).Value = imagen
            cm.ExecuteNonQuery()
        End If

        monestatus()
        MsgBox("Registro Guardado Correctamente", MsgBoxStyle.Information)
    End Sub
End Module
