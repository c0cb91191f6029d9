''' <summary>
''' Shows the invoices returned for the two picker dates in a grid with a checkbox column, and sets
''' status 1 on each checked invoice. The filter button fills the grid through LlenarGrid. The send
''' button reads that grid, updates the checked rows, then reloads it with the same dates. A
''' separate button starts the external stamping console from the application folder.
''' </summary>
Public Class Facturacion_CFID

    Private Sub Facturacion_CFID_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Returns False instead of throwing, so the send handler can choose which message to show.
    ''' </summary>
    Private Function LlenarGrid() As Boolean

        Dim rpo As New CLASS_DATOS
        Dim Grid As New CLASS_GRID

        Try
            ' The pickers' Text is passed, formatted yyyy/MM/dd by the designer. If the query
            ' throws, the grid is cleared and the error is shown.
            dgv_facturas.DataSource = Grid.Agregar_Columna_Check(rpo.ObtenerFacturas_Para_Timbrar(DateTimePicker1.Text, DateTimePicker2.Text))

            Grid.FORMATO_FACTURA_CFDI(dgv_facturas)

            Return True
        Catch ex As Exception
            dgv_facturas.DataSource = Nothing
            MsgBox("No se han podido cargar las facturas: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

    Private Sub btn_filtrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_filtrar.Click
        LlenarGrid()
    End Sub

    Private Sub btn_MandarTimbrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MandarTimbrar.Click
        Dim rpo As New CLASS_DATOS

        Dim VAR_NumEventos As Integer = 0

        ' Cells(0) is read as the check state and Cells(1) as the invoice key, which is trimmed
        ' and sent with status 1.
        For Each MIRENGLON As DataGridViewRow In dgv_facturas.Rows

            If MIRENGLON.Cells(0).Value = True Then
                VAR_NumEventos += 1
                rpo.MoverEstatusFacturaCFDI(MIRENGLON.Cells(1).Value.ToString.Trim, 1)
            End If

        Next

        ' With nothing checked, no update or reload happens.
        If VAR_NumEventos = 0 Then
            MsgBox("No hay facturas seleccionadas.", MsgBoxStyle.Exclamation)

        Else
            ' Status updates are already done here, so both messages report completion and differ
            ' only in whether the reload worked.
            If LlenarGrid() Then
                MsgBox("Se ha completado la operacion, Puedes habrir la consola para timbrarlas.", MsgBoxStyle.Information)
            Else
                MsgBox("Se ha completado la operacion, pero no se pudo actualizar la lista. Puedes habrir la consola para timbrarlas.", MsgBoxStyle.Exclamation)
            End If
        End If

    End Sub

    Private Sub btn_Abrir_Facturacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Abrir_Facturacion.Click
        Try


            Dim NombreExe As String = Application.StartupPath + "\Timbrado\" & "TimbradoCFDI.exe"

            ' Wait is False, so the form does not block while the console runs.
            Shell(NombreExe, AppWinStyle.NormalFocus, False)
        Catch ex As Exception
            MsgBox("No se ha podido abrir la consola de Timbrado, Contacte a Soporte.", MsgBoxStyle.Critical)

        End Try
    End Sub

    Private Sub btn_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Salir.Click
        Me.Dispose()
    End Sub
End Class
