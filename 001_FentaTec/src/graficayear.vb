''' <summary>
''' Sales-versus-purchases chart of one year (MainMenu "Grafica Compras-Ventas"): calculacompraventa
''' fills t_graficas and t_graficas1 and starts Timer1, whose tick shows the chart.
''' </summary>
Public Class graficayear

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        calculacompraventa()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        ProgressBar1.Value = 0
        SETPRINTGRAFI()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()
    End Sub
End Class
