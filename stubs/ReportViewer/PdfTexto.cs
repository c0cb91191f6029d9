// Part of the ReportViewer stand-in (see ReportViewer.cs): writes plain text as a PDF with PDFsharp,
// in DejaVu Sans Mono from Debian's fonts-dejavu-core (the Stimulsoft stand-in resolves fonts the same way).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Xml;
using PdfSharp.Drawing;
using PdfSharp.Fonts;
using PdfSharp.Pdf;

namespace Microsoft.Reporting.WebForms
{
    /// <summary>Page size and margins in points, read from the DeviceInfo XML (inches or cm); letter size with half-inch margins by default.</summary>
    class Pagina
    {
        public double Ancho = 612, Alto = 792, Arriba = 36, Izquierda = 36, Derecha = 36, Abajo = 36;

        public Pagina(string deviceInfo)
        {
            if (string.IsNullOrEmpty(deviceInfo)) return;
            var doc = new XmlDocument();
            doc.LoadXml(deviceInfo);
            Ancho = Medida(doc, "PageWidth", Ancho);
            Alto = Medida(doc, "PageHeight", Alto);
            Arriba = Medida(doc, "MarginTop", Arriba);
            Izquierda = Medida(doc, "MarginLeft", Izquierda);
            Derecha = Medida(doc, "MarginRight", Derecha);
            Abajo = Medida(doc, "MarginBottom", Abajo);
        }

        static double Medida(XmlDocument doc, string nombre, double omision)
        {
            XmlNode nodo = doc.DocumentElement.SelectSingleNode(nombre);
            if (nodo == null) return omision;
            string texto = nodo.InnerText.Trim().ToLowerInvariant();
            double factor = texto.EndsWith("cm") ? 72 / 2.54 : texto.EndsWith("mm") ? 72 / 25.4 : 72;
            double valor;
            return double.TryParse(texto.TrimEnd('i', 'n', 'c', 'm'), NumberStyles.Float, CultureInfo.InvariantCulture, out valor) ? valor * factor : omision;
        }
    }

    static class PdfTexto
    {
        const string CarpetaFuentes = "/usr/share/fonts/truetype/dejavu";

        /// <summary>Serves every family PDFsharp asks for from DejaVu Sans Mono, regular or bold.</summary>
        class DejaVu : IFontResolver
        {
            public FontResolverInfo ResolveTypeface(string familyName, bool bold, bool italic)
            {
                return new FontResolverInfo(bold ? "DejaVuSansMono-Bold" : "DejaVuSansMono");
            }

            public byte[] GetFont(string faceName)
            {
                return File.ReadAllBytes(Path.Combine(CarpetaFuentes, faceName + ".ttf"));
            }
        }

        public static byte[] Escribe(string texto, Pagina pagina)
        {
            lock (typeof(PdfTexto))
            {
                if (GlobalFontSettings.FontResolver == null) GlobalFontSettings.FontResolver = new DejaVu();
            }
            var fuente = new XFont("DejaVu Sans Mono", 8);
            double alturaLinea = fuente.GetHeight() * 1.1;
            var lineas = new List<string>();
            using (var documento = new PdfDocument())
            {
                int n = 0;
                do
                {
                    PdfPage hoja = documento.AddPage();
                    hoja.Width = XUnitPt.FromPoint(pagina.Ancho);
                    hoja.Height = XUnitPt.FromPoint(pagina.Alto);
                    using (XGraphics g = XGraphics.FromPdfPage(hoja))
                    {
                        if (lineas.Count == 0)
                        {
                            double anchoLetra = g.MeasureString("M", fuente).Width;
                            int porLinea = Math.Max(20, (int)((pagina.Ancho - pagina.Izquierda - pagina.Derecha) / anchoLetra));
                            foreach (string linea in texto.Replace("\r", "").Split('\n'))
                                for (int i = 0; i == 0 || i < linea.Length; i += porLinea)
                                    lineas.Add(linea.Length - i > porLinea ? linea.Substring(i, porLinea) : linea.Substring(i));
                        }
                        double y = pagina.Arriba;
                        while (n < lineas.Count && y + alturaLinea <= pagina.Alto - pagina.Abajo)
                        {
                            g.DrawString(lineas[n], fuente, XBrushes.Black, pagina.Izquierda, y, XStringFormats.TopLeft);
                            y += alturaLinea;
                            n++;
                        }
                    }
                } while (n < lineas.Count);
                using (var salida = new MemoryStream())
                {
                    documento.Save(salida);
                    return salida.ToArray();
                }
            }
        }
    }
}
