''' <summary>
''' Shown by login; Timer1 loads this terminal's printers and branch and opens the main window with
''' the groups the user may see.
''' </summary>
Public Class MainCargando
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        cargimpresoraeti()
        ProgressBar1.Value = 50
        Refresh()
        sucFIND()
        ProgressBar1.Value = 70
        Refresh()

        ' c1..c7 of t_user: "1" shows the group.
        MainMenu.menu1.Visible = (ShowEmpresa = "1")
        MainMenu.menu2.Visible = (ShowVentas = "1")
        MainMenu.menu3.Visible = (ShowProv = "1")
        MainMenu.menu5.Visible = (ShowArti = "1")
        MainMenu.menu4.Visible = (ShowConfiguracion = "1")
        MainMenu.menu6.Visible = (ShowAyuda = "1")
        MainMenu.menu7.Visible = (ShowReportes = "1")

        MainMenu.ToolStripStatusLabel1.Text = UsuarioName
        MainMenu.ToolStripStatusLabel4.Text = CStr(Now)
        MainMenu.ToolStripStatusLabel7.Text = UCase(MAQUINA) & " - " & namesucursal
        ProgressBar1.Value = 100
        Refresh()

        MainMenu.Enabled = True
        MainMenu.Show()
        Me.Hide()
    End Sub
End Class
