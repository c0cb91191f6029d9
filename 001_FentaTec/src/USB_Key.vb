''' <summary>
''' First screen of the program: it reads the key list of DB.mdb and looks for the USB key. Timer1
''' then hands on to dupsystem, which shows KEY.
''' </summary>
Public Class USB_Key
    Private Sub USB_Key_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        inired_USB_KEY()
        ' inired_USB_KEY has already shown why the start ends.
        If USB_key_close = 1 Then Exit Sub
        buscallave()
    End Sub

    ''' <summary>
    ''' Called by UpdateFirmware after it replaced the key list: the scan runs again.
    ''' </summary>
    Public Sub cargaAgain()
        Timer1.Enabled = False
        PRUEBAOLLAVE = 0
        buscallave()
    End Sub

    Private Sub buscallave()
        ' Where the device query cannot run (no WMI, as under Mono) no key is found, and the start
        ' goes on into the evaluation like a scan without a match.
        Try
            USBSERIAL()
        Catch ex As Exception
            PRUEBAOLLAVE = 0
            Timer1.Enabled = True
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        ' This form stays the application's main form, hidden, until sistemaoff ends the program.
        Me.Hide()
        dupsystem()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Timer1.Enabled = False
        UpdateFirmware()
        ' UpdateFirmware returns without a new scan when the server or the update fails.
        If Not Timer1.Enabled Then Timer1.Enabled = True
    End Sub
End Class
