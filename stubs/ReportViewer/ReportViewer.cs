// Stand-in for Microsoft.Reporting.WebForms (ReportViewer, a report renderer that is not served and
// runs on Windows only): the members that 002 (IOTimbre) and 005 (GeneraPDF) call. No .rdlc layout is
// rendered and no subreport is raised: Render("PDF") checks that the template exists and writes a
// plain PDF that lists, under the report's name, every data source with its rows.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Security;
using System.Text;

namespace Microsoft.Reporting.WebForms
{
    public class ReportViewer
    {
        public LocalReport LocalReport { get; } = new LocalReport();
    }

    public class LocalReport
    {
        public bool EnableExternalImages { get; set; }

        public string ReportPath { get; set; }

        public string DisplayName { get; set; }

        public IList<ReportDataSource> DataSources { get; } = new List<ReportDataSource>();

#pragma warning disable 67 // subreports are not laid out, so none is asked for
        public event SubreportProcessingEventHandler SubreportProcessing;
#pragma warning restore 67

        /// <summary>Nothing is run in a sandbox here, so the permissions are not used.</summary>
        public void SetBasePermissionsForSandboxAppDomain(PermissionSet permissions)
        {
        }

        /// <summary>Renders the report as PDF (the only format), page size and margins from deviceInfo.</summary>
        public byte[] Render(string format, string deviceInfo, out string mimeType, out string encoding,
                             out string fileNameExtension, out string[] streams, out Warning[] warnings)
        {
            // Any format but PDF throws here, whereas the real LocalReport also renders Excel,
            // Word and image output.
            if (!string.Equals(format, "PDF", StringComparison.OrdinalIgnoreCase))
                throw new NotSupportedException("Formato de reporte no soportado: " + format);
            // The .rdlc file is only checked to exist and is never parsed, so its layout,
            // expressions and parameters have no effect on the output.
            if (string.IsNullOrEmpty(ReportPath) || !File.Exists(ReportPath))
                throw new FileNotFoundException("No se encontró la definición del reporte.", ReportPath);

            var texto = new StringBuilder();
            texto.AppendLine(string.IsNullOrEmpty(DisplayName) ? Path.GetFileNameWithoutExtension(ReportPath) : DisplayName);
            texto.AppendLine("Plantilla: " + Path.GetFileName(ReportPath));
            foreach (ReportDataSource fuente in DataSources)
            {
                texto.AppendLine();
                AgregaFuente(texto, fuente);
            }

            mimeType = "application/pdf";
            encoding = null;
            fileNameExtension = "pdf";
            streams = new string[0];
            warnings = new Warning[0];
            return PdfTexto.Escribe(texto.ToString(), new Pagina(deviceInfo));
        }

        static void AgregaFuente(StringBuilder texto, ReportDataSource fuente)
        {
            IEnumerable filas = fuente.Value is DataTable tabla ? tabla.Rows : fuente.Value as IEnumerable;
            var lista = new List<object>();
            if (filas != null) foreach (object fila in filas) lista.Add(fila);
            else if (fuente.Value != null) lista.Add(fuente.Value);

            texto.AppendLine(string.Format("== {0} ({1} filas)", fuente.Name, lista.Count));
            for (int i = 0; i < lista.Count; i++)
            {
                if (lista[i] is DataRow fila)
                {
                    texto.AppendLine(string.Format("-- {0}", i + 1));
                    foreach (DataColumn columna in fila.Table.Columns)
                        texto.AppendLine(string.Format("{0}: {1}", columna.ColumnName, Valor(fila[columna])));
                }
                else
                {
                    texto.AppendLine(string.Format("-- {0}: {1}", i + 1, Valor(lista[i])));
                }
            }
        }

        static string Valor(object valor)
        {
            if (valor is byte[] bytes) return string.Format("(imagen, {0} bytes)", bytes.Length);
            return valor == null || valor is DBNull ? "" : Convert.ToString(valor);
        }
    }

    public class ReportDataSource
    {
        public ReportDataSource() { }

        public ReportDataSource(string name, object dataSourceValue)
        {
            Name = name;
            Value = dataSourceValue;
        }

        public string Name { get; set; }

        public object Value { get; set; }
    }

    /// <summary>
    /// Has none of the real Warning's members, such as Code, Message and Severity.
    /// </summary>
    public class Warning
    {
    }

    public delegate void SubreportProcessingEventHandler(object sender, SubreportProcessingEventArgs e);

    public class SubreportProcessingEventArgs : EventArgs
    {
        public string ReportPath { get; }

        public IList<ReportParameterInfo> Parameters { get; } = new List<ReportParameterInfo>();

        public IList<ReportDataSource> DataSources { get; } = new List<ReportDataSource>();
    }

    public class ReportParameterInfo
    {
        /// <summary>
        /// Only Values is kept; the real ReportParameterInfo also carries Name, DataType and more.
        /// </summary>
        public IList<string> Values { get; } = new List<string>();
    }
}
