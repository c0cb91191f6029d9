''' <summary>
''' The issuer's e-invoicing settings, the single CFIDCONFI row: loaded by fillconfig and saved by
''' UpdateConfig, which checks the required fields and the certificate file names.
''' </summary>
Public Class ConfiguracionesCFID

    Private Sub ConfiguracionesCFID_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim datos As New CLASS_DATOS
        datos.fillconfig()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        TextBox4.Enabled = CheckBox2.Checked
    End Sub

    Private Sub buscaarchivo(ByVal caja As TextBox, ByVal filtro As String)
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = filtro
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then caja.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        buscaarchivo(TextBox5, "Certificado (*.cer)|*.cer")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        buscaarchivo(TextBox6, "Llave (*.key)|*.key")
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        buscaarchivo(txt_pathPFX, "Archivo PFX (*.pfx)|*.pfx")
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then TextBox19.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim datos As New CLASS_DATOS
        datos.UpdateConfig()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()
    End Sub
End Class
