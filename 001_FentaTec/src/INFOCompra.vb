''' <summary>
''' Notice that the evaluation has used up its sales (CLOSEVENTAS).
''' </summary>
Public Class INFOCompra
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Dispose()
    End Sub
End Class
