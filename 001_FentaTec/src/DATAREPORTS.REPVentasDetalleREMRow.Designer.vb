Option Strict Off
Option Explicit On

Partial Public Class DATAREPORTS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class REPVentasDetalleREMRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IDREM() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.IDREMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDREM' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.IDREMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IDFact() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.IDFactColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDFact' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.IDFactColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cajero() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.CajeroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cajero' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.CajeroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IDComi() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.IDComiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDComi' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.IDComiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CorteX() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.CorteXColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CorteX' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.CorteXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IDcliente() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.IDclienteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDcliente' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.IDclienteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IDsucursal() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.IDsucursalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDsucursal' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.IDsucursalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IDMonedero() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.IDMonederoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDMonedero' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.IDMonederoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Fechaventa() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.FechaventaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fechaventa' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.FechaventaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CantArticulos() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.CantArticulosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CantArticulos' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.CantArticulosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Gramos() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.GramosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gramos' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.GramosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Descuentos() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.DescuentosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descuentos' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.DescuentosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Subtotal() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.SubtotalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Subtotal' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.SubtotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Impuesto() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.ImpuestoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Impuesto' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.ImpuestoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Neto() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.NetoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Neto' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.NetoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FormaPago() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.FormaPagoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FormaPago' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.FormaPagoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Monedapago() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.MonedapagoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Monedapago' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.MonedapagoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Efectivo() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.EfectivoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Efectivo' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.EfectivoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tcredito() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.TcreditoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tcredito' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.TcreditoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Creditocli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.CreditocliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Creditocli' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.CreditocliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cheque() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.ChequeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cheque' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.ChequeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property monedero() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.monederoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'monedero' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.monederoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cambio() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.CambioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cambio' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.CambioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MonederoAcu() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.MonederoAcuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MonederoAcu' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.MonederoAcuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MonederoAbo() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.MonederoAboColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MonederoAbo' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.MonederoAboColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PuntosRegalo() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.PuntosRegaloColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PuntosRegalo' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.PuntosRegaloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IDPuntosregalo() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.IDPuntosregaloColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDPuntosregalo' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.IDPuntosregaloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumTarjCredito() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.NumTarjCreditoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumTarjCredito' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.NumTarjCreditoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumAutoriza() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.NumAutorizaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumAutoriza' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.NumAutorizaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ComisionCobra() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.ComisionCobraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ComisionCobra' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.ComisionCobraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumCheque() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.NumChequeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumCheque' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.NumChequeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BancoCheque() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.BancoChequeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BancoCheque' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.BancoChequeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Pagada() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.PagadaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pagada' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.PagadaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cancelada() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.CanceladaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cancelada' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.CanceladaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ticket() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.TicketColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ticket' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.TicketColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Remision() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleREM.RemisionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remision' in table 'REPVentasDetalleREM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleREM.RemisionColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
