''' <summary>
''' New user (Button2, usernew) or the user being edited (Button1, userupdate); Button3 goes back to
''' the list.
''' </summary>
Public Class usuariosalta
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        userupdate()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        usernew()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        userlistshow()
    End Sub
End Class
