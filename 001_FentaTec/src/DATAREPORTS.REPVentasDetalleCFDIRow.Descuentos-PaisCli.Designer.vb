Option Strict Off
Option Explicit On

Partial Public Class DATAREPORTS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class REPVentasDetalleCFDIRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Descuentos() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.DescuentosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descuentos' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.DescuentosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Subtotal() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.SubtotalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Subtotal' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.SubtotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Impuesto() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.ImpuestoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Impuesto' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.ImpuestoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Neto() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.NetoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Neto' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.NetoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FormaPago() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.FormaPagoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FormaPago' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.FormaPagoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Monedapago() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.MonedapagoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Monedapago' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.MonedapagoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Efectivo() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.EfectivoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Efectivo' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.EfectivoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tcredito() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.TcreditoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tcredito' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.TcreditoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Creditocli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.CreditocliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Creditocli' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.CreditocliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cheque() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.ChequeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cheque' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.ChequeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property monedero() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.monederoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'monedero' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.monederoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cambio() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.CambioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cambio' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.CambioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MonederoAcu() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.MonederoAcuColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MonederoAcu' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.MonederoAcuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MonederoAbo() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.MonederoAboColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MonederoAbo' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.MonederoAboColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PuntosRegalo() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.PuntosRegaloColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PuntosRegalo' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.PuntosRegaloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IDPuntosregalo() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.IDPuntosregaloColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDPuntosregalo' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.IDPuntosregaloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumTarjCredito() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.NumTarjCreditoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumTarjCredito' in table 'REPVentasDetalleCFDI' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.NumTarjCreditoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumAutoriza() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.NumAutorizaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumAutoriza' in table 'REPVentasDetalleCFDI' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.NumAutorizaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ComisionCobra() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.ComisionCobraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ComisionCobra' in table 'REPVentasDetalleCFDI' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.ComisionCobraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumCheque() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.NumChequeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumCheque' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.NumChequeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BancoCheque() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.BancoChequeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BancoCheque' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.BancoChequeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Pagada() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.PagadaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pagada' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.PagadaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cancelada() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.CanceladaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cancelada' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.CanceladaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ticket() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.TicketColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ticket' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.TicketColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Remision() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.RemisionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remision' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.RemisionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Facturada() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.FacturadaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Facturada' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.FacturadaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RemIVA() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.RemIVAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RemIVA' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.RemIVAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FechaRem() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.FechaRemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FechaRem' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.FechaRemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FechaFact() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.FechaFactColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FechaFact' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.FechaFactColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RfcCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.RfcCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RfcCli' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.RfcCliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DireccionCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.DireccionCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DireccionCli' in table 'REPVentasDetalleCFDI' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.DireccionCliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ColoniaCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.ColoniaCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ColoniaCli' in table 'REPVentasDetalleCFDI' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.ColoniaCliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CPCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.CPCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPCli' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.CPCliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CiudadCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.CiudadCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CiudadCli' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.CiudadCliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EstadoCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.EstadoCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EstadoCli' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.EstadoCliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaisCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.PaisCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaisCli' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.PaisCliColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
