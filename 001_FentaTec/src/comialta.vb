''' <summary>
''' New and edit form of a commission agent. Button1 (edit) lies over Button2 (new).
''' </summary>
Public Class comialta

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        cominew()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        comiupdate()
    End Sub

    ''' <summary>
    ''' Leaves without saving and opens the list the way the menu entry does.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        salirclick()
        MainMenu.TextBox1.Text = "comisionistas"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        comicionistas.MdiParent = MainMenu
        comicionistas.Left = 0
        comicionistas.Top = 0
        comicionistas.Show()
        comicionistas.WindowState = FormWindowState.Maximized
        comilist()
        Me.Dispose()
    End Sub
End Class
