''' <summary>
''' List of purchase orders and expenses (MainMenu "OC. & Gastos"). The toolbar's New shows
''' GroupBox2 and its Edit opens the row held in TextBox1: GAfill when TextBox2 reads N/A (an
''' expense), OCfill otherwise.
''' </summary>
Public Class ordencompra

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OClist()
    End Sub

    ''' <summary>
    ''' TextBox1 and TextBox2 are hidden and hold the ID and the last column of the chosen row.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            TextBox1.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
            TextBox2.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(8).Text
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A new expense (Button2) or purchase order (Button4): its lines are kept under the next order
    ''' number until saveGAnew or saveOCnew stores it, and lines left on this register by an unsaved
    ''' one are dropped first.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click, Button4.Click
        deleteidsreg()
        newOCload()
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = False
        GroupBox2.Visible = False
        GroupBox1.Enabled = True
        ListView1.Enabled = True
        Me.Hide()
        If sender Is Button4 Then
            newOCalta()
            Exit Sub
        End If
        combocliGA()
        GAestruclista()
        gastosalta.TextBox19.Text = OCdid
        gastosalta.MdiParent = MainMenu
        gastosalta.StartPosition = "0,0"
        gastosalta.Left = 0
        gastosalta.Top = 0
        gastosalta.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        GroupBox2.Visible = False
        GroupBox1.Enabled = True
        ListView1.Enabled = True
    End Sub
End Class
