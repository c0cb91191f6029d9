' Lists X cash-register cuts, lets the user pick one and prints a ticket summarising it. Picking a
' list row copies three of its columns into text boxes and clears the reprint ID held on cortes.
' Printing draws the store header from MODtickets and the totals from cortes. It also works out
' cash plus float and the cash difference from the float in TextBox3, and sums recharge cash from
' the database. When CheckBox1 is ticked it lists the sold items across as many pages as needed.
' Queries use OleDb when TIPCON is 1 and SqlClient otherwise, and FilaSiguiente carries the item
' position from one page to the next.
Imports System.Drawing.Printing
Public Class CorteXlist

    ''' <summary>
    ''' Copies the focused row's columns 0, 3 and 1 into TextBox1, TextBox2 and TextBox3. TextBox1
    ''' is the ID that Button2 checks, and TextBox3 is the float that PrintPage parses. If
    ''' FocusedItem is Nothing the access throws, the empty Catch swallows it, and the boxes keep
    ''' their previous values.
    ''' </summary>
    Private Sub ListView1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        Try
            ' PrintPage reads IDCorteXReimp for the title and for both queries, so it has to be
            ' assigned again after a selection and before printing.
            cortes.IDCorteXReimp = ""

            TextBox1.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
            TextBox2.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(3).Text
            TextBox3.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(1).Text

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Does the same copy as the single click, so the three handlers must be changed together if
    ''' the list's column order changes.
    ''' </summary>
    Private Sub ListView1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDoubleClick
        Try
            cortes.IDCorteXReimp = ""

            TextBox1.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
            TextBox2.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(3).Text
            TextBox3.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(1).Text

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fires on keyboard selection changes as well, so the boxes also follow the focused row when
    ''' the user navigates without the mouse.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged


        Try
            cortes.IDCorteXReimp = ""

            TextBox1.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
            TextBox2.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(3).Text
            TextBox3.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(1).Text
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Index of the first item row that the next page prints; BeginPrint sets it back to 0.
    ''' </summary>
    Private FilaSiguiente As Integer = 0

    ''' <summary>
    ''' BeginPrint runs once per job before the first PrintPage, so every job, including a reprint,
    ''' starts the item list at row 0.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        FilaSiguiente = 0
    End Sub

    ''' <summary>
    ''' Draws the ticket. Item rows that do not fit above the bottom margin go on the next page,
    ''' which repeats the ticket above the item list and continues from FilaSiguiente.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' All three fonts are disposed at both exits of this handler: the cancelled-float path and
        ' the normal end.
        Dim printFont As Font = New Font("Arial", 7, FontStyle.Bold)
        Dim printFont2 As Font = New Font("Arial", 7, FontStyle.Bold)
        Dim printFont3 As Font = New Font("Arial", 20, FontStyle.Bold)

        ' lines is the running y position in page units, and each text row moves it down by lines2
        ' (15).
        Dim lines As Integer = 10
        Dim lines2 As Integer = 15

        e.Graphics.DrawString("" & MODtickets.tnombre & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        e.Graphics.DrawString("RFC: " & MODtickets.trfc & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        e.Graphics.DrawString("" & MODtickets.tdireccion & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        e.Graphics.DrawString("" & MODtickets.tcolonia & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2

        e.Graphics.DrawString("TEL: " & MODtickets.ttelefono & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2

        ' The title is drawn in 20-point type at x 50, and the extra 20 added to lines leaves room
        ' for the taller font.
        e.Graphics.DrawString("CorteX N° " & cortes.IDCorteXReimp & "", printFont3, System.Drawing.Brushes.Black, 50, lines) : lines = lines + lines2 + 20

        e.Graphics.DrawString("Fecha de Inicio: " & cortes.xfechain & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        e.Graphics.DrawString("Fecha Final: " & cortes.xfechafin & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        e.Graphics.DrawString("N° de Caja: " & cortes.xncaja & "", printFont2, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        e.Graphics.DrawString("----------------------------------------------------------------------------", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        e.Graphics.DrawString("TOTAL DE VENTAS: $" & cortes.montocalculado & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        e.Graphics.DrawString("Ventas en Efectivo: $" & cortes.Xefectivo & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        ' In VB the + is evaluated before the & concatenations, so the two values are combined
        ' first; with numbers such as 100 and 3 the ticket shows $103.
        e.Graphics.DrawString("Ventas con T. de Credito: $" & cortes.Xtcredito + cortes.xcomision & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        e.Graphics.DrawString("NOTA: Las ventas con T de Credito ya incluyen las comisiones", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        e.Graphics.DrawString("Comisiones cobradas T. de Credito: $" & cortes.xcomision & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        e.Graphics.DrawString("Ventas a Credito: $" & cortes.Xcredito & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        e.Graphics.DrawString("Ventas con Cheque: $" & cortes.Xtcheques & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        e.Graphics.DrawString("Ventas de Monedero: $" & cortes.Xmonedero & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        e.Graphics.DrawString("Efectivo de Apartados: $" & cortes.XApartadosEfectivo & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2

        Dim XECAJE As Decimal
        Try
            ' The float comes from list column 1 through TextBox3. If the text cannot be
            ' converted, the print is cancelled.
            cortes.xfondouser = CType(FormatCurrency(TextBox3.Text, , , , ), Decimal)
        Catch ex As Exception
            ' Setting e.Cancel stops the whole print job, so a bad float prints nothing after the
            ' lines already drawn on this page.
            MsgBox("Fondo de caja no valido: " & ex.Message, MsgBoxStyle.Exclamation)
            e.Cancel = True
            printFont.Dispose()
            printFont2.Dispose()
            printFont3.Dispose()
            Exit Sub
        End Try
       
        e.Graphics.DrawString("Fondo de Caja: $" & cortes.xfondouser & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2

        ' Worked example: cash sales of 500 plus a float of 200 give 700 expected in the drawer.
        XECAJE = cortes.Xefectivo + cortes.xfondouser
        e.Graphics.DrawString("Efectivo + Fondo: $" & XECAJE & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2

        e.Graphics.DrawString("Conteo de efectivo de cajero: $" & cortes.montouser & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2

        ' Continuing the example, a cashier count of 690 gives a difference of 10. A positive
        ' value means less cash was counted than expected, and a negative value means more.
        cortes.diferencia = (XECAJE) - (cortes.montouser)
        e.Graphics.DrawString("Diferencia de efectivo: $" & cortes.diferencia & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2


        e.Graphics.DrawString("Cantidad de articulos vendidos: " & cortes.xarticulos & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        e.Graphics.DrawString("Cantidad de Kg vendidos (GRANEL): " & cortes.xgranel & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        e.Graphics.DrawString("Descuentos aplicados: $" & cortes.Xdescuentos & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2

        e.Graphics.DrawString("Cantidad de articulos cancelados: " & cortes.xartucloscan & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        e.Graphics.DrawString("Monto de ventas canceladas: $" & cortes.montocalculadoX & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2


        '---------------EFECTIVO POR RECARGAS TAE    
        e.Graphics.DrawString("---------Efectivo Recibido por Recargas----------------------", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2

        Dim TAE_DATATABLE As New DataTable
        Dim TAE_TOTALEFE As Decimal
        ' Both branches read the same table with the same filters; only the driver and the
        ' connection (DBACC or BDEXP) change.
        If TIPCON = 1 Then
            Dim ocmdt As New OleDb.OleDbCommand
            Dim oDatAdt As New OleDb.OleDbDataAdapter
            ' OleDb binds ? placeholders by position, so the cut ID must be added before the
            ' register serial.
            ocmdt.CommandText = "SELECT * from t_monederoFIJO where CORTEX = ? and Caja = ?"
            ocmdt.Parameters.AddWithValue("?", cortes.IDCorteXReimp)
            ocmdt.Parameters.AddWithValue("?", SERIAL)
            ocmdt.Connection = DBACC
            oDatAdt = New OleDb.OleDbDataAdapter(ocmdt)
            oDatAdt.Fill(TAE_DATATABLE)
        Else
            Dim ocmdt As New SqlClient.SqlCommand
            Dim oDatAdt As New SqlClient.SqlDataAdapter
            ocmdt.CommandText = "SELECT * from t_monederoFIJO where CORTEX = @cortex and Caja = @caja"
            ocmdt.Parameters.AddWithValue("@cortex", cortes.IDCorteXReimp)
            ocmdt.Parameters.AddWithValue("@caja", SERIAL)
            ocmdt.Connection = BDEXP
            oDatAdt = New SqlClient.SqlDataAdapter(ocmdt)
            oDatAdt.Fill(TAE_DATATABLE)
        End If

        For Each rTt As DataRow In TAE_DATATABLE.Rows
            ' Val parses the leading numeric part of the text and gives 0 for non-numeric text, so
            ' a bad Monto adds nothing instead of failing.
            TAE_TOTALEFE = TAE_TOTALEFE + Val(rTt("Monto").ToString)
        Next

        e.Graphics.DrawString("Total de: " & FormatCurrency(TAE_TOTALEFE, , , , ) & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        e.Graphics.DrawString("--Nota: El total de efectivo recibido por recargas", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
        e.Graphics.DrawString("es independiente al efectivo recibido por ventas--", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2


        ' Only this branch can set HasMorePages; with the box unticked the ticket is always a
        ' single page.
        If CheckBox1.Checked Then
            e.Graphics.DrawString("----------------------------------------------------------------------------", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
            e.Graphics.DrawString("[Cant.]  [Codigo]          [Descripcion]", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
            e.Graphics.DrawString("----------------------------------------------------------------------------", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2

            ' Clear removes the recharge rows but keeps their columns, and the next Fill adds the
            ' detail table's columns to the same DataTable.
            TAE_DATATABLE.Clear()

            Dim Artic As Decimal
            Dim DESC1 As String
            Dim DESC2 As String
            Dim CODI As Decimal

            If TIPCON = 1 Then
                Dim OLECM As New OleDb.OleDbCommand
                Dim OBDA As New OleDb.OleDbDataAdapter

                ' Here the positional order is register serial first and then cut ID, the reverse
                ' of the recharge query, and it must match the ? order.
                OLECM.CommandText = "SELECT * from c_cortedetalle where Maquina = ? and id = ? ORDER BY Codigo ASC"
                OLECM.Parameters.AddWithValue("?", SERIAL)
                OLECM.Parameters.AddWithValue("?", cortes.IDCorteXReimp)
                OLECM.Connection = DBACC

                OBDA = New OleDb.OleDbDataAdapter(OLECM)
                OBDA.Fill(TAE_DATATABLE)

            Else
                Dim OLECM As New SqlClient.SqlCommand
                Dim OBDA As New SqlClient.SqlDataAdapter

                OLECM.CommandText = "SELECT * from c_cortedetalle where Maquina = @maquina and id = @id ORDER BY Codigo ASC"
                OLECM.Parameters.AddWithValue("@maquina", SERIAL)
                OLECM.Parameters.AddWithValue("@id", cortes.IDCorteXReimp)
                OLECM.Connection = BDEXP

                OBDA = New SqlClient.SqlDataAdapter(OLECM)
                OBDA.Fill(TAE_DATATABLE)

            End If


            ' Every page redraws the full header and reruns both queries, then resumes the item
            ' rows at FilaSiguiente.
            For i As Integer = FilaSiguiente To TAE_DATATABLE.Rows.Count - 1
                Dim rss As DataRow = TAE_DATATABLE.Rows(i)
                ' Each page prints at least one item row, so a page always moves the list on.
                If i > FilaSiguiente AndAlso lines + 2 * lines2 > e.MarginBounds.Bottom Then
                    ' The check keeps 30 units (2 × 15) free for an item and its possible second
                    ' description line. For example, lines at 1080 with a bottom margin of 1100
                    ' gives 1110, so row i starts the next page.
                    FilaSiguiente = i
                    e.HasMorePages = True
                    Exit For
                End If

                Artic = Val(rss("cantidad").ToString)
                ' Mid is 1-based, so characters 1 to 30 go on the first line and 31 to 80 on the
                ' second; anything past 80 is not printed. For a description of 30 characters or
                ' fewer, Mid returns an empty DESC2.
                DESC1 = Mid(rss("descripcion").ToString, 1, 30)
                DESC2 = Mid(rss("descripcion").ToString, 31, 50)
                CODI = Val(rss("codigo").ToString)

                e.Graphics.DrawString("" & Artic & "", printFont, System.Drawing.Brushes.Black, 0, lines)
                ' Quantity, code and description sit at fixed x positions 0, 35 and 120, which
                ' line up under the column header drawn above.
                e.Graphics.DrawString("" & CODI & "", printFont, System.Drawing.Brushes.Black, 35, lines)
                e.Graphics.DrawString("" & DESC1 & "", printFont, System.Drawing.Brushes.Black, 120, lines) : lines = lines + lines2

                ' The second line is drawn only when the description ran past 30 characters, and
                ' only then does lines advance a second time.
                If DESC2 = "" Then
                Else
                    e.Graphics.DrawString("" & DESC2 & "", printFont, System.Drawing.Brushes.Black, 0, lines) : lines = lines + lines2
                End If
            Next

        End If

        ' When the item loop ends without breaking, HasMorePages keeps its default of False, and
        ' the job ends after this page.
        printFont.Dispose()
        printFont2.Dispose()
        printFont3.Dispose()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' TextBox1 is filled only from a list row, so an empty value means nothing has been picked
        ' yet.
        If TextBox1.Text = "" Then
            MsgBox("Selecciona un registro...", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            ' The selected cut ID and the item-list choice are stored in shared variables before
            ' conteosxCO is called with 1.
            COidcortePRINT = TextBox1.Text
            If CheckBox1.Checked = False Then
                IMPArtiCUT = 0
            Else
                IMPArtiCUT = 1
            End If
            conteosxCO(1)

        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The list is reloaded only when the user presses this button; the selection handlers do
        ' not query the database.
        CorteXlist1() 'Métodos que carga el list
    End Sub

End Class
