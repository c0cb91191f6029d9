''' <summary>
''' Exit confirmation opened by the main window, which disables itself meanwhile.
''' </summary>
Public Class ClosingSYS
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sistemaoff()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MainMenu.Enabled = True
        Me.Dispose()
    End Sub
End Class
