''' <summary>
''' New and edit form of a client. LabelID keeps the ID being edited, Label28 and Label29 its
''' telephone and name as loaded, for the duplicate checks. Button1 (edit) lies over Button2
''' (new); the + buttons add a city, state or country.
''' </summary>
Public Class clientesalta

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        clientealta()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        clienteupdate()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        altareg1()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        altareg2()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        altareg3()
    End Sub
End Class
