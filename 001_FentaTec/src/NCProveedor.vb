''' <summary>
''' A supplier credit note for a cancelled order, filled in by cancelacompraprov. The number is
''' the supplier's own and must not exist yet (nprovcreditoidCK).
''' </summary>
Public Class NCProveedor

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then
            MsgBox("Escribe el numero de la nota de credito", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If IsNumeric(TextBox3.Text) = False Then
            MsgBox("Favor de escribir solo valores Numericos en el monto")
            Exit Sub
        End If
        nprovcreditoidCK()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()
        regresaOClist()
    End Sub
End Class
