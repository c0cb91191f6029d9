''' <summary>
''' New and edit form of a category. Label5 keeps the parent (PRINCIPAL, a parent ID, or the
''' placeholder ID), Label8 and Label9 the ID and name being edited, Label18 the path of a newly
''' chosen picture ("-" = none). Button1 (edit) lies over Button2 (new).
''' </summary>
Public Class Categoriasalta

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.Text = "CATEGORIA PRINCIPAL" Then
            Label5.Text = "PRINCIPAL"
        ElseIf ComboBox1.SelectedIndex >= 0 Then
            combocatmasterSEARCHLOAD()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim archivo As New OpenFileDialog
        archivo.Filter = "Imagenes (*.jpg;*.jpeg;*.png;*.bmp;*.gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
        If archivo.ShowDialog() = DialogResult.OK Then
            PictureBox1.BackgroundImage = Image.FromFile(archivo.FileName)
            Label18.Text = archivo.FileName
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        addcatLOAD()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        updatecat()
    End Sub
End Class
