Option Strict Off
Option Explicit On

Partial Public Class DATAREPORTS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class REPVentasDetalleCFDIRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OCCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.OCCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OCCli' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.OCCliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Garantia() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.GarantiaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Garantia' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.GarantiaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ventaletra() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.ventaletraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ventaletra' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.ventaletraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NombreCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.NombreCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NombreCli' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.NombreCliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumExtCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.NumExtCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumExtCli' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.NumExtCliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumIntCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.NumIntCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumIntCli' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.NumIntCliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ReferenciaCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.ReferenciaCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReferenciaCli' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.ReferenciaCliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TipoTarjeta() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.TipoTarjetaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TipoTarjeta' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.TipoTarjetaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumchequeOtarjeta() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.NumchequeOtarjetaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumchequeOtarjeta' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.NumchequeOtarjetaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NomBancoOnumautoriza() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.NomBancoOnumautorizaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NomBancoOnumautoriza' in table 'REPVentasDetalleCFDI' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.NomBancoOnumautorizaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TransfCuentaOCuentaCheque() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.TransfCuentaOCuentaChequeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransfCuentaOCuentaCheque' in table 'REPVentasDetalleCFDI' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.TransfCuentaOCuentaChequeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NombreCliente() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.NombreClienteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NombreCliente' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.NombreClienteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SerieCFID() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.SerieCFIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SerieCFID' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.SerieCFIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FolioCFID() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.FolioCFIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FolioCFID' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.FolioCFIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UUID() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.UUIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UUID' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.UUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FechaTimbradoCFID() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.FechaTimbradoCFIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FechaTimbradoCFID' in table 'REPVentasDetalleCFDI' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.FechaTimbradoCFIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SelloCFID() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.SelloCFIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SelloCFID' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.SelloCFIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumCertSATCFID() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.NumCertSATCFIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumCertSATCFID' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.NumCertSATCFIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SelloSATCFID() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.SelloSATCFIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SelloSATCFID' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.SelloSATCFIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CadenaOriginalTimbreCFID() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.CadenaOriginalTimbreCFIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CadenaOriginalTimbreCFID' in table 'REPVentasDetalleCFDI' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.CadenaOriginalTimbreCFIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CodigoQR() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.CodigoQRColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodigoQR' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.CodigoQRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumCertCFID() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalleCFDI.NumCertCFIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumCertCFID' in table 'REPVentasDetalleCFDI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalleCFDI.NumCertCFIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIDMOVNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalleCFDI.IDMOVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIDMOVNull()
            Me(Me.tableREPVentasDetalleCFDI.IDMOVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCajaNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalleCFDI.CajaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCajaNull()
            Me(Me.tableREPVentasDetalleCFDI.CajaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalleCFDI.IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIDNull()
            Me(Me.tableREPVentasDetalleCFDI.IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIDREMNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalleCFDI.IDREMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIDREMNull()
            Me(Me.tableREPVentasDetalleCFDI.IDREMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIDFactNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalleCFDI.IDFactColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIDFactNull()
            Me(Me.tableREPVentasDetalleCFDI.IDFactColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCajeroNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalleCFDI.CajeroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCajeroNull()
            Me(Me.tableREPVentasDetalleCFDI.CajeroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIDComiNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalleCFDI.IDComiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIDComiNull()
            Me(Me.tableREPVentasDetalleCFDI.IDComiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCorteXNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalleCFDI.CorteXColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCorteXNull()
            Me(Me.tableREPVentasDetalleCFDI.CorteXColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIDclienteNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalleCFDI.IDclienteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIDclienteNull()
            Me(Me.tableREPVentasDetalleCFDI.IDclienteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIDsucursalNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalleCFDI.IDsucursalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIDsucursalNull()
            Me(Me.tableREPVentasDetalleCFDI.IDsucursalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIDMonederoNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalleCFDI.IDMonederoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIDMonederoNull()
            Me(Me.tableREPVentasDetalleCFDI.IDMonederoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsFechaventaNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalleCFDI.FechaventaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetFechaventaNull()
            Me(Me.tableREPVentasDetalleCFDI.FechaventaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCantArticulosNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalleCFDI.CantArticulosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCantArticulosNull()
            Me(Me.tableREPVentasDetalleCFDI.CantArticulosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGramosNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalleCFDI.GramosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGramosNull()
            Me(Me.tableREPVentasDetalleCFDI.GramosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDescuentosNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalleCFDI.DescuentosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDescuentosNull()
            Me(Me.tableREPVentasDetalleCFDI.DescuentosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSubtotalNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalleCFDI.SubtotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSubtotalNull()
            Me(Me.tableREPVentasDetalleCFDI.SubtotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsImpuestoNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalleCFDI.ImpuestoColumn)
        End Function
        
    End Class
    
End Class
