''' <summary>
''' A saved purchase order, opened by OCfill: print it, or cancel it through cancelacompraprov
''' with the two options below the lines.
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
End Class
