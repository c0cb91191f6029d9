''' <summary>
''' Ready screen of the "Configuracion" group. Button1 opens the licence ledger the way altalicencia
''' reopens it.
''' </summary>
Public Class RDYConfiguracion
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        salirclick()
        MainMenu.TextBox1.Text = "Licencias"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        Licencias.MdiParent = MainMenu
        Licencias.StartPosition = "0,0"
        Licencias.Left = 0
        Licencias.Top = 0
        Licencias.Show()
        Licencias.WindowState = FormWindowState.Maximized
        Licenciaslist()
    End Sub
End Class
