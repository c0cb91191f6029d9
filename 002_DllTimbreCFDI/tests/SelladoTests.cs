/*
 * Runs IOTimbre.EnviarXML on the comprobante from Comun and checks each stage: original chain,
 * seal, certificate fields, log, the stamp written to disk and the one the provider returns. The
 * failure tests check that a schema error stops the send and that a wrong key password leaves it
 * unsealed.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Text;
using Xunit;

namespace DllTimbreCFDI.Tests
{
    public class SelladoTests
    {
        [Fact]
        public void EnviarXML_sella_valida_y_timbra_el_comprobante_y_lo_escribe_en_RutasDestino()
        {
            var csd = new Csd();
            var bitacora = new List<string>();
            IOTimbre t = Comun.Timbrador(csd, bitacora);
            // The Csd's folder doubles as destination, and the file name echoes serie "A" and
            // folio "15" set in Comun.
            t.RutasDestino.Add(csd.Carpeta);
            t.NomenclaturaArchivoXMLGenerado = "A15.xml";

            // The log is the assertion message, so a failure shows every step reported.
            Assert.True(t.EnviarXML(), string.Join(Environment.NewLine, bitacora));

            // Fields appear in chain order, joined by "|" and wrapped in "||"; unset optional
            // fields are left out rather than kept as empty slots.
            Assert.Equal("||3.2|2014-05-10T10:20:30|ingreso|Pago en una sola exhibición|1100.00|MXN|1234.56|Efectivo|Monterrey, Nuevo León" +
                         "|AAA010101AAA|Empresa de Prueba SA de CV|Av. Juárez|100|Centro|Monterrey|Nuevo León|México|64000" +
                         "|Régimen General de Ley Personas Morales|XAXX010101000|Cliente de Prueba|México" +
                         "|2|pieza|ART-1|Artículo de prueba|550.00|1100.00|ISR|41.44|41.44|IVA|16.00|176.00|176.00||", t.CadenaOriginal);
            var certificado = new X509Certificate2(File.ReadAllBytes(csd.Cer));
            // The seal must verify as RSA PKCS#1 v1.5 with SHA-1 over the chain's UTF-8 bytes,
            // using the key from the .cer file.
            Assert.True(certificado.GetRSAPublicKey().VerifyData(Encoding.UTF8.GetBytes(t.CadenaOriginal),
                Convert.FromBase64String(t.Comprobante.sello), HashAlgorithmName.SHA1, RSASignaturePadding.Pkcs1));
            Assert.Equal(Csd.Numero, t.Comprobante.noCertificado);
            // The certificate attribute must be the .cer's DER bytes in Base64.
            Assert.Equal(Convert.ToBase64String(certificado.RawData), t.Comprobante.certificado);
            Assert.Contains(bitacora, l => l.StartsWith("MetodoCompletado: Validacion de XML completado con exito"));
            Assert.Contains(bitacora, l => l.StartsWith("Mensaje: Enviando el CFDI"));
            // The stamp is in the XML written to the destination, and the provider gives it back for the same comprobante.
            string uuid = t.TfdObjeto.UUID;
            Assert.Contains("UUID=\"" + uuid + "\"", File.ReadAllText(Path.Combine(csd.Carpeta, "A15.xml")));
            // Asking the provider again for this comprobante's XML must give the same UUID.
            Assert.Contains("UUID=\"" + uuid + "\"", t.RecuperaComprobanteXML(t.XMLComprobante, null, null).Xml);
        }

        [Fact]
        public void EnviarXML_de_un_archivo_cargado_deja_el_timbrado_en_su_lugar_si_el_destino_es_la_carpeta_de_origen()
        {
            var csd = new Csd();
            var bitacora = new List<string>();
            IOTimbre t = Comun.Timbrador(csd, bitacora);
            string archivo = Path.Combine(csd.Carpeta, "F1.xml");
            File.WriteAllText(archivo, t.Comprobante_A_Xml());
            Assert.True(t.CargarDesdeArchivoXML(archivo));
            // Set again after loading and before sending.
            t.RutaArchivoXslt = Comun.Base;
            t.RutasDestino.Add(csd.Carpeta);
            // Even with source deletion on success enabled, the test expects the stamped output at
            // the source path rather than the file's removal.
            t.BitEliminarFuenteProcesoCorrecto = true;

            Assert.True(t.EnviarXML(), string.Join(Environment.NewLine, bitacora));

            Assert.True(File.Exists(archivo), string.Join(Environment.NewLine, bitacora));
            Assert.Contains("UUID=\"" + t.TfdObjeto.UUID + "\"", File.ReadAllText(archivo));
        }

        [Fact]
        public void EnviarXML_no_envia_un_comprobante_fuera_del_esquema()
        {
            var bitacora = new List<string>();
            // "AAA-010101" breaks the RFC pattern, so validation must fail, name the rfc
            // attribute, and stop before "Enviando el CFDI".
            IOTimbre t = Comun.Timbrador(new Csd(), bitacora, "AAA-010101");

            Assert.False(t.EnviarXML());

            Assert.Contains(bitacora, l => l.StartsWith("Error: La estructura del XML es incorrecta") && l.Contains("rfc"));
            Assert.DoesNotContain(bitacora, l => l.Contains("Enviando el CFDI"));
        }

        [Fact]
        public void EnviarXML_no_sella_si_la_contrasena_de_la_llave_no_es_la_suya()
        {
            var bitacora = new List<string>();
            IOTimbre t = Comun.Timbrador(new Csd(), bitacora);
            // The key was encrypted with Csd.Contrasena, so loading fails and sello stays null.
            t.SatContrasena = "otra";

            Assert.False(t.EnviarXML());

            Assert.Contains(bitacora, l => l.StartsWith("Error: Error al cargar el certificado"));
            Assert.Null(t.Comprobante.sello);
        }
    }
}
