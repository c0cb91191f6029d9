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
End Class
