''' <summary>
''' New and edit form of a supplier. LabelID keeps the ID being edited, Label27 and label28 its
''' name and RFC as loaded, for the duplicate checks. Button1 (edit) lies over Button2 (new); the +
''' buttons add a city, state or country.
''' </summary>
Public Class proveedoresalta

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        provnew()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        provupdate()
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
        MainMenu.TextBox1.Text = "proveedores"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        proveedores.MdiParent = MainMenu
        proveedores.Left = 0
        proveedores.Top = 0
        proveedores.Show()
        proveedores.WindowState = FormWindowState.Maximized
        provlist()
        Me.Dispose()
    End Sub
End Class
