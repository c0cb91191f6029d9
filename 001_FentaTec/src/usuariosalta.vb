''' <summary>
''' New user (Button2, usernew) or the user being edited (Button1, userupdate).
''' </summary>
Public Class usuariosalta
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        userupdate()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        usernew()
    End Sub
End Class
