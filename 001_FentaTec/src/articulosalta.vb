''' <summary>
''' New and edit form of an article. Label2 keeps the article type (0 = none chosen), Label14 and
''' Label15 the IDs of the category and supplier, Label29 the ID of the main category and Label18
''' the path of a newly chosen picture ("-" = none); artnew and artupdate read them.
''' </summary>
Public Class articulosalta

    ''' <summary>
    ''' The type list is in the order of the type numbers 1 to 5, as the import maps S, I, NI and G
    ''' to 1 to 4; the fields open once a type is chosen, as artfill opens them.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Label2.Text = (ComboBox1.SelectedIndex + 1).ToString
        GroupBox1.Enabled = True
    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        combocatmasterSEARCH()
    End Sub

    Private Sub ComboBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.TextChanged
        buscategoria2()
    End Sub

    Private Sub ComboBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.TextChanged
        busprov2()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        altacatart()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        altamedart()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        altaimpart()
    End Sub

    ''' <summary>
    ''' The picture is shown at once; the save reads the file named in Label18.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim archivo As New OpenFileDialog
        archivo.Filter = "Imagenes (*.jpg;*.jpeg;*.png;*.bmp;*.gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
        If archivo.ShowDialog() = DialogResult.OK Then
            PictureBox1.BackgroundImage = Image.FromFile(archivo.FileName)
            Label18.Text = archivo.FileName
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        buscaArticuloLINK()
    End Sub

    Private Sub TextBox18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox18.KeyDown
        If e.KeyCode = Keys.Enter Then
            buscaArticuloLINK()
        End If
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        agregaartiLINK()
    End Sub

    Private Sub TextBox21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox21.KeyDown
        If e.KeyCode = Keys.Enter Then
            agregaartiLINK()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        artnew()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        artupdate()
    End Sub
End Class
