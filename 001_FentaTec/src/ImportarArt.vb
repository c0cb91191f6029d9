''' <summary>
''' Article import: selectexcel reads and checks the sheet named in TextBox2 into ListView1 (rows
''' with errors go to IMPORTARERR), and Button11 saves the list with saveexcel.
''' </summary>
Public Class ImportarArt

    Private Sub ImportarArt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        estructuraimporta()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        selectexcel()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        saveexcel()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub ImportarArt_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MainMenu.Enabled = True
    End Sub
End Class
