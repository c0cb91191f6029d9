''' <summary>
''' Units of measure, tax rates and regions. A selected row fills the ID and name boxes that the
''' edit and delete procedures of MODcatyReg read.
''' </summary>
Public Class CatyReg
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        medialta()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        mediedita()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        medidelete()
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        IMPUalta()
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        IMPUedita()
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        IMPUdelete()
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        REGIalta()
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        REGIedita()
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        REGIdelete()
    End Sub

    Private Sub ListView2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.Click
        If ListView2.SelectedItems.Count > 0 Then
            TextBox2.Text = ListView2.SelectedItems(0).SubItems(0).Text
            TextBox3.Text = ListView2.SelectedItems(0).SubItems(1).Text
        End If
    End Sub
    Private Sub ListView3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView3.Click
        If ListView3.SelectedItems.Count > 0 Then
            TextBox4.Text = ListView3.SelectedItems(0).SubItems(0).Text
            TextBox5.Text = ListView3.SelectedItems(0).SubItems(1).Text
        End If
    End Sub
    Private Sub ListView4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView4.Click
        If ListView4.SelectedItems.Count > 0 Then
            TextBox6.Text = ListView4.SelectedItems(0).SubItems(0).Text
            TextBox7.Text = ListView4.SelectedItems(0).SubItems(1).Text
        End If
    End Sub

    ''' <summary>
    ''' The radio buttons choose which kind of region REGIlist shows.
    ''' </summary>
    Private Sub RadioButtons_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged
        ' The designer checks RadioButton1 while the form is being made; the lists load once it is shown.
        If Me.Visible AndAlso CType(sender, RadioButton).Checked Then REGIlist()
    End Sub
End Class
