''' <summary>
''' Rows of the import sheet that selectexcel rejected: sheet row, code and the reason.
''' </summary>
Public Class IMPORTARERR

    Private Sub IMPORTARERR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        estructuraERROR()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
