''' <summary>
''' New and edit form of a truck. Button1 (edit) lies over Button2 (new).
''' </summary>
Public Class CamionetasAlta

    Private Sub CamionetasAlta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        comboTerminalLoad()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CamionetasNew()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Camionetasupdate()
    End Sub

    ''' <summary>
    ''' Leaves without saving and opens the list the way the menu entry does.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        salirclick()
        MainMenu.TextBox1.Text = "Camionetas"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        CamionetasLista.MdiParent = MainMenu
        CamionetasLista.Left = 0
        CamionetasLista.Top = 0
        CamionetasLista.Show()
        CamionetasLista.WindowState = FormWindowState.Maximized
        Camionetaslist()
        Me.Dispose()
    End Sub
End Class
