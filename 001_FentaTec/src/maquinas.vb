''' <summary>
''' Registration of this terminal, shown by asignmaquina when t_maquinas has no row for it.
''' </summary>
Public Class maquinas
    Private Sub maquinas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        combosucmaquinas()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        bussuc1()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        savemaquina()
    End Sub

    Private Sub maquinas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A close by the user is cancelled and sistemaoff is queued with BeginInvoke, so it runs
        ' after FormClosing returns rather than inside the handler. Closes for any other reason go
        ' through unchanged, as in inicio.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.BeginInvoke(New MethodInvoker(AddressOf sistemaoff))
        End If
    End Sub
End Class
