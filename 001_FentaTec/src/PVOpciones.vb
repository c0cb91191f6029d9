''' <summary>
''' Offers two groups of fixed-value buttons: one writes 0, 1, 2, 3, 4, 5, 10, 15, 20 or 25 into
''' ComboBox2 and then calls desglobal(), the other writes the same values into ComboBox3 and then
''' calls desprod(). Each of these handlers then releases the form and re-enables the PuntoVenta
''' form and its TimerCOD, so control returns there. Button16 and Button19 run desglobal() or
''' desprod() on whatever the combo box already holds. Button17 and Button18 only close the form
''' without calling either.
''' </summary>
Public Class PVOpciones
    ''' <summary>
    ''' The ComboBox2 text is written before desglobal() runs, so anything that call reads from
    ''' ComboBox2 sees the chosen value. Button73 through Button64 all follow this pattern, with the
    ''' value rising as the button number falls: Button73 gives 0, Button67 gives 10 and Button64
    ''' gives 25.
    ''' </summary>
    Private Sub Button73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button73.Click
        ComboBox2.Text = "0"
        desglobal()
        ' Statements after Me.Dispose() still execute, because disposing the form does not end the
        ' running handler. The following lines touch only PuntoVenta, reached through its default
        ' form instance, not this form's controls.
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button72.Click
        ComboBox2.Text = "1"
        desglobal()
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button71.Click
        ComboBox2.Text = "2"
        desglobal()
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button70.Click
        ComboBox2.Text = "3"
        desglobal()
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button69.Click
        ComboBox2.Text = "4"
        desglobal()
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button68.Click
        ComboBox2.Text = "5"
        desglobal()
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button67.Click
        ComboBox2.Text = "10"
        desglobal()
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button66.Click
        ComboBox2.Text = "15"
        desglobal()
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button65.Click
        ComboBox2.Text = "20"
        desglobal()
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button64.Click
        ComboBox2.Text = "25"
        desglobal()
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    ''' <summary>
    ''' Calls desglobal() without touching ComboBox2, so it works with whatever value is already in
    ''' that box, whether typed in or left from an earlier choice.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        desglobal()
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    ''' <summary>
    ''' Closes the form without calling desglobal(), yet still hands control back to PuntoVenta the
    ''' same way as the value buttons.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Me.Close()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    ''' <summary>
    ''' Button54 through Button63 mirror the ComboBox2 group for ComboBox3 and desprod(). Here the
    ''' value rises along with the button number: Button54 gives 0, Button60 gives 10 and Button63
    ''' gives 25.
    ''' </summary>
    Private Sub Button54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button54.Click
        ComboBox3.Text = "0"
        desprod()
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button55.Click
        ComboBox3.Text = "1"
        desprod()
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button56.Click
        ComboBox3.Text = "2"
        desprod()
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button57.Click
        ComboBox3.Text = "3"
        desprod()
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button58.Click
        ComboBox3.Text = "4"
        desprod()
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button59.Click
        ComboBox3.Text = "5"
        desprod()
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button60.Click
        ComboBox3.Text = "10"
        desprod()
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button61.Click
        ComboBox3.Text = "15"
        desprod()
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button62.Click
        ComboBox3.Text = "20"
        desprod()
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button63.Click
        ComboBox3.Text = "25"
        desprod()
        ' Uses Me.Close() where the other buttons in this group use Me.Dispose(); the PuntoVenta
        ' lines below run in either case.
        Me.Close()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' Like Button16 does for ComboBox2, this applies desprod() to whatever value ComboBox3
        ' already holds.
        desprod()
        Me.Close()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        ' Closes the form without calling desprod(), then returns control to PuntoVenta like the
        ' other handlers.
        Me.Close()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    ''' <summary>
    ''' The Load handler does nothing, so no value is preset in code before the buttons are used.
    ''' </summary>
    Private Sub PVOpciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
