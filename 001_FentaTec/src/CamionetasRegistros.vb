''' <summary>
''' Records of received truck loads (MainMenu "Registros"); a double click shows what was loaded
''' and what came back.
''' </summary>
Public Class CamionetasRegistros

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        busRegistros()
    End Sub

    Private Sub ListView2_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseDoubleClick
        If ListView2.FocusedItem Is Nothing Then Exit Sub
        CamionetasDetalle()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        GroupBox1.Visible = True
    End Sub
End Class
