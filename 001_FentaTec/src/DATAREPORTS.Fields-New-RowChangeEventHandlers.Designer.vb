Option Strict Off
Option Explicit On

Partial Public Class DATAREPORTS
    
    Private tableREPVentasDetalle As REPVentasDetalleDataTable
    
    Private tableREPVentasREG As REPVentasREGDataTable
    
    Private tableREPVentasDetalleREM As REPVentasDetalleREMDataTable
    
    Private tableTOParticulo As TOParticuloDataTable
    
    Private tableREPOCDetalle As REPOCDetalleDataTable
    
    Private tableREPOCREG As REPOCREGDataTable
    
    Private tableREPOCDetalleGASTO As REPOCDetalleGASTODataTable
    
    Private tableREPArticulos As REPArticulosDataTable
    
    Private tableREPCATPROV As REPCATPROVDataTable
    
    Private tableREPCATCLI As REPCATCLIDataTable
    
    Private tableREPVentasREM As REPVentasREMDataTable
    
    Private tableREPVIEWOCREG As REPVIEWOCREGDataTable
    
    Private tableREPVIEWPOLIZA As REPVIEWPOLIZADataTable
    
    Private tableREPVIEWOC1 As REPVIEWOC1DataTable
    
    Private tableREPVIEWFisicoDetalle As REPVIEWFisicoDetalleDataTable
    
    Private tableREPVIEWqinv As REPVIEWqinvDataTable
    
    Private tableREPCOTVENTASDETALLE As REPCOTVENTASDETALLEDataTable
    
    Private tableREPCOTREG As REPCOTREGDataTable
    
    Private tableVIEWMONE As VIEWMONEDataTable
    
    Private tableVIEWGRAFICAS1 As VIEWGRAFICAS1DataTable
    
    Private tableVIEWGRAFICAS As VIEWGRAFICASDataTable
    
    Private tableTICKETPOSEMPRESA As TICKETPOSEMPRESADataTable
    
    Private tableTICKETPOSARTI As TICKETPOSARTIDataTable
    
    Private tableTICKETPOSVENTA As TICKETPOSVENTADataTable
    
    Private tableTICKETPOSPIE As TICKETPOSPIEDataTable
    
    Private tablet_Rep1_0 As t_Rep1_0DataTable
    
    Private tablet_Rep1_1 As t_Rep1_1DataTable
    
    Private relationRep_Apartados_Detalle_Rep_Apartados_Articulos As Global.System.Data.DataRelation
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub REPVentasDetalleRowChangeEventHandler(ByVal sender As Object, ByVal e As REPVentasDetalleRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub REPVentasREGRowChangeEventHandler(ByVal sender As Object, ByVal e As REPVentasREGRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub REPVentasDetalleREMRowChangeEventHandler(ByVal sender As Object, ByVal e As REPVentasDetalleREMRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub TOParticuloRowChangeEventHandler(ByVal sender As Object, ByVal e As TOParticuloRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub REPOCDetalleRowChangeEventHandler(ByVal sender As Object, ByVal e As REPOCDetalleRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub REPOCREGRowChangeEventHandler(ByVal sender As Object, ByVal e As REPOCREGRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub REPOCDetalleGASTORowChangeEventHandler(ByVal sender As Object, ByVal e As REPOCDetalleGASTORowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub REPArticulosRowChangeEventHandler(ByVal sender As Object, ByVal e As REPArticulosRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub REPCATPROVRowChangeEventHandler(ByVal sender As Object, ByVal e As REPCATPROVRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub REPCATCLIRowChangeEventHandler(ByVal sender As Object, ByVal e As REPCATCLIRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub REPVentasREMRowChangeEventHandler(ByVal sender As Object, ByVal e As REPVentasREMRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub REPVIEWOCREGRowChangeEventHandler(ByVal sender As Object, ByVal e As REPVIEWOCREGRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub REPVIEWPOLIZARowChangeEventHandler(ByVal sender As Object, ByVal e As REPVIEWPOLIZARowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub REPVIEWOC1RowChangeEventHandler(ByVal sender As Object, ByVal e As REPVIEWOC1RowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub REPVIEWFisicoDetalleRowChangeEventHandler(ByVal sender As Object, ByVal e As REPVIEWFisicoDetalleRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub REPVIEWqinvRowChangeEventHandler(ByVal sender As Object, ByVal e As REPVIEWqinvRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub REPCOTVENTASDETALLERowChangeEventHandler(ByVal sender As Object, ByVal e As REPCOTVENTASDETALLERowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub REPCOTREGRowChangeEventHandler(ByVal sender As Object, ByVal e As REPCOTREGRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub VIEWMONERowChangeEventHandler(ByVal sender As Object, ByVal e As VIEWMONERowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub VIEWGRAFICAS1RowChangeEventHandler(ByVal sender As Object, ByVal e As VIEWGRAFICAS1RowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub VIEWGRAFICASRowChangeEventHandler(ByVal sender As Object, ByVal e As VIEWGRAFICASRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub TICKETPOSEMPRESARowChangeEventHandler(ByVal sender As Object, ByVal e As TICKETPOSEMPRESARowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub TICKETPOSARTIRowChangeEventHandler(ByVal sender As Object, ByVal e As TICKETPOSARTIRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub TICKETPOSVENTARowChangeEventHandler(ByVal sender As Object, ByVal e As TICKETPOSVENTARowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub TICKETPOSPIERowChangeEventHandler(ByVal sender As Object, ByVal e As TICKETPOSPIERowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub t_Rep1_0RowChangeEventHandler(ByVal sender As Object, ByVal e As t_Rep1_0RowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub t_Rep1_1RowChangeEventHandler(ByVal sender As Object, ByVal e As t_Rep1_1RowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub t_Rep2_0RowChangeEventHandler(ByVal sender As Object, ByVal e As t_Rep2_0RowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub t_Rep2_1RowChangeEventHandler(ByVal sender As Object, ByVal e As t_Rep2_1RowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub t_GANANCIASRowChangeEventHandler(ByVal sender As Object, ByVal e As t_GANANCIASRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub c_embarquesrecepcionupdateRowChangeEventHandler(ByVal sender As Object, ByVal e As c_embarquesrecepcionupdateRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub c_embarquesCamioneta_detalleRowChangeEventHandler(ByVal sender As Object, ByVal e As c_embarquesCamioneta_detalleRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub REP_VentasxDiaRowChangeEventHandler(ByVal sender As Object, ByVal e As REP_VentasxDiaRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub VentasListasRowChangeEventHandler(ByVal sender As Object, ByVal e As VentasListasRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub ComprasListasRowChangeEventHandler(ByVal sender As Object, ByVal e As ComprasListasRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub REPVentasDetalleCFDIRowChangeEventHandler(ByVal sender As Object, ByVal e As REPVentasDetalleCFDIRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub dt_ComisionesRowChangeEventHandler(ByVal sender As Object, ByVal e As dt_ComisionesRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub ExtrasRowChangeEventHandler(ByVal sender As Object, ByVal e As ExtrasRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Rep_Apartados_DetalleRowChangeEventHandler(ByVal sender As Object, ByVal e As Rep_Apartados_DetalleRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Rep_Apartados_ArticulosRowChangeEventHandler(ByVal sender As Object, ByVal e As Rep_Apartados_ArticulosRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub c_Articulos_VentasRowChangeEventHandler(ByVal sender As Object, ByVal e As c_Articulos_VentasRowChangeEvent)
    
End Class
