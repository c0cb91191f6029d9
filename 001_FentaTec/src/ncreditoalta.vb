''' <summary>
''' A customer credit note. New (toolbar New, or a cancellation that fills the amount and concept):
''' Guardar runs ncreditoaltaex. Existing (ncreditofill): GroupBox1 is read only, and while the
''' note is not paid CheckBox1 and Actualizar set it paid (ncreditoupdate).
''' </summary>
Public Class ncreditoalta

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ncreditoaltaex()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ncreditoupdate()
    End Sub
End Class
