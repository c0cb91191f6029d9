Public Class Granel

    ''' <summary>
    ''' The weight goes in granelpeso; isgranel says where the article came from: the code box ("BAR"),
    ''' the search list ("LIST") or a touch tile ("TOUCH"). Each add routine closes this form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        granelpeso = CDec(Val(TextBox1.Text))
        If isgranel = "LIST" Then
            agregaprodlist()
        ElseIf isgranel = "TOUCH" Then
            agregaprodTOUCH()
        Else
            agregaprod()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TextBox2.Clear()
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Granel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then Button1.PerformClick()
        If e.KeyCode = Keys.Escape Then Button2.PerformClick()
    End Sub

End Class
