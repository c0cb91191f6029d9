''' <summary>
''' Applies a closed physical count to the branch stock (MainMenu "Actualizar Inventario") and
''' prints the adjustment.
''' </summary>
Public Class veriinv

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        invilistcombosele()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        actualizainvVERI()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SETPRINTINVENTARIOACT()
    End Sub
End Class
