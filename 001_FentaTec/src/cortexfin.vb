' Finishes a cash-register close (corte) and prints its receipt. On load the form puts the close
' number CorteXid in its title and calls fillcortexfin. The cashier's cash count in TextBox3 goes
' to conteosx, from Button1 or the Enter key, but only if it is numeric. Button2 runs cutx and
' then disposes the form. PrintDocument1 prints the receipt: BeginPrint resets the item cursor
' FilaSiguiente, and PrintPage draws the totals and, when CheckBox1 is checked, the sold items,
' paging through them. TIPCON picks the data path: 1 uses OleDb on DBACC, any other value uses
' SqlClient on bdexp.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data.OleDb

Public Class cortexfin
    Private Sub cortexfin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' If building the title throws, the error fields are filled, the screen is captured
            ' and EnvioError is shown. The form then keeps loading.
            Me.Text = "Terminar corte de caja N° " & CorteXid
        Catch ex As Exception
            ERR2 = "No se ha podido cargar correctamente el formulacio de corte, Contactese con soporte"
            ERR3 = "Fillcortex"
            ' ERRCAP joins ERR3 and the exception message with a line break.
            ERRCAP = ERR3 & vbCrLf & ex.Message
            capturapantalla()
            EnvioError.Show()
        End Try
        ' This call sits outside the Try, so it runs even when setting the title failed, and its
        ' own exceptions are not caught here.
        fillcortexfin()

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' IsNumeric accepts text such as "2450.50" and rejects an empty box, so an empty count
        ' shows the message instead of calling conteosx.
        If IsNumeric(TextBox3.Text) Then
            conteosx()
        Else
            MsgBox("Favor de escribir solo valores Numericos en el conteo")
        End If

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' cutx runs before Dispose. If cutx throws, the form is not disposed.
        cutx()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Index of the first item row that the next page prints; BeginPrint sets it back to 0.
    ''' </summary>
    Private FilaSiguiente As Integer = 0

    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' The same PrintDocument can print more than once, for example a preview and then the
        ' print. Without this reset a later run would start the item list where the last run
        ' stopped.
        FilaSiguiente = 0
    End Sub

    ''' <summary>
    ''' Builds the closing receipt. Each line moves down AltoLinea (15) from a start of 10. Item
    ''' rows that do not fit above the bottom margin go on the next page, which repeats the
    ''' receipt above the item list and continues from FilaSiguiente.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' efectivo2 is built the same way as FuenteNormal. All three fonts are disposed at the end
        ' of the handler.
        Dim FuenteNormal As New Font("Arial", 7, FontStyle.Bold)
        Dim efectivo2 As New Font("Arial", 7, FontStyle.Bold)
        Dim FuenteGrande As New Font("Arial", 20, FontStyle.Bold)
        Dim ContadorLinea As Integer = 10
        Dim AltoLinea As Integer = 15

        ' Joining with "" turns a Nothing value into empty text, so DrawString gets a string.
        e.Graphics.DrawString("" & tnombre & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("RFC: " & trfc & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("" & tdireccion & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("" & tcolonia & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("TEL: " & ttelefono & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        'separador
        e.Graphics.DrawString("CorteX N° " & CorteXid & "", FuenteGrande, Brushes.Black, 50, ContadorLinea)
        ' The title uses a 20-point font, so it needs 20 more than AltoLinea. With five header
        ' lines the title sits at 10 + 5 × 15 = 85, and the next line goes to 85 + 35 = 120.
        ContadorLinea = ContadorLinea + AltoLinea + 20
        e.Graphics.DrawString("Fecha de Inicio: " & xfechain & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("Fecha Final: " & xfechafin & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("N° de Caja: " & xncaja & "", efectivo2, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("----------------------------------------------------------------------------", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("TOTAL DE VENTAS: $" & montocalculado & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("Ventas en Efectivo: $" & Xefectivo & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        ' The printed amount adds the commission to Xtcredito. With 1000 and 30 it shows $1030,
        ' while the commission line below shows the 30 alone.
        e.Graphics.DrawString("Ventas con T. de Credito: $" & (Xtcredito + xcomision) & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("NOTA: Las ventas con T de Credito ya incluyen las comisiones", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("Comisiones cobradas T. de Credito: $" & xcomision & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("Ventas a Credito: $" & Xcredito & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("Ventas con Cheque: $" & Xtcheques & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("Ventas de Monedero: $" & Xmonedero & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("Efectivo de Apartados: $" & XApartadosEfectivo & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("Fondo de Caja: $" & xfondouser & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        ' This is the expected cash in the drawer. For example, cash sales of 2000 plus a fund of
        ' 500 give 2500.
        Dim efectivo As Decimal = Xefectivo + xfondouser
        e.Graphics.DrawString("Efectivo + Fondo: $" & efectivo & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea

        e.Graphics.DrawString("Conteo de efectivo de cajero: $" & montouser & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        ' The result is expected cash minus the cashier's count, so a positive value means the
        ' count came up short. 2500 − 2450 = 50. The shared diferencia is written again each time
        ' a page is printed.
        diferencia = efectivo - montouser
        e.Graphics.DrawString("Diferencia de efectivo: $" & diferencia & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea

        e.Graphics.DrawString("Cantidad de articulos vendidos: " & xarticulos & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("Cantidad de Kg vendidos (GRANEL): " & xgranel & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("Descuentos aplicados: $" & Xdescuentos & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("Cantidad de articulos cancelados: " & xartucloscan & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("Monto de ventas canceladas: $" & montocalculadoX & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("---------Efectivo Recibido por Recargas----------------------", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        Dim tabla As DataTable = New DataTable
        ' OleDb binds the ? placeholders by position, so the AddWithValue calls must follow the
        ' order of the ? marks. SqlClient binds by name. Both paths pass CorteXid and SERIAL as
        ' strings.
        If TIPCON = 1 Then
            Dim cmdDB1 As New OleDbCommand
            Dim daDB1 As New OleDbDataAdapter
            cmdDB1.CommandText = "SELECT * from t_monederoFIJO where CORTEX = ? and Caja = ?"
            cmdDB1.Parameters.AddWithValue("@cortex", "" & CorteXid)
            cmdDB1.Parameters.AddWithValue("@caja", "" & SERIAL)
            cmdDB1.Connection = DBACC
            daDB1 = New OleDbDataAdapter(cmdDB1)
            daDB1.Fill(tabla)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from t_monederoFIJO where CORTEX = @cortex and Caja = @caja"
            cmd.Parameters.AddWithValue("@cortex", "" & CorteXid)
            cmd.Parameters.AddWithValue("@caja", "" & SERIAL)
            cmd.Connection = bdexp
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(tabla)
        End If
        Dim canti55 As Decimal
        Dim fdr1 As System.Data.DataRow
        For Each fdr1 In tabla.Rows
            ' Val reads the leading number in the text and always uses a period as the decimal
            ' point. A null Monto gives empty text, which Val reads as 0.
            canti55 = canti55 + Val(fdr1("Monto").ToString)
        Next
        e.Graphics.DrawString("Total de: " & FormatCurrency(canti55) & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("--Nota: El total de efectivo recibido por recargas", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        e.Graphics.DrawString("es independiente al efectivo recibido por ventas--", FuenteNormal, Brushes.Black, 0, ContadorLinea)
        ContadorLinea = ContadorLinea + AltoLinea
        If CheckBox1.Checked = True Then
            e.Graphics.DrawString("----------------------------------------------------------------------------", FuenteNormal, Brushes.Black, 0, ContadorLinea)
            ContadorLinea = ContadorLinea + AltoLinea
            e.Graphics.DrawString("[Cant.]  [Codigo]          [Descripcion]", FuenteNormal, Brushes.Black, 0, ContadorLinea)
            ContadorLinea = ContadorLinea + AltoLinea
            e.Graphics.DrawString("----------------------------------------------------------------------------", FuenteNormal, Brushes.Black, 0, ContadorLinea)
            ContadorLinea = ContadorLinea + AltoLinea
            'modificacion genera repetidos
            tabla.Clear()
            If TIPCON = 1 Then
                Dim cmdi3 As New OleDbCommand
                Dim dai3 As New OleDbDataAdapter
                ' The item query runs again on every page. ORDER BY Codigo keeps the row order the
                ' same between runs, so FilaSiguiente points to the same item each time.
                cmdi3.CommandText = "SELECT * from c_cortedetalle where Maquina = ? and id = ? ORDER BY Codigo ASC"
                cmdi3.Parameters.AddWithValue("@maquina", "" & SERIAL)
                cmdi3.Parameters.AddWithValue("@id", "" & CorteXid)
                cmdi3.Connection = DBACC
                dai3 = New OleDbDataAdapter(cmdi3)
                dai3.Fill(tabla)
            Else
                Dim cmdi0 As New SqlClient.SqlCommand
                Dim dai0 As New SqlClient.SqlDataAdapter
                cmdi0.CommandText = "SELECT * from c_cortedetalle where Maquina = @maquina and id = @id ORDER BY Codigo ASC"
                cmdi0.Parameters.AddWithValue("@maquina", "" & SERIAL)
                cmdi0.Parameters.AddWithValue("@id", "" & CorteXid)
                cmdi0.Connection = bdexp
                dai0 = New SqlClient.SqlDataAdapter(cmdi0)
                dai0.Fill(tabla)
            End If
            Dim fila1 As System.Data.DataRow
            Dim carti2 As Decimal
            Dim carti1 As String
            Dim carti7 As String
            Dim carti0 As Decimal
            ' The loop continues from the row where the last page stopped. If it ends without a
            ' break, HasMorePages stays False and printing ends.
            For i As Integer = FilaSiguiente To tabla.Rows.Count - 1
                fila1 = tabla.Rows(i)
                ' Each page prints at least one item row, so a page always moves the list on.
                If i > FilaSiguiente AndAlso ContadorLinea + 2 * AltoLinea > e.MarginBounds.Bottom Then
                    FilaSiguiente = i
                    e.HasMorePages = True
                    Exit For
                End If
                carti2 = Val(fila1("cantidad").ToString)
                ' Mid counts from 1. The first 30 characters go on the item line, and characters
                ' 31 to 80 go on a second line. A 45-character description splits into 30 and 15.
                ' A description of 30 characters or fewer leaves carti7 empty, so no second line
                ' is printed.
                carti1 = Mid(fila1("descripcion").ToString, 1, 30)
                carti7 = Mid(fila1("descripcion").ToString, 31, 50)
                ' Val turns the code into a number, so "00123" prints as 123 and a code that does
                ' not start with digits prints as 0.
                carti0 = Val(fila1("codigo").ToString)
                ' The x positions 0, 35 and 120 line up with the quantity, code and description
                ' columns of the header.
                e.Graphics.DrawString("" & carti2 & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
                e.Graphics.DrawString("" & carti0 & "", FuenteNormal, Brushes.Black, 35, ContadorLinea)
                e.Graphics.DrawString("" & carti1 & "", FuenteNormal, Brushes.Black, 120, ContadorLinea)
                ContadorLinea = ContadorLinea + AltoLinea
                If carti7 = "" Then
                Else
                    ' The continuation line starts at x 0, under the quantity column, and takes
                    ' its own line height.
                    e.Graphics.DrawString("" & carti7 & "", FuenteNormal, Brushes.Black, 0, ContadorLinea)
                    ContadorLinea = ContadorLinea + AltoLinea
                End If
            Next


        End If
        FuenteNormal.Dispose()
        efectivo2.Dispose()
        FuenteGrande.Dispose()
    End Sub
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        ' Asc gives the character code of the key. 13 is the Enter key, and every other key does
        ' nothing here.
        Dim tecla As Short = CShort(Asc(e.KeyChar))
        If tecla = 13 Then
            ' Enter on an empty box returns without a message. Button1 shows the message in that
            ' case.
            If TextBox3.Text = "" Then
                Exit Sub
            Else
                If IsNumeric(TextBox3.Text) Then
                    conteosx()
                Else
                    MsgBox("Favor de escribir solo valores Numericos en el conteo")
                End If
            End If
        Else

        End If

    End Sub
   

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub
End Class
