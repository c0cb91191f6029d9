''' <summary>
''' Article list. A text search lists through artlist, a category through buscategoria3MASTER or
''' artlistcat; buscarpor and buscalet keep the last search so that artnew and artupdate can list
''' it again when they return here.
''' </summary>
Public Class articulos

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        buscarpor = 0
        buscalet = TextBox3.Text
        IDSeccionArti = 0
        artlist()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Label3.Text = ""
        TextBox3.Text = ""
        buscarpor = 2
        buscalet = ""
        IDSeccionArti = 0
        artlist()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex < 0 Then
            Exit Sub
        End If
        combocatmasterSEARCHLOAD2()
        combartCATEGORYS()
        buscategoria3MASTER()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If ComboBox2.SelectedIndex < 0 Then
            Exit Sub
        End If
        buscategoria3()
        buscarpor = 1
        buscalet = Label3.Text
        artlistcat()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        IDSeccionArti = 0
        artlist()
    End Sub

    ''' <summary>
    ''' The sections are tenths of the list (artlist), so they run from 0 to 9.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If IDSeccionArti > 0 Then
            IDSeccionArti = IDSeccionArti - 1
            artlist()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If IDSeccionArti < 9 Then
            IDSeccionArti = IDSeccionArti + 1
            artlist()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        exparti()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged, ListView1.MouseClick
        Try
            TextBox1.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
            TextBox2.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(1).Text
            situadoarti = ListView1.FocusedItem.Index
        Catch ex As Exception

        End Try
    End Sub
End Class
