''' <summary>
''' The data layer under the jobs: the start reads DB.mdb and opens SAA.mdb, and a catalogue job's own
''' Jet SQL compares text as Jet does (stubs/OleDb over SQLite, schema in src\Data). A client written
''' and read back through clientealta and clientefill: CatalogosTests.
''' </summary>
Public Class DatosTests
    Inherits TestBase

    <Fact>
    Public Sub Inired_ReadsTPathFromDBmdb_AndOpensSAAmdbBesideTheExe()
        Dim saa As String = Application.StartupPath & "\SAA.mdb"
        Assert.Equal("1", TIPCON)
        Assert.Equal(saa, wp)
        Assert.Equal(ConnectionState.Open, DBACC.State)
        ' A new installation's empty Direccion is replaced by SAA.mdb beside the exe, with today's date.
        Dim path As DataRow = Query("DB", "SELECT * FROM t_path WHERE ID = '1'").Rows(0)
        Assert.Equal(saa, path("Direccion"))
        Assert.Equal(CStr(Today), path("Fecha"))
        ' sucFIND read this terminal's branch through DBACC.
        Assert.Equal("MATRIZ", namesucursal)
    End Sub

    <Fact>
    Public Sub Inired_WithSAAmdbMissing_SaysSoAndOpensRED()
        DBACC.Close()
        IO.File.Delete(DataFile("SAA"))
        loginfail = 0
        inired()
        Assert.Equal("La base de datos Secundaria ha sido removida de su lugar, favor de seleccionar su nueva ubicacion.", Dialogs.Texts.Single())
        Assert.False(IO.File.Exists(DataFile("SAA")))
        Assert.Equal("1", loginfail)
        Assert.True(Forms.RED.Visible)
        Forms.RED.Hide()
    End Sub

    ''' <summary>Jet compares text without regard to case, so the same name in capitals is a repeat.</summary>
    <Fact>
    Public Sub Clientealta_RefusesTheSameNameInOtherLetterCase()
        FillNewClient("Abarrotes La Paz", "5551234567")
        clientealta()
        FillNewClient("ABARROTES LA PAZ", "5559876543")
        clientealta()
        Assert.Equal("La Razon Social del cliente que se esta registrando ya existe, no se puede repetir.", Dialogs.Texts.Single())
        Assert.Equal(1, Query("SAA", "SELECT * FROM t_clientes WHERE ID <> '0'").Rows.Count)
        Forms.clientesalta.Dispose()
    End Sub

    Private Shared Sub FillNewClient(name As String, phone As String)
        Forms.clientesalta.TextBox1.Text = name
        Forms.clientesalta.TextBox11.Text = "Tienda La Paz"
        Forms.clientesalta.TextBox2.Text = "XAXX010101000"
        Forms.clientesalta.TextBox3.Text = "Juarez"
        Forms.clientesalta.TextBox12.Text = "12"
        Forms.clientesalta.TextBox4.Text = "Centro"
        Forms.clientesalta.TextBox5.Text = "64000"
        Forms.clientesalta.ComboBox1.Text = "Monterrey"
        Forms.clientesalta.ComboBox2.Text = "Nuevo Leon"
        Forms.clientesalta.ComboBox3.Text = "Mexico"
        Forms.clientesalta.TextBox7.Text = phone
    End Sub
End Class
