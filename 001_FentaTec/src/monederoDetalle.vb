''' <summary>
''' Movements of one wallet card: what each ticket earned (ListView1) and paid with it (ListView2).
''' </summary>
Public Class monederoDetalle

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
