''' <summary>
''' Lists stamped invoices dated between the two pickers in a grid and lets the user mark the
''' checked ones for cancellation. The status of each checked row is changed through CLASS_DATOS,
''' then the grid is reloaded. A separate executable in the application's startup folder can be
''' launched to carry out the cancellations.
''' </summary>
Public Class Cancelacion_CFID

    Private Sub Cancelacion_CFID_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Function LlenarGrid() As Boolean

        Dim obj As New CLASS_DATOS
        Dim clGrid As New CLASS_GRID

        Try

            ' The pickers' display text is passed, so the date format sent follows each picker's
            ' Format setting.
            dgv_facturas.DataSource = clGrid.Agregar_Columna_Check(obj.ObtenerFacturas_TIMBRADAS(DateTimePicker1.Text, DateTimePicker2.Text))
            clGrid.FORMATO_FACTURA_CFDI(dgv_facturas)
            Return True

        Catch ex As Exception
            ' Any failure is reported to the user and the grid keeps its previous contents; callers ignore
            ' the returned value.
            MsgBox("No se han podido cargar las facturas: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

    Private Sub btn_filtrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_filtrar.Click

        LlenarGrid()

    End Sub

    Private Sub btn_Abrir_Facturacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Abrir_Facturacion.Click

        Try

            Dim RUTA As String = Application.StartupPath + "\Timbrado\TimbradoCFDI.exe"
            ' Shell does not wait for the program to exit, so this form stays usable while it
            ' runs.
            Shell(RUTA, AppWinStyle.NormalFocus, False)

        Catch ex As Exception
            MsgBox("No se ha podido abrir la consola de Cancelacion, Contacte a Soporte.", MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub btn_MandarCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MandarCancelar.Click

        Dim obj As New CLASS_DATOS
        Dim Selected As Integer = 0

        For Each row As DataGridViewRow In dgv_facturas.Rows

            ' Column 0 is read as the check flag, and column 1's trimmed text identifies the
            ' invoice whose status is moved.
            If row.Cells(0).Value = True Then
                Selected += 1
                obj.MoverEstatusFacturaCFDI(row.Cells(1).Value.ToString.Trim, EstatusCFID.CANCELADAS)
            End If

        Next

        If Selected = 0 Then
            MsgBox("No hay facturas seleccionadas.", MsgBoxStyle.Exclamation)
        Else
            ' The grid is reloaded only when at least one invoice was moved.
            LlenarGrid()
            MsgBox("Se ha completado la operacion, Puedes habrir la consola para cancelarlas.", MsgBoxStyle.Information)
        End If

    End Sub

    Private Sub btn_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Salir.Click
        ' Disposing the form closes it and releases its controls.
        Me.Dispose()
    End Sub

End Class
