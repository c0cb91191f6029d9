/*
 * Turns a CFDI XML string into a PDF file on disk as a COM+ serviced component. PDF deserializes
 * the XML into a Comprobante32 and builds a dsCfdi data set with GeneraDataSet, which gets the TFD
 * original-string XSLT under the SAT directory. It stores that set in the ds field and then calls
 * GeneraStreamPDF, which renders the CFDI.rdlc template through ReportViewer's LocalReport into
 * PDF bytes. During rendering, LocalReport raises SubreportProcessing, and
 * LocalReport_SubreportProcessing feeds each subreport filtered rows from the same ds, so ds must
 * be filled before GeneraStreamPDF runs. PDF then writes the bytes into the destination folder and
 * reports whether the file was written.
 */
using SynoNor.COM.IA;
using SynoNor.Comun.Entidades.DeSistema.DataSet;
using SynoNor.Comun.Entidades.DeSistema.Version32;
using SynoNor.Comun.Utilidades;
using Microsoft.Reporting.WebForms;
using System;
using System.Collections.Generic;
using System.Linq;
using System.IO;
using System.Security;
using System.Security.Permissions;
using EnterpriseServices = System.EnterpriseServices;
namespace SynoNor.COM
{
    /// <summary>
    /// Clase para la generacion dele PDF
    /// </summary>
    [EnterpriseServices.EventTrackingEnabled(true)]
    [EnterpriseServices.Description("Serviced Component")]
    public class GeneraPDF : EnterpriseServices.ServicedComponent, IAGeneraPDF
    {
        /// <summary>
        /// Data set shared by the three methods: PDF fills it, GeneraStreamPDF binds its top-level
        /// tables and reads the UUID, and the subreport handler filters its child tables while
        /// Render runs.
        /// </summary>
        private dsCfdi ds;

        public GeneraPDF() { }
        string _rutaBase;

        #region Propiedades
        public string rutaBase{get{	return _rutaBase; } set { _rutaBase = value; } }
           
        

        #endregion

