''' <summary>
''' Receiving a route truck back (MainMenu "Recepcion Camionetas"): pick its open load, scan what
''' comes back and close the reception, which returns the received quantities to stock.
''' </summary>
Public Class CamionetasRecepcion

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        busprovrec()
        GroupBox1.Visible = True
        GroupBox1.BringToFront()
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        busprovfiltro()
    End Sub

    ''' <summary>
    ''' setprovrec reads six subitems of the focused row, which the open loads listed by
    ''' busprovrec and by busprovfiltro both carry.
    ''' </summary>
    Private Sub ListView2_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseDoubleClick
        Try
            setprovrec()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If TextBox3.Text <> "" Then addlistrec()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        modicantrec()
    End Sub

    ''' <summary>
    ''' transfrec adds the received quantities back to stock; RecepcionClose then marks the load
    ''' received, after which it is no longer listed.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        transfrec()
        RecepcionClose()
    End Sub
End Class
