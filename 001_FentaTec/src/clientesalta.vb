''' <summary>
''' New and edit form of a client. LabelID keeps the ID being edited, Label28 and Label29 its
''' telephone and name as loaded, for the duplicate checks. Button1 (edit) lies over Button2
''' (new); the + buttons add a city, state or country.
''' </summary>
Public Class clientesalta

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        clientealta()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        clienteupdate()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        altareg1()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        altareg2()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        altareg3()
    End Sub

    ''' <summary>
    ''' Leaves without saving and opens the list the way the menu entry does.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        salirclick()
        MainMenu.TextBox1.Text = "clientes"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        clientes.MdiParent = MainMenu
        clientes.Left = 0
        clientes.Top = 0
        clientes.Show()
        clientes.WindowState = FormWindowState.Maximized
        clientelist()
        Me.Dispose()
    End Sub
End Class