        #region Funciones y mètodos
        /// <summary>
        /// Funciòn encargada de la generaciòn del PDF
        /// </summary>
        /// <param name="xmlComprobante">Cadena con el XML del comprobante</param>
        /// <param name="directorioPlantillaRDLC">Directorio general dondes estàn las plantillas RDLC</param>
        /// <param name="directorioArchivosSAT">Directorio donde estan los archivos SAT, XSLT y DTD</param>
        public bool PDF(string xmlComprobante, string directorioPlantillaRDLC, string directorioArchivosSAT, string directorioDestino = @"C:\", string ruta_Logo_Plantilla = "", string nombreArchivoPdf = "default.pdf")
        {
            // Stays false unless rendering returned bytes and the file write finished without an
            // exception.
            bool bitGenerado = false;
            Logs log = new Logs();
            // Deserialization and data-set building sit outside the try, so their exceptions reach
            // the caller instead of being logged.
            Comprobante32 comp = Serializador.DeSerializa<Comprobante32>(xmlComprobante);
            // The XSLT path is relative to directorioArchivosSAT; for example a SAT directory of
            // D:\Datos resolves to D:\Datos\sat\archivos\TFD\1.0\cadenaoriginal_TFD_1_0.xslt.
            string xslt = Path.Combine(directorioArchivosSAT, @"sat\archivos\TFD\1.0\cadenaoriginal_TFD_1_0.xslt");
            // Assigned to the field before rendering because the subreport callback has no other
            // way to reach the data.
            ds = GeneraDataSet.GeneradsCfdi(true, comp, xslt, ruta_Logo_Plantilla);
            byte[] pdfFile = GeneraStreamPDF(directorioPlantillaRDLC);
            // A null result covers both a missing CFDI.rdlc and any exception during rendering; in
            // either case nothing is written and PDF returns false.
            if(pdfFile != null)
            {
                try
                {
                    // The destination folder is created on demand, including missing parent
                    // folders.
                    if (!Directory.Exists(directorioDestino))
                    {
                        Directory.CreateDirectory(directorioDestino);
                    }
                    string archivoDestino = Path.Combine(directorioDestino, nombreArchivoPdf);
                    // An existing file with the same name is deleted first and then replaced by
                    // the new bytes.
                    if (File.Exists(archivoDestino))
                    {
                        File.Delete(archivoDestino);
                    }
                    File.WriteAllBytes(archivoDestino, pdfFile);
                    // Success and failure messages both go through the same Logs\Error log path.
                    log.GuardaLog(@"Logs\Error", string.Format("Archivo PDF '{0}' generado con exito en {1}", nombreArchivoPdf, directorioDestino));
                    bitGenerado = true;
                }
                catch(Exception exe)
                {
                    // Only the exception message is logged, and the method returns false instead
                    // of rethrowing.
                    log.GuardaLog(@"Logs\Error", string.Format("No se pudo copiar el archivo PDF '{0}' a {1} error: {2}", nombreArchivoPdf, directorioDestino, exe.Message));
                    bitGenerado = false;
                }
            }
            return bitGenerado;
        }

        /// <summary>
        /// Funciòn encargada de generar el stream del PDF que serà retornado.
        /// </summary>
        /// <param name="directorioArchivosRDLC">Ruta donde estan las plantillas RDLC</param>
        private byte[] GeneraStreamPDF(string directorioArchivosRDLC)
        {
            byte[] pdfResultado = null;
            // Ensures a trailing backslash so plain concatenation forms the path, e.g.
            // C:\Plantillas becomes C:\Plantillas\ and then C:\Plantillas\CFDI.rdlc.
            if (!directorioArchivosRDLC.EndsWith(@"\"))
            {
                directorioArchivosRDLC = directorioArchivosRDLC + @"\";
            }
            string archivoRDLC = directorioArchivosRDLC + @"CFDI.rdlc";
            // When the template is absent the method returns null without raising anything.
            if (File.Exists(archivoRDLC))
            {
                try
                {
                    ReportViewer reportViewer = new ReportViewer();
                    reportViewer.LocalReport.EnableExternalImages = true;
                    reportViewer.LocalReport.ReportPath = archivoRDLC;
                    // The handler must be attached before Render, because subreport data is
                    // requested only during rendering.
                    reportViewer.LocalReport.SubreportProcessing += new SubreportProcessingEventHandler(LocalReport_SubreportProcessing);


                    // The sandbox in which the local report is processed gets an empty permission
                    // set plus unrestricted file I/O and execution rights.
                    PermissionSet permisos = new PermissionSet(PermissionState.None);
                    permisos.AddPermission(new FileIOPermission(PermissionState.Unrestricted));
                    permisos.AddPermission(new SecurityPermission(SecurityPermissionFlag.Execution));
                    reportViewer.LocalReport.SetBasePermissionsForSandboxAppDomain(permisos);


                    // Each data source name must match a dataset name declared in the RDLC
                    // template for the table to bind.
                    ReportDataSource datasource = new ReportDataSource();
                    datasource.Name = "tblCFDI";
                    datasource.Value = ds.tblCFDI;
                    reportViewer.LocalReport.DataSources.Add(datasource);

                    datasource = new ReportDataSource();
                    datasource.Name = "tblConceptos";
                    datasource.Value = ds.tblConceptos;
                    reportViewer.LocalReport.DataSources.Add(datasource);

                    datasource = new ReportDataSource();
                    datasource.Name = "tblComplementoDonatarias";
                    datasource.Value = ds.tblComplementoDonatarias;
                    reportViewer.LocalReport.DataSources.Add(datasource);
                   
                    // Reads the UUID column from the first row of tblCFDI; an empty table throws
                    // here, and the catch turns that into a null result.
                    reportViewer.LocalReport.DisplayName = string.Format("{0}", ds.Tables["tblCFDI"].Rows[0]["UUID"].ToString());
                    // Default layout in the order top|left|right|bottom|page width|page height,
                    // used when no Bordes.txt exists next to the template.
                    string margenes = @"0.5in|0.5in|0.5in|0.5in|8.5in|12in";
                    string archivoBordes = Path.Combine(directorioArchivosRDLC, "Bordes.txt");
                    if(File.Exists(archivoBordes))
                    {
                        margenes = File.ReadAllText(archivoBordes);
                    }
                    string mimeType = "PDF";
                    string tipoMime = string.Empty;
                    string encoding;
                    string filenameExtension;
                    string[] streamids;
                    Warning[] warnings = null;
                    // Empty segments are dropped, so "1in||1in|1in|1in" still yields four values;
                    // a four-value file gets the default 8.5in by 12in page size appended below.
                    string[] margenesArray = margenes.Split(new char[] { '|' }, StringSplitOptions.RemoveEmptyEntries);
                    if (4 == margenesArray.Length)
                    {
                        List<string> list = margenesArray.ToList();
                        list.Add("8.5in");
                        list.Add("12in");
                        margenesArray = list.ToArray(); ;
                    }
                    // Indexes 0 to 5 are read, so any margin file that leaves fewer than six
                    // values after padding throws inside the try and yields null; values past the
                    // sixth are ignored.
                    string deviceInfo =
                    "<DeviceInfo>" +
                    "<HTMLFragment>True</HTMLFragment>" +
                    "<OutputFormat>PDF</OutputFormat>" +
                    "<PageWidth>" + margenesArray[4] + "</PageWidth>" +    //Tam: 8.5in
                    "<PageHeight>" + margenesArray[5] + "</PageHeight>" + //Tam: 12in
                    "<MarginTop>" + margenesArray[0] + "</MarginTop>" +
                    "<MarginLeft>" + margenesArray[1] + "</MarginLeft>" +
                    "<MarginRight>" + margenesArray[2] + "</MarginRight>" +
                    "<MarginBottom>" + margenesArray[3] + "</MarginBottom>" +
                    "</DeviceInfo>";
                    // Renders with the "PDF" format and returns the raw bytes; the MIME type,
                    // encoding, extension, stream ids and warnings outputs are not used
                    // afterwards.
                    pdfResultado = reportViewer.LocalReport.Render(mimeType, deviceInfo, out tipoMime, out encoding, out filenameExtension, out streamids, out warnings);
                }
                catch (Exception ex)
                {
                    ex.ToString();
                }
            }
            return pdfResultado;
        }

        private void LocalReport_SubreportProcessing(object sender, SubreportProcessingEventArgs e)
        {
            // ReportPath carries the subreport name as referenced in the template, and each case
            // feeds the rows that one subreport shows.
            switch (e.ReportPath)
            {
                case "Partes":
                    // The subreport's first parameter value is parsed as a Guid and used to keep
                    // only the rows of the current concept.
                    var partes = (from p in ds.tblPartes where p.IdConcepto == new Guid(e.Parameters[0].Values[0]) select p).ToList();
                    e.DataSources.Add(new ReportDataSource("tblPartes", partes));
                    // Every handled subreport also receives all tblCFDI rows under the same name
                    // as the main report.
                    e.DataSources.Add(new ReportDataSource("tblCFDI", ds.tblCFDI.Rows));
                    break;
                case "Predial":
                    var predials = (from p in ds.tblCuentaPredial where p.IdConcepto == new Guid(e.Parameters[0].Values[0]) select p).ToList();
                    e.DataSources.Add(new ReportDataSource("tblCuentaPredial", predials));
                    e.DataSources.Add(new ReportDataSource("tblCFDI", ds.tblCFDI.Rows));
                    break;
                case "Aduanas":
                    var aduanas = (from p in ds.tblAduanas where p.IdConcepto == new Guid(e.Parameters[0].Values[0]) select p).ToList();
                    e.DataSources.Add(new ReportDataSource("tblAduanas", aduanas));
                    e.DataSources.Add(new ReportDataSource("tblCFDI", ds.tblCFDI.Rows));
                    break;
                case "PartesAduanas":
                    // Unlike the other cases, customs parts are filtered by IdParte rather than
                    // IdConcepto.
                    var partesAduanas = (from p in ds.tblPartesAduanas where p.IdParte == new Guid(e.Parameters[0].Values[0]) select p).ToList();
                    e.DataSources.Add(new ReportDataSource("tblPartesAduanas", partesAduanas));
                    e.DataSources.Add(new ReportDataSource("tblCFDI", ds.tblCFDI.Rows));
                    break;
                case "Impuestos":
                    // Taxes are not filtered by parameter; the whole table is passed.
                    e.DataSources.Add(new ReportDataSource("tblImpuestos", ds.tblImpuestos.Rows));
                    e.DataSources.Add(new ReportDataSource("tblCFDI", ds.tblCFDI.Rows));
                    break;
                // Unrecognised subreport names get no data sources added.
                default: break;
            }
        }

        #endregion
    }
}
