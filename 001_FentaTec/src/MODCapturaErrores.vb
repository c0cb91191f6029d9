' Takes a screenshot of the primary screen, saves it as IMGErr.jpg beside the executable and shows
' it on the EnvioError form together with the error text. It can then email that text, the shop
' details and the screenshot to support over SMTP. capturadorcall is the entry point: it clears
' the error text, captures the screen and opens the form. enviamailerror is called later and uses
' both the saved file and the text box contents. All captures share one module-level bitmap.
Imports System
Imports System.Net
Imports System.Net.Mail

Module MODCapturaErrores
    ''' <summary>
    ''' Error text that capturapantalla adds to the form's text box, on a new line when the box
    ''' already holds text.
    ''' </summary>
    Public ERRCAP As String = ""
    Private FSize As Size = Screen.PrimaryScreen.Bounds.Size
    ''' <summary>
    ''' Sized once from the primary screen when the module loads, and every capture draws over this
    ''' same bitmap, so a later resolution change is not reflected.
    ''' </summary>
    Private Bm As New Bitmap(FSize.Width, FSize.Height)
    Private Gf As Graphics
    Private ScreenCap As Image

    Public Sub capturapantalla()
        Gf = Graphics.FromImage(Bm)
        Gf.CopyFromScreen(0, 0, 0, 0, FSize)
        ScreenCap = Bm
        Dim rutaimg As String = Application.StartupPath + "\" + "IMGErr.jpg"
        ' The image is written and read through managed streams: libgdiplus (Mono) would take the
        ' "\" of the path as part of the file name.
        Using archivoimg As New IO.FileStream(rutaimg, IO.FileMode.Create)
            ScreenCap.Save(archivoimg, Imaging.ImageFormat.Jpeg)
        End Using
        ' Reading the bytes into a MemoryStream keeps IMGErr.jpg from staying open, so the next
        ' capture can overwrite it and the email can attach it.
        EnvioError.PictureBox1.BackgroundImage = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(rutaimg)))
        If EnvioError.TextBox1.Text = "" Then
            EnvioError.TextBox1.Text = ERRCAP
        Else
            EnvioError.TextBox1.Text = EnvioError.TextBox1.Text & vbNewLine & ERRCAP
        End If
        ' The send button is enabled only when trial is the string "1".
        If trial = "1" Then
            EnvioError.Button1.Enabled = True
        Else : EnvioError.Button1.Enabled = False
        End If

    End Sub

    Sub enviamailerror()
        EnvioError.Panel1.Visible = True
        ' The panel is shown and the form repainted before the blocking Send, so the panel appears
        ' while the message goes out.
        monestatus()
        EnvioError.Refresh()
        Dim email As MailMessage = New MailMessage
        Try
            Dim smtp As String = "mail.errores.example"
            Dim usuario_smtp As String = "sender@errores.example"
            Dim password As String = ""
            ' FentaTec.exe.config (appSettings) can name another server and account; the values above
            ' stay the defaults. The account's password is kept only there, not in the program.
            smtp = If(System.Configuration.ConfigurationManager.AppSettings("ErroresSMTP"), smtp)
            usuario_smtp = If(System.Configuration.ConfigurationManager.AppSettings("ErroresUsuario"), usuario_smtp)
            password = If(System.Configuration.ConfigurationManager.AppSettings("ErroresPassword"), password)

            Dim tomail As String = "info@soporte.example"
            Dim tomailcopy As String = "copia@soporte.example"
            Dim asunto As String
            Dim msg As String = EnvioError.TextBox1.Text
            asunto = "Error FentaTec V." & VERSIONSYS & " Fecha: " & DateTime.Now
            '/////////////// CUERPO INFO DE ERROR
            Dim strerr As String
            Dim puerto As Integer
            puerto = 587
            ' Without ErroresPuerto the port stays 587; non-numeric text makes CInt throw, and the
            ' outer Catch shows it.
            puerto = CInt(If(System.Configuration.ConfigurationManager.AppSettings("ErroresPuerto"), puerto))
            strerr = ""
            strerr = strerr & vbNewLine & "Cajero: " & UsuarioName
            strerr = strerr & vbNewLine & "Empresa: " & tnombre
            strerr = strerr & vbNewLine & "Direccion: " & tdireccion
            strerr = strerr & vbNewLine & "Colonia: " & tcolonia
            strerr = strerr & vbNewLine & "Ciudad: " & tciudad
            strerr = strerr & vbNewLine & "Estado: " & testado
            strerr = strerr & vbNewLine & "Telefono: " & ttelefono
            msg = msg & vbNewLine & strerr
            email.From = New MailAddress(usuario_smtp)
            email.Subject = asunto
            email.To.Add(tomail)
            email.To.Add(tomailcopy)
            email.Body = msg
            Dim clientesmtp As New SmtpClient
            clientesmtp.Host = smtp
            clientesmtp.Port = puerto
            clientesmtp.EnableSsl = True
            ' SSL stays on unless ErroresSSL is set to anything but "1", so "0" turns it off.
            clientesmtp.EnableSsl = (If(System.Configuration.ConfigurationManager.AppSettings("ErroresSSL"), "1") = "1")
            clientesmtp.Credentials = New System.Net.NetworkCredential(usuario_smtp, password)
            Try
                ' If the screenshot file cannot be opened, the error is shown and sending stops;
                ' the Finally block still runs on Exit Sub.
                Dim archivo As Attachment = New Attachment(Application.StartupPath + "\" + "IMGErr.jpg")
                email.Attachments.Add(archivo)
            Catch ex As Exception
                EnvioError.Panel1.Visible = False
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                Exit Sub
            End Try
            clientesmtp.Send(email)
        Catch ex As Exception
            EnvioError.Panel1.Visible = False
            MsgBox(ex.Message)
            Exit Sub
        Finally
            ' The attached screenshot is let go, so the next capture can write IMGErr.jpg again.
            email.Attachments.Dispose()
            email.Dispose()
        End Try
        ' The form is disposed only after a successful send; after any failure it stays open so
        ' the user can try again.
        EnvioError.Dispose()
        MsgBox("Se ha enviado el reporte correctamente", MsgBoxStyle.Information)
    End Sub

    Public Sub capturadorcall()
        ' Emptied first, so capturapantalla adds no text left over from an earlier call.
        ERRCAP = ""
        capturapantalla()
        EnvioError.Show()
    End Sub

End Module
