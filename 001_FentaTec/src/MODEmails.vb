' Loads, edits and uses per-user SMTP settings stored in the t_user row for the current Usuario,
' and sends mail with System.Net.Mail. checadatosCORREO copies that row into the module fields,
' and fillAltacorreo copies the same row onto the UserAltaCorreo form. UpdateAltacorreo writes the
' form back to the row and into the fields. ENVIACOTIZAZION sends only from those fields, so one
' of the first two writers must run before it. TIPCON 1 selects the OleDb connection DBACC, and
' any other value selects the SqlClient connection BDEXP.
Imports System.Net.Mail
Module MODEmails
    ''' <summary>
    ''' Module-level Dim makes these private; each holds settings as text, and the port is parsed
    ''' only when sending. They stay Nothing until checadatosCORREO or UpdateAltacorreo assigns
    ''' them.
    ''' </summary>
    Dim SNDemail, SNDServSMTP, SNDPuertoSMTP, SNDPassSMTP As String
    ''' <summary>
    ''' Read elsewhere as flags; SNDEnvioSMTP is always "1" or "0" once set, while SNDSSL keeps the
    ''' raw column text from checadatosCORREO.
    ''' </summary>
    Public SNDEnvioSMTP, SNDSSL As String
    Public Sub checadatosCORREO()
        Dim aDataTable As New DataTable
        ' OleDb binds the ? placeholder by position, so the parameter name is ignored; SqlClient
        ' binds @Usuario by name.
        If TIPCON = 1 Then
            Dim aoleDbCommand As New OleDb.OleDbCommand
            Dim aoleDbDataAdapter As New OleDb.OleDbDataAdapter
            aoleDbCommand.CommandText = "SELECT Email,ServSMTP,PuertoSMTP,PassSMTP,EnvioSMTP,ConexionSSL from t_user where Usuario = ?"
            ' A Nothing Usuario is sent as an empty string, so the query matches only rows whose
            ' Usuario is empty.
            aoleDbCommand.Parameters.AddWithValue("@Usuario", If(Usuario, ""))
            aoleDbCommand.Connection = DBACC
            aoleDbDataAdapter = New OleDb.OleDbDataAdapter(aoleDbCommand)
            ' Fill opens a closed connection itself and returns it to its previous state
            ' afterwards.
            aoleDbDataAdapter.Fill(aDataTable)
        Else
            Dim asqlDbCommand As New SqlClient.SqlCommand
            Dim asqlDbDataAdapter As New SqlClient.SqlDataAdapter
            asqlDbCommand.CommandText = "SELECT Email,ServSMTP,PuertoSMTP,PassSMTP,EnvioSMTP,ConexionSSL from t_user where Usuario = @Usuario"
            asqlDbCommand.Parameters.AddWithValue("@Usuario", If(Usuario, ""))
            asqlDbCommand.Connection = BDEXP
            asqlDbDataAdapter = New SqlClient.SqlDataAdapter(asqlDbCommand)
            asqlDbDataAdapter.Fill(aDataTable)
        End If
        ' With no matching row the fields keep their earlier values; with several rows the last
        ' one wins.
        For Each aDataRow As DataRow In aDataTable.Rows
            SNDServSMTP = aDataRow.Item("ServSMTP").ToString
            SNDPuertoSMTP = aDataRow.Item("PuertoSMTP").ToString
            SNDemail = aDataRow.Item("Email").ToString
            SNDPassSMTP = aDataRow.Item("PassSMTP").ToString
            SNDSSL = aDataRow.Item("ConexionSSL").ToString
            ' Any value other than exactly "1", including a null column, becomes "0".
            If aDataRow.Item("EnvioSMTP").ToString = "1" Then
                SNDEnvioSMTP = "1"
            Else
                SNDEnvioSMTP = "0"
            End If
        Next
    End Sub
    ''' <summary>
    ''' Tests the unsaved values on UserAltaCorreo by sending from the TextBox3 address to itself,
    ''' authenticated with TextBox3 and TextBox4. Any exception, including a bad port, is shown and
    ''' skips the success message.
    ''' </summary>
    Public Sub SendCorreoPRUEBA()
        Try
            Dim mailHost As String = UserAltaCorreo.TextBox1.Text
            Dim Remitente As String = UserAltaCorreo.TextBox3.Text
            Dim Password As String = UserAltaCorreo.TextBox4.Text
            Dim mailReceiver As String = UserAltaCorreo.TextBox3.Text
            Dim mailBody As String = "Esto es un mensaje de prueba"
            Dim mailSubject As String = "MENSAJE DE PRUEBA EXITOSO!!"
            ' Int32.Parse turns "587" into 587; empty or non-numeric text throws and is caught
            ' below.
            Dim aMailPort As Int32 = Int32.Parse(UserAltaCorreo.TextBox2.Text)
            Dim mailMessage As New MailMessage
            mailMessage.From = New MailAddress(Remitente)
            mailMessage.Subject = mailSubject
            mailMessage.To.Add(mailReceiver)
            mailMessage.Body = mailBody
            Dim smtp As New SmtpClient
            smtp.Host = mailHost
            smtp.Port = aMailPort
            smtp.DeliveryMethod = SmtpDeliveryMethod.Network
            ' CheckBox2 is the box fillAltacorreo sets from ConexionSSL.
            If UserAltaCorreo.CheckBox2.Checked = True Then
                smtp.EnableSsl = True
            Else
                smtp.EnableSsl = False
            End If
            smtp.Credentials = New Net.NetworkCredential(Remitente, Password)
            smtp.Send(mailMessage)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        MsgBox("Se ha enviado el Email con exito, favor de verificarlo en su bandeja de entrada", MsgBoxStyle.Information)
    End Sub
    ''' <summary>
    ''' Takes host and port from UserAltaCorreo, fixed addresses and text, and the current Windows
    ''' user's default network credentials. The port is parsed before the Try, so a parse failure
    ''' reaches the caller.
    ''' </summary>
    Public Sub correoprueba2()
        Dim mailHost As String = UserAltaCorreo.TextBox1.Text
        Dim mailPort As Integer = Integer.Parse(UserAltaCorreo.TextBox2.Text)
        Dim myEmailAddress As String = "test@hotmail.com"
        Dim from As String = "test@hotmail.com"
        Dim subject As String = "Using the new SMTP client."
        Dim body As String = "Using this new feature, you can send an e-mail message from an application very easily."
        Dim myMessage As New MailMessage(from, myEmailAddress, subject, body)
        Dim smtp As New SmtpClient(mailHost, mailPort)
        smtp.Credentials = Net.CredentialCache.DefaultNetworkCredentials
        Try
            smtp.Send(myMessage)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the same query as checadatosCORREO and places the row on UserAltaCorreo: server in
    ''' TextBox1, port in TextBox2, address in TextBox3, password in TextBox4, EnvioSMTP in
    ''' CheckBox1, ConexionSSL in CheckBox2. With no row the form is left unchanged.
    ''' </summary>
    Public Sub fillAltacorreo()
        Dim aDataTable As New DataTable
        If TIPCON = 1 Then
            Dim aoleDbCommand As New OleDb.OleDbCommand
            Dim aoleDbDataAdapter As New OleDb.OleDbDataAdapter
            aoleDbCommand.CommandText = "SELECT Email,ServSMTP,PuertoSMTP,PassSMTP,EnvioSMTP,ConexionSSL from t_user where Usuario = ?"
            aoleDbCommand.Parameters.AddWithValue("@Usuario", If(Usuario, ""))
            aoleDbCommand.Connection = DBACC
            aoleDbDataAdapter = New OleDb.OleDbDataAdapter(aoleDbCommand)
            aoleDbDataAdapter.Fill(aDataTable)
        Else
            Dim asqlDbCommand As New SqlClient.SqlCommand
            Dim asqlDbDataAdapter As New SqlClient.SqlDataAdapter
            asqlDbCommand.CommandText = "SELECT Email,ServSMTP,PuertoSMTP,PassSMTP,EnvioSMTP,ConexionSSL from t_user where Usuario = @Usuario"
            asqlDbCommand.Parameters.AddWithValue("@Usuario", If(Usuario, ""))
            asqlDbCommand.Connection = BDEXP
            asqlDbDataAdapter = New SqlClient.SqlDataAdapter(asqlDbCommand)
            asqlDbDataAdapter.Fill(aDataTable)
        End If
        For Each aDataRow As DataRow In aDataTable.Rows
            UserAltaCorreo.TextBox1.Text = aDataRow.Item("ServSMTP").ToString
            UserAltaCorreo.TextBox2.Text = aDataRow.Item("PuertoSMTP").ToString
            UserAltaCorreo.TextBox3.Text = aDataRow.Item("Email").ToString
            UserAltaCorreo.TextBox4.Text = aDataRow.Item("PassSMTP").ToString
            If aDataRow.Item("EnvioSMTP").ToString = "1" Then
                UserAltaCorreo.CheckBox1.Checked = True
            Else
                UserAltaCorreo.CheckBox1.Checked = False
            End If
            ' Here ConexionSSL is reduced to a checkbox state, so only "1" shows as checked.
            If aDataRow.Item("ConexionSSL").ToString = "1" Then
                UserAltaCorreo.CheckBox2.Checked = True
            Else
                UserAltaCorreo.CheckBox2.Checked = False
            End If

        Next
    End Sub
    ''' <summary>
    ''' Reverses fillAltacorreo's mapping, writes the row, then mirrors the values into the module
    ''' fields so later sends use them without reloading. On failure the message is shown and the
    ''' form stays open; on success the form is disposed.
    ''' </summary>
    Public Sub UpdateAltacorreo()
        Dim email As String = UserAltaCorreo.TextBox3.Text
        Dim mailHost As String = UserAltaCorreo.TextBox1.Text
        Dim aMailPort As String = UserAltaCorreo.TextBox2.Text
        Dim Password As String = UserAltaCorreo.TextBox4.Text
        ' Both starting values are overwritten by the checkbox tests below.
        Dim VALENVIO As String = "1"
        Dim VALSSL As String = "1"
        If UserAltaCorreo.CheckBox1.Checked = True Then
            VALENVIO = "1"
        Else
            VALENVIO = "0"
        End If
        If UserAltaCorreo.CheckBox2.Checked = True Then
            VALSSL = "1"
        Else
            VALSSL = "0"
        End If
        Try
            If TIPCON = 1 Then
                Dim aoleDbCommand As New OleDb.OleDbCommand
                aoleDbCommand.Connection = DBACC
                ' OleDb binds by position, so the parameters must be added in placeholder order,
                ' ConexionSSL first and Usuario last; any reordering writes values into the wrong
                ' columns.
                aoleDbCommand.CommandText = "UPDATE t_user SET ConexionSSL = ?, Email = ?,ServSMTP = ?,PuertoSMTP = ?,PassSMTP = ?,EnvioSMTP = ? where Usuario = ?"
                aoleDbCommand.Parameters.AddWithValue("@ConexionSSL", VALSSL)
                aoleDbCommand.Parameters.AddWithValue("@Email", email)
                aoleDbCommand.Parameters.AddWithValue("@ServSMTP", mailHost)
                ' The port is saved as text without checking; a non-numeric value is stored and
                ' only fails when ENVIACOTIZAZION parses it.
                aoleDbCommand.Parameters.AddWithValue("@PuertoSMTP", aMailPort)
                aoleDbCommand.Parameters.AddWithValue("@PassSMTP", Password)
                aoleDbCommand.Parameters.AddWithValue("@EnvioSMTP", VALENVIO)
                aoleDbCommand.Parameters.AddWithValue("@Usuario", If(Usuario, ""))
                ' Unlike Fill, ExecuteNonQuery does not open the connection, so it must already be
                ' open or the exception goes to the Catch. Zero matching rows raises no error.
                aoleDbCommand.ExecuteNonQuery()
            Else
                Dim asqlDbCommand As New SqlClient.SqlCommand
                asqlDbCommand.Connection = BDEXP
                asqlDbCommand.CommandText = "UPDATE t_user SET ConexionSSL = @ConexionSSL, Email = @Email,ServSMTP = @ServSMTP,PuertoSMTP = @PuertoSMTP,PassSMTP = @PassSMTP,EnvioSMTP = @EnvioSMTP where Usuario = @Usuario"
                asqlDbCommand.Parameters.AddWithValue("@ConexionSSL", VALSSL)
                asqlDbCommand.Parameters.AddWithValue("@Email", email)
                asqlDbCommand.Parameters.AddWithValue("@ServSMTP", mailHost)
                asqlDbCommand.Parameters.AddWithValue("@PuertoSMTP", aMailPort)
                asqlDbCommand.Parameters.AddWithValue("@PassSMTP", Password)
                asqlDbCommand.Parameters.AddWithValue("@EnvioSMTP", VALENVIO)
                asqlDbCommand.Parameters.AddWithValue("@Usuario", If(Usuario, ""))
                asqlDbCommand.ExecuteNonQuery()
            End If
            ' These assignments run only after the write returned, so the fields never hold values
            ' that failed to save.
            SNDemail = UserAltaCorreo.TextBox3.Text
            SNDServSMTP = UserAltaCorreo.TextBox1.Text
            SNDPuertoSMTP = UserAltaCorreo.TextBox2.Text
            SNDPassSMTP = UserAltaCorreo.TextBox4.Text
            SNDSSL = VALSSL
            If UserAltaCorreo.CheckBox1.Checked = True Then
                SNDEnvioSMTP = "1"
            Else
                SNDEnvioSMTP = "0"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' The form is disposed only on the success path.
        UserAltaCorreo.Dispose()
        MsgBox("Registro guardado correctamente", MsgBoxStyle.Information)
    End Sub
    ''' <summary>
    ''' Emails the quotation PDF to COTEnvia.TextBox1, with subject TextBox2 and body TextBox3,
    ''' using the module's sender settings. Panel1 is shown during the work; each failing step hides
    ''' it, shows the error and returns, while success disposes COTEnvia.
    ''' </summary>
    Public Sub ENVIACOTIZAZION()
        COTEnvia.Panel1.Visible = True
        ' Refresh paints the panel before the blocking work on the UI thread starts.
        COTEnvia.Refresh()
        Dim mailHost As String = SNDServSMTP
        Dim Remitente As String = SNDemail
        Dim Password As String = SNDPassSMTP
        Dim mailReceiver As String = COTEnvia.TextBox1.Text
        Dim mailBody As String = COTEnvia.TextBox3.Text
        Dim mailSubject As String = COTEnvia.TextBox2.Text
        ' A stored port that is not numeric, or a missing sender, is shown here and hides the
        ' panel before anything is sent.
        Dim aMailPort As Int32
        Dim mailMessage As New MailMessage
        Try
            aMailPort = Int32.Parse(SNDPuertoSMTP)
            mailMessage.From = New MailAddress(Remitente)
        Catch ex As Exception
            COTEnvia.Panel1.Visible = False
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        mailMessage.Subject = mailSubject
        mailMessage.To.Add(mailReceiver)
        mailMessage.Body = mailBody
        Dim smtp As New SmtpClient
        smtp.Host = mailHost
        smtp.Port = aMailPort
        ' Only the exact text "1" enables SSL.
        If SNDSSL = "1" Then
            smtp.EnableSsl = True
        Else
            smtp.EnableSsl = False
        End If
        smtp.Credentials = New Net.NetworkCredential(Remitente, Password)
        Try
            Dim attachment As System.Net.Mail.Attachment
            ' The file must exist under the Reportes folder beside the executable; a missing or
            ' locked file throws here and stops the send.
            attachment = New System.Net.Mail.Attachment(Application.StartupPath & "\Reportes\Cotizacion.pdf")
            mailMessage.Attachments.Add(attachment)
        Catch ex As Exception
            COTEnvia.Panel1.Visible = False
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        ' The Finally runs even when the Catch exits, so the PDF handle is released on failure as
        ' well as success.
        Try
            smtp.Send(mailMessage)
        Catch ex As Exception
            COTEnvia.Panel1.Visible = False
            MsgBox(ex.Message)
            Exit Sub
        Finally
            ' Mono's MailMessage.Dispose leaves the attached file open, so the attachments are
            ' disposed first.
            mailMessage.Attachments.Dispose()
            mailMessage.Dispose()
        End Try
        ' Closing COTEnvia happens only after Send returned without error.
        COTEnvia.Dispose()
        MsgBox("Se ha enviado el Email con exito.", MsgBoxStyle.Information)
    End Sub
    ''' <summary>
    ''' Sends a fixed message to a fixed recipient through a fixed host and credentials; no port is
    ''' set, so SmtpClient's default port is used.
    ''' </summary>
    Public Sub enviarcorreo()
        Dim mail As New MailMessage()
        ' Indicamos que el cuerpo del mensaje no tendrá formato HTML.
        mail.IsBodyHtml = False
        ' Indicamos el receptor del mensaje (Puede ser configurado para que se
        ' agregue dinámicamente).
        mail.[To].Add("usuario@hotmail.com")
        ' Indicamos el Asunto del mensaje.
        mail.Subject = "Mensaje de prueba desde aplicación windows [solovb.net]"
        ' Indicamos el cuerpo del texto del mensaje.
        mail.Body = "BODY DEL MENSAJE :D"
        ' Configuramos la prioridad del Mensaje como Normal
        mail.Priority = Net.Mail.MailPriority.Normal
        ' Creamos una instancia del objeto SMTPCliente
        Dim smtp As New SmtpClient()
        ' Asignamos servidor Smtp que vamos a utilizar 
        smtp.Host = "smtp.solovb.net"
        ' Configuramos las credenciales de la cuenta con el servidor
        smtp.Credentials = New Net.NetworkCredential("test@hotmail.com", "test")
        Try
            ' Enviamos el mensaje
            smtp.Send(mail)
            ' Reached only when Send returns; any exception goes to the message box instead.
            MsgBox("Mensaje enviado.", MsgBoxStyle.OkOnly, "solovb.net")
        Catch ex As Exception
            ' Mostramos el error en caso de problemas
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sends mail built from the SendCorreo form with SSL always on, authenticating with the sender
    ''' address from TextBox3 and the password from TextBox4. The Finally disposes the message and
    ''' attachments on every path, and the success message follows only when no exception occurred.
    ''' </summary>
    Public Sub SendCorreo1()
        Dim aMailMessage As New MailMessage
        Try
            Dim aMailHost As String = SendCorreo.TextBox1.Text
            Dim aMailFrom As String = SendCorreo.TextBox3.Text
            Dim aPassword As String = SendCorreo.TextBox4.Text
            Dim aMailTo As String = SendCorreo.TextBox5.Text
            Dim aMailBody As String = SendCorreo.TextBox6.Text
            Dim aMailSubject As String = SendCorreo.TextBox7.Text
            ' A non-numeric port throws before any message content is set and is reported by the
            ' Catch.
            Dim aMailPort As Int32 = Int32.Parse(SendCorreo.TextBox2.Text)
            aMailMessage.From = New MailAddress(aMailFrom)
            aMailMessage.Subject = aMailSubject
            aMailMessage.To.Add(aMailTo)
            aMailMessage.Body = aMailBody
            Dim aSmtp As New SmtpClient
            aSmtp.Host = aMailHost
            aSmtp.Port = aMailPort
            aSmtp.EnableSsl = True
            aSmtp.Credentials = New Net.NetworkCredential(aMailFrom, aPassword)
            ' An empty TextBox8 means no attachment; any other text must be a readable file path
            ' or the Attachment constructor throws.
            If SendCorreo.TextBox8.Text <> "" Then
                Dim attachment As System.Net.Mail.Attachment
                attachment = New System.Net.Mail.Attachment(SendCorreo.TextBox8.Text)
                aMailMessage.Attachments.Add(attachment)
            End If
            aSmtp.Send(aMailMessage)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            ' Disposing an empty attachment collection does nothing, so this is needed only when
            ' TextBox8 supplied a file.
            aMailMessage.Attachments.Dispose()
            aMailMessage.Dispose()
        End Try
        MsgBox("Correo enviado con exito!!", MsgBoxStyle.Information)
    End Sub
End Module
