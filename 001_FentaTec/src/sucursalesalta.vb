''' <summary>
''' Edit form of a branch (branches are not added here).
''' </summary>
Public Class sucursalesalta

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sucupdate()
    End Sub
End Class
