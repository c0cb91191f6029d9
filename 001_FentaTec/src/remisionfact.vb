''' <summary>
''' Confirms the invoicing of the delivery note open in remisionesalta. remfact1 fills it and
''' disables the main menu; Button3 shows only while the note's VAT is still to be received.
''' </summary>
Public Class remisionfact

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' makeremfact disposes this form and remisionesalta and enables the main menu again.
        makeremfact()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        activarem()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MainMenu.Enabled = True
        Me.Dispose()
    End Sub
End Class
