''' <summary>
''' 001's e-invoicing panel (MainMenu, Facturacion Electronica): the issuer's settings, and the states
''' of t_ventasDetalle.FacturadaCFID that the stamping console reads (EstatusCFID). Today's invoices
''' are written straight into SAA.mdb.
''' </summary>
Public Class FacturaElectronicaTests
    Inherits TestBase

    Public Sub New()
        ' Every Factura row uses IDCliente '1', so this client must exist before any test inserts
        ' invoices.
        Query("SAA", "INSERT INTO t_clientes (ID, Nombre, activo) VALUES ('1', 'FERRETERIA EL CLAVO', '1')")
        Forms.MainMenu.Show()
        Clic(Forms.MainMenu.TaskItem43)
    End Sub

    Private Shared Sub Factura(folio As String, estado As String)
        ' Both sale and invoice dates are today in yyyy/MM/dd form and Neto is 116. Caja is the
        ' current Terminal, and the last parameter sets the FacturadaCFID state under test.
        Query("SAA", "INSERT INTO t_ventasDetalle (Caja, ID, IDRem, IDFact, Cajero, IDCliente, Fechaventa, FechaFact, Neto, FormaPago, Monedapago, Cancelada, Ticket, Remision, Facturada, FacturadaCFID) VALUES (@p0, '', '', @p1, 'admin', '1', @p2, @p2, 116, 'EFECTIVO', '0', '0', '0', '0', '1', @p3)",
              Terminal, folio, Date.Today.ToString("yyyy/MM/dd"), estado)
    End Sub

    Private Shared Function Estado(folio As String) As String
        ' Reads the first row matching the folio; Rows(0) throws if no such invoice exists.
        Return Query("SAA", "SELECT FacturadaCFID FROM t_ventasDetalle WHERE IDFact = @p0", folio).Rows(0)(0).ToString
    End Function

    Private Shared Sub Marca(grid As DataGridView, folio As String)
        For Each fila As DataGridViewRow In grid.Rows
            ' Column 1 holds the folio, trimmed before comparing, and column 0 is the selection
            ' checkbox. Every matching row is ticked.
            If fila.Cells(1).Value.ToString.Trim = folio Then fila.Cells(0).Value = True
        Next
    End Sub

    <Fact>
    Public Sub Configuracion_DelEmisor_SeGuarda()
        Forms.Panel_Fac_Electronica.Button4.PerformClick()
        Dim conf As ConfiguracionesCFID = Forms.ConfiguracionesCFID
        Assert.True(conf.Visible)
        conf.Button1.PerformClick()
        ' Saving an empty form records only the missing client-ID message and nothing else.
        Assert.Equal({"Favor de llenar el dato ID de Cliente, es obligatorio"}, Dialogs.Texts)
        conf.TextBox1.Text = "AAA010101AAA"
        conf.TextBox8.Text = "MI EMPRESA"
        conf.TextBox18.Text = "CLI-77"
        conf.TextBox17.Text = "Regimen General"
        conf.TextBox5.Text = "/sat/emisor.cer"
        conf.TextBox6.Text = "/sat/emisor.key"
        conf.TextBox7.Text = "clave"
        conf.txt_pathPFX.Text = "/sat/emisor.pfx"
        conf.txt_PassPFX.Text = "clave"
        conf.TextBox19.Text = "/sat/xml"
        conf.Button1.PerformClick()
        Assert.Equal("Actualizado Correctamente", Dialogs.Texts.Last())
        Dim fila As DataRow = Query("SAA", "SELECT * FROM CFIDCONFI WHERE IDAUTO = '1'").Rows(0)
        ' Only five of the fields filled above are read back from the single configuration row
        ' with IDAUTO '1'.
        Assert.Equal({"AAA010101AAA", "CLI-77", "/sat/emisor.cer", "/sat/emisor.pfx", "/sat/xml"}, Campos(fila, "RFCEmisor", "ID_Cliente", "PathCertificado", "PathPFX", "PathGuardarArchivos"))
        conf.Button2.PerformClick()
    End Sub

    <Fact>
    Public Sub Facturas_ALaConsola_ParaTimbrar_YParaCancelar()
        ' Folios 11 and 12 are in state "0" and folio 20 is in state "2". The stamping filter is
        ' expected to list only the two in state "0".
        Factura("11", "0")
        Factura("12", "0")
        Factura("20", "2")
        Forms.Panel_Fac_Electronica.Button1.PerformClick()
        Dim timbrar As Facturacion_CFID = Forms.Facturacion_CFID
        timbrar.btn_filtrar.PerformClick()
        Assert.Equal(2, timbrar.dgv_facturas.Rows.Count)
        Marca(timbrar.dgv_facturas, "12")
        timbrar.btn_MandarTimbrar.PerformClick()
        ' Only the ticked folio 12 moves to "1"; the unticked folio 11 stays "0".
        Assert.Equal({"0", "1"}, {Estado("11"), Estado("12")})
        timbrar.btn_Salir.PerformClick()

        Forms.Panel_Fac_Electronica.Button2.PerformClick()
        Dim cancelar As Cancelacion_CFID = Forms.Cancelacion_CFID
        cancelar.btn_filtrar.PerformClick()
        Marca(cancelar.dgv_facturas, "20")
        cancelar.btn_MandarCancelar.PerformClick()
        Assert.Equal(CStr(EstatusCFID.CANCELADAS), Estado("20"))
        ' Checks that the CANCELADAS enum value is "4", pinning the number the console reads.
        Assert.Equal("4", Estado("20"))
        cancelar.btn_Salir.PerformClick()
    End Sub

    <Fact>
    Public Sub Fallidas_SeReenvian_YSeQuitanDeLaConsola()
        ' State "3" appears under failed stamps and is resent as "1". State "6" appears under
        ' failed cancellations and is resent as "4". Folio 32 in state "1" with a CFIDFACTURAS row
        ' is the one later removed from the console.
        Factura("30", "3")
        Factura("31", "6")
        Factura("32", "1")
        Query("SAA", "INSERT INTO CFIDFACTURAS (IDFacturaCE, UUID) VALUES ('32', '')")
        Forms.Panel_Fac_Electronica.Button3.PerformClick()
        Dim lista As FACT_TIMB_Y_CAN = Forms.FACT_TIMB_Y_CAN
        For Each caso In {({"30", "1"}), ({"31", "4"})}
            If caso(0) = "30" Then lista.rb_TimbradasError.Checked = True Else lista.rb_canceladasError.Checked = True
            lista.btn_filtrar.PerformClick()
            ' The menu actions work on the current row, so each filter is expected to return the
            ' failed folio as its first row.
            lista.dgv_facturas.CurrentCell = lista.dgv_facturas.Rows(0).Cells(0)
            lista.VolverAEnviarAConsolaToolStripMenuItem.PerformClick()
            Assert.Equal(caso(1), Estado(caso(0)))
        Next
        ' A failed cancellation goes back to the console's cancellation queue, not to stamping.
        Assert.Contains("Enviado Nuevamente a Cancelar", Dialogs.Texts)

        lista.rb_consola.Checked = True
        lista.btn_filtrar.PerformClick()
        ' In the console view, column 0 holds the folio, so folio 32 is picked by value rather
        ' than by position.
        lista.dgv_facturas.CurrentCell = lista.dgv_facturas.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value.ToString.Trim = "32").Cells(0)
        lista.RemoverFacturaDeConsolaDeTimbradoToolStripMenuItem.PerformClick()
        Assert.Equal("0", Estado("32"))
        ' Removal resets the state to "0" and deletes the invoice's CFIDFACTURAS row. It was the
        ' only row, so the table must end up empty.
        Assert.Empty(Query("SAA", "SELECT * FROM CFIDFACTURAS").Rows)
        lista.btn_Salir.PerformClick()
    End Sub

    ''' <summary>A stamped invoice's PDF shows its stamp, and its XML is saved as series and folio in the folder the user chooses.</summary>
    <Fact>
    Public Sub Timbrada_SuPdfLlevaElTimbre_YSuXmlSeGuardaEnLaCarpetaElegida()
        Const Uuid As String = "0F5B8E2A-1D3C-4A6B-9E7F-2C4D6E8FA0B1"
        Factura("40", "2")
        ' The stored XML carries serie "A" and folio "9", which is why the saved file is expected
        ' to be named A9.xml.
        Query("SAA", "INSERT INTO CFIDFACTURAS (IDFacturaCE, SerieCFID, FolioCFID, UUID, XMLCFID) VALUES ('40', 'A', '9', @p0, @p1)", Uuid,
              "<cfdi:Comprobante xmlns:cfdi=""http://www.sat.gob.mx/cfd/3"" serie=""A"" folio=""9"" total=""116""><cfdi:Complemento><tfd:TimbreFiscalDigital xmlns:tfd=""http://www.sat.gob.mx/TimbreFiscalDigital"" UUID=""" & Uuid & """/></cfdi:Complemento></cfdi:Comprobante>")
        Forms.Panel_Fac_Electronica.Button3.PerformClick()
        Dim lista As FACT_TIMB_Y_CAN = Forms.FACT_TIMB_Y_CAN
        lista.rb_Timbradas.Checked = True
        lista.btn_filtrar.PerformClick()
        lista.dgv_facturas.CurrentCell = lista.dgv_facturas.Rows(0).Cells(0)
        lista.btn_PDF.PerformClick()
        Dim pdf As String = Reporte()
        Assert.Contains("FacturaElectronica_XML.mrt", pdf)
        ' The generated report text must name the XML invoice template and contain the stamp's
        ' UUID.
        Assert.Contains(Uuid, pdf)

        Dim carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "fentatec-xml-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        ' The timer answers the folder dialog only while btn_XML's click runs; disposing it
        ' afterwards stops the polling.
        Using CarpetaElegida(carpeta)
            lista.btn_XML.PerformClick()
        End Using
        Assert.Contains("UUID=""" & Uuid & """", IO.File.ReadAllText(IO.Path.Combine(carpeta, "A9.xml")))
        IO.Directory.Delete(carpeta, True)
        lista.btn_Salir.PerformClick()
    End Sub

    ''' <summary>Answers the folder dialog shown while it lives with path, as a user choosing it and pressing OK.</summary>
    Private Shared Function CarpetaElegida(path As String) As Timer
        ' A Windows Forms timer ticks on the UI thread, and its ticks keep arriving while a modal
        ' dialog runs its own message loop. Every 50 ms it looks for the dialog.
        Dim espera As New Timer With {.Interval = 50}
        AddHandler espera.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    ' Reads each open form's non-public "owner" field and keeps the form only when
                    ' that field holds a FolderBrowserDialog. A form without the field yields
                    ' Nothing through ?. and is skipped.
                    Dim dialogo As FolderBrowserDialog = TryCast(f.GetType().GetField("owner", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)?.GetValue(f), FolderBrowserDialog)
                    If dialogo Is Nothing OrElse Not f.Visible Then Continue For
                    dialogo.SelectedPath = path
                    ' Setting DialogResult on the visible modal form closes it as if OK were
                    ' pressed, after SelectedPath has been set to the chosen folder.
                    f.DialogResult = DialogResult.OK
                Next
            End Sub
        espera.Start()
        ' The caller owns the timer and must dispose it, as the Using block does, to stop the
        ' ticks.
        Return espera
    End Function

    Public Overrides Sub Dispose()
        ' Clearing these form references gives the next test fresh forms rather than ones left
        ' open or disposed here. The main menu is hidden before the base cleanup runs last.
        Forms.ConfiguracionesCFID = Nothing
        Forms.Facturacion_CFID = Nothing
        Forms.Cancelacion_CFID = Nothing
        Forms.FACT_TIMB_Y_CAN = Nothing
        salirclick()
        Forms.MainMenu.Hide()
        MyBase.Dispose()
    End Sub
End Class
