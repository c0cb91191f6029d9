''' <summary>
''' Cheques issued to suppliers (MainMenu "Cheques"): list by date, payee and state, mark checked
''' ones as cashed, reprint a voucher, read or write its comment, export or print the list.
''' </summary>
Public Class Fcheques

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CHlist()
    End Sub

    ''' <summary>
    ''' TextBox1 is hidden and holds the voucher number (first column) of the chosen row.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            TextBox1.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        makecobrado()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        reimprimirpoliza()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        leecomentarioCH()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        expCHEQUES()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        RepComprasLista()
    End Sub
End Class
