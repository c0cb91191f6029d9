''' <summary>
''' New and edit form of a supplier. LabelID keeps the ID being edited, Label27 and label28 its
''' name and RFC as loaded, for the duplicate checks. Button1 (edit) lies over Button2 (new); the +
''' buttons add a city, state or country.
''' </summary>
Public Class proveedoresalta

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        provnew()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        provupdate()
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
