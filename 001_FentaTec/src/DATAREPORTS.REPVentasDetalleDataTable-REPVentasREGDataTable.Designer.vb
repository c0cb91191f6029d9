Partial Public Class DATAREPORTS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class REPVentasDetalleDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event REPVentasDetalleRowDeleting As REPVentasDetalleRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event REPVentasDetalleRowDeleted As REPVentasDetalleRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddREPVentasDetalleRow(ByVal row As REPVentasDetalleRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddREPVentasDetalleRow( _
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
                    ByVal NombreCliente As String) As REPVentasDetalleRow
            Dim rowREPVentasDetalleRow As REPVentasDetalleRow = CType(Me.NewRow,REPVentasDetalleRow)
            Dim columnValuesArray() As Object = New Object() {IDMOV, Caja, ID, IDREM, IDFact, Cajero, IDComi, CorteX, IDcliente, IDsucursal, IDMonedero, Fechaventa, CantArticulos, Gramos, Descuentos, Subtotal, Impuesto, Neto, FormaPago, Monedapago, Efectivo, Tcredito, Creditocli, Cheque, monedero, Cambio, MonederoAcu, MonederoAbo, PuntosRegalo, IDPuntosregalo, NumTarjCredito, NumAutoriza, ComisionCobra, NumCheque, BancoCheque, Pagada, Cancelada, Ticket, Remision, Facturada, RemIVA, FechaRem, FechaFact, RfcCli, DireccionCli, ColoniaCli, CPCli, CiudadCli, EstadoCli, PaisCli, OCCli, Garantia, ventaletra, NombreCli, NumExtCli, NumIntCli, ReferenciaCli, TipoTarjeta, NumchequeOtarjeta, NomBancoOnumautoriza, TransfCuentaOCuentaCheque, NombreCliente}
            rowREPVentasDetalleRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowREPVentasDetalleRow)
            Return rowREPVentasDetalleRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REPVentasDetalleDataTable = CType(MyBase.Clone,REPVentasDetalleDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REPVentasDetalleDataTable()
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
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewREPVentasDetalleRow() As REPVentasDetalleRow
            Return CType(Me.NewRow,REPVentasDetalleRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REPVentasDetalleRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REPVentasDetalleRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent REPVentasDetalleRowChanged(Me, New REPVentasDetalleRowChangeEvent(CType(e.Row,REPVentasDetalleRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent REPVentasDetalleRowChanging(Me, New REPVentasDetalleRowChangeEvent(CType(e.Row,REPVentasDetalleRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent REPVentasDetalleRowDeleted(Me, New REPVentasDetalleRowChangeEvent(CType(e.Row,REPVentasDetalleRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent REPVentasDetalleRowDeleting(Me, New REPVentasDetalleRowChangeEvent(CType(e.Row,REPVentasDetalleRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveREPVentasDetalleRow(ByVal row As REPVentasDetalleRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DATAREPORTS = New DATAREPORTS()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "REPVentasDetalleDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class REPVentasREGDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnCaja As Global.System.Data.DataColumn
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnIDRem As Global.System.Data.DataColumn
        
        Private columnIDFact As Global.System.Data.DataColumn
        
        Private columnCorteX As Global.System.Data.DataColumn
        
        Private columncodigoart As Global.System.Data.DataColumn
        
        Private columnTipo As Global.System.Data.DataColumn
        
        Private columncantidad As Global.System.Data.DataColumn
        
        Private columnprecio As Global.System.Data.DataColumn
        
        Private columnsubtotal As Global.System.Data.DataColumn
        
        Private columndescuento As Global.System.Data.DataColumn
        
        Private columnsubdescuento As Global.System.Data.DataColumn
        
        Private columniva As Global.System.Data.DataColumn
        
        Private columnneto As Global.System.Data.DataColumn
        
        Private columndescliente As Global.System.Data.DataColumn
        
        Private columndesglobal As Global.System.Data.DataColumn
        
        Private columncancelada As Global.System.Data.DataColumn
        
        Private columndescripcion As Global.System.Data.DataColumn
        
    End Class
    
End Class
