Public Class PagosMIXPV

    Private Sub PagosMIXPV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label20.Visible = (comisionactiva = 1)
        ComboBox1.Visible = (comisionactiva = 1)
        If comisionactiva = 1 Then FillComboComisionistas(ComboBox1)
    End Sub

    ' An amount box selects its text on entry, so typing replaces the 0.
    Private Sub Importe_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter, TextBox2.Enter, TextBox5.Enter, TextBox8.Enter, TextBox12.Enter
        CType(sender, TextBox).SelectAll()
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
    ''' The wallet pays what is still missing; monederoDO refuses more than the wallet's balance.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        TextBox8.Text = CStr(CDec(Label28.Text))
        monederoDO()
    End Sub

    ''' <summary>
    ''' The customer's credit pays what is still missing; creditocliDO caps it at the available credit.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        TextBox12.Text = CStr(CDec(Label28.Text))
        creditocliDO()
    End Sub

    ''' <summary>
    ''' Closes the sale with the finalizer of the payment form the checks named in Label45; a payment that
    ''' leaves an amount missing (Label28) is refused.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Label45.Text = "" Or Label45.Text = "------------------" Then
            MsgBox("Escribe con que se paga la venta", MsgBoxStyle.Exclamation)
            TextBox1.Focus()
            Exit Sub
        End If
        If CDec(Label28.Text) > 0 Then
            MsgBox("El pago no cubre el total de la venta, faltan " & FormatCurrency(Label28.Text), MsgBoxStyle.Exclamation)
            TextBox1.Focus()
            Exit Sub
        End If
        Dim idcomi As Integer = 0
        If comisionactiva = 1 AndAlso ComboBox1.SelectedValue IsNot Nothing Then idcomi = CInt(Val(ComboBox1.SelectedValue.ToString))
        Dim RetIDCaja As String = ""
        Dim RetVentaIID As Integer = 0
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
        If RetVentaIID <> 0 And idcomi <> 0 Then AltaComisionVenta(RetIDCaja, CStr(RetVentaIID), idcomi)
        If Not Me.IsDisposed Then Me.Enabled = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub PagosMIXPV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then TextBox1.Focus()
        If e.KeyCode = Keys.F11 Then Button1.PerformClick()
        If e.KeyCode = Keys.Escape Then Button2.PerformClick()
    End Sub

End Class
