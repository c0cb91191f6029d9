' Builds and prints the register's shift closing ticket (X) and daily closing ticket (Z) from
' sales, payment, layaway and recharge tables. On the X path, conteosxCO resets the shared CO
' totals and counts the shift's sale lines. It then calls conteoXApartadosCO, calculaXventaCO and
' imprimircortexCO in that order, and the last one fills a report DataSet and prints it with
' Stimulsoft. On the Z path, IniciaCorteZ rebuilds a per-item quantity table for the machine and
' hands off to conteosZCO, which repeats the same sequence filtered by date and prints with
' imprimircortezCO. Every step shares the module-level CO fields, and the calculation steps only
' add to them, so the reset in conteosxCO or conteosZCO must come first. TIPCON = 1 routes each
' query through OleDb with positional "?" placeholders; any other value uses SqlClient with named
' parameters.
Imports Stimulsoft.Report
Imports System.Windows.Forms
Imports System.Drawing.Printing
Module MODCORTES
    ''' <summary>
    ''' When set to 1, imprimircortexCO appends the shift's item lines from c_cortedetalle to the X
    ''' ticket. Any other value leaves them out.
    ''' </summary>
    Public IMPArtiCUT As Integer = 0
    ''' <summary>
    ''' Shift id used as the CorteX or NumCorteX filter by the X queries and printed as the
    ''' TicketID. Callers must set it before conteosxCO. Each query swaps a Nothing value for an
    ''' empty string.
    ''' </summary>
    Public COidcortePRINT As String
    ''' <summary>
    ''' Header values taken from the t_cortex row by calculaXventaCO or calculaZventaCO. No reset
    ''' step clears them, so they keep whatever the last matching row wrote.
    ''' </summary>
    Private COfechain, COfechafin, COncaja As String
    ''' <summary>
    ''' montocalculadoCO collects the Neto of cancelled sale lines, and COmontocalculado collects
    ''' the Neto of non-cancelled ones. The two names differ only in word order, so check which one
    ''' a change touches.
    ''' </summary>
    Private montocalculadoCO, COmontocalculado As Decimal
    ''' <summary>
    ''' Total quantity of cancelled sale lines whose Tipo is not "4".
    ''' </summary>
    Private COartucloscan As Integer
    ''' <summary>
    ''' Payment totals summed from t_ventasDetalle. COmontouser and COfondouser are Decimal but
    ''' receive FormatCurrency strings, which VB converts back to numbers using the current culture.
    ''' COdiferencia is computed only when the X ticket is printed.
    ''' </summary>
    Private COefectivo, COtcredito, COtcheques As Decimal, COcredito, COmonedero, COdescuentos As Decimal, COmontouser, COdiferencia, COfondouser As Decimal
    ''' <summary>
    ''' Integer total of non-Tipo-4 quantities. Val returns Double, so each sum is converted back to
    ''' Integer, and fractional quantities are rounded.
    ''' </summary>
    Dim COarticulos As Integer
    ''' <summary>
    ''' Sum of Tipo "4" quantities, printed as kilograms of bulk goods.
    ''' </summary>
    Dim COgranel As Decimal
    ''' <summary>
    ''' Sum of ComisionCobra from non-cancelled detail rows. It is added to the card total on both
    ''' tickets.
    ''' </summary>
    Dim COcomision As Decimal
    ''' <summary>
    ''' Cash from layaway payments for the shift or date, set by conteoXApartadosCO. The same amount
    ''' is also added into COefectivo.
    ''' </summary>
    Private COApartadosEfectivo As Decimal
    ''' <summary>
    ''' Entry point for the X ticket. ImpresionesTicket is the number of times the finished report
    ''' is printed.
    ''' </summary>
    Sub conteosxCO(ByVal ImpresionesTicket As Integer)
        Dim dt As New DataTable
        Dim dt2 As New DataTable
        ' The calculation steps only add to these fields, so without this reset a second ticket
        ' would include the previous one's totals. COmontouser, COfondouser and
        ' COApartadosEfectivo are not cleared here; later steps overwrite them.
        montocalculadoCO = 0
        COmontocalculado = 0
        COartucloscan = 0
        COefectivo = 0
        COtcredito = 0
        COtcheques = 0
        COcredito = 0
        COmonedero = 0
        COdescuentos = 0
        COdiferencia = 0
        COarticulos = 0
        COgranel = 0
        COarticulos = 0
        COgranel = 0
        COcomision = 0
        Dim status, tipo As String
        ' With OleDb the "?" placeholders bind by position, so parameters must be added in the
        ' order they appear in the SQL; the names given are ignored. The SqlClient branch binds by
        ' name.
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            cmd.Connection = DBACC
            ' The adapter keeps a reference to cmd, so the CommandText and parameters set after
            ' this line are the ones used when Fill runs.
            da = New OleDb.OleDbDataAdapter(cmd)
            cmd.CommandText = "SELECT * from t_ventasREG where caja = ? AND CorteX = ?"
            ' If(SERIAL, "") gives the parameter an empty string instead of Nothing when no
            ' register serial is set.
            cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmd.Parameters.AddWithValue("@cortex", If(COidcortePRINT, ""))
            da.Fill(dt)
        Else
            Dim cmdd As New SqlClient.SqlCommand
            Dim dd As New SqlClient.SqlDataAdapter
            cmdd.CommandText = "SELECT * from t_ventasREG where caja = @caja AND CorteX = @cortex"
            cmdd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmdd.Parameters.AddWithValue("@cortex", If(COidcortePRINT, ""))
            cmdd.Connection = BDEXP
            dd = New SqlClient.SqlDataAdapter(cmdd)
            dd.Fill(dt)
        End If

            ' Rows with Cancelada "1" add their Neto to montocalculadoCO and, unless Tipo is "4",
            ' their quantity to the cancelled count. Cancelled Tipo-4 quantities are counted
            ' nowhere. Example: rows (0, Tipo 1, Cantidad 2, Neto 30), (0, Tipo 4, 1.5, 45) and
            ' (1, Tipo 1, 1, 10) give COmontocalculado 75, COarticulos 2, COgranel 1.5,
            ' montocalculadoCO 10 and COartucloscan 1.
            For Each row As DataRow In dt.Rows
                status = row("Cancelada").ToString
                tipo = row("Tipo").ToString
                If status = "1" Then
                    ' Val reads the leading number using a period as the decimal separator and
                    ' returns 0 for empty text, so a DBNull Neto, which becomes "", adds nothing.
                    montocalculadoCO = montocalculadoCO + Val(row("Neto").ToString)
                    If tipo = "4" Then
                    Else
                        COartucloscan = COartucloscan + Val(row("Cantidad").ToString)
                    End If
                Else
                    COmontocalculado = COmontocalculado + Val(row("Neto").ToString)
                    If tipo = "4" Then
                        COgranel = COgranel + Val(row("Cantidad").ToString)
                    Else
                        COarticulos = COarticulos + Val(row("Cantidad").ToString)
                    End If
                End If

            Next
        ' The layaway sum runs in its own Try. If it fails, an error window is shown but the
        ' ticket is still calculated and printed, without the layaway cash added to COefectivo.
        Try
            ' When CorteX is True the date argument is not used; Date.Now is only converted to the
            ' String parameter.
            Call conteoXApartadosCO(True, Date.Now)
        Catch ex As Exception
            ERR2 = "El error se produjo al intentar calcular apartados"
            ERR3 = "Impresion de ticket de corte X"
            Dim FRM As New ErrorWIN
            FRM.Show()
        End Try
        ' Calculation and printing share one Try. A failure in either stops the print and is
        ' reported through capturapantalla and EnvioError, with the exception message placed in
        ' ERRCAP.
        Try
            Call calculaXventaCO(True, Date.Now)
            Call imprimircortexCO(ImpresionesTicket)
        Catch ex As Exception
            ERR2 = "El error se produjo al intentar imprimir el ticket"
            ERR3 = "Impresion de ticket de corte X"
            ERRCAP = ERR3 & vbNewLine & ex.Message
            Call capturapantalla()
            Call EnvioError.Show()
        End Try
    End Sub
#Region "----CALCULAR VENTAS X CORTEX----"
    ''' <summary>
    ''' Adds to the CO totals without clearing them, so the caller must reset them first.
    ''' FechaCorteZ is used only when CorteX is False. With CorteX True the shift's t_cortex row is
    ''' read; with False COfondouser is set to the sum of the fondos of that date's shifts.
    ''' </summary>
    Sub calculaXventaCO(ByVal CorteX As Boolean, ByVal FechaCorteZ As String)
        Dim dt As New DataTable
        Dim status As String
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            cmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(cmd)
            ' True filters detail rows by the shift id; False filters them by Fechaventa equal to
            ' the FechaCorteZ text as given.
            If CorteX Then
                cmd.CommandText = "SELECT * from t_ventasDetalle where caja = ? AND CorteX = ?"
                cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("@cortex", If(COidcortePRINT, ""))
            Else
                cmd.CommandText = "SELECT * from t_ventasDetalle where caja = ? AND Fechaventa = ?"
                cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("@fecha", If(FechaCorteZ, ""))
            End If
            da.Fill(dt)
        Else
            Dim cmdd As New SqlClient.SqlCommand
            Dim dd As New SqlClient.SqlDataAdapter
            If CorteX Then
                cmdd.CommandText = "SELECT * from t_ventasDetalle where caja = @caja AND CorteX = @cortex"
                cmdd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmdd.Parameters.AddWithValue("@cortex", If(COidcortePRINT, ""))
            Else
                cmdd.CommandText = "SELECT * from t_ventasDetalle where caja = @caja AND Fechaventa = @fecha"
                cmdd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmdd.Parameters.AddWithValue("@fecha", If(FechaCorteZ, ""))
            End If
            cmdd.Connection = BDEXP
            dd = New SqlClient.SqlDataAdapter(cmdd)
            dd.Fill(dt)
        End If

            ' Cancelled detail rows are skipped. The test compares against the number 1, so the
            ' Cancelada text is converted to a number first. An empty Cancelada cannot be
            ' converted and raises an exception, which the caller's Try catches.
            For Each row As DataRow In dt.Rows
                status = row("Cancelada").ToString
                If status = 1 Then
                Else
                    ' Cash is counted net of change returned. Example: Efectivo 200 with cambio 35
                    ' adds 165.
                    COefectivo = COefectivo + Val(row("Efectivo").ToString) - Val(row("cambio").ToString)
                    ' The card amount is kept apart from ComisionCobra; the printing methods add
                    ' the two together.
                    COtcredito = COtcredito + Val(row("Tcredito").ToString)
                    COcredito = COcredito + Val(row("Creditocli").ToString)
                    COtcheques = COtcheques + Val(row("Cheque").ToString)
                    COmonedero = COmonedero + Val(row("Monedero").ToString)
                    COdescuentos = COdescuentos + Val(row("Descuentos").ToString)
                    COcomision = COcomision + Val(row("ComisionCobra").ToString)
                End If
            Next

        If CorteX Then
            ' Clear drops the detail rows but keeps their columns, and the next Fill adds the
            ' t_cortex columns to the same table.
            dt.Clear()
            If TIPCON = 1 Then
                Dim cmd2 As New OleDb.OleDbCommand
                Dim da2 As New OleDb.OleDbDataAdapter
                cmd2.Connection = DBACC
                da2 = New OleDb.OleDbDataAdapter(cmd2)
                cmd2.CommandText = "SELECT * from t_cortex where Caja = ? AND NumCorteX = ?"
                cmd2.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd2.Parameters.AddWithValue("@cortex", If(COidcortePRINT, ""))
                da2.Fill(dt)
            Else
                Dim cmdd2 As New SqlClient.SqlCommand
                Dim dd2 As New SqlClient.SqlDataAdapter
                cmdd2.CommandText = "SELECT * from t_cortex where Caja = @caja AND NumCorteX = @cortex"
                cmdd2.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmdd2.Parameters.AddWithValue("@cortex", If(COidcortePRINT, ""))
                cmdd2.Connection = BDEXP
                dd2 = New SqlClient.SqlDataAdapter(cmdd2)
                dd2.Fill(dt)
            End If

                ' If several rows match, the last one wins. If none match, the five header fields
                ' keep their earlier values.
                For Each row As DataRow In dt.Rows
                    COfechain = row("InicioFecha").ToString
                    COfechafin = row("FinalFecha").ToString
                    COncaja = row("Caja").ToString
                    ' FormatCurrency turns the column text into a currency string, and the
                    ' assignment converts it back to Decimal. Example: "500" becomes "$500.00" and
                    ' then 500.
                    COmontouser = FormatCurrency(row("ConteoCajero").ToString)
                    COfondouser = FormatCurrency(row("Fondo").ToString)
                Next

        Else
            ' The Z fondo is the sum of the fondos of this register's shifts with sales on that date.
            dt.Clear()
            If TIPCON = 1 Then
                Dim cmd3 As New OleDb.OleDbCommand
                cmd3.Connection = DBACC
                ' OleDb placeholders are positional, so the register serial appears twice: once
                ' for the outer Caja and once for the subquery's caja.
                cmd3.CommandText = "SELECT * from t_cortex where Caja = ? AND NumCorteX IN (SELECT CorteX from t_ventasDetalle where caja = ? AND Fechaventa = ?)"
                cmd3.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd3.Parameters.AddWithValue("@caja2", If(SERIAL, ""))
                cmd3.Parameters.AddWithValue("@fecha", If(FechaCorteZ, ""))
                Dim da3 As New OleDb.OleDbDataAdapter(cmd3)
                da3.Fill(dt)
            Else
                Dim cmdd3 As New SqlClient.SqlCommand
                ' SqlClient binds by name, so the single @caja parameter serves both the outer
                ' query and the subquery.
                cmdd3.CommandText = "SELECT * from t_cortex where Caja = @caja AND NumCorteX IN (SELECT CorteX from t_ventasDetalle where caja = @caja AND Fechaventa = @fecha)"
                cmdd3.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmdd3.Parameters.AddWithValue("@fecha", If(FechaCorteZ, ""))
                cmdd3.Connection = BDEXP
                Dim dd3 As New SqlClient.SqlDataAdapter(cmdd3)
                dd3.Fill(dt)
            End If
            ' Cleared here because nothing else resets COfondouser; otherwise the last X ticket's
            ' fondo would be carried into the daily sum.
            COfondouser = 0
            For Each row As DataRow In dt.Rows
                ' Each fondo goes through FormatCurrency and CDec before being added. Example: two
                ' shifts with fondos 500 and 300 give 800.
                COfondouser += CDec(FormatCurrency(row("Fondo").ToString))
            Next
        End If
    End Sub
