''' <summary>
''' New and edit form of a truck. Button1 (edit) lies over Button2 (new).
''' </summary>
Public Class CamionetasAlta

    Private Sub CamionetasAlta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        comboTerminalLoad()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CamionetasNew()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Camionetasupdate()
    End Sub
End Class
