/*
 * Checks what the library derives from one stamped comprobante, which xUnit builds once through
 * the class fixture and shares across these tests. The derived values are the seal and stamp
 * fields with the TFD cadena original, the QR text and its JPEG file, the PDF, and cancellation
 * through the service. The constructor runs before each test: it fails the test with the stamp log
 * if stamping failed, and it parses the single TimbreFiscalDigital that the assertions compare
 * against.
 */
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;
using System.Text;
using System.Xml.Linq;
using DllTimbreCFDI.Clases;
using Xunit;
using ZXing;

namespace SynoNor.COM.Tests
{
    public class SynoNorCOMTests : IClassFixture<ComprobanteTimbrado>
    {
        static readonly XNamespace Tfd = "http://www.sat.gob.mx/TimbreFiscalDigital";
        readonly ComprobanteTimbrado timbrado;
        readonly string xml;
        readonly XElement timbre;

        public SynoNorCOMTests(ComprobanteTimbrado timbrado)
        {
            this.timbrado = timbrado;
            // Shows the fixture's log as the failure message, so one failed send explains why
            // every test fails.
            Assert.True(timbrado.Timbrado, string.Join(Environment.NewLine, timbrado.Bitacora));
            xml = timbrado.Comprobante.XMLComprobante;
            // Single makes the test fail if the stamp is missing or appears twice.
            timbre = XDocument.Parse(xml).Descendants(Tfd + "TimbreFiscalDigital").Single();
        }

        [Fact]
        public void XmlTfd_lee_sello_certificado_y_timbre_del_comprobante_timbrado()
        {
            TimbradoCfdi t = timbrado.Comprobante;

            string tfd = t.XmlTfd(xml, ComprobanteTimbrado.Base + @"sat\archivos\TFD\1.0\cadenaoriginal_TFD_1_0.xslt");

            XElement comprobante = XDocument.Parse(xml).Root;
            Assert.Equal((string)comprobante.Attribute("sello"), t.SelloCFD);
            Assert.Equal((string)comprobante.Attribute("certificado"), t.Cert);
            Assert.Equal(DllTimbreCFDI.Tests.Csd.Numero, t.NoCert);
            Assert.Equal((string)timbre.Attribute("UUID"), t.UUID);
            Assert.Equal((string)timbre.Attribute("FechaTimbrado"), t.FechaTimbrado);
            Assert.Equal((string)timbre.Attribute("selloSAT"), t.SelloSAT);
            Assert.Equal((string)timbre.Attribute("noCertificadoSAT"), t.NoCertificadoSAT);
            // The TFD 1.0 cadena original is
            // ||version|UUID|FechaTimbrado|selloCFD|noCertificadoSAT||, rebuilt here from the
            // properties that XmlTfd filled.
            Assert.Equal(string.Format("||1.0|{0}|{1}|{2}|{3}||", t.UUID, t.FechaTimbrado, t.SelloCFD, t.NoCertificadoSAT), t.CadenaOriginalTFD);
            Assert.Equal(t.timbre.CadenaOriginalTFD, t.CadenaOriginalTFD);
            Assert.StartsWith("<?xml version=\"1.0\" encoding=\"utf-8\"?><tfd:TimbreFiscalDigital", tfd);
            // Drops everything up to the end of the XML declaration and then compares the returned
            // TFD with the stamped element node by node.
            Assert.True(XNode.DeepEquals(timbre, XElement.Parse(tfd.Substring(tfd.IndexOf("?>") + 2))));
        }

        [Fact]
        public void imgQRCode_lleva_rfcs_total_y_UUID_y_GuardarQRCode_lo_guarda_en_JPEG()
        {
            var qr = new QRCode();

            object[] imagen = qr.imgQRCode(xml);
            string jpg = Path.Combine(timbrado.Csd.Carpeta, "A15.jpg");
            // The second item of the array is handled as the image bytes, both when saving and
            // when decoding below.
            qr.GuardarQRCode(imagen[1], jpg);

            // The total is written with ten integer digits and six decimals, so 1234.56 becomes
            // 0000001234.560000. The UUID is expected in upper case.
            string texto = "?re=AAA010101AAA&rr=XAXX010101000&tt=0000001234.560000&id=" + ((string)timbre.Attribute("UUID")).ToUpper();
            Assert.Equal(texto, Lee(new Bitmap(new MemoryStream((byte[])imagen[1]))));
            using (var guardada = new Bitmap(jpg))
            {
                Assert.Equal(ImageFormat.Jpeg, guardada.RawFormat);
                Assert.Equal(texto, Lee(guardada));
            }
        }

        [Fact]
        public void PDF_del_comprobante_timbrado()
        {
            string destino = Path.Combine(timbrado.Csd.Carpeta, "pdf");

            Assert.True(new GeneraPDF().PDF(xml, ComprobanteTimbrado.Base + "CFDI", ComprobanteTimbrado.Base, destino, "", "A15.pdf"));

            // A PDF file starts with the ASCII bytes %PDF.
            Assert.Equal("%PDF", Encoding.ASCII.GetString(File.ReadAllBytes(Path.Combine(destino, "A15.pdf")), 0, 4));
        }

        [Fact]
        public void Cancelar_con_el_PFX_y_cancelacion_rechazada()
        {
            string uuid = (string)timbre.Attribute("UUID");
            string pfx = Convert.ToBase64String(MakeCert.generatePFX(File.ReadAllBytes(timbrado.Csd.Cer), File.ReadAllBytes(timbrado.Csd.Key),
                                                                     DllTimbreCFDI.Tests.Csd.Contrasena, ""));
            TimbradoCfdi t = Cancelador(ComprobanteTimbrado.Contrasena, uuid);
            // Same user and UUID but a wrong web service password, so this call is refused at
            // login.
            TimbradoCfdi rechazado = Cancelador("otra", uuid);

            // A refused call gives an empty string, not an exception.
            Assert.Equal("", rechazado.Cancelar("AAA010101AAA", pfx, DllTimbreCFDI.Tests.Csd.Contrasena));
            // A successful cancellation gives the UUID in lower case, a bar, and the outcome name.
            Assert.Equal(uuid.ToLower() + "|Cancelado", t.Cancelar("AAA010101AAA", pfx, DllTimbreCFDI.Tests.Csd.Contrasena));
        }

        static TimbradoCfdi Cancelador(string contrasena, string uuid)
        {
            var t = new TimbradoCfdi();
            t.Id_Integrador = Guid.NewGuid().ToString();
            t.WsUsuario = ComprobanteTimbrado.Usuario;
            t.WsContraseña = contrasena;
            t.UUID_A_Cancelar = uuid;
            return t;
        }

        static string Lee(Bitmap imagen)
        {
            // Only QR symbols are looked for. Decode gives null when none is found, and then Lee
            // gives null.
            Result leido = new BarcodeReader { Options = { PossibleFormats = new[] { BarcodeFormat.QR_CODE } } }.Decode(imagen);
            return leido == null ? null : leido.Text;
        }
    }
}
