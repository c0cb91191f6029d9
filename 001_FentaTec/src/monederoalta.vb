''' <summary>
''' New and edit form of a wallet card. Button1 (edit) lies over Button3 (new); Button2 prints the
''' card being edited.
''' </summary>
Public Class monederoalta

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        monealta()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        moneupdate()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SETPRINTMONE()
    End Sub

    ''' <summary>
    ''' Leaves without saving and opens the list the way the menu entry does.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        salirclick()
        MainMenu.TextBox1.Text = "monedero"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        monedero.MdiParent = MainMenu
        monedero.Left = 0
        monedero.Top = 0
        monedero.Show()
        monedero.WindowState = FormWindowState.Maximized
        monelist()
        Me.Dispose()
    End Sub
End Class
