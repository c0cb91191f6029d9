''' <summary>
''' Stock change of one article in the branch chosen in StockSucursales: Button1 adds the amount to
''' the stock shown, Button2 replaces the stock with it. MainMenu is disabled while this form is
''' open.
''' </summary>
Public Class SUCArtiMOD

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sucursalesSTOCKADD()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        sucursalesSTOCKUPDATE()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        MainMenu.Enabled = True
        Me.Dispose()
    End Sub
End Class
