''' <summary>
''' Licence screen shown by verifikey. With the USB key, Timer1 runs the bar and the start goes on;
''' without it, datekeytrial has written the days of the evaluation and Button4 goes on while they
''' last.
''' </summary>
Public Class KEY
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ProgressBar1.Value < ProgressBar1.Maximum Then
            ProgressBar1.Value = Math.Min(ProgressBar1.Maximum, ProgressBar1.Value + 10)
            Exit Sub
        End If
        Timer1.Enabled = False
        continuar()
    End Sub

    ''' <summary>
    ''' asignmaquina disables Timer2 as its first step, so it runs once.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Me.Hide()
        asignmaquina()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Button4.Enabled = False
        continuar()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        registrar()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        sistemaoff()
    End Sub

    Private Sub KEY_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.BeginInvoke(New MethodInvoker(AddressOf sistemaoff))
        End If
    End Sub

    ''' <summary>
    ''' Opens the data (inired); when it cannot be opened inired has shown RED, and the start waits
    ''' there.
    ''' </summary>
    Private Sub continuar()
        inired()
        If (TIPCON = 1 AndAlso DBACC.State <> ConnectionState.Open) OrElse (TIPCON = 2 AndAlso BDEXP.State <> ConnectionState.Open) Then
            Me.Hide()
            Exit Sub
        End If
        Timer2.Enabled = True
    End Sub
End Class
