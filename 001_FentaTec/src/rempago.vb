''' <summary>
''' Payment of a new delivery note. remisionesalta.Button3 puts the amount due in Label14 and the
''' note's VAT choice in CheckBox1, and disables the main menu. Each payment button runs its
''' finalizer, which stores the note, prints it and closes both forms.
''' </summary>
Public Class rempago

    ''' <summary>
    ''' Cash and card amounts update the amount received, the change and the payment method.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox4.TextChanged
        pagefcredrem()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cash, card, or both.
        pagoremfinal1()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Charged to the customer's credit.
        pagoremfinal2()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        pagoremfinal3()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        pagoremfinal4()
    End Sub

    ''' <summary>
    ''' The finalizers read a disabled Button25 as a credit card and an enabled one as a debit card.
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        Button25.Enabled = False
        Button26.Enabled = True
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        Button26.Enabled = False
        Button25.Enabled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MainMenu.Enabled = True
        Me.Dispose()
    End Sub
End Class
