' Computes the per-line amounts of the invoice being edited and fills the invoice form from them.
' When TIPCON equals 1 it uses an OleDb connection; otherwise it uses a SQL Server connection.
' calcularventafact reads every temporary sales line that matches the current SERIAL and factid.
' For each line it applies three compounding percentage discounts and the line's tax, then writes
' the subtotal, pre-tax net and taxed net back to that line. calcularnetofact sums those stored
' columns into three totals on facturasalta, so it shows current figures only after
' calcularventafact has run. ventalistafact separately reloads facturasalta.ListView1 from
' c_ventaTEMP for the current factid.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Module MODfacturas
    ''' <summary>
    ''' Both branches do the same arithmetic and differ only in provider, parameter syntax and
    ''' connection, so any change to the formula must be made in both. Worked line: cantidad 2,
    ''' precio 50, descuento "10", descliente "5", desglobal "" and iva "16" give subtotal 100, then
    ''' 90 after the line discount, 85.5 after the client discount and 85.5 after the global one.
    ''' Tax is then 13.68, and the stored neto is 99.18.
    ''' </summary>
    Sub calcularventafact()
    If TIPCON = 1 Then

        Dim comando As New OleDb.OleDbCommand()
        Dim adaptador As New OleDb.OleDbDataAdapter()
        Dim tabla As New DataTable
        Dim IVAART As String
        Dim IVADEC As Decimal
        Dim neto1 As Decimal
        Dim cantidad As Decimal
        Dim descuento1 As Decimal
        Dim IVAENT As Decimal
        Dim costounitario As Decimal
        Dim subtotal As Decimal
        Dim descliente As String
        Dim descuento As String
        Dim descliente1 As Decimal
        Dim descglobal2 As Decimal
        Dim descuento2 As Decimal
        Dim subdescuento As Decimal
        Dim neto As Decimal
        Dim desglobal As String
        ' OleDb binds ? placeholders by position, so the caja value must be added before the
        ' IDFact value.
        comando.CommandText = "SELECT * from t_ventasTEMP where caja = ? and IDFact = ?"
        comando.Parameters.AddWithValue("?", "" & SERIAL)
        comando.Parameters.AddWithValue("?", "" & factid)
        comando.Connection = DBACC
        adaptador = New OleDb.OleDbDataAdapter(comando)
        adaptador.Fill(tabla)

        For Each row As DataRow In tabla.Rows
            ' Val reads the leading number using a dot as the decimal separator and returns 0 for
            ' an empty or non-numeric cell, so a blank quantity or price gives a zero line instead
            ' of an error.
            cantidad = Val(row.Item("cantidad").ToString())
            costounitario = Val(row.Item("precio").ToString())
            descuento = row.Item("descuento").ToString()
            descliente = row.Item("descliente").ToString()
            desglobal = row.Item("desglobal").ToString()
            IVAART = row.Item("iva").ToString()
            'realiza la multiplicacion del costo unitario por la cantidad
            subtotal = cantidad * costounitario
            ' Math.Round with two places uses banker's rounding, so a midpoint such as 2.345
            ' becomes 2.34, not 2.35.
            subtotal = Math.Round(subtotal, 2)
            'reconversion del descuento para formula VB
            If descuento = "100" Then
                descuento = 1
            ElseIf descuento = "1" Then
                descuento = ".01"
            ElseIf descuento = "2" Then
                descuento = ".02"
            ElseIf descuento = "3" Then
                descuento = ".03"
            ElseIf descuento = "4" Then
                descuento = ".04"
            ElseIf descuento = "5" Then
                descuento = ".05"
            ElseIf descuento = "6" Then
                descuento = ".06"
            ElseIf descuento = "7" Then
                descuento = ".07"
            ElseIf descuento = "8" Then
                descuento = ".08"
            ElseIf descuento = "9" Then
                descuento = ".09"
            Else
                descuento = "." + descuento
            End If
            'calcular descuento
            descuento1 = Val(descuento)
            ' The line discount is taken from the rounded subtotal; for example, 100 at "10"
            ' removes 10 and leaves 90.
            descuento2 = subtotal * descuento1
            neto1 = subtotal - descuento2
            'reconversion del descuento para formula VB-DESC CLIENTE
            If descliente = "100" Then
                descliente = 1
            ElseIf descliente = "1" Then
                descliente = ".01"
            ElseIf descliente = "2" Then
                descliente = ".02"
            ElseIf descliente = "3" Then
                descliente = ".03"
            ElseIf descliente = "4" Then
                descliente = ".04"
            ElseIf descliente = "5" Then
                descliente = ".05"
            ElseIf descliente = "6" Then
                descliente = ".06"
            ElseIf descliente = "7" Then
                descliente = ".07"
            ElseIf descliente = "8" Then
                descliente = ".08"
            ElseIf descliente = "9" Then
                descliente = ".09"
            Else
                descliente = "." + descliente
            End If
            'calcular descuento cliente
            descliente1 = Val(descliente)
            subdescuento = neto1 * descliente1
            neto1 = neto1 - subdescuento
            'reconversion del descuento para formula VB-DESC GLOBAL
            If desglobal = "100" Then
                desglobal = 1
            ElseIf desglobal = "1" Then
                desglobal = ".01"
            ElseIf desglobal = "2" Then
                desglobal = ".02"
            ElseIf desglobal = "3" Then
                desglobal = ".03"
            ElseIf desglobal = "4" Then
                desglobal = ".04"
            ElseIf desglobal = "5" Then
                desglobal = ".05"
            ElseIf desglobal = "6" Then
                desglobal = ".06"
            ElseIf desglobal = "7" Then
                desglobal = ".07"
            ElseIf desglobal = "8" Then
                desglobal = ".08"
            ElseIf desglobal = "9" Then
                desglobal = ".09"
            Else
                desglobal = "." + desglobal
            End If
            descglobal2 = Val(desglobal)
            subdescuento = neto1 * descglobal2
            neto1 = neto1 - subdescuento

            'obtener el valor del iva
            'calculo del iva
            neto1 = Math.Round(neto1, 2)
            ' The tax rate is read as the digits after a decimal point, with a single digit padded
            ' by a zero, so "16" becomes 0.16 and "8" becomes 0.08. Tax
            ' is charged on the net after all discounts, rounded to cents. Example: 76.95 * 0.16 =
            ' 12.312, so the total is 89.262, which rounds to 89.26.
            IVAART = If(IVAART.Length = 1, ".0", ".") + IVAART
            IVADEC = CDec(IVAART)
            IVAENT = neto1 * IVADEC
            'sumar el NETO + IVA
            neto = neto1 + IVAENT
                'calculos y redondeo
                neto = Math.Round(neto, 2)
            ' Each line is located by caja, IDFact and codigoart. If two lines of one invoice
            ' share an article code, the update for either one writes to both rows, and the values
            ' of the last one processed remain.
            comando.CommandText = "UPDATE t_ventasTEMP SET subtotal = ?,subdescuento = ?,neto = ? where caja = ? and IDFact = ? and codigoart = ?"
            ' Clearing is needed because the command still holds the two SELECT parameters. The
            ' six new ones are bound by position in the order of the ? marks.
            comando.Parameters.Clear()
            comando.Parameters.AddWithValue("?", CStr(subtotal))
            ' The subdescuento column receives the rounded net after discounts and before tax, not
            ' the discount amount. calcularnetofact relies on this to derive the tax total.
            comando.Parameters.AddWithValue("?", CStr(neto1))
            comando.Parameters.AddWithValue("?", CStr(neto))
            comando.Parameters.AddWithValue("?", "" & SERIAL)
            comando.Parameters.AddWithValue("?", "" & factid)
            comando.Parameters.AddWithValue("?", row.Item("codigoart").ToString())
            comando.ExecuteNonQuery()
        Next
    Else
        ' This SqlClient branch uses named parameters, so binding order does not matter here, but
        ' the formula below mirrors the OleDb branch step for step.
        Dim conexion As New SqlCommand()
        Dim adaptador As New SqlDataAdapter()
        Dim tabla As New DataTable
        Dim IVAART As String
        Dim IVADEC As Decimal
        Dim neto1 As Decimal
        Dim cantidad As Decimal
        Dim descuento1 As Decimal
        Dim IVAENT As Decimal
        Dim costounitario As Decimal
        Dim subtotal As Decimal
        Dim descliente As String
        Dim descuento As String
        Dim descliente1 As Decimal
        Dim descglobal2 As Decimal
        Dim descuento2 As Decimal
        Dim subdescuento As Decimal
        Dim neto As Decimal
        Dim desglobal As String
        conexion.CommandText = "SELECT * from t_ventasTEMP where caja = @caja and IDFact = @idfact"
        conexion.Parameters.AddWithValue("@caja", "" & SERIAL)
        conexion.Parameters.AddWithValue("@idfact", "" & factid)
        conexion.Connection = BDEXP
        adaptador = New SqlDataAdapter(conexion)
        adaptador.Fill(tabla)

        For Each row As DataRow In tabla.Rows
            cantidad = Val(row.Item("cantidad").ToString())
            costounitario = Val(row.Item("precio").ToString())
            descuento = row.Item("descuento").ToString()
            descliente = row.Item("descliente").ToString()
            desglobal = row.Item("desglobal").ToString()
            IVAART = row.Item("iva").ToString()
            'realiza la multiplicacion del costo unitario por la cantidad
            subtotal = cantidad * costounitario
            subtotal = Math.Round(subtotal, 2)
            'reconversion del descuento para formula VB
            If descuento = "100" Then
                descuento = 1
            ElseIf descuento = "1" Then
                descuento = ".01"
            ElseIf descuento = "2" Then
                descuento = ".02"
            ElseIf descuento = "3" Then
                descuento = ".03"
            ElseIf descuento = "4" Then
                descuento = ".04"
            ElseIf descuento = "5" Then
                descuento = ".05"
            ElseIf descuento = "6" Then
                descuento = ".06"
            ElseIf descuento = "7" Then
                descuento = ".07"
            ElseIf descuento = "8" Then
                descuento = ".08"
            ElseIf descuento = "9" Then
                descuento = ".09"
            Else
                descuento = "." + descuento
            End If
            'calcular descuento
            descuento1 = Val(descuento)
            descuento2 = subtotal * descuento1
            neto1 = subtotal - descuento2
            'reconversion del descuento para formula VB-DESC CLIENTE
            If descliente = "100" Then
                descliente = 1
            ElseIf descliente = "1" Then
                descliente = ".01"
            ElseIf descliente = "2" Then
                descliente = ".02"
            ElseIf descliente = "3" Then
                descliente = ".03"
            ElseIf descliente = "4" Then
                descliente = ".04"
            ElseIf descliente = "5" Then
                descliente = ".05"
            ElseIf descliente = "6" Then
                descliente = ".06"
            ElseIf descliente = "7" Then
                descliente = ".07"
            ElseIf descliente = "8" Then
                descliente = ".08"
            ElseIf descliente = "9" Then
                descliente = ".09"
            Else
                descliente = "." + descliente
            End If
            'calcular descuento cliente
            descliente1 = Val(descliente)
            subdescuento = neto1 * descliente1
            neto1 = neto1 - subdescuento
            'reconversion del descuento para formula VB-DESC GLOBAL
            If desglobal = "100" Then
                desglobal = 1
            ElseIf desglobal = "1" Then
                desglobal = ".01"
            ElseIf desglobal = "2" Then
                desglobal = ".02"
            ElseIf desglobal = "3" Then
                desglobal = ".03"
            ElseIf desglobal = "4" Then
                desglobal = ".04"
            ElseIf desglobal = "5" Then
                desglobal = ".05"
            ElseIf desglobal = "6" Then
                desglobal = ".06"
            ElseIf desglobal = "7" Then
                desglobal = ".07"
            ElseIf desglobal = "8" Then
                desglobal = ".08"
            ElseIf desglobal = "9" Then
                desglobal = ".09"
            Else
                desglobal = "." + desglobal
            End If
            descglobal2 = Val(desglobal)
            subdescuento = neto1 * descglobal2
            neto1 = neto1 - subdescuento

            'obtener el valor del iva
            'calculo del iva
            neto1 = Math.Round(neto1, 2)
            IVAART = If(IVAART.Length = 1, ".0", ".") + IVAART
            IVADEC = CDec(IVAART)
            IVAENT = neto1 * IVADEC
            'sumar el NETO + IVA
            neto = neto1 + IVAENT
                'calculos y redondeo
                neto = Math.Round(neto, 2)
            ' Same key and column meanings as the OleDb update: subdescuento stores the pre-tax
            ' net and neto the taxed total.
            conexion.CommandText = "UPDATE t_ventasTEMP SET subtotal = @subtotal,subdescuento = @subdescuento,neto = @neto where caja = @caja and IDFact = @idfact and codigoart = @codigoart"
            conexion.Parameters.Clear()
            conexion.Parameters.AddWithValue("@subtotal", CStr(subtotal))
            conexion.Parameters.AddWithValue("@subdescuento", CStr(neto1))
            conexion.Parameters.AddWithValue("@neto", CStr(neto))
            conexion.Parameters.AddWithValue("@caja", "" & SERIAL)
            conexion.Parameters.AddWithValue("@idfact", "" & factid)
            conexion.Parameters.AddWithValue("@codigoart", row.Item("codigoart").ToString())
            conexion.ExecuteNonQuery()
        Next
    End If
    End Sub
    ''' <summary>
    ''' Totals are rebuilt from scratch on every call by summing the stored line values. With one
    ''' line holding neto 99.18 and subdescuento 85.5, the form shows 85.5 as the pre-tax total,
    ''' 13.68 as the tax (the difference) and 99.18 as the amount due. An invoice with no lines
    ''' leaves all three at 0.
    ''' </summary>
    Sub calcularnetofact()
        'calcular neto a pagar
        Dim tablaneto As New DataTable
        Dim neto1 As Decimal
        Dim neto As Decimal
        Dim subdescuento As Decimal
        If TIPCON = 1 Then
            Dim comando As New OleDb.OleDbCommand()
            Dim adaptador As New OleDb.OleDbDataAdapter()
            ' The adapter holds a reference to the command, so the connection, text and parameters
            ' set afterwards still take effect when Fill runs.
            adaptador = New OleDb.OleDbDataAdapter(comando)
            comando.Connection = DBACC
            comando.CommandText = "SELECT * from t_ventasTEMP where caja = ? and IDFact = ?"
            comando.Parameters.AddWithValue("?", "" & SERIAL)
            comando.Parameters.AddWithValue("?", "" & factid)
            adaptador.Fill(tablaneto)
            For Each row As DataRow In tablaneto.Rows
                ' Each running sum is widened from Val's Double to Decimal at every step. neto1
                ' accumulates neto minus subdescuento for each line, which is that line's tax
                ' portion.
                neto = CDec(neto) + Val(row.Item("neto").ToString())
                subdescuento = CDec(subdescuento) + Val(row.Item("subdescuento").ToString())
                neto1 = CDec(neto1) + Val(row.Item("neto").ToString()) - Val(row.Item("subdescuento").ToString())
            Next
            ' Only the final sums are rounded, so per-line rounding does not pile up. The values
            ' reach the text boxes through implicit string conversion in the current culture.
            neto1 = Math.Round(neto1, 2)
            subdescuento = Math.Round(subdescuento, 2)
            neto = Math.Round(neto, 2)
            facturasalta.TextBox21.Text = subdescuento
            facturasalta.TextBox22.Text = neto1
            facturasalta.TextBox23.Text = neto
        Else
            ' This SqlClient branch repeats the OleDb summation exactly and writes the same three
            ' text boxes.
            Dim conexion As New SqlCommand()
            Dim adaptador As New SqlDataAdapter()
            conexion.Connection = BDEXP
            adaptador = New SqlDataAdapter(conexion)
            conexion.CommandText = "SELECT * from t_ventasTEMP where caja = @caja and IDFact = @idfact"
            conexion.Parameters.AddWithValue("@caja", "" & SERIAL)
            conexion.Parameters.AddWithValue("@idfact", "" & factid)
            adaptador.Fill(tablaneto)
            For Each row As DataRow In tablaneto.Rows
                neto = CDec(neto) + Val(row.Item("neto").ToString())
                subdescuento = CDec(subdescuento) + Val(row.Item("subdescuento").ToString())
                neto1 = CDec(neto1) + Val(row.Item("neto").ToString()) - Val(row.Item("subdescuento").ToString())
            Next
            neto1 = Math.Round(neto1, 2)
            subdescuento = Math.Round(subdescuento, 2)
            neto = Math.Round(neto, 2)
            facturasalta.TextBox21.Text = subdescuento
            facturasalta.TextBox22.Text = neto1
            facturasalta.TextBox23.Text = neto
        End If

    End Sub
    ''' <summary>
    ''' Reads c_ventaTEMP rather than t_ventasTEMP and filters on IDFact alone, without caja, then
    ''' rebuilds the list view from scratch.
    ''' </summary>
    Sub ventalistafact()
    Dim tabla As New DataTable
    If TIPCON = 1 Then
        Dim comando As New OleDb.OleDbCommand
        Dim adaptador As New OleDb.OleDbDataAdapter()
        comando.Connection = DBACC
        adaptador = New OleDb.OleDbDataAdapter(comando)
        comando.CommandText = "SELECT * from c_ventaTEMP where IDFact = ?"
        comando.Parameters.AddWithValue("?", "" & factid)
        adaptador.Fill(tabla)
    Else
        Dim conexion As New SqlCommand()
        Dim adaptador As New SqlDataAdapter()
        conexion.CommandText = "SELECT * from c_ventaTEMP where IDFact = @idfact"
        conexion.Parameters.AddWithValue("@idfact", "" & factid)
        conexion.Connection = BDEXP
        adaptador = New SqlDataAdapter(conexion)
        adaptador.Fill(tabla)
    End If
    'llenado del listview
    facturasalta.ListView1.Items.Clear()
    For Each row As DataRow In tabla.Rows
        ' The nine sub-items are added in a fixed order that must match the column layout of
        ' ListView1. Stored values are shown as their raw text, without formatting.
        facturasalta.ListView1.Items.Add(New ListViewItem(New String() {row.Item("codigoart").ToString(), row.Item("cantidad").ToString(), row.Item("descripcion").ToString(), row.Item("precio").ToString(), row.Item("descuento").ToString(), row.Item("descliente").ToString(), row.Item("iva").ToString(), row.Item("subtotal").ToString(), row.Item("neto").ToString()}))
    Next
    End Sub

End Module
