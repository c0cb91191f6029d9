Partial Public Class DATAREPORTS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class REPVentasDetalleCFDIDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NumCertSATCFIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumCertSATCFID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SelloSATCFIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSelloSATCFID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CadenaOriginalTimbreCFIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCadenaOriginalTimbreCFID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CodigoQRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodigoQR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NumCertCFIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumCertCFID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As REPVentasDetalleCFDIRow
            Get
                Return CType(Me.Rows(index),REPVentasDetalleCFDIRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event REPVentasDetalleCFDIRowChanging As REPVentasDetalleCFDIRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event REPVentasDetalleCFDIRowChanged As REPVentasDetalleCFDIRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event REPVentasDetalleCFDIRowDeleting As REPVentasDetalleCFDIRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event REPVentasDetalleCFDIRowDeleted As REPVentasDetalleCFDIRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddREPVentasDetalleCFDIRow(ByVal row As REPVentasDetalleCFDIRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddREPVentasDetalleCFDIRow( _
                    ByVal IDMOV As String,  _
                    ByVal Caja As String,  _
                    ByVal ID As String,  _
                    ByVal IDREM As String,  _
                    ByVal IDFact As String,  _
                    ByVal Cajero As String,  _
                    ByVal IDComi As String,  _
                    ByVal CorteX As String,  _
                    ByVal IDcliente As String,  _
                    ByVal IDsucursal As String,  _
                    ByVal IDMonedero As String,  _
                    ByVal Fechaventa As String,  _
                    ByVal CantArticulos As String,  _
                    ByVal Gramos As String,  _
                    ByVal Descuentos As String,  _
                    ByVal Subtotal As String,  _
                    ByVal Impuesto As String,  _
                    ByVal Neto As String,  _
                    ByVal FormaPago As String,  _
                    ByVal Monedapago As String,  _
                    ByVal Efectivo As String,  _
                    ByVal Tcredito As String,  _
                    ByVal Creditocli As String,  _
                    ByVal Cheque As String,  _
                    ByVal monedero As String,  _
                    ByVal Cambio As String,  _
                    ByVal MonederoAcu As String,  _
                    ByVal MonederoAbo As String,  _
                    ByVal PuntosRegalo As String,  _
                    ByVal IDPuntosregalo As String,  _
                    ByVal NumTarjCredito As String,  _
                    ByVal NumAutoriza As String,  _
                    ByVal ComisionCobra As String,  _
                    ByVal NumCheque As String,  _
                    ByVal BancoCheque As String,  _
                    ByVal Pagada As String,  _
                    ByVal Cancelada As String,  _
                    ByVal Ticket As String,  _
                    ByVal Remision As String,  _
                    ByVal Facturada As String,  _
                    ByVal RemIVA As String,  _
                    ByVal FechaRem As String,  _
                    ByVal FechaFact As String,  _
                    ByVal RfcCli As String,  _
                    ByVal DireccionCli As String,  _
                    ByVal ColoniaCli As String,  _
                    ByVal CPCli As String,  _
                    ByVal CiudadCli As String,  _
                    ByVal EstadoCli As String,  _
                    ByVal PaisCli As String,  _
                    ByVal OCCli As String,  _
                    ByVal Garantia As String,  _
                    ByVal ventaletra As String,  _
                    ByVal NombreCli As String,  _
                    ByVal NumExtCli As String,  _
                    ByVal NumIntCli As String,  _
                    ByVal ReferenciaCli As String,  _
                    ByVal TipoTarjeta As String,  _
                    ByVal NumchequeOtarjeta As String,  _
                    ByVal NomBancoOnumautoriza As String,  _
                    ByVal TransfCuentaOCuentaCheque As String,  _
                    ByVal NombreCliente As String,  _
                    ByVal SerieCFID As String,  _
                    ByVal FolioCFID As String,  _
                    ByVal UUID As String,  _
                    ByVal FechaTimbradoCFID As String,  _
                    ByVal SelloCFID As String,  _
                    ByVal NumCertSATCFID As String,  _
                    ByVal SelloSATCFID As String,  _
                    ByVal CadenaOriginalTimbreCFID As String,  _
                    ByVal CodigoQR() As Byte,  _
                    ByVal NumCertCFID As String) As REPVentasDetalleCFDIRow
            Dim rowREPVentasDetalleCFDIRow As REPVentasDetalleCFDIRow = CType(Me.NewRow,REPVentasDetalleCFDIRow)
            Dim columnValuesArray() As Object = New Object() {IDMOV, Caja, ID, IDREM, IDFact, Cajero, IDComi, CorteX, IDcliente, IDsucursal, IDMonedero, Fechaventa, CantArticulos, Gramos, Descuentos, Subtotal, Impuesto, Neto, FormaPago, Monedapago, Efectivo, Tcredito, Creditocli, Cheque, monedero, Cambio, MonederoAcu, MonederoAbo, PuntosRegalo, IDPuntosregalo, NumTarjCredito, NumAutoriza, ComisionCobra, NumCheque, BancoCheque, Pagada, Cancelada, Ticket, Remision, Facturada, RemIVA, FechaRem, FechaFact, RfcCli, DireccionCli, ColoniaCli, CPCli, CiudadCli, EstadoCli, PaisCli, OCCli, Garantia, ventaletra, NombreCli, NumExtCli, NumIntCli, ReferenciaCli, TipoTarjeta, NumchequeOtarjeta, NomBancoOnumautoriza, TransfCuentaOCuentaCheque, NombreCliente, SerieCFID, FolioCFID, UUID, FechaTimbradoCFID, SelloCFID, NumCertSATCFID, SelloSATCFID, CadenaOriginalTimbreCFID, CodigoQR, NumCertCFID}
            rowREPVentasDetalleCFDIRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowREPVentasDetalleCFDIRow)
            Return rowREPVentasDetalleCFDIRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REPVentasDetalleCFDIDataTable = CType(MyBase.Clone,REPVentasDetalleCFDIDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REPVentasDetalleCFDIDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnIDMOV = MyBase.Columns("IDMOV")
            Me.columnCaja = MyBase.Columns("Caja")
            Me.columnID = MyBase.Columns("ID")
            Me.columnIDREM = MyBase.Columns("IDREM")
            Me.columnIDFact = MyBase.Columns("IDFact")
            Me.columnCajero = MyBase.Columns("Cajero")
            Me.columnIDComi = MyBase.Columns("IDComi")
            Me.columnCorteX = MyBase.Columns("CorteX")
            Me.columnIDcliente = MyBase.Columns("IDcliente")
            Me.columnIDsucursal = MyBase.Columns("IDsucursal")
            Me.columnIDMonedero = MyBase.Columns("IDMonedero")
            Me.columnFechaventa = MyBase.Columns("Fechaventa")
            Me.columnCantArticulos = MyBase.Columns("CantArticulos")
            Me.columnGramos = MyBase.Columns("Gramos")
            Me.columnDescuentos = MyBase.Columns("Descuentos")
            Me.columnSubtotal = MyBase.Columns("Subtotal")
            Me.columnImpuesto = MyBase.Columns("Impuesto")
            Me.columnNeto = MyBase.Columns("Neto")
            Me.columnFormaPago = MyBase.Columns("FormaPago")
            Me.columnMonedapago = MyBase.Columns("Monedapago")
            Me.columnEfectivo = MyBase.Columns("Efectivo")
            Me.columnTcredito = MyBase.Columns("Tcredito")
            Me.columnCreditocli = MyBase.Columns("Creditocli")
            Me.columnCheque = MyBase.Columns("Cheque")
            Me.columnmonedero = MyBase.Columns("monedero")
            Me.columnCambio = MyBase.Columns("Cambio")
            Me.columnMonederoAcu = MyBase.Columns("MonederoAcu")
            Me.columnMonederoAbo = MyBase.Columns("MonederoAbo")
            Me.columnPuntosRegalo = MyBase.Columns("PuntosRegalo")
            Me.columnIDPuntosregalo = MyBase.Columns("IDPuntosregalo")
            Me.columnNumTarjCredito = MyBase.Columns("NumTarjCredito")
            Me.columnNumAutoriza = MyBase.Columns("NumAutoriza")
            Me.columnComisionCobra = MyBase.Columns("ComisionCobra")
            Me.columnNumCheque = MyBase.Columns("NumCheque")
            Me.columnBancoCheque = MyBase.Columns("BancoCheque")
            Me.columnPagada = MyBase.Columns("Pagada")
            Me.columnCancelada = MyBase.Columns("Cancelada")
            Me.columnTicket = MyBase.Columns("Ticket")
            Me.columnRemision = MyBase.Columns("Remision")
            Me.columnFacturada = MyBase.Columns("Facturada")
            Me.columnRemIVA = MyBase.Columns("RemIVA")
            Me.columnFechaRem = MyBase.Columns("FechaRem")
            Me.columnFechaFact = MyBase.Columns("FechaFact")
            Me.columnRfcCli = MyBase.Columns("RfcCli")
            Me.columnDireccionCli = MyBase.Columns("DireccionCli")
            Me.columnColoniaCli = MyBase.Columns("ColoniaCli")
            Me.columnCPCli = MyBase.Columns("CPCli")
            Me.columnCiudadCli = MyBase.Columns("CiudadCli")
            Me.columnEstadoCli = MyBase.Columns("EstadoCli")
            Me.columnPaisCli = MyBase.Columns("PaisCli")
            Me.columnOCCli = MyBase.Columns("OCCli")
            Me.columnGarantia = MyBase.Columns("Garantia")
            Me.columnventaletra = MyBase.Columns("ventaletra")
            Me.columnNombreCli = MyBase.Columns("NombreCli")
            Me.columnNumExtCli = MyBase.Columns("NumExtCli")
            Me.columnNumIntCli = MyBase.Columns("NumIntCli")
            Me.columnReferenciaCli = MyBase.Columns("ReferenciaCli")
            Me.columnTipoTarjeta = MyBase.Columns("TipoTarjeta")
            Me.columnNumchequeOtarjeta = MyBase.Columns("NumchequeOtarjeta")
            Me.columnNomBancoOnumautoriza = MyBase.Columns("NomBancoOnumautoriza")
            Me.columnTransfCuentaOCuentaCheque = MyBase.Columns("TransfCuentaOCuentaCheque")
            Me.columnNombreCliente = MyBase.Columns("NombreCliente")
            Me.columnSerieCFID = MyBase.Columns("SerieCFID")
            Me.columnFolioCFID = MyBase.Columns("FolioCFID")
            Me.columnUUID = MyBase.Columns("UUID")
            Me.columnFechaTimbradoCFID = MyBase.Columns("FechaTimbradoCFID")
            Me.columnSelloCFID = MyBase.Columns("SelloCFID")
            Me.columnNumCertSATCFID = MyBase.Columns("NumCertSATCFID")
            Me.columnSelloSATCFID = MyBase.Columns("SelloSATCFID")
            Me.columnCadenaOriginalTimbreCFID = MyBase.Columns("CadenaOriginalTimbreCFID")
            Me.columnCodigoQR = MyBase.Columns("CodigoQR")
            Me.columnNumCertCFID = MyBase.Columns("NumCertCFID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnIDMOV = New Global.System.Data.DataColumn("IDMOV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDMOV)
            Me.columnCaja = New Global.System.Data.DataColumn("Caja", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaja)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnIDREM = New Global.System.Data.DataColumn("IDREM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDREM)
            Me.columnIDFact = New Global.System.Data.DataColumn("IDFact", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDFact)
            Me.columnCajero = New Global.System.Data.DataColumn("Cajero", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCajero)
            Me.columnIDComi = New Global.System.Data.DataColumn("IDComi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDComi)
            Me.columnCorteX = New Global.System.Data.DataColumn("CorteX", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCorteX)
            Me.columnIDcliente = New Global.System.Data.DataColumn("IDcliente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDcliente)
            Me.columnIDsucursal = New Global.System.Data.DataColumn("IDsucursal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDsucursal)
            Me.columnIDMonedero = New Global.System.Data.DataColumn("IDMonedero", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDMonedero)
            Me.columnFechaventa = New Global.System.Data.DataColumn("Fechaventa", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFechaventa)
            Me.columnCantArticulos = New Global.System.Data.DataColumn("CantArticulos", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCantArticulos)
            Me.columnGramos = New Global.System.Data.DataColumn("Gramos", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGramos)
            Me.columnDescuentos = New Global.System.Data.DataColumn("Descuentos", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescuentos)
            Me.columnSubtotal = New Global.System.Data.DataColumn("Subtotal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubtotal)
            Me.columnImpuesto = New Global.System.Data.DataColumn("Impuesto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImpuesto)
            Me.columnNeto = New Global.System.Data.DataColumn("Neto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNeto)
            Me.columnFormaPago = New Global.System.Data.DataColumn("FormaPago", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormaPago)
            Me.columnMonedapago = New Global.System.Data.DataColumn("Monedapago", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonedapago)
            Me.columnEfectivo = New Global.System.Data.DataColumn("Efectivo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEfectivo)
            Me.columnTcredito = New Global.System.Data.DataColumn("Tcredito", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTcredito)
            Me.columnCreditocli = New Global.System.Data.DataColumn("Creditocli", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreditocli)
            Me.columnCheque = New Global.System.Data.DataColumn("Cheque", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCheque)
            Me.columnmonedero = New Global.System.Data.DataColumn("monedero", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmonedero)
            Me.columnCambio = New Global.System.Data.DataColumn("Cambio", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCambio)
            Me.columnMonederoAcu = New Global.System.Data.DataColumn("MonederoAcu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonederoAcu)
            Me.columnMonederoAbo = New Global.System.Data.DataColumn("MonederoAbo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonederoAbo)
            Me.columnPuntosRegalo = New Global.System.Data.DataColumn("PuntosRegalo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPuntosRegalo)
            Me.columnIDPuntosregalo = New Global.System.Data.DataColumn("IDPuntosregalo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDPuntosregalo)
            Me.columnNumTarjCredito = New Global.System.Data.DataColumn("NumTarjCredito", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumTarjCredito)
            Me.columnNumAutoriza = New Global.System.Data.DataColumn("NumAutoriza", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumAutoriza)
            Me.columnComisionCobra = New Global.System.Data.DataColumn("ComisionCobra", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComisionCobra)
            Me.columnNumCheque = New Global.System.Data.DataColumn("NumCheque", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumCheque)
            Me.columnBancoCheque = New Global.System.Data.DataColumn("BancoCheque", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBancoCheque)
            Me.columnPagada = New Global.System.Data.DataColumn("Pagada", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPagada)
            Me.columnCancelada = New Global.System.Data.DataColumn("Cancelada", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCancelada)
            Me.columnTicket = New Global.System.Data.DataColumn("Ticket", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTicket)
            Me.columnRemision = New Global.System.Data.DataColumn("Remision", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemision)
            Me.columnFacturada = New Global.System.Data.DataColumn("Facturada", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFacturada)
            Me.columnRemIVA = New Global.System.Data.DataColumn("RemIVA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemIVA)
            Me.columnFechaRem = New Global.System.Data.DataColumn("FechaRem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFechaRem)
            Me.columnFechaFact = New Global.System.Data.DataColumn("FechaFact", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFechaFact)
            Me.columnRfcCli = New Global.System.Data.DataColumn("RfcCli", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRfcCli)
            Me.columnDireccionCli = New Global.System.Data.DataColumn("DireccionCli", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDireccionCli)
            Me.columnColoniaCli = New Global.System.Data.DataColumn("ColoniaCli", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColoniaCli)
            Me.columnCPCli = New Global.System.Data.DataColumn("CPCli", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCPCli)
            Me.columnCiudadCli = New Global.System.Data.DataColumn("CiudadCli", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCiudadCli)
            Me.columnEstadoCli = New Global.System.Data.DataColumn("EstadoCli", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEstadoCli)
            Me.columnPaisCli = New Global.System.Data.DataColumn("PaisCli", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaisCli)
            Me.columnOCCli = New Global.System.Data.DataColumn("OCCli", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOCCli)
            Me.columnGarantia = New Global.System.Data.DataColumn("Garantia", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGarantia)
            Me.columnventaletra = New Global.System.Data.DataColumn("ventaletra", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnventaletra)
            Me.columnNombreCli = New Global.System.Data.DataColumn("NombreCli", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNombreCli)
            Me.columnNumExtCli = New Global.System.Data.DataColumn("NumExtCli", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumExtCli)
            Me.columnNumIntCli = New Global.System.Data.DataColumn("NumIntCli", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumIntCli)
            Me.columnReferenciaCli = New Global.System.Data.DataColumn("ReferenciaCli", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReferenciaCli)
            Me.columnTipoTarjeta = New Global.System.Data.DataColumn("TipoTarjeta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipoTarjeta)
            Me.columnNumchequeOtarjeta = New Global.System.Data.DataColumn("NumchequeOtarjeta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumchequeOtarjeta)
            Me.columnNomBancoOnumautoriza = New Global.System.Data.DataColumn("NomBancoOnumautoriza", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNomBancoOnumautoriza)
            Me.columnTransfCuentaOCuentaCheque = New Global.System.Data.DataColumn("TransfCuentaOCuentaCheque", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransfCuentaOCuentaCheque)
            Me.columnNombreCliente = New Global.System.Data.DataColumn("NombreCliente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNombreCliente)
            Me.columnSerieCFID = New Global.System.Data.DataColumn("SerieCFID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerieCFID)
            Me.columnFolioCFID = New Global.System.Data.DataColumn("FolioCFID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFolioCFID)
            Me.columnUUID = New Global.System.Data.DataColumn("UUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUUID)
            Me.columnFechaTimbradoCFID = New Global.System.Data.DataColumn("FechaTimbradoCFID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFechaTimbradoCFID)
            Me.columnSelloCFID = New Global.System.Data.DataColumn("SelloCFID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSelloCFID)
            Me.columnNumCertSATCFID = New Global.System.Data.DataColumn("NumCertSATCFID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumCertSATCFID)
            Me.columnSelloSATCFID = New Global.System.Data.DataColumn("SelloSATCFID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSelloSATCFID)
            Me.columnCadenaOriginalTimbreCFID = New Global.System.Data.DataColumn("CadenaOriginalTimbreCFID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCadenaOriginalTimbreCFID)
            Me.columnCodigoQR = New Global.System.Data.DataColumn("CodigoQR", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodigoQR)
            Me.columnNumCertCFID = New Global.System.Data.DataColumn("NumCertCFID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumCertCFID)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewREPVentasDetalleCFDIRow() As REPVentasDetalleCFDIRow
            Return CType(Me.NewRow,REPVentasDetalleCFDIRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REPVentasDetalleCFDIRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REPVentasDetalleCFDIRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent REPVentasDetalleCFDIRowChanged(Me, New REPVentasDetalleCFDIRowChangeEvent(CType(e.Row,REPVentasDetalleCFDIRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent REPVentasDetalleCFDIRowChanging(Me, New REPVentasDetalleCFDIRowChangeEvent(CType(e.Row,REPVentasDetalleCFDIRow), e.Action))
        End Sub
        
    End Class
    
End Class
