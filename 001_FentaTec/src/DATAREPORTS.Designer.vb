Option Strict Off
Option Explicit On

Partial Public Class DATAREPORTS
    Inherits Global.System.Data.DataSet
    
    Private tablet_Rep2_0 As t_Rep2_0DataTable
    
    Private tablet_Rep2_1 As t_Rep2_1DataTable
    
    Private tablet_GANANCIAS As t_GANANCIASDataTable
    
    Private tablec_embarquesrecepcionupdate As c_embarquesrecepcionupdateDataTable
    
    Private tablec_embarquesCamioneta_detalle As c_embarquesCamioneta_detalleDataTable
    
    Private tableREP_VentasxDia As REP_VentasxDiaDataTable
    
    Private tableVentasListas As VentasListasDataTable
    
    Private tableComprasListas As ComprasListasDataTable
    
    Private tableREPVentasDetalleCFDI As REPVentasDetalleCFDIDataTable
    
    Private tabledt_Comisiones As dt_ComisionesDataTable
    
    Private tableExtras As ExtrasDataTable
    
    Private tableRep_Apartados_Detalle As Rep_Apartados_DetalleDataTable
    
    Private tableRep_Apartados_Articulos As Rep_Apartados_ArticulosDataTable
    
    Private tablec_Articulos_Ventas As c_Articulos_VentasDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property t_Rep2_0() As t_Rep2_0DataTable
        Get
            Return Me.tablet_Rep2_0
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property t_Rep2_1() As t_Rep2_1DataTable
        Get
            Return Me.tablet_Rep2_1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property t_GANANCIAS() As t_GANANCIASDataTable
        Get
            Return Me.tablet_GANANCIAS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property c_embarquesrecepcionupdate() As c_embarquesrecepcionupdateDataTable
        Get
            Return Me.tablec_embarquesrecepcionupdate
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property c_embarquesCamioneta_detalle() As c_embarquesCamioneta_detalleDataTable
        Get
            Return Me.tablec_embarquesCamioneta_detalle
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property REP_VentasxDia() As REP_VentasxDiaDataTable
        Get
            Return Me.tableREP_VentasxDia
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property VentasListas() As VentasListasDataTable
        Get
            Return Me.tableVentasListas
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ComprasListas() As ComprasListasDataTable
        Get
            Return Me.tableComprasListas
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property REPVentasDetalleCFDI() As REPVentasDetalleCFDIDataTable
        Get
            Return Me.tableREPVentasDetalleCFDI
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dt_Comisiones() As dt_ComisionesDataTable
        Get
            Return Me.tabledt_Comisiones
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Extras() As ExtrasDataTable
        Get
            Return Me.tableExtras
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Rep_Apartados_Detalle() As Rep_Apartados_DetalleDataTable
        Get
            Return Me.tableRep_Apartados_Detalle
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Rep_Apartados_Articulos() As Rep_Apartados_ArticulosDataTable
        Get
            Return Me.tableRep_Apartados_Articulos
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property c_Articulos_Ventas() As c_Articulos_VentasDataTable
        Get
            Return Me.tablec_Articulos_Ventas
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DATAREPORTS = CType(MyBase.Clone,DATAREPORTS)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("REPVentasDetalle")) Is Nothing) Then
                MyBase.Tables.Add(New REPVentasDetalleDataTable(ds.Tables("REPVentasDetalle")))
            End If
            If (Not (ds.Tables("REPVentasREG")) Is Nothing) Then
                MyBase.Tables.Add(New REPVentasREGDataTable(ds.Tables("REPVentasREG")))
            End If
            If (Not (ds.Tables("REPVentasDetalleREM")) Is Nothing) Then
                MyBase.Tables.Add(New REPVentasDetalleREMDataTable(ds.Tables("REPVentasDetalleREM")))
            End If
            If (Not (ds.Tables("TOParticulo")) Is Nothing) Then
                MyBase.Tables.Add(New TOParticuloDataTable(ds.Tables("TOParticulo")))
            End If
            If (Not (ds.Tables("REPOCDetalle")) Is Nothing) Then
                MyBase.Tables.Add(New REPOCDetalleDataTable(ds.Tables("REPOCDetalle")))
            End If
            If (Not (ds.Tables("REPOCREG")) Is Nothing) Then
                MyBase.Tables.Add(New REPOCREGDataTable(ds.Tables("REPOCREG")))
            End If
            If (Not (ds.Tables("REPOCDetalleGASTO")) Is Nothing) Then
                MyBase.Tables.Add(New REPOCDetalleGASTODataTable(ds.Tables("REPOCDetalleGASTO")))
            End If
            If (Not (ds.Tables("REPArticulos")) Is Nothing) Then
                MyBase.Tables.Add(New REPArticulosDataTable(ds.Tables("REPArticulos")))
            End If
            If (Not (ds.Tables("REPCATPROV")) Is Nothing) Then
                MyBase.Tables.Add(New REPCATPROVDataTable(ds.Tables("REPCATPROV")))
            End If
            If (Not (ds.Tables("REPCATCLI")) Is Nothing) Then
                MyBase.Tables.Add(New REPCATCLIDataTable(ds.Tables("REPCATCLI")))
            End If
            If (Not (ds.Tables("REPVentasREM")) Is Nothing) Then
                MyBase.Tables.Add(New REPVentasREMDataTable(ds.Tables("REPVentasREM")))
            End If
            If (Not (ds.Tables("REPVIEWOCREG")) Is Nothing) Then
                MyBase.Tables.Add(New REPVIEWOCREGDataTable(ds.Tables("REPVIEWOCREG")))
            End If
            If (Not (ds.Tables("REPVIEWPOLIZA")) Is Nothing) Then
                MyBase.Tables.Add(New REPVIEWPOLIZADataTable(ds.Tables("REPVIEWPOLIZA")))
            End If
            If (Not (ds.Tables("REPVIEWOC1")) Is Nothing) Then
                MyBase.Tables.Add(New REPVIEWOC1DataTable(ds.Tables("REPVIEWOC1")))
            End If
            If (Not (ds.Tables("REPVIEWFisicoDetalle")) Is Nothing) Then
                MyBase.Tables.Add(New REPVIEWFisicoDetalleDataTable(ds.Tables("REPVIEWFisicoDetalle")))
            End If
            If (Not (ds.Tables("REPVIEWqinv")) Is Nothing) Then
                MyBase.Tables.Add(New REPVIEWqinvDataTable(ds.Tables("REPVIEWqinv")))
            End If
            If (Not (ds.Tables("REPCOTVENTASDETALLE")) Is Nothing) Then
                MyBase.Tables.Add(New REPCOTVENTASDETALLEDataTable(ds.Tables("REPCOTVENTASDETALLE")))
            End If
            If (Not (ds.Tables("REPCOTREG")) Is Nothing) Then
                MyBase.Tables.Add(New REPCOTREGDataTable(ds.Tables("REPCOTREG")))
            End If
            If (Not (ds.Tables("VIEWMONE")) Is Nothing) Then
                MyBase.Tables.Add(New VIEWMONEDataTable(ds.Tables("VIEWMONE")))
            End If
            If (Not (ds.Tables("VIEWGRAFICAS1")) Is Nothing) Then
                MyBase.Tables.Add(New VIEWGRAFICAS1DataTable(ds.Tables("VIEWGRAFICAS1")))
            End If
            If (Not (ds.Tables("VIEWGRAFICAS")) Is Nothing) Then
                MyBase.Tables.Add(New VIEWGRAFICASDataTable(ds.Tables("VIEWGRAFICAS")))
            End If
            If (Not (ds.Tables("TICKETPOSEMPRESA")) Is Nothing) Then
                MyBase.Tables.Add(New TICKETPOSEMPRESADataTable(ds.Tables("TICKETPOSEMPRESA")))
            End If
            If (Not (ds.Tables("TICKETPOSARTI")) Is Nothing) Then
                MyBase.Tables.Add(New TICKETPOSARTIDataTable(ds.Tables("TICKETPOSARTI")))
            End If
            If (Not (ds.Tables("TICKETPOSVENTA")) Is Nothing) Then
                MyBase.Tables.Add(New TICKETPOSVENTADataTable(ds.Tables("TICKETPOSVENTA")))
            End If
            If (Not (ds.Tables("TICKETPOSPIE")) Is Nothing) Then
                MyBase.Tables.Add(New TICKETPOSPIEDataTable(ds.Tables("TICKETPOSPIE")))
            End If
            If (Not (ds.Tables("t_Rep1_0")) Is Nothing) Then
                MyBase.Tables.Add(New t_Rep1_0DataTable(ds.Tables("t_Rep1_0")))
            End If
            If (Not (ds.Tables("t_Rep1_1")) Is Nothing) Then
                MyBase.Tables.Add(New t_Rep1_1DataTable(ds.Tables("t_Rep1_1")))
            End If
            If (Not (ds.Tables("t_Rep2_0")) Is Nothing) Then
                MyBase.Tables.Add(New t_Rep2_0DataTable(ds.Tables("t_Rep2_0")))
            End If
            If (Not (ds.Tables("t_Rep2_1")) Is Nothing) Then
                MyBase.Tables.Add(New t_Rep2_1DataTable(ds.Tables("t_Rep2_1")))
            End If
            If (Not (ds.Tables("t_GANANCIAS")) Is Nothing) Then
                MyBase.Tables.Add(New t_GANANCIASDataTable(ds.Tables("t_GANANCIAS")))
            End If
            If (Not (ds.Tables("c_embarquesrecepcionupdate")) Is Nothing) Then
                MyBase.Tables.Add(New c_embarquesrecepcionupdateDataTable(ds.Tables("c_embarquesrecepcionupdate")))
            End If
            If (Not (ds.Tables("c_embarquesCamioneta_detalle")) Is Nothing) Then
                MyBase.Tables.Add(New c_embarquesCamioneta_detalleDataTable(ds.Tables("c_embarquesCamioneta_detalle")))
            End If
            If (Not (ds.Tables("REP_VentasxDia")) Is Nothing) Then
                MyBase.Tables.Add(New REP_VentasxDiaDataTable(ds.Tables("REP_VentasxDia")))
            End If
            If (Not (ds.Tables("VentasListas")) Is Nothing) Then
                MyBase.Tables.Add(New VentasListasDataTable(ds.Tables("VentasListas")))
            End If
            If (Not (ds.Tables("ComprasListas")) Is Nothing) Then
                MyBase.Tables.Add(New ComprasListasDataTable(ds.Tables("ComprasListas")))
            End If
            If (Not (ds.Tables("REPVentasDetalleCFDI")) Is Nothing) Then
                MyBase.Tables.Add(New REPVentasDetalleCFDIDataTable(ds.Tables("REPVentasDetalleCFDI")))
            End If
            If (Not (ds.Tables("dt_Comisiones")) Is Nothing) Then
                MyBase.Tables.Add(New dt_ComisionesDataTable(ds.Tables("dt_Comisiones")))
            End If
            If (Not (ds.Tables("Extras")) Is Nothing) Then
                MyBase.Tables.Add(New ExtrasDataTable(ds.Tables("Extras")))
            End If
            If (Not (ds.Tables("Rep_Apartados_Detalle")) Is Nothing) Then
                MyBase.Tables.Add(New Rep_Apartados_DetalleDataTable(ds.Tables("Rep_Apartados_Detalle")))
            End If
            If (Not (ds.Tables("Rep_Apartados_Articulos")) Is Nothing) Then
                MyBase.Tables.Add(New Rep_Apartados_ArticulosDataTable(ds.Tables("Rep_Apartados_Articulos")))
            End If
            If (Not (ds.Tables("c_Articulos_Ventas")) Is Nothing) Then
                MyBase.Tables.Add(New c_Articulos_VentasDataTable(ds.Tables("c_Articulos_Ventas")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
End Class
