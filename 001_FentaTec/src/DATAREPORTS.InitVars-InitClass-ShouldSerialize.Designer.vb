Partial Public Class DATAREPORTS
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableREPVentasDetalle = CType(MyBase.Tables("REPVentasDetalle"),REPVentasDetalleDataTable)
        If (initTable = true) Then
            If (Not (Me.tableREPVentasDetalle) Is Nothing) Then
                Me.tableREPVentasDetalle.InitVars
            End If
        End If
        Me.tableREPVentasREG = CType(MyBase.Tables("REPVentasREG"),REPVentasREGDataTable)
        If (initTable = true) Then
            If (Not (Me.tableREPVentasREG) Is Nothing) Then
                Me.tableREPVentasREG.InitVars
            End If
        End If
        Me.tableREPVentasDetalleREM = CType(MyBase.Tables("REPVentasDetalleREM"),REPVentasDetalleREMDataTable)
        If (initTable = true) Then
            If (Not (Me.tableREPVentasDetalleREM) Is Nothing) Then
                Me.tableREPVentasDetalleREM.InitVars
            End If
        End If
        Me.tableTOParticulo = CType(MyBase.Tables("TOParticulo"),TOParticuloDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTOParticulo) Is Nothing) Then
                Me.tableTOParticulo.InitVars
            End If
        End If
        Me.tableREPOCDetalle = CType(MyBase.Tables("REPOCDetalle"),REPOCDetalleDataTable)
        If (initTable = true) Then
            If (Not (Me.tableREPOCDetalle) Is Nothing) Then
                Me.tableREPOCDetalle.InitVars
            End If
        End If
        Me.tableREPOCREG = CType(MyBase.Tables("REPOCREG"),REPOCREGDataTable)
        If (initTable = true) Then
            If (Not (Me.tableREPOCREG) Is Nothing) Then
                Me.tableREPOCREG.InitVars
            End If
        End If
        Me.tableREPOCDetalleGASTO = CType(MyBase.Tables("REPOCDetalleGASTO"),REPOCDetalleGASTODataTable)
        If (initTable = true) Then
            If (Not (Me.tableREPOCDetalleGASTO) Is Nothing) Then
                Me.tableREPOCDetalleGASTO.InitVars
            End If
        End If
        Me.tableREPArticulos = CType(MyBase.Tables("REPArticulos"),REPArticulosDataTable)
        If (initTable = true) Then
            If (Not (Me.tableREPArticulos) Is Nothing) Then
                Me.tableREPArticulos.InitVars
            End If
        End If
        Me.tableREPCATPROV = CType(MyBase.Tables("REPCATPROV"),REPCATPROVDataTable)
        If (initTable = true) Then
            If (Not (Me.tableREPCATPROV) Is Nothing) Then
                Me.tableREPCATPROV.InitVars
            End If
        End If
        Me.tableREPCATCLI = CType(MyBase.Tables("REPCATCLI"),REPCATCLIDataTable)
        If (initTable = true) Then
            If (Not (Me.tableREPCATCLI) Is Nothing) Then
                Me.tableREPCATCLI.InitVars
            End If
        End If
        Me.tableREPVentasREM = CType(MyBase.Tables("REPVentasREM"),REPVentasREMDataTable)
        If (initTable = true) Then
            If (Not (Me.tableREPVentasREM) Is Nothing) Then
                Me.tableREPVentasREM.InitVars
            End If
        End If
        Me.tableREPVIEWOCREG = CType(MyBase.Tables("REPVIEWOCREG"),REPVIEWOCREGDataTable)
        If (initTable = true) Then
            If (Not (Me.tableREPVIEWOCREG) Is Nothing) Then
                Me.tableREPVIEWOCREG.InitVars
            End If
        End If
        Me.tableREPVIEWPOLIZA = CType(MyBase.Tables("REPVIEWPOLIZA"),REPVIEWPOLIZADataTable)
        If (initTable = true) Then
            If (Not (Me.tableREPVIEWPOLIZA) Is Nothing) Then
                Me.tableREPVIEWPOLIZA.InitVars
            End If
        End If
        Me.tableREPVIEWOC1 = CType(MyBase.Tables("REPVIEWOC1"),REPVIEWOC1DataTable)
        If (initTable = true) Then
            If (Not (Me.tableREPVIEWOC1) Is Nothing) Then
                Me.tableREPVIEWOC1.InitVars
            End If
        End If
        Me.tableREPVIEWFisicoDetalle = CType(MyBase.Tables("REPVIEWFisicoDetalle"),REPVIEWFisicoDetalleDataTable)
        If (initTable = true) Then
            If (Not (Me.tableREPVIEWFisicoDetalle) Is Nothing) Then
                Me.tableREPVIEWFisicoDetalle.InitVars
            End If
        End If
        Me.tableREPVIEWqinv = CType(MyBase.Tables("REPVIEWqinv"),REPVIEWqinvDataTable)
        If (initTable = true) Then
            If (Not (Me.tableREPVIEWqinv) Is Nothing) Then
                Me.tableREPVIEWqinv.InitVars
            End If
        End If
        Me.tableREPCOTVENTASDETALLE = CType(MyBase.Tables("REPCOTVENTASDETALLE"),REPCOTVENTASDETALLEDataTable)
        If (initTable = true) Then
            If (Not (Me.tableREPCOTVENTASDETALLE) Is Nothing) Then
                Me.tableREPCOTVENTASDETALLE.InitVars
            End If
        End If
        Me.tableREPCOTREG = CType(MyBase.Tables("REPCOTREG"),REPCOTREGDataTable)
        If (initTable = true) Then
            If (Not (Me.tableREPCOTREG) Is Nothing) Then
                Me.tableREPCOTREG.InitVars
            End If
        End If
        Me.tableVIEWMONE = CType(MyBase.Tables("VIEWMONE"),VIEWMONEDataTable)
        If (initTable = true) Then
            If (Not (Me.tableVIEWMONE) Is Nothing) Then
                Me.tableVIEWMONE.InitVars
            End If
        End If
        Me.tableVIEWGRAFICAS1 = CType(MyBase.Tables("VIEWGRAFICAS1"),VIEWGRAFICAS1DataTable)
        If (initTable = true) Then
            If (Not (Me.tableVIEWGRAFICAS1) Is Nothing) Then
                Me.tableVIEWGRAFICAS1.InitVars
            End If
        End If
        Me.tableVIEWGRAFICAS = CType(MyBase.Tables("VIEWGRAFICAS"),VIEWGRAFICASDataTable)
        If (initTable = true) Then
            If (Not (Me.tableVIEWGRAFICAS) Is Nothing) Then
                Me.tableVIEWGRAFICAS.InitVars
            End If
        End If
        Me.tableTICKETPOSEMPRESA = CType(MyBase.Tables("TICKETPOSEMPRESA"),TICKETPOSEMPRESADataTable)
        If (initTable = true) Then
            If (Not (Me.tableTICKETPOSEMPRESA) Is Nothing) Then
                Me.tableTICKETPOSEMPRESA.InitVars
            End If
        End If
        Me.tableTICKETPOSARTI = CType(MyBase.Tables("TICKETPOSARTI"),TICKETPOSARTIDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTICKETPOSARTI) Is Nothing) Then
                Me.tableTICKETPOSARTI.InitVars
            End If
        End If
        Me.tableTICKETPOSVENTA = CType(MyBase.Tables("TICKETPOSVENTA"),TICKETPOSVENTADataTable)
        If (initTable = true) Then
            If (Not (Me.tableTICKETPOSVENTA) Is Nothing) Then
                Me.tableTICKETPOSVENTA.InitVars
            End If
        End If
        Me.tableTICKETPOSPIE = CType(MyBase.Tables("TICKETPOSPIE"),TICKETPOSPIEDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTICKETPOSPIE) Is Nothing) Then
                Me.tableTICKETPOSPIE.InitVars
            End If
        End If
        Me.tablet_Rep1_0 = CType(MyBase.Tables("t_Rep1_0"),t_Rep1_0DataTable)
        If (initTable = true) Then
            If (Not (Me.tablet_Rep1_0) Is Nothing) Then
                Me.tablet_Rep1_0.InitVars
            End If
        End If
        Me.tablet_Rep1_1 = CType(MyBase.Tables("t_Rep1_1"),t_Rep1_1DataTable)
        If (initTable = true) Then
            If (Not (Me.tablet_Rep1_1) Is Nothing) Then
                Me.tablet_Rep1_1.InitVars
            End If
        End If
        Me.tablet_Rep2_0 = CType(MyBase.Tables("t_Rep2_0"),t_Rep2_0DataTable)
        If (initTable = true) Then
            If (Not (Me.tablet_Rep2_0) Is Nothing) Then
                Me.tablet_Rep2_0.InitVars
            End If
        End If
        Me.tablet_Rep2_1 = CType(MyBase.Tables("t_Rep2_1"),t_Rep2_1DataTable)
        If (initTable = true) Then
            If (Not (Me.tablet_Rep2_1) Is Nothing) Then
                Me.tablet_Rep2_1.InitVars
            End If
        End If
        Me.tablet_GANANCIAS = CType(MyBase.Tables("t_GANANCIAS"),t_GANANCIASDataTable)
        If (initTable = true) Then
            If (Not (Me.tablet_GANANCIAS) Is Nothing) Then
                Me.tablet_GANANCIAS.InitVars
            End If
        End If
        Me.tablec_embarquesrecepcionupdate = CType(MyBase.Tables("c_embarquesrecepcionupdate"),c_embarquesrecepcionupdateDataTable)
        If (initTable = true) Then
            If (Not (Me.tablec_embarquesrecepcionupdate) Is Nothing) Then
                Me.tablec_embarquesrecepcionupdate.InitVars
            End If
        End If
        Me.tablec_embarquesCamioneta_detalle = CType(MyBase.Tables("c_embarquesCamioneta_detalle"),c_embarquesCamioneta_detalleDataTable)
        If (initTable = true) Then
            If (Not (Me.tablec_embarquesCamioneta_detalle) Is Nothing) Then
                Me.tablec_embarquesCamioneta_detalle.InitVars
            End If
        End If
        Me.tableREP_VentasxDia = CType(MyBase.Tables("REP_VentasxDia"),REP_VentasxDiaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableREP_VentasxDia) Is Nothing) Then
                Me.tableREP_VentasxDia.InitVars
            End If
        End If
        Me.tableVentasListas = CType(MyBase.Tables("VentasListas"),VentasListasDataTable)
        If (initTable = true) Then
            If (Not (Me.tableVentasListas) Is Nothing) Then
                Me.tableVentasListas.InitVars
            End If
        End If
        Me.tableComprasListas = CType(MyBase.Tables("ComprasListas"),ComprasListasDataTable)
        If (initTable = true) Then
            If (Not (Me.tableComprasListas) Is Nothing) Then
                Me.tableComprasListas.InitVars
            End If
        End If
        Me.tableREPVentasDetalleCFDI = CType(MyBase.Tables("REPVentasDetalleCFDI"),REPVentasDetalleCFDIDataTable)
        If (initTable = true) Then
            If (Not (Me.tableREPVentasDetalleCFDI) Is Nothing) Then
                Me.tableREPVentasDetalleCFDI.InitVars
            End If
        End If
        Me.tabledt_Comisiones = CType(MyBase.Tables("dt_Comisiones"),dt_ComisionesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledt_Comisiones) Is Nothing) Then
                Me.tabledt_Comisiones.InitVars
            End If
        End If
        Me.tableExtras = CType(MyBase.Tables("Extras"),ExtrasDataTable)
        If (initTable = true) Then
            If (Not (Me.tableExtras) Is Nothing) Then
                Me.tableExtras.InitVars
            End If
        End If
        Me.tableRep_Apartados_Detalle = CType(MyBase.Tables("Rep_Apartados_Detalle"),Rep_Apartados_DetalleDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRep_Apartados_Detalle) Is Nothing) Then
                Me.tableRep_Apartados_Detalle.InitVars
            End If
        End If
        Me.tableRep_Apartados_Articulos = CType(MyBase.Tables("Rep_Apartados_Articulos"),Rep_Apartados_ArticulosDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRep_Apartados_Articulos) Is Nothing) Then
                Me.tableRep_Apartados_Articulos.InitVars
            End If
        End If
        Me.tablec_Articulos_Ventas = CType(MyBase.Tables("c_Articulos_Ventas"),c_Articulos_VentasDataTable)
        If (initTable = true) Then
            If (Not (Me.tablec_Articulos_Ventas) Is Nothing) Then
                Me.tablec_Articulos_Ventas.InitVars
            End If
        End If
        Me.relationRep_Apartados_Detalle_Rep_Apartados_Articulos = Me.Relations("Rep_Apartados_Detalle_Rep_Apartados_Articulos")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DATAREPORTS"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DATAREPORTS.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableREPVentasDetalle = New REPVentasDetalleDataTable()
        MyBase.Tables.Add(Me.tableREPVentasDetalle)
        Me.tableREPVentasREG = New REPVentasREGDataTable()
        MyBase.Tables.Add(Me.tableREPVentasREG)
        Me.tableREPVentasDetalleREM = New REPVentasDetalleREMDataTable()
        MyBase.Tables.Add(Me.tableREPVentasDetalleREM)
        Me.tableTOParticulo = New TOParticuloDataTable()
        MyBase.Tables.Add(Me.tableTOParticulo)
        Me.tableREPOCDetalle = New REPOCDetalleDataTable()
        MyBase.Tables.Add(Me.tableREPOCDetalle)
        Me.tableREPOCREG = New REPOCREGDataTable()
        MyBase.Tables.Add(Me.tableREPOCREG)
        Me.tableREPOCDetalleGASTO = New REPOCDetalleGASTODataTable()
        MyBase.Tables.Add(Me.tableREPOCDetalleGASTO)
        Me.tableREPArticulos = New REPArticulosDataTable()
        MyBase.Tables.Add(Me.tableREPArticulos)
        Me.tableREPCATPROV = New REPCATPROVDataTable()
        MyBase.Tables.Add(Me.tableREPCATPROV)
        Me.tableREPCATCLI = New REPCATCLIDataTable()
        MyBase.Tables.Add(Me.tableREPCATCLI)
        Me.tableREPVentasREM = New REPVentasREMDataTable()
        MyBase.Tables.Add(Me.tableREPVentasREM)
        Me.tableREPVIEWOCREG = New REPVIEWOCREGDataTable()
        MyBase.Tables.Add(Me.tableREPVIEWOCREG)
        Me.tableREPVIEWPOLIZA = New REPVIEWPOLIZADataTable()
        MyBase.Tables.Add(Me.tableREPVIEWPOLIZA)
        Me.tableREPVIEWOC1 = New REPVIEWOC1DataTable()
        MyBase.Tables.Add(Me.tableREPVIEWOC1)
        Me.tableREPVIEWFisicoDetalle = New REPVIEWFisicoDetalleDataTable()
        MyBase.Tables.Add(Me.tableREPVIEWFisicoDetalle)
        Me.tableREPVIEWqinv = New REPVIEWqinvDataTable()
        MyBase.Tables.Add(Me.tableREPVIEWqinv)
        Me.tableREPCOTVENTASDETALLE = New REPCOTVENTASDETALLEDataTable()
        MyBase.Tables.Add(Me.tableREPCOTVENTASDETALLE)
        Me.tableREPCOTREG = New REPCOTREGDataTable()
        MyBase.Tables.Add(Me.tableREPCOTREG)
        Me.tableVIEWMONE = New VIEWMONEDataTable()
        MyBase.Tables.Add(Me.tableVIEWMONE)
        Me.tableVIEWGRAFICAS1 = New VIEWGRAFICAS1DataTable()
        MyBase.Tables.Add(Me.tableVIEWGRAFICAS1)
        Me.tableVIEWGRAFICAS = New VIEWGRAFICASDataTable()
        MyBase.Tables.Add(Me.tableVIEWGRAFICAS)
        Me.tableTICKETPOSEMPRESA = New TICKETPOSEMPRESADataTable()
        MyBase.Tables.Add(Me.tableTICKETPOSEMPRESA)
        Me.tableTICKETPOSARTI = New TICKETPOSARTIDataTable()
        MyBase.Tables.Add(Me.tableTICKETPOSARTI)
        Me.tableTICKETPOSVENTA = New TICKETPOSVENTADataTable()
        MyBase.Tables.Add(Me.tableTICKETPOSVENTA)
        Me.tableTICKETPOSPIE = New TICKETPOSPIEDataTable()
        MyBase.Tables.Add(Me.tableTICKETPOSPIE)
        Me.tablet_Rep1_0 = New t_Rep1_0DataTable()
        MyBase.Tables.Add(Me.tablet_Rep1_0)
        Me.tablet_Rep1_1 = New t_Rep1_1DataTable()
        MyBase.Tables.Add(Me.tablet_Rep1_1)
        Me.tablet_Rep2_0 = New t_Rep2_0DataTable()
        MyBase.Tables.Add(Me.tablet_Rep2_0)
        Me.tablet_Rep2_1 = New t_Rep2_1DataTable()
        MyBase.Tables.Add(Me.tablet_Rep2_1)
        Me.tablet_GANANCIAS = New t_GANANCIASDataTable()
        MyBase.Tables.Add(Me.tablet_GANANCIAS)
        Me.tablec_embarquesrecepcionupdate = New c_embarquesrecepcionupdateDataTable()
        MyBase.Tables.Add(Me.tablec_embarquesrecepcionupdate)
        Me.tablec_embarquesCamioneta_detalle = New c_embarquesCamioneta_detalleDataTable()
        MyBase.Tables.Add(Me.tablec_embarquesCamioneta_detalle)
        Me.tableREP_VentasxDia = New REP_VentasxDiaDataTable()
        MyBase.Tables.Add(Me.tableREP_VentasxDia)
        Me.tableVentasListas = New VentasListasDataTable()
        MyBase.Tables.Add(Me.tableVentasListas)
        Me.tableComprasListas = New ComprasListasDataTable()
        MyBase.Tables.Add(Me.tableComprasListas)
        Me.tableREPVentasDetalleCFDI = New REPVentasDetalleCFDIDataTable()
        MyBase.Tables.Add(Me.tableREPVentasDetalleCFDI)
        Me.tabledt_Comisiones = New dt_ComisionesDataTable()
        MyBase.Tables.Add(Me.tabledt_Comisiones)
        Me.tableExtras = New ExtrasDataTable()
        MyBase.Tables.Add(Me.tableExtras)
        Me.tableRep_Apartados_Detalle = New Rep_Apartados_DetalleDataTable()
        MyBase.Tables.Add(Me.tableRep_Apartados_Detalle)
        Me.tableRep_Apartados_Articulos = New Rep_Apartados_ArticulosDataTable()
        MyBase.Tables.Add(Me.tableRep_Apartados_Articulos)
        Me.tablec_Articulos_Ventas = New c_Articulos_VentasDataTable()
        MyBase.Tables.Add(Me.tablec_Articulos_Ventas)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("Rep_Apartados_Detalle_Rep_Apartados_Articulos", New Global.System.Data.DataColumn() {Me.tableRep_Apartados_Detalle.IDApartadoColumn}, New Global.System.Data.DataColumn() {Me.tableRep_Apartados_Articulos.IDApartadoColumn})
        Me.tableRep_Apartados_Articulos.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.None
        fkc.UpdateRule = Global.System.Data.Rule.None
        Me.relationRep_Apartados_Detalle_Rep_Apartados_Articulos = New Global.System.Data.DataRelation("Rep_Apartados_Detalle_Rep_Apartados_Articulos", New Global.System.Data.DataColumn() {Me.tableRep_Apartados_Detalle.IDApartadoColumn}, New Global.System.Data.DataColumn() {Me.tableRep_Apartados_Articulos.IDApartadoColumn}, false)
        Me.Relations.Add(Me.relationRep_Apartados_Detalle_Rep_Apartados_Articulos)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREPVentasDetalle() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREPVentasREG() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREPVentasDetalleREM() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTOParticulo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREPOCDetalle() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREPOCREG() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREPOCDetalleGASTO() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREPArticulos() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREPCATPROV() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREPCATCLI() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREPVentasREM() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREPVIEWOCREG() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREPVIEWPOLIZA() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREPVIEWOC1() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREPVIEWFisicoDetalle() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREPVIEWqinv() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREPCOTVENTASDETALLE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREPCOTREG() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeVIEWMONE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeVIEWGRAFICAS1() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeVIEWGRAFICAS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTICKETPOSEMPRESA() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTICKETPOSARTI() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTICKETPOSVENTA() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTICKETPOSPIE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializet_Rep1_0() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializet_Rep1_1() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializet_Rep2_0() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializet_Rep2_1() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializet_GANANCIAS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializec_embarquesrecepcionupdate() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializec_embarquesCamioneta_detalle() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREP_VentasxDia() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeVentasListas() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeComprasListas() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeREPVentasDetalleCFDI() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializedt_Comisiones() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeExtras() As Boolean
        Return false
    End Function
    
End Class
