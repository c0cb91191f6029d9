''' <summary>
''' Login. loadlogin fills the users; Button1 (or Enter) runs login.
''' </summary>
Public Class inicio
    Private Sub inicio_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' The user list is read again each time the login opens, so users added since the start
    ''' can log in after "Cambio de Usuario".
    ''' </summary>
    Private Sub inicio_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then loadlogin()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        login()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        salida()
    End Sub

    Private Sub inicio_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.BeginInvoke(New MethodInvoker(AddressOf salida))
        End If
    End Sub

    ''' <summary>
    ''' Opened from "Cambio de Usuario" (Label3 = "1") the session goes back to the main window;
    ''' at the start, leaving the login ends the program.
    ''' </summary>
    Private Sub salida()
        If Label3.Text = "1" Then
            Me.Hide()
            MainMenu.Show()
        Else
            sistemaoff()
        End If
    End Sub
End Class
