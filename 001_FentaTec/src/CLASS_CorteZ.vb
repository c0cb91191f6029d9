''' <summary>
''' Builds a Z cut for one register and date. It loads the c_ventasREG rows that match SERIAL and
''' the date typed in cortez.TextBox2, then totals net amounts and quantities into counters declared
''' outside this class, split by the Cancelada flag. For rows that are not cancelled it rebuilds
''' t_corteZDetalle for the machine: it first deletes that machine's earlier rows, then inserts or
''' increments one row per article code. Each query is written twice, using OleDb on DBACC when
''' TIPCON is 1 and SqlClient on BDEXP otherwise. Once the counters and detail rows are filled, it
''' calls calculaZventa and then imprimircortez, disposes the cortez and PuntoVenta forms and shows
''' MainMenu.
''' </summary>
Public Class CLASS_CorteZ
    Sub conteosz()
        ' dtsearch holds the matching sales rows, while dttest is refilled for every sale row to
        ' find any detail line already stored for that code.
        Dim dtsearch As New DataTable
        Dim dttest As New DataTable

        ' These counters live outside the method, so they are reset here so that a second run
        ' starts from zero and does not add onto the previous totals.
        montouser = 0
        montocalculadoX = 0
        montocalculado = 0
        xartucloscan = 0
        Xefectivo = 0
        Xtcredito = 0
        Xtcheques = 0
        Xcredito = 0
        Xmonedero = 0
        Xdescuentos = 0
        diferencia = 0
        xarticulos = 0
        xgranel = 0
        xarticulos = 0
        xgranel = 0

        ' The OleDb branch uses positional ? placeholders, so parameters must be added in the
        ' order they appear in the SQL, while the SqlClient branch binds them by name.
        If TIPCON = 1 Then
            Dim cmdsearc As New OleDb.OleDbCommand
            Dim daCP As New OleDb.OleDbDataAdapter
            cmdsearc.Connection = DBACC
            daCP = New OleDb.OleDbDataAdapter(cmdsearc)
            cmdsearc.CommandText = "SELECT * from c_ventasREG where caja = ? AND Fechaventa = ?"
            cmdsearc.Parameters.AddWithValue("@caja", SERIAL)
            cmdsearc.Parameters.AddWithValue("@fecha", cortez.TextBox2.Text)
            daCP.Fill(dtsearch)
        Else

            Dim cmdsearc As New SqlClient.SqlCommand
            Dim daCP As New SqlClient.SqlDataAdapter
            cmdsearc.CommandText = "SELECT * from c_ventasREG where caja = @caja AND Fechaventa = @fecha"
            cmdsearc.Parameters.AddWithValue("@caja", SERIAL)
            cmdsearc.Parameters.AddWithValue("@fecha", cortez.TextBox2.Text)
            cmdsearc.Connection = BDEXP
            daCP = New SqlClient.SqlDataAdapter(cmdsearc)
            daCP.Fill(dtsearch)

        End If


        ' When the date has no sales, the method returns before deleting anything or printing, and
        ' the cortez and PuntoVenta forms stay open.
        If dtsearch.Rows.Count = 0 Then
            MsgBox("No existen ventas que imprimir.", vbInformation)
            Return
        End If

        Try

            ' Clearing this machine's detail rows first matters because the UPDATE path below adds
            ' onto any stored Cantidad and would otherwise stack onto an earlier run.
            If TIPCON = 1 Then
                Dim inse As New OleDb.OleDbCommand
                inse.Connection = DBACC
                inse.CommandText = "DELETE from t_corteZDetalle where Maquina = ?"
                inse.Parameters.AddWithValue("@maquina", SERIAL)
                inse.ExecuteNonQuery()
            Else
                Dim inse As New SqlClient.SqlCommand
                inse.Connection = BDEXP
                inse.CommandText = "DELETE from t_corteZDetalle where Maquina = @maquina"
                inse.Parameters.AddWithValue("@maquina", SERIAL)
                inse.ExecuteNonQuery()
            End If

        Catch ex As Exception
            MsgBox("Error al limpiar la base de datos.", vbInformation)
            Return
        End Try

        Dim cancelada As String
        Dim tipo As String

        ' Example: a row with Cancelada "1", Tipo "2", Neto 50 and Cantidad 3 adds 50 to
        ' montocalculadoX and 3 to xartucloscan. With Cancelada "0", the same row adds 50 to
        ' montocalculado and 3 to xarticulos, or to xgranel when Tipo is "4".
        For Each row As DataRow In dtsearch.Rows

            cancelada = row("Cancelada").ToString

            tipo = row("Tipo").ToString

            If cancelada = "1" Then

                ' Val reads the leading numeric part of the text and gives 0 for empty or
                ' non-numeric cells, so such values add nothing instead of throwing.
                montocalculadoX += Val(row("Neto").ToString)

                ' A cancelled Tipo "4" row still adds to montocalculadoX but adds nothing to
                ' xartucloscan.
                If tipo = "4" Then
                Else
                    xartucloscan += Val(row("Cantidad").ToString)
                End If

            Else

                montocalculado += Val(row("Neto").ToString)

                If tipo = "4" Then
                    xgranel += Val(row("Cantidad").ToString)
                Else
                    xarticulos += Val(row("Cantidad").ToString)
                End If

                ' Only rows that are not cancelled reach the detail table, so cancelled quantities
                ' never appear per code.
                Dim codar As String = row("codigoart").ToString
                Dim cantar As Decimal = Val(row("Cantidad").ToString)
                Dim cantarant As Decimal
                Dim newcantar As Decimal

                'aqui debemos buscar que si ya existe lo sumamos sino lo agregamos
                dttest.Clear()


                ' dttest was cleared just above, so the lookup result holds only rows for the
                ' current code and machine.
                If TIPCON = 1 Then
                    Dim cmdsearc As New OleDb.OleDbCommand
                    Dim daCP As New OleDb.OleDbDataAdapter
                    cmdsearc.Connection = DBACC
                    daCP = New OleDb.OleDbDataAdapter(cmdsearc)
                    cmdsearc.CommandText = "SELECT * from t_corteZDetalle where Maquina = ? AND Codigo = ?"
                    cmdsearc.Parameters.AddWithValue("@maquina", SERIAL)
                    cmdsearc.Parameters.AddWithValue("@codigo", codar)
                    daCP.Fill(dttest)
                Else

                    Dim cmdsearc As New SqlClient.SqlCommand
                    Dim daCP As New SqlClient.SqlDataAdapter
                    cmdsearc.CommandText = "SELECT * from t_corteZDetalle where Maquina = @maquina AND Codigo = @codigo"
                    cmdsearc.Parameters.AddWithValue("@maquina", SERIAL)
                    cmdsearc.Parameters.AddWithValue("@codigo", codar)
                    cmdsearc.Connection = BDEXP
                    daCP = New SqlClient.SqlDataAdapter(cmdsearc)
                    daCP.Fill(dttest)

                End If


                ' Insert-or-add: the first sale of a code inserts a row tagged with CorteXid, and
                ' later sales of that code add to the stored quantity.
                If dttest.Rows.Count = 0 Then

                    If TIPCON = 1 Then
                        Dim inse As New OleDb.OleDbCommand
                        inse.Connection = DBACC
                        inse.CommandText = " INSERT INTO t_corteZDetalle (" & "[Maquina]" & "," & _
                           "[ID]" & "," & _
                           "[Cantidad]" & "," & _
                           "[Codigo]) " & _
                           "Values (?,?,?,?)"
                        inse.Parameters.AddWithValue("@maquina", SERIAL)
                        inse.Parameters.AddWithValue("@id", CStr(CorteXid))
                        ' The quantity and ID are sent as text through CStr, and the stored value
                        ' is read back with Val when it is summed.
                        inse.Parameters.AddWithValue("@cantidad", CStr(cantar))
                        inse.Parameters.AddWithValue("@codigo", codar)
                        inse.ExecuteNonQuery()
                    Else
                        Dim inse As New SqlClient.SqlCommand
                        inse.Connection = BDEXP
                        inse.CommandText = " INSERT INTO t_corteZDetalle (" & "[Maquina]" & "," & _
                           "[ID]" & "," & _
                           "[Cantidad]" & "," & _
                           "[Codigo]) " & _
                           "Values (@maquina,@id,@cantidad,@codigo)"
                        inse.Parameters.AddWithValue("@maquina", SERIAL)
                        inse.Parameters.AddWithValue("@id", CStr(CorteXid))
                        inse.Parameters.AddWithValue("@cantidad", CStr(cantar))
                        inse.Parameters.AddWithValue("@codigo", codar)
                        inse.ExecuteNonQuery()
                    End If
                Else
                    'actualizar sumando
                    cantarant = Val(dttest.Rows(0).Item("Cantidad").ToString())
                    ' Example: a stored Cantidad of 2 plus a current row of 3 gives newcantar 5,
                    ' which the UPDATE writes over the old value.
                    newcantar = cantar + cantarant

                    If TIPCON = 1 Then
                        Dim inse As New OleDb.OleDbCommand
                        inse.Connection = DBACC
                        ' In the positional form, the SET value is added before the two WHERE
                        ' values so that it matches the placeholder order.
                        inse.CommandText = "UPDATE t_corteZDetalle SET Cantidad = ? where Maquina = ? AND Codigo = ?"
                        inse.Parameters.AddWithValue("@cantidad", CStr(newcantar))
                        inse.Parameters.AddWithValue("@maquina", SERIAL)
                        inse.Parameters.AddWithValue("@codigo", codar)
                        inse.ExecuteNonQuery()
                    Else
                        Dim inse As New SqlClient.SqlCommand
                        inse.Connection = BDEXP
                        inse.CommandText = "UPDATE t_corteZDetalle SET Cantidad = @cantidad where Maquina = @maquina AND Codigo = @codigo"
                        inse.Parameters.AddWithValue("@cantidad", CStr(newcantar))
                        inse.Parameters.AddWithValue("@maquina", SERIAL)
                        inse.Parameters.AddWithValue("@codigo", codar)
                        inse.ExecuteNonQuery()
                    End If
                End If

            End If

        Next

        ' calculaZventa runs before imprimircortez, and an exception from either shows ErrorWIN
        ' instead of stopping the method.
        Try
            Call calculaZventa()

            Call imprimircortez()
        Catch ex As Exception
            ' ERR2 and ERR3 are assigned before ErrorWIN is created and shown.
            ERR2 = "El error se produjo al intentar imprimir el ticket"
            ERR3 = "Impresion de ticket de corte Z"
            Dim frmError As New ErrorWIN
            frmError.Show()
        End Try

        ' This is reached whether or not printing succeeded, and it closes both sale forms before
        ' returning to MainMenu.
        cortez.Dispose()
        PuntoVenta.Dispose()
        MainMenu.Show()
    End Sub
End Class
