''' <summary>
''' Purchase reports (MainMenu "Compras"): orders and expenses of this register for the dates, or
''' those of one supplier.
''' </summary>
Public Class REPcompras

    ''' <summary>
    ''' The range opens on the current month, as the other date lists of the menu do.
    ''' </summary>
    Private Sub REPcompras_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fechaactual()
        DateTimePicker1.Value = FechaINImes
        DateTimePicker2.Text = FechaFINmes
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        provsrepsearch()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SETreportOCDETALLE()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SETreportOCPROVDETALLE()
    End Sub
End Class
