''' <summary>
''' Data connection of this installation. Button3 (leave the program) is shown when the start
''' could not open the data.
''' </summary>
Public Class RED
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        selebase()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        setaccesspath()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        sistemaoff()
    End Sub

    Private Sub RED_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' During the start nothing else is open, so closing this window ends the program.
        If e.CloseReason = CloseReason.UserClosing AndAlso Button3.Visible Then
            e.Cancel = True
            Me.BeginInvoke(New MethodInvoker(AddressOf sistemaoff))
        End If
    End Sub
End Class