#End Region
#Region "----IMPRIME TICKET DE CORTE X----"
    ''' <summary>
    ''' Reads only module fields filled by the earlier steps, so it must run after conteosxCO's
    ''' calculations. It builds one header row in TICKETPOSEMPRESA, a label/value row in
    ''' TICKETPOSVENTA for each ticket line, and optional item rows in TICKETPOSARTI, then prints
    ''' the POSCorteX template.
    ''' </summary>
    Sub imprimircortexCO(ByVal ImpresionesTicket As Integer)
        Dim saldo As Decimal
        Dim dataSet As New DataSet("DataSource1")
        Try
            ' The table layout comes from DATAREPORTS.xsd next to the executable. If the schema
            ' cannot be read, a message box appears and the method returns without printing, so
            ' conteosxCO's error handler never sees it.
            dataSet.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch exc As Exception
            MsgBox(exc.Message)
            Exit Sub
        End Try
        Dim rowEMPRESA As DataRow
        ' The header shows the register taken from t_cortex in the client-name field, and the
        ' shift's start and end joined with " a " as the date.
        rowEMPRESA = dataSet.Tables("TICKETPOSEMPRESA").NewRow
        rowEMPRESA("EmpNombre") = tnombre
        rowEMPRESA("EmpRFC") = trfc
        rowEMPRESA("EmpDireccion") = tdireccion
        rowEMPRESA("EmpColonia") = tcolonia
        rowEMPRESA("EmpTel") = ttelefono
        rowEMPRESA("ClienteNombre") = COncaja
        rowEMPRESA("TicketID") = COidcortePRINT
        rowEMPRESA("Fecha") = COfechain & " a " & COfechafin
        dataSet.Tables("TICKETPOSEMPRESA").Rows.Add(rowEMPRESA)
        'calculos de ventas por corte 
        Dim dt5 As New DataTable
        Dim row3 As DataRow
        ' Ticket lines are added one row at a time, in the order they are appended below.
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        ' Total sales counts only non-cancelled Neto; cancelled sales appear further down as their
        ' own line.
        row3("DATOS") = FormatCurrency(COmontocalculado)
        row3("NombreDATO") = "TOTAL DE VENTAS: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(COefectivo)
        row3("NombreDATO") = "Ventas en Efectivo: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        ' The card line includes commissions. Example: Tcredito 1000 plus ComisionCobra 35 prints
        ' 1035, and the commission line below shows the 35 on its own.
        Dim TCredito As Decimal = COtcredito + COcomision
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(TCredito)
        row3("NombreDATO") = "Ventas con T. de Credito: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = ""
        row3("NombreDATO") = "NOTA: Las ventas con T de Credito ya incluyen las comisiones"
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(COcomision)
        row3("NombreDATO") = "Comisiones cobradas T. de Credito: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(COcredito)
        row3("NombreDATO") = "Ventas a Credito: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(COtcheques)
        row3("NombreDATO") = "Ventas con Cheque: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(COmonedero)
        row3("NombreDATO") = "Ventas de Monedero: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        ' This amount is already inside COefectivo, because conteoXApartadosCO added it there. It
        ' is shown again here as a separate line.
        row3("DATOS") = FormatCurrency(COApartadosEfectivo)
        row3("NombreDATO") = "Efectivo de Apartados: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

        'Total de Abonos para Apartados, se declara aquí porque ya afecta al Total que se saca más abajo.
        Dim TotalAbonos As Decimal = Nothing
        ' Setting the value to Nothing makes it 0 first. The result from
        ' cortes.Monto_Abonos_CorteX for this shift is printed and also added to the expected
        ' cash.
        TotalAbonos = cortes.Monto_Abonos_CorteX(COidcortePRINT)

        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(TotalAbonos)
        row3("NombreDATO") = "Total de Abonos: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(COfondouser)
        row3("NombreDATO") = "Fondo de Caja: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        ' Expected cash is sales cash net of change (already including layaway cash), plus the
        ' fondo, plus abonos. Example: 1650 + 500 + 200 = 2350.
        Dim efectivoesperadoCO As Decimal = COefectivo + COfondouser + TotalAbonos
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(efectivoesperadoCO)
        row3("NombreDATO") = "Efectivo + Apartados + Abonos + Fondo: : "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(COmontouser)
        row3("NombreDATO") = "Conteo de efectivo de cajero: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        ' A positive difference means the cashier's count is below the expected cash, and a
        ' negative one means it is above. Example: expected 2350 with a count of 2300 gives 50.
        COdiferencia = efectivoesperadoCO - COmontouser
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(COdiferencia)
        row3("NombreDATO") = "Diferencia de efectivo: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        ' Item, kilogram and cancelled counts are written as plain numbers, not as currency.
        row3("DATOS") = COarticulos
        row3("NombreDATO") = "Cantidad de articulos vendidos: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = COgranel
        row3("NombreDATO") = "Cantidad de Kg vendidos (GRANEL): "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(COdescuentos)
        row3("NombreDATO") = "Descuentos aplicados: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = COartucloscan
        row3("NombreDATO") = "Cantidad de articulos cancelados: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(montocalculadoCO)
        row3("NombreDATO") = "Monto de ventas canceladas: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = ""
        row3("NombreDATO") = "----------Efectivo Recibido por Recargas----------"
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        ' dt5 is reused later for the item listing. Here it is still empty, so Clear has no
        ' effect.
        dt5.Clear()
        If TIPCON = 1 Then
            Dim cmd24 As New OleDb.OleDbCommand
            Dim da24 As New OleDb.OleDbDataAdapter
            cmd24.CommandText = "SELECT * from t_monederoFIJO where CORTEX = ? and Caja = ?"
            cmd24.Parameters.AddWithValue("@cortex", If(COidcortePRINT, ""))
            cmd24.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmd24.Connection = DBACC
            da24 = New OleDb.OleDbDataAdapter(cmd24)
            da24.Fill(dt5)
        Else
            Dim cmdd24 As New SqlClient.SqlCommand
            Dim dd24 As New SqlClient.SqlDataAdapter
            cmdd24.CommandText = "SELECT * from t_monederoFIJO where CORTEX = @cortex and Caja = @caja"
            cmdd24.Parameters.AddWithValue("@cortex", If(COidcortePRINT, ""))
            cmdd24.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmdd24.Connection = BDEXP
            dd24 = New SqlClient.SqlDataAdapter(cmdd24)
            dd24.Fill(dt5)
        End If

            ' saldo starts at 0 and sums every recharge Monto for the shift. It is printed on its
            ' own and not added to the expected cash.
            For Each row24 As DataRow In dt5.Rows
                saldo = saldo + Val(row24("Monto").ToString)
            Next

        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(saldo)
        row3("NombreDATO") = "Total de: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = ""
        row3("NombreDATO") = "--Nota: El total de efectivo recibido por recargas"
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = ""
        row3("NombreDATO") = "es independiente al efectivo recibido por ventas--"
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

        Dim ComisionaList() As String
        Dim hayComisionista As Boolean = False
        ' ComisionVendedorporCorteX fills the list and the flag. Length = Nothing compares the
        ' length to 0, so an empty list prints no commission heading.
        Call ComisionVendedorporCorteX(True, Date.Now, COidcortePRINT, ComisionaList, hayComisionista)
        If hayComisionista Then
            If Not ComisionaList.Length = Nothing Then

                row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
                row3("DATOS") = ""
                row3("NombreDATO") = "\\\\\\\\\\\\ COMISIONES //////"
                dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

                For Each Comisionista As String In ComisionaList
                    ' Blank entries in the list are skipped, so they produce no empty lines.
                    If Not Comisionista = "" Then
                        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
                        row3("DATOS") = ""
                        row3("NombreDATO") = Comisionista
                        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
                    End If
                Next

            End If
        End If

        'CALCULO DE APARTADOS
        Dim ApartadosTable As New DataTable
        ' Returns the layaways whose IDCorte_Inicial is this shift; Date.Now is ignored because
        ' InfoCorteX is True. The Boolean result is not checked, and on failure the table stays
        ' empty, so the section is omitted.
        RegistrosApartadosCortes(ApartadosTable, COidcortePRINT, Date.Now, True)

        ' Count compared with Nothing means zero rows, which skips the whole layaways section.
        If Not ApartadosTable.Rows.Count = Nothing Then

            row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
            row3("DATOS") = ""
            row3("NombreDATO") = "\\\\\\\\\\\\ APARTADOS //////"
            dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

            Dim ArticulosApartadosInt As Integer = 0

            For Each RowAp As DataRow In ApartadosTable.Rows


                row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
                row3("DATOS") = ""
                row3("NombreDATO") = "-----------------------"
                dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

                ' Convert.ToInt32 raises an exception on empty or non-integer text, which stops
                ' the print inside conteosxCO's Try. Example: layaways with 2, 1 and 4 items total
                ' 7.
                ArticulosApartadosInt += Convert.ToInt32(RowAp("ArticulosApartados").ToString)
                Dim ApartadosConteoTable As New DataTable

                row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
                row3("DATOS") = ""
                row3("NombreDATO") = "Cliente: " & RowAp("ClienteApartado").ToString
                dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

                row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
                row3("DATOS") = ""
                row3("NombreDATO") = "ID: " & RowAp("IDApartado").ToString & " Num Articulos: " & RowAp("ArticulosApartados").ToString
                dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

                row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
                row3("DATOS") = ""
                row3("NombreDATO") = "Total: $" & RowAp("Total").ToString & " Abonado: $" & RowAp("Abonado").ToString
                dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

                row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
                row3("DATOS") = ""
                row3("NombreDATO") = "Articulos Apartados: "
                dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
                ' The IDApartado text is converted implicitly to the Integer parameter.
                Call RegistrosApartados_Articulos(ApartadosConteoTable, RowAp("IDApartado").ToString)

                For Each RowApC As DataRow In ApartadosConteoTable.Rows
                    row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
                    row3("DATOS") = ""
                    row3("NombreDATO") = "Cantidad: " & RowApC("cantidad").ToString & " ID: " & RowApC("codigo").ToString & " Articulo: " & RowApC("Descripcion").ToString
                    dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
                Next

            Next
            row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
            row3("DATOS") = ""
            row3("NombreDATO") = ""
            dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

            row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
            row3("DATOS") = ""
            row3("NombreDATO") = "Articulos Totales Apartados: " & ArticulosApartadosInt
            dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

            row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
            row3("DATOS") = ""
            row3("NombreDATO") = ""
            dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)


        End If


        ' Item lines are read from c_cortedetalle for this machine and shift id, sorted by Codigo.
        If IMPArtiCUT = 1 Then
            dt5.Clear()
            If TIPCON = 1 Then
                Dim cmd244 As New OleDb.OleDbCommand
                Dim da244 As New OleDb.OleDbDataAdapter
                cmd244.CommandText = "SELECT * from c_cortedetalle where Maquina = ? and id = ? ORDER BY Codigo ASC"
                cmd244.Parameters.AddWithValue("@maquina", If(SERIAL, ""))
                cmd244.Parameters.AddWithValue("@id", If(COidcortePRINT, ""))
                cmd244.Connection = DBACC
                da244 = New OleDb.OleDbDataAdapter(cmd244)
                da244.Fill(dt5)
            Else
                Dim cmdd244 As New SqlClient.SqlCommand
                Dim dd244 As New SqlClient.SqlDataAdapter
                cmdd244.CommandText = "SELECT * from c_cortedetalle where Maquina = @maquina and id = @id ORDER BY Codigo ASC"
                cmdd244.Parameters.AddWithValue("@maquina", If(SERIAL, ""))
                cmdd244.Parameters.AddWithValue("@id", If(COidcortePRINT, ""))
                cmdd244.Connection = BDEXP
                dd244 = New SqlClient.SqlDataAdapter(cmdd244)
                dd244.Fill(dt5)
            End If
            ' The VENTAS heading and separator go to TICKETPOSVENTA, while the items themselves go
            ' to TICKETPOSARTI.
            If Not dt5.Rows.Count = Nothing Then
                row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
                row3("DATOS") = ""
                row3("NombreDATO") = "\\\\\\\\\\\\ VENTAS //////"
                dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
                row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
                row3("DATOS") = ""
                row3("NombreDATO") = "-----------------------------------------"
                dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
                For Each row As DataRow In dt5.Rows
                    Dim Cantidadd, codigoo As Decimal
                    Cantidadd = Val(row("cantidad").ToString)
                    ' Val keeps only the leading number of the code. Example: "123ABC" becomes 123
                    ' and "ABC" becomes 0. The result is stored in the PrecioUnitario column, and
                    ' PrecioTotal is left blank.
                    codigoo = Val(row("codigo").ToString)
                    row3 = dataSet.Tables("TICKETPOSARTI").NewRow
                    row3("Cantidad") = Cantidadd
                    row3("Descripcion") = row("descripcion").ToString
                    row3("PrecioUnitario") = codigoo
                    row3("PrecioTotal") = ""
                    dataSet.Tables("TICKETPOSARTI").Rows.Add(row3)
                Next
            End If
        End If
        ' The report object on MainMenu is shared with other tickets, so the template is reloaded
        ' here before the data is registered under the DataSet's name, DataSource1.
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\POSCorteX.mrt")

        MainMenu.StiReport2.RegData(dataSet.DataSetName, dataSet)
        ' Synchronize updates the report dictionary so it matches the tables and columns just
        ' registered.
        MainMenu.StiReport2.Dictionary.Synchronize()
        MainMenu.StiReport2.PrinterSettings.Copies = 1
        MainMenu.StiReport2.PrinterSettings.Collate = False
        ' An empty imppos leaves PrinterName as it was, so the report goes to whatever printer is
        ' already set.
        If imppos = "" Then
        Else
            MainMenu.StiReport2.PrinterSettings.PrinterName = imppos
        End If
        ' The dialog is turned off and its result preset to OK, so printing starts without asking
        ' the user.
        MainMenu.StiReport2.PrinterSettings.PrintDialogResult = DialogResult.OK
        MainMenu.StiReport2.PrinterSettings.ShowDialog = False
        MainMenu.StiReport2.Collate = 0
        ' Copies stays at 1 and Print is called ImpresionesTicket times. A value of 0 or less
        ' prints nothing.
        For i2 As Integer = 1 To ImpresionesTicket
            MainMenu.StiReport2.Print()
        Next
        ' Runs only after every print call returns; an exception above skips it.
        CorteXlist.TextBox1.Clear()
        CorteXlist.TextBox2.Clear()
    End Sub


