/*
 * Checks the header row built from a loaded, stamped comprobante: amount in words, UUID and QR
 * image. Also checks the words GeneraImporteLetra.convertirLetras gives for integers up to
 * int.MaxValue.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using SynoNor.Comun.Metodos.Comun;
using Xunit;

namespace DllTimbreCFDI.Tests
{
    public class ImporteLetraTests
    {
        /// <summary>
        /// A stamped comprobante loaded from its file gives the printed data: the amount in words and the QR.
        /// </summary>
        [Fact]
        public void Comprobante_timbrado_cargado_de_archivo_lleva_el_importe_con_letra_y_el_QR()
        {
            IOTimbre origen = Comun.Timbrador(new Csd(), new List<string>());
            // A TimbreFiscalDigital complement is spliced in before the closing tag, so the saved
            // file reads as stamped without ever being sent.
            string xml = origen.Comprobante_A_Xml().Replace("</cfdi:Comprobante>",
                "<cfdi:Complemento><tfd:TimbreFiscalDigital xmlns:tfd=\"http://www.sat.gob.mx/TimbreFiscalDigital\" version=\"1.0\"" +
                " UUID=\"0f5b8e2a-1d3c-4a6b-9e7f-2c4d6e8fa0b1\" FechaTimbrado=\"2014-05-10T10:21:00\" selloCFD=\"c2VsbG8=\"" +
                " noCertificadoSAT=\"20001000000100003992\" selloSAT=\"c2F0\"/></cfdi:Complemento></cfdi:Comprobante>");
            string archivo = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") + ".xml");
            File.WriteAllText(archivo, xml);

            // A new IOTimbre loads the file, so the row is built only from the file's contents.
            var t = new IOTimbre();
            Assert.True(t.CargarDesdeArchivoXML(archivo));
            // The typed indexer throws unless GenerarDsComprobante added a header row.
            dsComprobante.tblCFDIRow fila = t.GenerarDsComprobante(true).tblCFDI[0];

            // From Comun's total 1234.56: 1234 spelled out, then the cents as "56/100".
            Assert.Equal("Mil Doscientos Treinta y Cuatro Pesos 56/100 M.N.", fila.ImporteLetra);
            // The complement carries the UUID in lower case; the row is expected to hold it
            // upper-cased.
            Assert.Equal("0F5B8E2A-1D3C-4A6B-9E7F-2C4D6E8FA0B1", fila.UUID);
            using (var qr = new Bitmap(new MemoryStream(fila.Cbb)))
                Assert.Equal(212, qr.Width); // version 7 (45 modules) and the quiet zone, 4 pixels a module
        }

        [Fact]
        public void convertirLetras_nombra_unidades_decenas_centenas_miles_y_millones()
        {
            var letra = new GeneraImporteLetra();
            // Covers the shortened forms "Veintiún", "Ciento Un" and "Un Millón", and "Cien" for
            // exactly 100.
            Assert.Equal("Veintiún", letra.convertirLetras(21));
            Assert.Equal("Cuarenta y Cinco", letra.convertirLetras(45));
            Assert.Equal("Cien", letra.convertirLetras(100));
            Assert.Equal("Ciento Un", letra.convertirLetras(101));
            Assert.Equal("Mil", letra.convertirLetras(1000));
            Assert.Equal("Veintiún Mil Quinientos", letra.convertirLetras(21500));
            Assert.Equal("Un Millón Dos", letra.convertirLetras(1000002));
            Assert.Equal("Dos Mil Ciento Cuarenta y Siete Millones Cuatrocientos Ochenta y Tres Mil Seiscientos Cuarenta y Siete",
                         letra.convertirLetras(int.MaxValue));
        }
    }
}
