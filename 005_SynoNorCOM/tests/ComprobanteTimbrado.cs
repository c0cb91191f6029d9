/*
 * Builds, seals and stamps one CFDI through TimbradoCfdi, with the whole send done in the
 * constructor, so the tests get a comprobante that has already been through the stamping service.
 * Construye sets the output, the web service credentials, the CSD files and the validation options
 * first, then adds the comprobante data. The constructor subscribes to the stamp log before
 * EnviarXML, so Bitacora holds every message of that send for a test to show if Timbrado is false.
 */
using System;
using System.Collections.Generic;
using DllTimbreCFDI.Tests;

namespace SynoNor.COM.Tests
{
    /// <summary>
    /// A comprobante built through 005 as 004 builds it, sealed with a throwaway CSD and stamped (in production mode,
    /// where it can be cancelled) at the provider stand-in that ./test.sh starts at the service's default address.
    /// </summary>
    public sealed class ComprobanteTimbrado
    {
        public const string Usuario = "usuario", Contrasena = "contrasena";
        /// <summary>
        /// Ends with exactly one '/' whether or not BaseDirectory did, since the tests append
        /// relative paths to it directly, as in Base + "CFDI".
        /// </summary>
        public static readonly string Base = AppDomain.CurrentDomain.BaseDirectory.TrimEnd('/') + "/";
        internal readonly Csd Csd = new Csd();
        public readonly TimbradoCfdi Comprobante;
        public readonly bool Timbrado;
        public readonly List<string> Bitacora = new List<string>();

        public ComprobanteTimbrado()
        {
            Comprobante = Construye(Csd);
            // Subscribed before EnviarXML runs, or the messages of the only send would be lost.
            Comprobante.timbre.OnLog += (s, estatus, mensaje) => Bitacora.Add(estatus + ": " + mensaje);
            Timbrado = Comprobante.EnviarXML();
        }

        static TimbradoCfdi Construye(Csd csd)
        {
            var t = new TimbradoCfdi();
            t.rutaBase = Base;
            t.NomenclaturaAplicarFormato = false;
            // With the name format turned off, the generated XML keeps this fixed name, which
            // matches the serie and folio given below.
            t.NomenclaturaArchivoXMLGenerado = "A15.xml";
            t.RutasDestino(new string[] { csd.Carpeta });
            t.Id_Integrador = Guid.NewGuid().ToString();
            t.WsUsuario = Usuario;
            t.WsContraseña = Contrasena;
            t.SatRutaSatArchivoCer = csd.Cer;
            t.SatRutaArchivoKey = csd.Key;
            // Csd here is the type, not the parameter csd, so the key password is a static value
            // shared by every instance.
            t.SatContrasena = Csd.Contrasena;
            t.ModoProduccion = true;
            t.BitValidaAntesDeEnviar = true;
            t.BitXsltLocal = true;
            t.RutaArchivoXslt = Base;

            // The amounts agree with one another: the concept is 2 × 550 = 1100, IVA at 16% of
            // 1100 is 176, ISR retained is 41.44, and the total is 1100 + 176 − 41.44 = 1234.56.
            t.AplicarComprobante(null, "Monterrey, Nuevo León", "Efectivo", "ingreso", "MXN", "Pago en una sola exhibición",
                                 new DateTime(2014, 5, 10, 10, 20, 30), "A", "15", "1234.560000", "1100.000000", "0.000000", null);
            t.AplicarEmisor("Empresa de Prueba SA de CV", "AAA010101AAA");
            t.AplicarEmisorDomicilioFiscal("64000", "México", "Nuevo León", "Monterrey", "Centro", null, "100", "Av. Juárez", null, null);
            t.AplicarEmisorRegimenFiscal("Régimen General de Ley Personas Morales");
            t.AplicarReceptor("Cliente de Prueba", "XAXX010101000");
            t.AplicarReceptorDomicilio(null, "México", null, null, null, null, null, null, null, null);
            t.AplicarConcepto("ART-1", "1100.000000", "550.000000", "Artículo de prueba", "pieza", "2.000000");
            t.AplicarImpuestosTrasladados("176.000000", 16, "IVA");
            t.AplicarImpuestosRetenidos("41.440000", "ISR");
            return t;
        }
    }
}
