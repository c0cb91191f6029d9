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
End Module
