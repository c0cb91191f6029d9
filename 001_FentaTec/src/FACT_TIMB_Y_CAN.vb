' A window that lists invoices for one checked list option and acts on the invoice in the selected
' row. The five list options are stamped, cancelled, stamped with error, cancelled with error and
' console. LlenarGrid is the single loader. The filter button and every option click call it, and
' each action that changes an invoice's state calls it again to refresh the grid. Every row action
' takes the invoice folio from cell 0 of the current row. The context menu's items depend on which
' list is shown, and the report button works from the two date pickers alone, whatever list is
' checked.
Imports Microsoft.Office.Interop
Public Class FACT_TIMB_Y_CAN
    ''' <summary>
    ''' Reloads the grid for the checked option, using the current values of the two date pickers.
    ''' </summary>
    Private Sub btn_filtrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_filtrar.Click
        'Hacer la consulta en SQL
        LlenarGrid()
    End Sub

    ''' <summary>
    ''' Loads the grid for whichever list option is checked. Any exception shows its message and
    ''' returns False, and the grid keeps whatever it showed before. If no option is checked, nothing is
    ''' loaded and it still returns True.
    ''' </summary>
    Private Function LlenarGrid() As Boolean
        Dim classD As New CLASS_DATOS
        Dim classG As New CLASS_GRID
        Try

            If Me.rb_Timbradas.Checked = True Then
                'Timbradas
                lbl_Error.Visible = False
                ' The pickers' displayed text, not their Value, is passed as the date range, so
                ' the text format the pickers are set to is what the data call receives.
                dgv_facturas.DataSource = classD.ObtenerFacturas_TIMBRADAS(DateTimePicker1.Text, DateTimePicker2.Text)
                ' Formatting runs only after the new DataSource is set, so it acts on the freshly
                ' bound columns.
                classG.FORMATO_FACTURA_CFDI_NOSEL(dgv_facturas)

            ElseIf Me.rb_Canceladas.Checked = True Then
                'Canceladas
                lbl_Error.Visible = False
                dgv_facturas.DataSource = classD.ObtenerFacturas_CANCELADAS(DateTimePicker1.Text, DateTimePicker2.Text)
                classG.FORMATO_FACTURA_CFDI_NOSEL(dgv_facturas)

            ElseIf Me.rb_TimbradasError.Checked = True Then
                'Timbradas con error
                lbl_Error.Visible = True
                ' The error label is shown for both error lists and for the console list, and
                ' hidden for the two plain lists.
                dgv_facturas.DataSource = classD.ObtenerFacturas_Timbradas_Error(DateTimePicker1.Text, DateTimePicker2.Text)
                classG.FORMATO_FACTURA_CFDI_NOSEL(dgv_facturas)

            ElseIf Me.rb_canceladasError.Checked = True Then
                'Canceladas error
                lbl_Error.Visible = True
                dgv_facturas.DataSource = classD.ObtenerFacturas_CANCELADAS_Error(DateTimePicker1.Text, DateTimePicker2.Text)
                classG.FORMATO_FACTURA_CFDI_NOSEL(dgv_facturas)
            ElseIf Me.rb_consola.Checked = True Then
                'Facturas en consola
                lbl_Error.Visible = True
                ' The console list ignores the date range and uses its own formatter, since its
                ' columns differ from the other four lists.
                dgv_facturas.DataSource = classD.ObtenerFacturas_CONSOLA()
                classG.FORMATO_FACTURA_CFDI_NOSEL_CONSOLA(dgv_facturas)

            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

    End Function

    Private Sub rb_Canceladas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_Canceladas.Click

        ' These option handlers use Click, so only a user's click reloads the grid; setting
        ' Checked in code does not.
        LlenarGrid()
    End Sub

    Private Sub rb_Timbradas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_Timbradas.Click
        LlenarGrid()
    End Sub

    Private Sub btn_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Salir.Click
        ' Disposing the form closes it and releases its controls.
        Me.Dispose()
    End Sub

    Private Sub btn_PDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PDF.Click
        ' Only the stamped list produces a PDF. With any other option checked, the button silently
        ' does nothing.
        If Me.rb_Timbradas.Checked = True Then
            Dim classD As New CLASS_DATOS
            Try
                ' An empty folio stops with a prompt. If there is no current row, or cell 0 holds
                ' Nothing, ToString throws and the catch shows the exception text instead.
                If Me.dgv_facturas.CurrentRow.Cells(0).Value.ToString = "" Then
                    MsgBox("Selecciona un Registro", MsgBoxStyle.Exclamation)
                    Return
                End If

                ' The report is built from the folio alone, so cell 0 must hold the invoice folio
                ' in the stamped list's column layout.
                CargarFactELECTRONICA_REPORTE(Me.dgv_facturas.CurrentRow.Cells(0).Value.ToString)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub btn_XML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_XML.Click
        ' Only the stamped list saves XML. Errors here show their message.
        If Me.rb_Timbradas.Checked = True Then
            Dim classD As New CLASS_DATOS
            Try
                If Me.dgv_facturas.CurrentRow.Cells(0).Value.ToString = "" Then
                    MsgBox("Selecciona un Registro", MsgBoxStyle.Exclamation)
                    Return
                End If
                classD.MAKEXMLCFID(Me.dgv_facturas.CurrentRow.Cells(0).Value.ToString)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub VolverAEnviarAConsolaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VolverAEnviarAConsolaToolStripMenuItem.Click
        Try

            ' Any failure here lands in the catch; with no current row it shows the
            ' select-a-row message.
            Dim FolioFact As String = Me.dgv_facturas.CurrentRow.Cells(0).Value.trim

            ' Column 9 is read before the folio check, so even a row with an empty folio must have
            ' a status cell that can be trimmed.
            Dim ESTATUS_Facturas As String = Me.dgv_facturas.CurrentRow.Cells(9).Value.trim

            If FolioFact = "" Then
                MsgBox("Selecciona un registro primero", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim CLASSd As New CLASS_DATOS

            ' The status text is compared as a number, so a non-numeric value throws into the
            ' catch. Status 3 is moved to 1 and status 6 is moved to 4. Any other status does
            ' nothing and shows no message.
            If ESTATUS_Facturas = 3 Then
                ' Pressing Cancel in the confirmation leaves the invoice untouched and shows
                ' nothing.
                If MsgBox("¿Estas seguro de enviar nuevamente la factura: " & FolioFact & " a Timbrar?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    If CLASSd.MoverEstatusFacturaCFDI(FolioFact, 1) = True Then
                        MsgBox("Enviado Nuevamente a Timbrar", MsgBoxStyle.Information)
                        ' The grid is reloaded only after a successful move, so a failed move
                        ' leaves the current list and selection as they were.
                        LlenarGrid()
                    Else

                        MsgBox("No se ha podido enviar para su timbrado.", MsgBoxStyle.Information)
                    End If
                End If

            ElseIf ESTATUS_Facturas = 6 Then
                If MsgBox("¿Estas seguro de enviar nuevamente la factura: " & FolioFact & " a Cancelar?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    If CLASSd.MoverEstatusFacturaCFDI(FolioFact, EstatusCFID.CANCELADAS) = True Then
                        MsgBox("Enviado Nuevamente a Cancelar", MsgBoxStyle.Information)
                        LlenarGrid()
                    Else

                        MsgBox("No se ha podido enviar para su cancelacion.", MsgBoxStyle.Information)
                    End If
                End If
            End If
        Catch ex As Exception
            ' The catch reuses the select-a-row prompt when the cause was a missing current row.
            ' Any other failure shows the exception's own message.
            If Me.dgv_facturas.CurrentRow Is Nothing Then
                MsgBox("Selecciona un registro primero", MsgBoxStyle.Exclamation)
            Else
                MsgBox(ex.Message)
            End If
        End Try
    End Sub

    Private Sub rb_TimbradasError_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_TimbradasError.Click
        LlenarGrid()
    End Sub

    Private Sub rb_canceladasError_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_canceladasError.Click
        LlenarGrid()
    End Sub

    ''' <summary>
    ''' This runs each time the grid's context menu is about to open, so the visible item always
    ''' follows the checked option at that moment.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        If Me.rb_Timbradas.Checked = True Then
            ' Cancelling the opening keeps the menu from appearing at all for the stamped and
            ' cancelled lists.
            e.Cancel = True
        ElseIf Me.rb_Canceladas.Checked = True Then
            e.Cancel = True
        ElseIf Me.rb_canceladasError.Checked = True Then
            ' The two error lists show only the resend item, whose handler then picks stamping or
            ' cancelling from the row's status.
            Me.VolverAEnviarAConsolaToolStripMenuItem.Visible = True
            Me.RemoverFacturaDeConsolaDeTimbradoToolStripMenuItem.Visible = False
        ElseIf Me.rb_TimbradasError.Checked = True Then
            Me.VolverAEnviarAConsolaToolStripMenuItem.Visible = True
            Me.RemoverFacturaDeConsolaDeTimbradoToolStripMenuItem.Visible = False
        ElseIf Me.rb_consola.Checked = True Then
            'SOLO CONSOLA
            Me.VolverAEnviarAConsolaToolStripMenuItem.Visible = False
            ' The console list shows only the remove item. If no option is checked, the items keep
            ' whatever visibility they last had.
            Me.RemoverFacturaDeConsolaDeTimbradoToolStripMenuItem.Visible = True

        End If

    End Sub


    Private Sub rb_consola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_consola.Click
        LlenarGrid()

    End Sub

    Private Sub RemoverFacturaDeConsolaDeTimbradoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoverFacturaDeConsolaDeTimbradoToolStripMenuItem.Click
        Try
            'ALGO SELECCIONADO
            Dim FolioFact As String, Referencia As String
            ' Trim is late-bound on the cell value, so a Nothing or non-string value throws into
            ' the catch and shows its message.
            FolioFact = Me.dgv_facturas.CurrentRow.Cells(0).Value.trim
            Referencia = Me.dgv_facturas.CurrentRow.Cells(0).Value.trim

            If FolioFact = "" Then
                MsgBox("Selecciona un registro primero", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim cclass As New CLASS_DATOS
            'remover de la consola
            If MsgBox("¿Estas seguro de quitar la Factura: " & FolioFact & " de la consola de Timbrado?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                ' Removal is keyed by the folio alone. A False result shows the failure message
                ' and leaves the grid unrefreshed.
                If cclass.QUITAR_FACTURA_CONSOLA(FolioFact) = True Then
                    MsgBox("Se ha Removido de la consola", MsgBoxStyle.Information)
                    LlenarGrid()

                Else
                    MsgBox("No se ha podido Remover de la consola", MsgBoxStyle.Information)
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_reporte_facturas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_reporte_facturas.Click
        Dim CCLASS As New CLASS_DATOS, Tabla As New DataTable
        Dim Dset As New DataSet("DATA")

        ' The report always draws on the stamped and cancelled query for the date range,
        ' regardless of which list option is checked.
        Tabla = CCLASS.ObtenerFacturas_TIMBRADAS_CANCELADAS(DateTimePicker1.Text, DateTimePicker2.Text)

        ' An empty result shows only the warning, and no report window opens.
        If Tabla.Rows.Count = 0 Then
            MsgBox("No hay registros entre las fechas que selecciono", MsgBoxStyle.Exclamation)
        Else
            'ES MAYOR A 0
            Tabla.TableName = "c_CFDI_Facturas_Cancelacion"
            ' The table name is set before the table is added, so the dataset exposes it under
            ' that name to the report registered as DATA.
            Dset.Tables.Add(Tabla)
            Using RPT As New Rep_CFDI
                ' The report data is registered under the same name as the DataSet, "DATA", before
                ' the dialog is shown.
                RPT.StiReport1.RegData("DATA", Dset)
                ' The form waits here while the report dialog is open. Using then disposes the
                ' report form once ShowDialog returns.
                RPT.ShowDialog()
            End Using

        End If
    End Sub

    Private Sub rb_TimbradasError_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_TimbradasError.CheckedChanged

    End Sub
End Class
