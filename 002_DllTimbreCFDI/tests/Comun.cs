/*
 * Builds an IOTimbre ready to seal and stamp, using the given Csd's files and password, a local
 * XSLT and validation before sending. It then fills one whole comprobante through the Aplicar*
 * calls. Its log handler copies each message into the caller's list as "estatus: mensaje", the
 * form tests match with StartsWith.
 */
using System;
using System.Collections.Generic;

namespace DllTimbreCFDI.Tests
{
    /// <summary>
    /// The comprobante the tests build, as 004 builds one through the Aplicar* steps.
    /// </summary>
    static class Comun
    {
        public static readonly string Base = AppDomain.CurrentDomain.BaseDirectory;

        public static IOTimbre Timbrador(Csd csd, List<string> bitacora, string rfcEmisor = "AAA010101AAA")
        {
            var t = new IOTimbre();
            t.OnLog += (s, estatus, mensaje) => bitacora.Add(estatus + ": " + mensaje);
            t.Id_Integrador = Guid.NewGuid();
            t.WsUsuario = "usuario";
            t.WsContraseña = "contrasena";
            t.SatRutaSatArchivoCer = csd.Cer;
            t.SatRutaArchivoKey = csd.Key;
            t.SatContrasena = Csd.Contrasena;
            t.BitXsltLocal = true;
            t.RutaArchivoXslt = Base;
            t.BitValidaAntesDeEnviar = true;

            t.AplicarComprobante(null, "Monterrey, Nuevo León", "Efectivo", "ingreso", "MXN", "Pago en una sola exhibición",
                                 new DateTime(2014, 5, 10, 10, 20, 30), "A", "15", 1234.56m, 1100.00m, 0m, null);
            // The rfcEmisor parameter lets a test pass a malformed RFC to reach the schema
            // failure.
            t.AplicarEmisor("Empresa de Prueba SA de CV", rfcEmisor);
            t.AplicarEmisorDomicilioFiscal("64000", "México", "Nuevo León", "Monterrey", "Centro", null, "100", "Av. Juárez", null, null);
            t.AplicarEmisorRegimenFiscal("Régimen General de Ley Personas Morales");
            t.AplicarReceptor("Cliente de Prueba", "XAXX010101000");
            t.AplicarReceptorDomicilio(null, "México", null, null, null, null, null, null, null, null);
            // The amounts agree: 2 × 550.00 = 1100.00, IVA 16% of 1100.00 = 176.00, and 1100.00 +
            // 176.00 − 41.44 ISR = 1234.56.
            t.AplicarConcepto("ART-1", 1100.00m, 550.00m, "Artículo de prueba", "pieza", 2m);
            t.AplicarImpuestosTrasladados(176.00m, 16.00m, "IVA");
            t.AplicarImpuestosRetenidos(41.44m, "ISR");
            return t;
        }
    }
}
