''' <summary>
''' Confirms the invoicing of the ticket open in ticketalta. ticketalta.Button2 fills the message,
''' the ticket number and the next invoice number (makeidfact) and disables the main menu.
''' </summary>
Public Class ticketfact

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' maketicfact disposes this form and ticketalta and enables the main menu again.
        maketicfact()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MainMenu.Enabled = True
        Me.Dispose()
    End Sub
End Class
