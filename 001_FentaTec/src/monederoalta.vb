''' <summary>
''' New and edit form of a wallet card. Button1 (edit) lies over Button3 (new); Button2 prints the
''' card being edited.
''' </summary>
Public Class monederoalta

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        monealta()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        moneupdate()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SETPRINTMONE()
    End Sub
End Class
