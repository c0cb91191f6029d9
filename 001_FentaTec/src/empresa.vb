''' <summary>
''' Company data; the main menu's "Empresa" item fills it with empload before showing it, and
''' Button1 (Guardar) saves it with empsave. A click on PictureBox1 chooses the logo.
''' </summary>
Public Class empresa

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim archivo As New OpenFileDialog
        archivo.Filter = "Imagenes (*.jpg;*.jpeg;*.png;*.bmp;*.gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
        If archivo.ShowDialog() = DialogResult.OK Then
            PictureBox1.BackgroundImage = Image.FromFile(archivo.FileName)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        empsave()
    End Sub
End Class
