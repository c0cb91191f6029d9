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
            Try
                PictureBox1.BackgroundImage = Image.FromFile(archivo.FileName)
                Label18.Text = archivo.FileName
            Catch ex As Exception
                MsgBox("No se pudo abrir la imagen: " & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' addcatLOAD closes this form once the category is saved; the list is then shown again.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        addcatLOAD()
        If Me.IsDisposed Then
            regresalista()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        updatecat()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
        regresalista()
    End Sub

    Private Sub regresalista()
        MainMenu.TextBox1.Text = "category"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = True
        MainMenu.Button4.Enabled = True
        Categoriaslist.MdiParent = MainMenu
        Categoriaslist.Left = 0
        Categoriaslist.Top = 0
        Categoriaslist.Show()
        Categoriaslist.WindowState = FormWindowState.Maximized
        combocatmasterCAT()
        Categorylist()
    End Sub
End Class
