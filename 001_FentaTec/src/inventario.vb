''' <summary>
''' The open physical count, shown by invcarg. By scan: each Enter on a code adds one, Varios asks
''' for a quantity. With the list: edit the first column of each row, then Guardar Conteo. Cerrar
''' Inventario (endid) moves the count to t_invFisicoREG for veriinv.
''' </summary>
Public Class inventario

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If TextBox5.Text <> "" Then subinv()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox5.Text <> "" Then subinvmas()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        subinvalta()
    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Button6.PerformClick()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        modicantinv()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        deliteminv()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        actualizalistainv()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        endid()
    End Sub

    ''' <summary>
    ''' Leaves the count open and goes back to the list, as MainMenu's "Inventario Fisico" opens it.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Dispose()
        MainMenu.TextBox1.Text = "inventarios"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = True
        MainMenu.Button4.Enabled = True
        invlist.MdiParent = MainMenu
        invlist.StartPosition = "0,0"
        invlist.Left = 0
        invlist.Top = 0
        invlist.Show()
        invlist.WindowState = FormWindowState.Maximized
        invilist()
    End Sub
End Class
