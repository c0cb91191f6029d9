''' <summary>
''' Edit form of a branch (branches are not added here).
''' </summary>
Public Class sucursalesalta

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sucupdate()
    End Sub

    ''' <summary>
    ''' Leaves without saving and opens the list the way the menu entry does.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        salirclick()
        MainMenu.TextBox1.Text = "sucursales"
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        sucursales.MdiParent = MainMenu
        sucursales.Left = 0
        sucursales.Top = 0
        sucursales.Show()
        sucursales.WindowState = FormWindowState.Maximized
        suclist()
        Me.Dispose()
    End Sub
End Class
