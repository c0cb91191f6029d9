''' <summary>
''' Commission report (MainMenu "Comisionistas"): commission and sales of each agent, or of the one
''' whose ID is in ComboBox1, for the dates.
''' </summary>
Public Class ComiREP

    ''' <summary>
    ''' The combo lists the agents' IDs, the value calculacomi reads; the list below shows their
    ''' names.
    ''' </summary>
    Private Sub ComiREP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fechaactual()
        DateTimePicker1.Value = FechaINImes
        DateTimePicker2.Text = FechaFINmes
        FillComboComisionistas(ComboBox1)
        ComboBox1.DisplayMember = "IDCOM"
        ComboBox1.SelectedIndex = -1
        Buscar()
    End Sub

    Private Sub Buscar()
        comilistREP(ComboBox1.Text = "", Val(ComboBox1.Text), DateTimePicker2.Text, DateTimePicker1.Text)
        showcomiREP()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Buscar()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            ComboBox1.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SETreportComisionistas(RealizarTablaComisiones(ComboBox1.Text = "", Val(ComboBox1.Text), DateTimePicker2.Text, DateTimePicker1.Text), DateTimePicker1.Value, DateTimePicker2.Value)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        calculacomi()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Dispose()
    End Sub
End Class
