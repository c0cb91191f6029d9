Public Class cortez

    Private Sub cortez_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The sales are stored with Fechaventa as yyyy/MM/dd text, and the cut filters on that text.
        TextBox2.Text = Date.Today.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Day closing: IniciaCorteZ totals the day's sales of this register and prints POSCorteZ.mrt; the
    ''' sale screen was closed before this form opened, so the main menu comes back.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        IniciaCorteZ(TextBox2.Text, CheckBox1.Checked)
        Me.Dispose()
        MainMenu.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()
        MainMenu.Show()
    End Sub

End Class
