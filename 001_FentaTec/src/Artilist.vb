''' <summary>
''' Article picker of the document screens. A double click or Enter hands the article's code to the
''' open document (remisiones, facturas, cotizaciones) and fills its article line.
''' </summary>
Public Class Artilist

    Private Sub Artilist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        combartlist()
    End Sub

    ''' <summary>
    ''' The designer checks RadioButton1 while the form is built; the list is read only once the form
    ''' is shown, so that artlist2 does not reach this form's default instance before it exists.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged, RadioButton1.CheckedChanged
        If Not Me.Visible Then
            Exit Sub
        End If
        artlist2()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex < 0 Then
            Exit Sub
        End If
        buscategoria4()
        artlistcat2()
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        eligearticulo()
    End Sub

    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            eligearticulo()
        End If
    End Sub

    ''' <summary>
    ''' The code is column 1 of the list (column 0 is the category).
    ''' </summary>
    Private Sub eligearticulo()
        If ListView1.FocusedItem Is Nothing Then
            Exit Sub
        End If
        Dim codigo As String = ListView1.FocusedItem.SubItems(1).Text
        If MainMenu.TextBox1.Text = "remisiones" Then
            remisionesalta.TextBox12.Text = codigo
            artfillrem()
        ElseIf MainMenu.TextBox1.Text = "facturas" Then
            facturasalta.TextBox12.Text = codigo
            artfillfact()
        ElseIf MainMenu.TextBox1.Text = "cotizaciones" Then
            cotizacionesalta.TextBox12.Text = codigo
            artfillCOT()
        End If
        Me.Hide()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub
End Class
