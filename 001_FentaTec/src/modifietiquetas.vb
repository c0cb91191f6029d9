''' <summary>
''' Opens the chosen label layout in the report designer (SETPRINTETI).
''' </summary>
Public Class modifietiquetas

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SETPRINTETI()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()
    End Sub
End Class
