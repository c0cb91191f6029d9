''' <summary>
''' Closes a point-of-sale payment. On load, the commission picker is shown and filled only when
''' comisionactiva is 1. Each amount box reruns its own check on key up. Button1 (or F11) picks a
''' finalizer from Label45, which returns the cash register and sale ids by reference; those ids
''' then record the commission. Button2 (or Escape) drops the dialog and hands control back to
''' PuntoVenta.
''' </summary>
Public Class PagosMIXPV

    Private Sub PagosMIXPV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label20.Visible = (comisionactiva = 1)
        ComboBox1.Visible = (comisionactiva = 1)
        If comisionactiva = 1 Then FillComboComisionistas(ComboBox1)
    End Sub

    ' Each amount box recalculates the totals through its own check as the cashier types.
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If TextBox1.Text <> "" Then efectivoDO()
    End Sub

    Private Sub TextBox5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyUp
        If TextBox5.Text <> "" Then tcreditoDO()
    End Sub

    Private Sub TextBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyUp
        If TextBox2.Text <> "" Then chequeDO()
    End Sub

    Private Sub TextBox8_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyUp
        If TextBox8.Text <> "" Then monederoDO()
    End Sub

    Private Sub TextBox12_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyUp
        If TextBox12.Text <> "" Then creditocliDO()
    End Sub

    ''' <summary>
    ''' Closes the sale with the finalizer of the payment form the checks named in Label45, once the
    ''' amount they show missing (Label28) is 0.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Any positive amount still owed blocks closing; 0 or a negative amount (change due) lets
        ' the sale through.
        If CDec(Label28.Text) > 0 Then Exit Sub
        Dim idcomi As Integer = 0
        ' With no agent selected, idcomi stays 0, and the commission step below is skipped.
        If comisionactiva = 1 AndAlso ComboBox1.SelectedValue IsNot Nothing Then idcomi = CInt(Val(ComboBox1.SelectedValue.ToString))
        Dim RetIDCaja As String = ""
        Dim RetVentaIID As Integer = 0
        ' The form stays disabled while the finalizer runs, so a second click or F11 cannot close
        ' the same sale twice.
        Me.Enabled = False
        Select Case Label45.Text
            Case "EFECTIVO"
                pagofinal1(RetIDCaja, RetVentaIID)
            Case "T.CREDITO"
                pagofinal1_tCRED(RetIDCaja, RetVentaIID)
            Case "CREDITO"
                pagofinal2(RetIDCaja, RetVentaIID)
            Case "CHEQUE"
                pagofinal3(RetIDCaja, RetVentaIID)
            Case "MONEDERO"
                checkpagofinal4(RetIDCaja, RetVentaIID)
            Case Else
                pagofinalMIXTO(RetIDCaja, RetVentaIID)
        End Select
        ' The commission is recorded only when the finalizer set a sale id and an agent was
        ' chosen; for example, id 0 means no sale was stored, so nothing is added.
        If RetVentaIID <> 0 And idcomi <> 0 Then AltaComisionVenta(RetIDCaja, CStr(RetVentaIID), idcomi)
        ' A finalizer may dispose this form; re-enabling a disposed form is skipped.
        If Not Me.IsDisposed Then Me.Enabled = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub PagosMIXPV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then TextBox1.Focus()
        ' F11 goes through Button1, so the same amount-owed check applies.
        If e.KeyCode = Keys.F11 Then Button1.PerformClick()
        If e.KeyCode = Keys.Escape Then Button2.PerformClick()
    End Sub

End Class
