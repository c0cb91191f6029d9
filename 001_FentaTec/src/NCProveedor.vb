''' <summary>
''' A supplier credit note for a cancelled order, filled in by cancelacompraprov. The number is
''' the supplier's own and must not exist yet (nprovcreditoidCK).
''' </summary>
Public Class NCProveedor

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        nprovcreditoidCK()
    End Sub
End Class
