''' <summary>
''' Amounts the program sends as text into number columns, which Jet converts by the regional settings
''' (stubs/OleDb does it as Jet): the article form saves its fields as typed once they pass IsNumeric,
''' and the report of articles sold with their cost multiplies the saved cost in SQL (c_Articulos_Ventas).
''' </summary>
Public Class DatosJetTests
    Inherits TestBase

    Public Sub New()
        Query("SAA", "INSERT INTO t_categorias (ID, nombre, IDMaster, TipoCat) VALUES (11, 'ELECTRONICA', 'PRINCIPAL', 1), (12, 'PANTALLAS', '11', 2)")
        Query("SAA", "INSERT INTO t_medidas (Medida) VALUES ('PIEZA')")
        Query("SAA", "INSERT INTO t_impuestos (Impuesto) VALUES (16)")
        Query("SAA", "INSERT INTO t_proveedores (ID, Nombre, Activo) VALUES ('1', 'MAYORISTA DEL NORTE', '1')")
        Query("SAA", "INSERT INTO t_productos (codigo, descripcion, Tipo, categoria, Medida, costo, pre_venta, pre_ventaDOLLAR, impuesto, comision, proveedor, punto_reorden, activo, suc1) VALUES ('7501', 'PANTALLA 32', '2', '12', 'PIEZA', 900, 1200, 60, 16, 0, '1', 2, '1', 10)")
        Forms.MainMenu.Show()
    End Sub

    <Fact>
    Public Sub CostoEscritoConSeparadorDeMiles_DaElCostoDeLoVendido()
        ' The article's cost edited as the user writes it.
        Clic(Forms.MainMenu.menu5.Items("d8"))
        Forms.articulos.TextBox3.Text = "7501"
        Selecciona(Forms.articulos.ListView1, 0)
        Clic(Forms.MainMenu.Button2)
        Forms.articulosalta.TextBox3.Text = "1,160.50"
        Clic(Forms.articulosalta.Button1)
        Assert.Empty(Dialogs.Texts)

        ' Two sold on a ticket of May 2024.
        Query("SAA", "INSERT INTO t_ventasDetalle (Caja, ID, IDRem, IDFact, Fechaventa, Neto, Cancelada) VALUES (@p0, '1', '', '', '2024/05/10', 3000, '0')", Terminal)
        Query("SAA", "INSERT INTO t_ventasREG (Caja, ID, IDRem, IDFact, codigoart, cantidad, precio, subtotal, neto, Cancelada) VALUES (@p0, '1', '', '', '7501', 2, 1500, 3000, 3000, '0')", Terminal)

        Clic(Forms.MainMenu.TaskItem23)
        Dim rep As REPArticulos = Forms.REPArticulos
        rep.dt_inicio.Value = New Date(2024, 5, 1)
        rep.dt_final.Value = New Date(2024, 5, 31)
        rep.Button3.PerformClick()
        Dim fila As DataRow = Ticket().Tables("c_Articulos_Ventas").Rows.Cast(Of DataRow).Single()
        Assert.Equal({1160.5D, 2D, 2321D, 3000D, 679D}, {"CostoProveedor", "CantidadVendida", "CostoDeCompra", "TotaldeVenta", "Ganancia"}.Select(Function(c) CDec(fila(c))))
        Assert.Contains("REPVentasArticulos.mrt", Reporte())
    End Sub

    <Fact>
    Public Sub CodigoSinDescripcion_NoSeSumaAlSiguiente()
        ' Article 7400 came from a sheet with an empty description, so its group gets no row of its own.
        Query("SAA", "INSERT INTO t_productos (codigo, descripcion, Tipo, categoria, Medida, costo, pre_venta, impuesto, activo, suc1) VALUES ('7400', '', '2', '12', 'PIEZA', 300, 500, 16, '1', 10)")
        Query("SAA", "INSERT INTO t_ventasDetalle (Caja, ID, IDRem, IDFact, Fechaventa, Neto, Cancelada) VALUES (@p0, '1', '', '', '2024/05/10', 3500, '0')", Terminal)
        Query("SAA", "INSERT INTO t_ventasREG (Caja, ID, IDRem, IDFact, codigoart, cantidad, precio, subtotal, neto, Cancelada) VALUES (@p0, '1', '', '', '7400', 1, 500, 500, 500, '0'), (@p0, '1', '', '', '7501', 2, 1500, 3000, 3000, '0')", Terminal)
        Clic(Forms.MainMenu.TaskItem23)
        Forms.REPArticulos.dt_inicio.Value = New Date(2024, 5, 1)
        Forms.REPArticulos.dt_final.Value = New Date(2024, 5, 31)
        Forms.REPArticulos.Button3.PerformClick()
        Dim fila As DataRow = Ticket().Tables("c_Articulos_Ventas").Rows.Cast(Of DataRow).Single()
        Assert.Equal({"7501", "2", "3000"}, Campos(fila, "codigo", "CantidadVendida", "TotaldeVenta"))
        Reporte()
    End Sub

    Public Overrides Sub Dispose()
        Forms.REPArticulos = Nothing
        Forms.articulosalta = Nothing
        Forms.articulos = Nothing
        salirclick()
        Forms.MainMenu.Hide()
        MyBase.Dispose()
    End Sub
End Class
