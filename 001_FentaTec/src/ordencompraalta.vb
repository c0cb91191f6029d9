''' <summary>
''' A new purchase order (newOCalta): supplier, lines by article code and its save (saveOCnew). Or
''' a saved one, opened by OCfill: print it, receive its goods (recibeOC), or cancel it through
''' cancelacompraprov with the two options below the lines.
''' </summary>
Public Class ordencompraalta

    Private Sub ordencompraalta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim titulos() As String = {"Codigo", "Descripcion", "Cantidad", "Precio", "Subtotal", "IVA", "Neto"}
        Dim anchos() As Integer = {110, 300, 80, 90, 100, 70, 100}
        ListView1.Columns.Clear()
        For i As Integer = 0 To titulos.Length - 1
            ListView1.Columns.Add(titulos(i), anchos(i))
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        cancelacompraprov()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SETPRINTOC()
    End Sub

    ''' <summary>
    ''' Only a supplier picked from the list is loaded, as in gastosalta.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex >= 0 Then fillprovOC()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        addprodOC()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        saveOCnew()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        recibeOC()
    End Sub
End Class
