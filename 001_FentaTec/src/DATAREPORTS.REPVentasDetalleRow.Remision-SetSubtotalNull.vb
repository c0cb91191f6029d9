' Gives typed access to the cells of one REPVentasDetalle row. Each String property reads or
' writes one cell through the DataRow indexer, using a column object held by the row's table, and
' each Is...Null/Set...Null pair tests or clears one cell. Getters cast the stored Object to
' String and turn the InvalidCastException that a DBNull cell causes into a StrongTypingException
' naming the column and table. Setters and Set...Null write through the same indexer, so they fire
' the table's column-change events and change RowState like any other edit. Option Strict Off
' allows implicit conversions in this file, though every getter converts explicitly with CType.
Option Strict Off
Option Explicit On

Partial Public Class DATAREPORTS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class REPVentasDetalleRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Reads the Remision cell as text. Me(column) returns the stored Object and CType converts
        ''' it to String. For a DBNull cell the conversion throws InvalidCastException. For example,
        ''' a row filled from a query whose Remision came back NULL throws on this read, while an
        ''' empty string reads back as an empty string. Callers that can meet NULL should test the
        ''' cell with DataRow.IsNull(column) before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Remision() As String
            Get
                Try 
                    ' The cell is indexed by the DataColumn object rather than by a name string,
                    ' so no name lookup happens. The read uses the row's default version. A
                    ' deleted row therefore throws DeletedRowInaccessibleException here, and that
                    ' exception is not caught below, so it reaches the caller unchanged.
                    Return CType(Me(Me.tableREPVentasDetalle.RemisionColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Only InvalidCastException is caught and wrapped. The original cast failure
                    ' becomes the inner exception, so the caller still sees what went wrong along
                    ' with the column and table names.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remision' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writing through the indexer fires ColumnChanging and ColumnChanged and turns an
                ' Unchanged row into Modified. A row not yet added to a table stays Detached. If
                ' the column sets a MaxLength, a longer string is rejected with an exception
                ' instead of being cut short.
                Me(Me.tableREPVentasDetalle.RemisionColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same read and write pattern as Remision, for the Facturada cell. The value is typed as
        ''' String, so any flag-like content it holds is compared as text: "1" and "True" are
        ''' different values to any caller that tests it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Facturada() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.FacturadaColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' A DBNull Facturada cell surfaces here as StrongTypingException. Code that
                    ' only catches InvalidCastException will not see it.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Facturada' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.FacturadaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed as String, so RemIVA gives back whatever text the cell holds. A caller doing
        ''' arithmetic with it must parse the text first, and a parse that fails throws in the
        ''' caller, not here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RemIVA() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.RemIVAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RemIVA' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                ' The value is stored as given, with no trimming or formatting. " 16" and "16"
                ' stay different strings in the row.
                Me(Me.tableREPVentasDetalle.RemIVAColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads FechaRem as a String, not a Date. Any date-like text in it sorts and compares
        ''' character by character: "10/01" sorts before "9/01" because '1' comes before '9'.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FechaRem() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.FechaRemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FechaRem' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.FechaRemColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same String-typed pattern as FechaRem, for FechaFact. The getter never checks that the
        ''' text is a date, so any string the cell holds is returned as is.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FechaFact() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.FechaFactColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FechaFact' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                ' Assigning Nothing is passed straight to the indexer. What the cell then holds is
                ' decided by the DataRow and column rules, not by this setter.
                Me(Me.tableREPVentasDetalle.FechaFactColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the RfcCli text exactly as stored. A NULL cell throws StrongTypingException
        ''' rather than returning an empty string, so report code that prints it needs a null test
        ''' first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RfcCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.RfcCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RfcCli' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.RfcCliColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads and writes DireccionCli. Like the other client fields here, it goes through the
        ''' same column-object indexer, so a rename of the database field only needs the table's
        ''' column to change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DireccionCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.DireccionCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DireccionCli' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.DireccionCliColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to ColoniaCli. A DBNull cell throws StrongTypingException, and an empty
        ''' string is returned unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ColoniaCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.ColoniaCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ColoniaCli' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.ColoniaCliColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' CPCli is read as String, so leading zeros in the stored text are kept. "01234" stays
        ''' "01234" instead of becoming 1234.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CPCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.CPCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPCli' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.CPCliColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to CiudadCli, using the same cast-and-wrap getter and direct indexer
        ''' setter as the other properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CiudadCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.CiudadCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CiudadCli' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.CiudadCliColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to EstadoCli. The getter gives no default for DBNull and throws
        ''' StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EstadoCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.EstadoCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EstadoCli' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.EstadoCliColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to PaisCli. The setter performs no validation of its own, so any
        ''' constraint comes from the column definition.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaisCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.PaisCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaisCli' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.PaisCliColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to OCCli. Reading it on a deleted row throws
        ''' DeletedRowInaccessibleException, because only cast failures are wrapped.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OCCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.OCCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OCCli' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.OCCliColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Garantia is typed as String, so whatever the cell holds (a number, a period, free text)
        ''' comes back as text for the caller to interpret.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Garantia() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.GarantiaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Garantia' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.GarantiaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to ventaletra, the only property here whose name starts in lower case. The
        ''' name is used as written in both the property and the column member.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ventaletra() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.ventaletraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ventaletra' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.ventaletraColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads NombreCli. This is a separate cell from NombreCliente, and the two can hold
        ''' different values, because each property indexes its own column object.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NombreCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.NombreCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NombreCli' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.NombreCliColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to NumExtCli. Being text, it keeps any letters or symbols the stored value
        ''' contains.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumExtCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.NumExtCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumExtCli' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.NumExtCliColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to NumIntCli. The cell is often left NULL in data like this, so reading it
        ''' without a DataRow.IsNull test risks StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumIntCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.NumIntCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumIntCli' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.NumIntCliColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to ReferenciaCli, using the same getter and setter pattern as the address
        ''' fields above.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ReferenciaCli() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.ReferenciaCliColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReferenciaCli' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.ReferenciaCliColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' TipoTarjeta is returned as stored text. Callers that branch on it compare strings, so
        ''' case and spacing matter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TipoTarjeta() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.TipoTarjetaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TipoTarjeta' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.TipoTarjetaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to NumchequeOtarjeta. The long exception message below is only wrapped
        ''' across two source lines. It is the same single message text.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumchequeOtarjeta() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.NumchequeOtarjetaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumchequeOtarjeta' in table 'REPVentasDetalle' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                ' Writes through the indexer like the other setters. Setting the same value again
                ' still fires the change events.
                Me(Me.tableREPVentasDetalle.NumchequeOtarjetaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to NomBancoOnumautoriza, with the usual DBNull-to-StrongTypingException
        ''' getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NomBancoOnumautoriza() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.NomBancoOnumautorizaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NomBancoOnumautoriza' in table 'REPVentasDetalle' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.NomBancoOnumautorizaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to TransfCuentaOCuentaCheque.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TransfCuentaOCuentaCheque() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.TransfCuentaOCuentaChequeColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The two literals join into one message ending in "DBNull.". Only the source
                    ' line is split, not the text.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransfCuentaOCuentaCheque' in table 'REPVentasDetalle' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.TransfCuentaOCuentaChequeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads NombreCliente, a separate column from NombreCli. Writing one does not change the
        ''' other.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NombreCliente() As String
            Get
                Try 
                    Return CType(Me(Me.tableREPVentasDetalle.NombreClienteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NombreCliente' in table 'REPVentasDetalle' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREPVentasDetalle.NombreClienteColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns True only when the IDMOV cell holds DBNull in the current version. A zero or an
        ''' empty value counts as present and returns False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIDMOVNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalle.IDMOVColumn)
        End Function
        
        ''' <summary>
        ''' Clears IDMOV by storing Convert.DBNull, which is the DBNull.Value instance. If the
        ''' column disallows nulls, NoNullAllowedException is raised, either at once or at EndEdit
        ''' when the row is inside BeginEdit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIDMOVNull()
            Me(Me.tableREPVentasDetalle.IDMOVColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the Caja cell for DBNull through DataRow.IsNull. This reads no typed value, so it
        ''' cannot throw StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCajaNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalle.CajaColumn)
        End Function
        
        ''' <summary>
        ''' Sets Caja to DBNull. Like any indexer write, this fires column-change events and marks
        ''' an Unchanged row as Modified.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCajaNull()
            Me(Me.tableREPVentasDetalle.CajaColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when the ID cell is DBNull. If ID is a key column of the table, a null here usually
        ''' means the row has not received its value yet.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalle.IDColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in ID. If ID is part of a unique or primary key constraint that forbids
        ''' nulls, the write is rejected with an exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIDNull()
            Me(Me.tableREPVentasDetalle.IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for the IDREM cell, by column object rather than by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIDREMNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalle.IDREMColumn)
        End Function
        
        ''' <summary>
        ''' Clears IDREM to DBNull. Any later read of this cell through a typed getter would throw
        ''' StrongTypingException until a value is set again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIDREMNull()
            Me(Me.tableREPVentasDetalle.IDREMColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for IDFact. A False result only means a value is present, not that the value
        ''' is valid.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIDFactNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalle.IDFactColumn)
        End Function
        
        ''' <summary>
        ''' Clears IDFact to DBNull, using the same indexer path as the typed setters.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIDFactNull()
            Me(Me.tableREPVentasDetalle.IDFactColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when the Cajero cell holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCajeroNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalle.CajeroColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in Cajero. Calling it when the cell is already null still goes through the
        ''' indexer and the change events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCajeroNull()
            Me(Me.tableREPVentasDetalle.CajeroColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for IDComi, so callers can skip reading the value when no value is present.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIDComiNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalle.IDComiColumn)
        End Function
        
        ''' <summary>
        ''' Clears IDComi to DBNull, subject to the column's AllowDBNull setting.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIDComiNull()
            Me(Me.tableREPVentasDetalle.IDComiColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for CorteX. It checks the current version, so an edit not yet accepted is what
        ''' gets tested.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCorteXNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalle.CorteXColumn)
        End Function
        
        ''' <summary>
        ''' Sets CorteX to DBNull, marking the row as changed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCorteXNull()
            Me(Me.tableREPVentasDetalle.CorteXColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when IDcliente is DBNull. A row can still carry client name and address text while
        ''' this cell is null, because those cells are separate columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIDclienteNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalle.IDclienteColumn)
        End Function
        
        ''' <summary>
        ''' Clears IDcliente to DBNull and leaves every other client cell of the row as it is.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIDclienteNull()
            Me(Me.tableREPVentasDetalle.IDclienteColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for IDsucursal.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIDsucursalNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalle.IDsucursalColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in IDsucursal. This throws only if the column forbids nulls.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIDsucursalNull()
            Me(Me.tableREPVentasDetalle.IDsucursalColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for IDMonedero. It returns False for any stored value, including zero.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIDMonederoNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalle.IDMonederoColumn)
        End Function
        
        ''' <summary>
        ''' Clears IDMonedero to DBNull through the row indexer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIDMonederoNull()
            Me(Me.tableREPVentasDetalle.IDMonederoColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Fechaventa is DBNull. The test itself never converts the value, so it works
        ''' whatever type the column stores.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsFechaventaNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalle.FechaventaColumn)
        End Function
        
        ''' <summary>
        ''' Sets Fechaventa to DBNull. This is not the same as storing a default or minimum date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetFechaventaNull()
            Me(Me.tableREPVentasDetalle.FechaventaColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for CantArticulos. A stored 0 returns False, so "no value" and "zero items"
        ''' stay distinct.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCantArticulosNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalle.CantArticulosColumn)
        End Function
        
        ''' <summary>
        ''' Clears CantArticulos to DBNull. Code that totals this column must then treat the row as
        ''' having no value rather than 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCantArticulosNull()
            Me(Me.tableREPVentasDetalle.CantArticulosColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for Gramos, in the same way as the other Is...Null methods.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGramosNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalle.GramosColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in Gramos. It fires change events and is subject to AllowDBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGramosNull()
            Me(Me.tableREPVentasDetalle.GramosColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when Descuentos is DBNull. A stored 0 is a real value and returns False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDescuentosNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalle.DescuentosColumn)
        End Function
        
        ''' <summary>
        ''' Clears Descuentos to DBNull. The next null test then returns True, until a value is set
        ''' again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDescuentosNull()
            Me(Me.tableREPVentasDetalle.DescuentosColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null test for Subtotal, so a report can tell a missing subtotal from a subtotal of 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSubtotalNull() As Boolean
            Return Me.IsNull(Me.tableREPVentasDetalle.SubtotalColumn)
        End Function
        
        ''' <summary>
        ''' Sets Subtotal to DBNull. The write goes through the indexer, so it marks the row as
        ''' Modified and can raise NoNullAllowedException if the column forbids nulls.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSubtotalNull()
            Me(Me.tableREPVentasDetalle.SubtotalColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
