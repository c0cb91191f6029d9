Option Strict Off
Option Explicit On

Partial Public Class DATAREPORTS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class REPVentasDetalleRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IDMOV() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.IDMOVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDMOV' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.IDMOVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Caja() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.CajaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Caja' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.CajaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IDREM() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.IDREMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDREM' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.IDREMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IDFact() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.IDFactColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDFact' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.IDFactColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cajero() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.CajeroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cajero' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.CajeroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IDComi() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.IDComiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDComi' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.IDComiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CorteX() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.CorteXColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CorteX' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.CorteXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IDcliente() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.IDclienteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDcliente' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.IDclienteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IDsucursal() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.IDsucursalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDsucursal' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.IDsucursalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IDMonedero() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.IDMonederoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDMonedero' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.IDMonederoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Fechaventa() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.FechaventaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fechaventa' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.FechaventaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CantArticulos() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.CantArticulosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CantArticulos' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.CantArticulosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Gramos() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.GramosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gramos' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.GramosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Descuentos() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.DescuentosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descuentos' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.DescuentosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Subtotal() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.SubtotalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Subtotal' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.SubtotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Impuesto() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.ImpuestoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Impuesto' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.ImpuestoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Neto() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.NetoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Neto' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.NetoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FormaPago() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.FormaPagoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FormaPago' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.FormaPagoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Monedapago() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.MonedapagoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Monedapago' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.MonedapagoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Efectivo() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.EfectivoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Efectivo' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.EfectivoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tcredito() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.TcreditoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tcredito' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.TcreditoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Creditocli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.CreditocliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Creditocli' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.CreditocliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cheque() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.ChequeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cheque' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.ChequeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property monedero() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.monederoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'monedero' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.monederoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cambio() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.CambioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cambio' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.CambioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MonederoAcu() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.MonederoAcuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MonederoAcu' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.MonederoAcuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MonederoAbo() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.MonederoAboColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MonederoAbo' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.MonederoAboColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PuntosRegalo() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.PuntosRegaloColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PuntosRegalo' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.PuntosRegaloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IDPuntosregalo() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.IDPuntosregaloColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDPuntosregalo' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.IDPuntosregaloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumTarjCredito() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.NumTarjCreditoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumTarjCredito' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.NumTarjCreditoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumAutoriza() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.NumAutorizaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumAutoriza' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.NumAutorizaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ComisionCobra() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.ComisionCobraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ComisionCobra' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.ComisionCobraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumCheque() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.NumChequeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumCheque' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.NumChequeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BancoCheque() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.BancoChequeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BancoCheque' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.BancoChequeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Pagada() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.PagadaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pagada' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.PagadaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cancelada() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.CanceladaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cancelada' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.CanceladaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ticket() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.TicketColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ticket' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.TicketColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
