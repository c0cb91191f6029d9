''' <summary>
''' Two buttons on this form, each of which starts one report procedure without passing it any value
''' from the form.
''' </summary>
Public Class REPcliprov

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SETreportCATCLIENTES()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SETreportCATPROVEDOR()
    End Sub
End Class
