''' <summary>
''' New and edit form of a bank account. Label3 keeps the currency (0 pesos, 1 dollars, - none
''' chosen) and Label5 the ID being edited. Button1 (edit) lies over Button2 (new).
''' </summary>
Public Class bancosalta

    ''' <summary>
    ''' The list shows Moneda 1 as DOLLAR and any other value as PESOS.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.Text = "DOLLAR" Then
            Label3.Text = "1"
        ElseIf ComboBox1.Text = "PESOS" Then
            Label3.Text = "0"
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        banconewsave()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        bancoedit()
    End Sub
End Class