#End Region
    ''' <summary>
    ''' Fills the caller's table. Returns True when the query runs and False on any exception, in
    ''' which case the table may be left empty. InfoCorteX True filters by the shift that opened the
    ''' layaway; False compares Fecha with CStr(FechaCorteZ), which formats the date in the current
    ''' culture, so rows match only if Fecha is stored in that same text form.
    ''' </summary>
    Public Function RegistrosApartadosCortes(ByRef DT_Apartados_Registro As DataTable, ByVal IDCorteX As String, ByVal FechaCorteZ As Date, ByVal InfoCorteX As Boolean) As Boolean
        Try

            If TIPCON = 1 Then
                Dim cmd As New OleDb.OleDbCommand
                Dim da As New OleDb.OleDbDataAdapter
                If InfoCorteX Then
                    cmd.CommandText = "SELECT * from t_apartadosDetalle where IDCorte_Inicial = ?"
                    cmd.Parameters.AddWithValue("@idcorte", If(IDCorteX, ""))
                Else
                    cmd.CommandText = "SELECT * from t_apartadosDetalle where Fecha = ?"
                    cmd.Parameters.AddWithValue("@fecha", CStr(FechaCorteZ))
                End If

                cmd.Connection = DBACC
                da = New OleDb.OleDbDataAdapter(cmd)
                da.Fill(DT_Apartados_Registro)
                ' Assigning to the function name sets the return value; execution continues to End
                ' Function.
                RegistrosApartadosCortes = True
            Else
                Dim cmdd As New SqlClient.SqlCommand
                Dim dd As New SqlClient.SqlDataAdapter
                If InfoCorteX Then
                    cmdd.CommandText = "SELECT * from t_apartadosDetalle where IDCorte_Inicial = @idcorte"
                    cmdd.Parameters.AddWithValue("@idcorte", If(IDCorteX, ""))
                Else
                    cmdd.CommandText = "SELECT * from t_apartadosDetalle where Fecha = @fecha"
                    cmdd.Parameters.AddWithValue("@fecha", CStr(FechaCorteZ))
                End If
                cmdd.Connection = BDEXP
                dd = New SqlClient.SqlDataAdapter(cmdd)
                dd.Fill(DT_Apartados_Registro)
                RegistrosApartadosCortes = True
            End If

        Catch ex As Exception
            RegistrosApartadosCortes = False
        End Try
    End Function

    ''' <summary>
    ''' Fills the caller's table with every c_apartadosreg row for one layaway id, passed as text.
    ''' Returns False if the query throws.
    ''' </summary>
    Public Function RegistrosApartados_Articulos(ByRef DT_Apartados_Articulos As DataTable, ByVal IDApartado As Integer) As Boolean
        Try
            If TIPCON = 1 Then
                Dim cmd As New OleDb.OleDbCommand
                Dim da As New OleDb.OleDbDataAdapter
                cmd.CommandText = "SELECT * from c_apartadosreg where ID = ?"
                cmd.Parameters.AddWithValue("@id", CStr(IDApartado))

                cmd.Connection = DBACC
                da = New OleDb.OleDbDataAdapter(cmd)
                da.Fill(DT_Apartados_Articulos)
                RegistrosApartados_Articulos = True
            Else
                Dim cmdd As New SqlClient.SqlCommand
                Dim dd As New SqlClient.SqlDataAdapter

                cmdd.CommandText = "SELECT * from c_apartadosreg where ID = @id"
                cmdd.Parameters.AddWithValue("@id", CStr(IDApartado))

                cmdd.Connection = BDEXP
                dd = New SqlClient.SqlDataAdapter(cmdd)
                dd.Fill(DT_Apartados_Articulos)
                RegistrosApartados_Articulos = True
            End If

        Catch ex As Exception
            RegistrosApartados_Articulos = False
        End Try
    End Function

    ''' <summary>
    ''' Entry point for the Z ticket. It reads c_ventasREG for this register and date and stops with
    ''' a message when there are no rows. Otherwise it rebuilds t_corteZDetalle as one quantity row
    ''' per Codigo, then calls conteosZCO to calculate and print.
    ''' </summary>
    Sub IniciaCorteZ(ByVal FechaCorteZ As String, ByVal ImprimirArticulos As Boolean)
        Dim cantidad, totalcantidad As Decimal
        Dim status, code As String
        Dim dt As New DataTable
        Dim dt2 As New DataTable
        Dim tipo As String

        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            cmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(cmd)
            cmd.CommandText = "SELECT * from c_ventasREG where caja = ? AND Fechaventa = ?"
            cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmd.Parameters.AddWithValue("@fecha", If(FechaCorteZ, ""))
            da.Fill(dt)
        Else
            Dim cmdd As New SqlClient.SqlCommand
            Dim dd As New SqlClient.SqlDataAdapter
            cmdd.CommandText = "SELECT * from c_ventasREG where caja = @caja AND Fechaventa = @fecha"
            cmdd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmdd.Parameters.AddWithValue("@fecha", If(FechaCorteZ, ""))
            cmdd.Connection = BDEXP
            dd = New SqlClient.SqlDataAdapter(cmdd)
            dd.Fill(dt)
        End If
        ' Rows.Count compared with Nothing means zero rows.
        If dt.Rows.Count = Nothing Then
            MsgBox("No existen ventas que imprimir.", MsgBoxStyle.Information)
        Else
            Try
                'Primeramente limpiamos la base de datos de la tabla donde se guardaran los resultados para imprimir
                If TIPCON = 1 Then
                    Dim CmdBack5 As New OleDb.OleDbCommand
                    CmdBack5.Connection = DBACC
                    ' The machine's old rows are deleted first so quantities start from zero. If
                    ' the delete fails, the method stops before counting anything.
                    CmdBack5.CommandText = "DELETE from t_corteZDetalle where Maquina = ?"
                    CmdBack5.Parameters.AddWithValue("@maquina", If(SERIAL, ""))
                    CmdBack5.ExecuteNonQuery()
                Else
                    Dim CmdBAck5 As New SqlClient.SqlCommand
                    CmdBAck5.Connection = BDEXP
                    CmdBAck5.CommandText = "DELETE from t_corteZDetalle where Maquina = @maquina"
                    CmdBAck5.Parameters.AddWithValue("@maquina", If(SERIAL, ""))
                    CmdBAck5.ExecuteNonQuery()
                End If
            Catch ex As Exception
                MsgBox("Error al limpiar la base de datos.", MsgBoxStyle.Information)
                Exit Sub
            End Try
            For Each row As DataRow In dt.Rows
                'reviso si el articulo es distinto
                status = row("Cancelada").ToString
                tipo = row("Tipo").ToString
                If status = "1" Then
                    ' These totals go into the cortes counterparts. This method does not reset
                    ' them; conteosZCO computes the CO totals again on its own.
                    cortes.montocalculadoX = cortes.montocalculadoX + Val(row("Neto").ToString)
                    If tipo = "4" Then
                    Else
                        cortes.xartucloscan = cortes.xartucloscan + Val(row("Cantidad").ToString)
                    End If
                Else
                    cortes.montocalculado = cortes.montocalculado + Val(row("Neto").ToString)
                    If tipo = "4" Then
                        cortes.xgranel = cortes.xgranel + Val(row("Cantidad").ToString)
                    Else
                        cortes.xarticulos = cortes.xarticulos + Val(row("Cantidad").ToString)
                    End If
                    ' Only non-cancelled rows reach this point. Each one looks up any existing
                    ' detail row for the same machine and code.
                    code = row("codigoart").ToString
                    cantidad = Val(row("Cantidad").ToString)
                    dt2.Clear()
                    If TIPCON = 1 Then
                        Dim cmd22 As New OleDb.OleDbCommand
                        Dim da22 As New OleDb.OleDbDataAdapter
                        cmd22.Connection = DBACC
                        da22 = New OleDb.OleDbDataAdapter(cmd22)
                        cmd22.CommandText = "SELECT * from t_corteZDetalle where Maquina = ? AND Codigo = ?"
                        cmd22.Parameters.AddWithValue("@maquina", If(SERIAL, ""))
                        cmd22.Parameters.AddWithValue("@codigo", code)
                        da22.Fill(dt2)
                    Else
                        Dim cmdd22 As New SqlClient.SqlCommand
                        Dim dd22 As New SqlClient.SqlDataAdapter
                        cmdd22.CommandText = "SELECT * from t_corteZDetalle where Maquina = @maquina AND Codigo = @codigo"
                        cmdd22.Parameters.AddWithValue("@maquina", If(SERIAL, ""))
                        cmdd22.Parameters.AddWithValue("@codigo", code)
                        cmdd22.Connection = BDEXP
                        dd22 = New SqlClient.SqlDataAdapter(cmdd22)
                        dd22.Fill(dt2)
                    End If

                    ' No row yet: insert one with the line's quantity and ID set to CorteXid.
                    ' Continue For skips the update below.
                    If dt2.Rows.Count = Nothing Then
                        If TIPCON = 1 Then
                            Dim cmd23 As New OleDb.OleDbCommand
                            cmd23.Connection = DBACC
                            cmd23.CommandText = " INSERT INTO t_corteZDetalle ([Maquina],[ID],[Cantidad],[Codigo]) Values (?,?,?,?)"
                            cmd23.Parameters.AddWithValue("@maquina", If(SERIAL, ""))
                            cmd23.Parameters.AddWithValue("@id", If(CStr(CorteXid), ""))
                            cmd23.Parameters.AddWithValue("@cantidad", CStr(cantidad))
                            cmd23.Parameters.AddWithValue("@codigo", code)
                            cmd23.ExecuteNonQuery()

                        Else
                            Dim cmdd23 As New SqlClient.SqlCommand
                            cmdd23.Connection = BDEXP
                            cmdd23.CommandText = " INSERT INTO t_corteZDetalle ([Maquina],[ID],[Cantidad],[Codigo]) Values (@maquina,@id,@cantidad,@codigo)"
                            cmdd23.Parameters.AddWithValue("@maquina", If(SERIAL, ""))
                            cmdd23.Parameters.AddWithValue("@id", If(CStr(CorteXid), ""))
                            cmdd23.Parameters.AddWithValue("@cantidad", CStr(cantidad))
                            cmdd23.Parameters.AddWithValue("@codigo", code)
                            cmdd23.ExecuteNonQuery()

                        End If

                        Continue For
                    End If
                    ' Only the first match is read. The insert-then-update pattern keeps one row
                    ' per machine and code. Example: code A sold 2 and then 3 is inserted as 2 and
                    ' then updated to 5.
                    totalcantidad = Val(dt2.Rows(0).Item("Cantidad").ToString)
                    Dim total As Decimal = cantidad + totalcantidad
                    If TIPCON = 1 Then
                        Dim cmd232 As New OleDb.OleDbCommand
                        cmd232.Connection = DBACC
                        cmd232.CommandText = "UPDATE t_corteZDetalle SET Cantidad = ? where Maquina = ? AND Codigo = ?"
                        ' The new quantity is sent as text via CStr, as in the insert above.
                        cmd232.Parameters.AddWithValue("@cantidad", CStr(total))
                        cmd232.Parameters.AddWithValue("@maquina", If(SERIAL, ""))
                        cmd232.Parameters.AddWithValue("@codigo", code)
                        cmd232.ExecuteNonQuery()
                    Else
                        Dim cmdd232 As New SqlClient.SqlCommand
                        cmdd232.Connection = BDEXP
                        cmdd232.CommandText = "UPDATE t_corteZDetalle SET Cantidad = @cantidad where Maquina = @maquina AND Codigo = @codigo"
                        cmdd232.Parameters.AddWithValue("@cantidad", CStr(total))
                        cmdd232.Parameters.AddWithValue("@maquina", If(SERIAL, ""))
                        cmdd232.Parameters.AddWithValue("@codigo", code)
                        cmdd232.ExecuteNonQuery()
                    End If

                End If
            Next
            ' Reached only when the date had sales and the detail rebuild finished.
            Call conteosZCO(FechaCorteZ, ImprimirArticulos)


        End If
    End Sub
    ''' <summary>
    ''' Same flow as conteosxCO, but it filters c_ventasREG by date, runs the layaway and payment
    ''' sums in date mode, and prints the Z ticket. The resets are needed for the same reason: later
    ''' steps only add.
    ''' </summary>
    Sub conteosZCO(ByVal FechaCorteZ As String, ByVal ImprimirArticulos As Boolean)
        Dim dt As New DataTable
        Dim dt2 As New DataTable
        montocalculadoCO = 0
        COmontocalculado = 0
        COartucloscan = 0
        COefectivo = 0
        COtcredito = 0
        COtcheques = 0
        COcredito = 0
        COmonedero = 0
        COdescuentos = 0
        COdiferencia = 0
        COarticulos = 0
        COgranel = 0
        COarticulos = 0
        COgranel = 0
        COcomision = 0
        Dim status, tipo As String

        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            cmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(cmd)
            cmd.CommandText = "SELECT * from c_ventasREG where caja = ? AND Fechaventa = ?"
            cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmd.Parameters.AddWithValue("@fecha", If(FechaCorteZ, ""))
            da.Fill(dt)
        Else
            Dim cmdd As New SqlClient.SqlCommand
            Dim dd As New SqlClient.SqlDataAdapter
            cmdd.CommandText = "SELECT * from c_ventasREG where caja = @caja AND Fechaventa = @fecha"
            cmdd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmdd.Parameters.AddWithValue("@fecha", If(FechaCorteZ, ""))
            cmdd.Connection = BDEXP
            dd = New SqlClient.SqlDataAdapter(cmdd)
            dd.Fill(dt)
        End If


        ' Same classification as the X count: Cancelada "1" feeds the cancelled totals, and Tipo
        ' "4" quantities count as bulk.
        For Each row As DataRow In dt.Rows
            status = row("Cancelada").ToString
            tipo = row("Tipo").ToString
            If status = "1" Then
                montocalculadoCO = montocalculadoCO + Val(row("Neto").ToString)
                If tipo = "4" Then
                Else
                    COartucloscan = COartucloscan + Val(row("Cantidad").ToString)
                End If
            Else
                COmontocalculado = COmontocalculado + Val(row("Neto").ToString)
                If tipo = "4" Then
                    COgranel = COgranel + Val(row("Cantidad").ToString)
                Else
                    COarticulos = COarticulos + Val(row("Cantidad").ToString)
                End If
            End If

        Next
        Try
            ' Date mode matches layaway payments whose Fecha equals the FechaCorteZ text. If it
            ' fails, the ticket still prints without layaway cash.
            Call conteoXApartadosCO(False, FechaCorteZ)
        Catch ex As Exception
            ERR2 = "El error se produjo al intentar calcular apartados"
            ERR3 = "Impresion de ticket de corte Z"
            Dim FRM As New ErrorWIN
            FRM.Show()
        End Try
        Try
            ' Date mode sums the day's payment details and sets COfondouser to the total fondo of
            ' that day's shifts. It does not read the shift header fields.
            Call calculaXventaCO(False, FechaCorteZ)
            Call imprimircortezCO(FechaCorteZ, ImprimirArticulos)
        Catch ex As Exception
            ERR2 = "El error se produjo al intentar imprimir el ticket"
            ERR3 = "Impresion de ticket de corte z"
            ERRCAP = ERR3 & vbNewLine & ex.Message
            Call capturapantalla()
            Call EnvioError.Show()
        End Try

    End Sub
    ''' <summary>
    ''' Same payment sums and header read as calculaXventaCO with CorteX True. It adds to the CO
    ''' totals without clearing them, and it filters by COidcortePRINT.
    ''' </summary>
    Sub calculaZventaCO()
        Dim dt As New DataTable
        Dim status As String
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            cmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(cmd)
            cmd.CommandText = "SELECT * from t_ventasDetalle where caja = ? AND CorteX = ?"
            cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmd.Parameters.AddWithValue("@cortex", If(COidcortePRINT, ""))
            da.Fill(dt)
        Else
            Dim cmdd As New SqlClient.SqlCommand
            Dim dd As New SqlClient.SqlDataAdapter
            cmdd.CommandText = "SELECT * from t_ventasDetalle where caja = @caja AND CorteX = @cortex"
            cmdd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmdd.Parameters.AddWithValue("@cortex", If(COidcortePRINT, ""))
            cmdd.Connection = BDEXP
            dd = New SqlClient.SqlDataAdapter(cmdd)
            dd.Fill(dt)
        End If
        For Each row As DataRow In dt.Rows
            status = row("Cancelada").ToString
            ' Same numeric comparison as in calculaXventaCO: the Cancelada text must convert to a
            ' number.
            If status = 1 Then
            Else
                COefectivo = COefectivo + Val(row("Efectivo").ToString) - Val(row("cambio").ToString)
                COtcredito = COtcredito + Val(row("Tcredito").ToString)
                COcredito = COcredito + Val(row("Creditocli").ToString)
                COtcheques = COtcheques + Val(row("Cheque").ToString)
                COmonedero = COmonedero + Val(row("Monedero").ToString)
                COdescuentos = COdescuentos + Val(row("Descuentos").ToString)
                COcomision = COcomision + Val(row("ComisionCobra").ToString)
            End If
        Next
        dt.Clear()
        If TIPCON = 1 Then
            Dim cmd2 As New OleDb.OleDbCommand
            Dim da2 As New OleDb.OleDbDataAdapter
            cmd2.Connection = DBACC
            da2 = New OleDb.OleDbDataAdapter(cmd2)
            cmd2.CommandText = "SELECT * from t_cortex where Caja = ? AND NumCorteX = ?"
            cmd2.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmd2.Parameters.AddWithValue("@cortex", If(COidcortePRINT, ""))
            da2.Fill(dt)
        Else
            Dim cmdd2 As New SqlClient.SqlCommand
            Dim dd2 As New SqlClient.SqlDataAdapter
            cmdd2.CommandText = "SELECT * from t_cortex where Caja = @caja AND NumCorteX = @cortex"
            cmdd2.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmdd2.Parameters.AddWithValue("@cortex", If(COidcortePRINT, ""))
            cmdd2.Connection = BDEXP
            dd2 = New SqlClient.SqlDataAdapter(cmdd2)
            dd2.Fill(dt)
        End If

        ' The last matching t_cortex row sets the header fields. With no match they keep their
        ' earlier values.
        For Each row As DataRow In dt.Rows
            COfechain = row("InicioFecha").ToString
            COfechafin = row("FinalFecha").ToString
            COncaja = row("Caja").ToString
            COmontouser = FormatCurrency(row("ConteoCajero").ToString)
            COfondouser = FormatCurrency(row("Fondo").ToString)
        Next
    End Sub
    ''' <summary>
    ''' Builds the daily ticket from the CO fields set in date mode. Compared with the X ticket, the
    ''' header uses SERIAL and a blank TicketID, there are no abonos, cashier-count or difference
    ''' lines, and the report is printed once with the POSCorteZ template.
    ''' </summary>
    Sub imprimircortezCO(ByVal FechaCorteZ As String, ByVal ImprimirArticulos As Boolean)
        Dim saldo As Decimal
        Dim dataSet As New DataSet("DataSource1")
        Try
            dataSet.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch exc As Exception
            MsgBox(exc.Message)
            Exit Sub
        End Try
        Dim rowEMPRESA As DataRow
        rowEMPRESA = dataSet.Tables("TICKETPOSEMPRESA").NewRow
        rowEMPRESA("EmpNombre") = tnombre
        rowEMPRESA("EmpRFC") = trfc
        rowEMPRESA("EmpDireccion") = tdireccion
        rowEMPRESA("EmpColonia") = tcolonia
        rowEMPRESA("EmpTel") = ttelefono
        rowEMPRESA("ClienteNombre") = SERIAL
        rowEMPRESA("TicketID") = ""
        ' The header date is the FechaCorteZ text exactly as received.
        rowEMPRESA("Fecha") = FechaCorteZ
        dataSet.Tables("TICKETPOSEMPRESA").Rows.Add(rowEMPRESA)
        'calculos de ventas por corte 
        Dim dt5 As New DataTable
        Dim row3 As DataRow
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(COmontocalculado)
        row3("NombreDATO") = "TOTAL DE VENTAS: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(COefectivo)
        row3("NombreDATO") = "Ventas en Efectivo: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        ' The card total again includes commissions, as on the X ticket.
        Dim TCredito As Decimal = COtcredito + COcomision
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(TCredito)
        row3("NombreDATO") = "Ventas con T. de Credito: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = ""
        row3("NombreDATO") = "NOTA: Las ventas con T de Credito ya incluyen las comisiones"
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(COcomision)
        row3("NombreDATO") = "Comisiones cobradas T. de Credito: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(COcredito)
        row3("NombreDATO") = "Ventas a Credito: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(COtcheques)
        row3("NombreDATO") = "Ventas con Cheque: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(COmonedero)
        row3("NombreDATO") = "Ventas de Monedero: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(COApartadosEfectivo)
        row3("NombreDATO") = "Efectivo de Apartados: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        ' Unlike the X ticket, no abonos total is added here. COfondouser holds the fondos of the
        ' shifts with sales on FechaCorteZ, summed by calculaXventaCO.
        Dim efectivoesperadoCO As Decimal = COefectivo + COfondouser
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(efectivoesperadoCO)
        row3("NombreDATO") = "Efectivo + Apartados: : "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        ' Counts are written as plain numbers, as on the X ticket.
        row3("DATOS") = COarticulos
        row3("NombreDATO") = "Cantidad de articulos vendidos: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = COgranel
        row3("NombreDATO") = "Cantidad de Kg vendidos (GRANEL): "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(COdescuentos)
        row3("NombreDATO") = "Descuentos aplicados: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = COartucloscan
        row3("NombreDATO") = "Cantidad de articulos cancelados: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(montocalculadoCO)
        row3("NombreDATO") = "Monto de ventas canceladas: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = ""
        row3("NombreDATO") = "----------Efectivo Recibido por Recargas----------"
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        dt5.Clear()
        If TIPCON = 1 Then
            Dim cmd24 As New OleDb.OleDbCommand
            Dim da24 As New OleDb.OleDbDataAdapter
            ' Recharges are selected by date and register instead of by shift.
            cmd24.CommandText = "SELECT * from t_monederoFIJO where Fecha = ? and Caja = ?"
            cmd24.Parameters.AddWithValue("@fecha", If(FechaCorteZ, ""))
            cmd24.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmd24.Connection = DBACC
            da24 = New OleDb.OleDbDataAdapter(cmd24)
            da24.Fill(dt5)
        Else
            Dim cmdd24 As New SqlClient.SqlCommand
            Dim dd24 As New SqlClient.SqlDataAdapter
            cmdd24.CommandText = "SELECT * from t_monederoFIJO where Fecha = @fecha and Caja = @caja"
            cmdd24.Parameters.AddWithValue("@fecha", If(FechaCorteZ, ""))
            cmdd24.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmdd24.Connection = BDEXP
            dd24 = New SqlClient.SqlDataAdapter(cmdd24)
            dd24.Fill(dt5)
        End If
        ' saldo starts at 0 and is printed separately from the expected cash.
        For Each row24 As DataRow In dt5.Rows
            saldo = saldo + Val(row24("Monto").ToString)
        Next
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = FormatCurrency(saldo)
        row3("NombreDATO") = "Total de: "
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = ""
        row3("NombreDATO") = "--Nota: El total de efectivo recibido por recargas"
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
        row3("DATOS") = ""
        row3("NombreDATO") = "es independiente al efectivo recibido por ventas--"
        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

        Dim ComisionaList() As String
        Dim hayComisionista As Boolean = False
        ' Date mode: the date is passed with False. COidcortePRINT still holds whatever the last X
        ' ticket set.
        Call ComisionVendedorporCorteX(False, FechaCorteZ, COidcortePRINT, ComisionaList, hayComisionista)
        If hayComisionista Then
            ' An empty list skips the heading; blank names are skipped below.
            If Not ComisionaList.Length = Nothing Then

                row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
                row3("DATOS") = ""
                row3("NombreDATO") = "\\\\\\\\\\\\ COMISIONES //////"
                dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

                For Each Comisionista As String In ComisionaList
                    If Not Comisionista = "" Then
                        row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
                        row3("DATOS") = ""
                        row3("NombreDATO") = Comisionista
                        dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
                    End If
                Next

            End If
        End If

        'CALCULO DE APARTADOS
        Dim ApartadosTable As New DataTable
        ' Date mode passes an empty shift id and selects layaways by Fecha.
        RegistrosApartadosCortes(ApartadosTable, "", FechaCorteZ, False)

        If Not ApartadosTable.Rows.Count = Nothing Then

            row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
            row3("DATOS") = ""
            row3("NombreDATO") = "\\\\\\\\\\\\ APARTADOS //////"
            dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)


            ' Unlike the X ticket, no running total of layaway items is kept or printed.
            For Each RowAp As DataRow In ApartadosTable.Rows

                Dim ApartadosConteoTable As New DataTable

                row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
                row3("DATOS") = ""
                row3("NombreDATO") = "-----------------------"
                dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

                row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
                row3("DATOS") = ""
                row3("NombreDATO") = "Cliente: " & RowAp("ClienteApartado").ToString
                dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

                row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
                row3("DATOS") = ""
                row3("NombreDATO") = "ID: " & RowAp("IDApartado").ToString & " Num Articulos: " & RowAp("ArticulosApartados").ToString
                dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

                row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
                row3("DATOS") = ""
                row3("NombreDATO") = "Total: $" & RowAp("Total").ToString & " Abonado: $" & RowAp("Abonado").ToString
                dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

                row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
                row3("DATOS") = ""
                row3("NombreDATO") = "Articulos Apartados: "
                dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)
                ' The IDApartado text is converted implicitly to the Integer parameter.
                Call RegistrosApartados_Articulos(ApartadosConteoTable, RowAp("IDApartado").ToString)

                For Each RowApC As DataRow In ApartadosConteoTable.Rows

                    row3 = dataSet.Tables("TICKETPOSVENTA").NewRow
                    row3("DATOS") = ""
                    row3("NombreDATO") = "Cantidad: " & RowApC("cantidad").ToString & " ID: " & RowApC("codigo").ToString & " Articulo: " & RowApC("Descripcion").ToString
                    dataSet.Tables("TICKETPOSVENTA").Rows.Add(row3)

                Next

            Next
        End If


        ' Reads c_corteZdetalle rows for this machine only, with no date or id filter, sorted by
        ' Codigo.
        If ImprimirArticulos Then
            dt5.Clear()
            If TIPCON = 1 Then
                Dim cmd244 As New OleDb.OleDbCommand
                Dim da244 As New OleDb.OleDbDataAdapter
                cmd244.CommandText = "SELECT * from c_corteZdetalle where Maquina = ? ORDER BY Codigo ASC"
                cmd244.Parameters.AddWithValue("@maquina", If(SERIAL, ""))
                cmd244.Connection = DBACC
                da244 = New OleDb.OleDbDataAdapter(cmd244)
                da244.Fill(dt5)
            Else
                Dim cmdd244 As New SqlClient.SqlCommand
                Dim dd244 As New SqlClient.SqlDataAdapter
                cmdd244.CommandText = "SELECT * from c_corteZdetalle where Maquina = @maquina ORDER BY Codigo ASC"
                cmdd244.Parameters.AddWithValue("@maquina", If(SERIAL, ""))
                cmdd244.Connection = BDEXP
                dd244 = New SqlClient.SqlDataAdapter(cmdd244)
                dd244.Fill(dt5)
            End If

            If Not dt5.Rows.Count = Nothing Then
                For Each row As DataRow In dt5.Rows
                    Dim Cantidadd, codigoo As Decimal
                    Cantidadd = Val(row("cantidad").ToString)
                    ' Val keeps the leading digits of the code, and the result goes into
                    ' PrecioUnitario, as on the X ticket.
                    codigoo = Val(row("codigo").ToString)
                    row3 = dataSet.Tables("TICKETPOSARTI").NewRow
                    row3("Cantidad") = Cantidadd
                    row3("Descripcion") = row("descripcion").ToString
                    row3("PrecioUnitario") = codigoo
                    row3("PrecioTotal") = ""
                    dataSet.Tables("TICKETPOSARTI").Rows.Add(row3)
                Next
            End If
        End If
        ' Reloading the template replaces whatever report the shared object held before.
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\POSCorteZ.mrt")

        MainMenu.StiReport2.RegData(dataSet.DataSetName, dataSet)
        MainMenu.StiReport2.Dictionary.Synchronize()

        MainMenu.StiReport2.PrinterSettings.Copies = 1
        MainMenu.StiReport2.PrinterSettings.Collate = False
        ' An empty imppos keeps the printer already set on the report.
        If imppos = "" Then
        Else
            MainMenu.StiReport2.PrinterSettings.PrinterName = imppos
        End If
        MainMenu.StiReport2.PrinterSettings.PrintDialogResult = DialogResult.OK
        MainMenu.StiReport2.PrinterSettings.ShowDialog = False
        MainMenu.StiReport2.Collate = 0
        ' Printed once; the CorteXlist text boxes are not touched on this path.
        MainMenu.StiReport2.Print()
    End Sub
    ''' <summary>
    ''' Sums payments from t_apartadosAbonos for this register, filtered by shift id when CorteX is
    ''' True or by Fecha otherwise. Only rows with MontoSeparado 0 and Cancelada '0' count. The sum
    ''' is stored in COApartadosEfectivo and also added to COefectivo.
    ''' </summary>
    Sub conteoXApartadosCO(ByVal CorteX As Boolean, ByVal FechaCorteZ As String)
        Dim dt As New DataTable
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim da As New OleDb.OleDbDataAdapter
            cmd.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(cmd)
            If CorteX Then
                ' The Cancelada test is written as text ('0') inside the SQL, unlike the numeric
                ' test used on the detail rows.
                cmd.CommandText = "SELECT * from t_apartadosAbonos where caja = ? AND CorteX = ? AND MontoSeparado = 0 AND Cancelada = '0'"
                cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("@cortex", If(COidcortePRINT, ""))
            Else
                cmd.CommandText = "SELECT * from t_apartadosAbonos where caja = ? AND Fecha = ? AND MontoSeparado = 0 AND Cancelada = '0'"
                cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("@fecha", If(FechaCorteZ, ""))
            End If
            da.Fill(dt)
        Else
            Dim cmdd As New SqlClient.SqlCommand
            Dim dd As New SqlClient.SqlDataAdapter
            If CorteX Then
                cmdd.CommandText = "SELECT * from t_apartadosAbonos where caja = @caja AND CorteX = @cortex AND MontoSeparado = 0 AND Cancelada = '0'"
                cmdd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmdd.Parameters.AddWithValue("@cortex", If(COidcortePRINT, ""))
            Else
                cmdd.CommandText = "SELECT * from t_apartadosAbonos where caja = @caja AND Fecha = @fecha AND MontoSeparado = 0 AND Cancelada = '0'"
                cmdd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmdd.Parameters.AddWithValue("@fecha", If(FechaCorteZ, ""))
            End If
            cmdd.Connection = BDEXP
            dd = New SqlClient.SqlDataAdapter(cmdd)
            dd.Fill(dt)
        End If

        ' Nothing resets the Decimal to 0. This is needed because neither conteosxCO nor
        ' conteosZCO clears the field.
        COApartadosEfectivo = Nothing
        For Each row As DataRow In dt.Rows
            ' Example: payments of 100 and 250 give 350.
            COApartadosEfectivo += Val(row("Abono").ToString)
        Next
        ' Adding the sum here means the ticket's cash line and expected-cash figure include
        ' layaway money; the ticket also shows it on its own line. Example: 350 here plus 1300 of
        ' sales cash from calculaXventaCO gives a COefectivo of 1650.
        COefectivo += COApartadosEfectivo
    End Sub
End Module
