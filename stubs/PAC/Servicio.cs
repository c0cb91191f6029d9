// Stand-in for the stamping provider (see README): the SOAP 1.1 operations (namespace http://tempuri.org/) that
// 002's ioIntegradorCFDI and 003's TimbreCFDISoapClient call. Both services share one operation name for one job;
// a parameter is read by its name, whichever of the two sent it. The SOAP header (SoapHeaderAplicativoGratuito)
// is ignored. Errors go back as soap:Fault whose faultstring is the message; for 002's client (ioIntegradorCFDI.asmx)
// with <detail><Error><MensajeError/><MensajeExcepcionReal/></Error></detail>, which it reads. 003's WCF client is
// served at TimbreCFDI.asmx with no detail: Mono's WCF reads any fault detail as an ExceptionDetail and, failing
// that, throws a SerializationException in place of the FaultException whose message 004 shows.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Xml.Linq;

namespace PAC
{
    /// <summary>A refusal of the service, sent back as a fault.</summary>
    class ErrorPAC : Exception
    {
        public readonly string Real;

        public ErrorPAC(string mensaje, string real = "") : base(mensaje)
        {
            Real = real;
        }
    }

    class Servicio
    {
        static readonly XNamespace Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        static readonly XNamespace T = "http://tempuri.org/";

        readonly Timbrador timbrador;
        readonly string usuario, contrasena;
        readonly int folios;

        public Servicio(Timbrador timbrador, string usuario, string contrasena, int folios)
        {
            this.timbrador = timbrador;
            this.usuario = usuario;
            this.contrasena = contrasena;
            this.folios = folios;
        }

        /// <summary>The SOAP answer to a request; false when it is a fault, with or without its detail.</summary>
        public bool Atender(byte[] peticion, bool detalle, out string respuesta)
        {
            XElement operacion;
            try
            {
                operacion = XDocument.Load(new MemoryStream(peticion)).Root.Element(Soap + "Body").Elements().First();
            }
            catch (Exception ex)
            {
                respuesta = Falla("soap:Client", "La petición no es un mensaje SOAP 1.1.", detalle ? ex.Message : null);
                return false;
            }
            string nombre = operacion.Name.LocalName;
            try
            {
                object resultado = Ejecutar(nombre, operacion);
                respuesta = new XElement(Soap + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", Soap),
                    new XElement(Soap + "Body", new XElement(T + (nombre + "Response"), new XElement(T + (nombre + "Result"), resultado))))
                    .ToString(SaveOptions.DisableFormatting);
                return true;
            }
            catch (ErrorPAC ex)
            {
                Console.WriteLine("{0}: {1}", nombre, ex.Message);
                respuesta = Falla("soap:Client", ex.Message, detalle ? ex.Real : null);
                return false;
            }
            catch (Exception ex)
            {
                Console.Error.WriteLine("{0}: {1}", nombre, ex);
                respuesta = Falla("soap:Server", "Error interno del servicio de timbrado.", detalle ? ex.Message : null);
                return false;
            }
        }

        object Ejecutar(string operacion, XElement p)
        {
            switch (operacion)
            {
                case "obtieneFecha":
                    return Timbrador.Fecha(DateTime.Now);
                case "obtieneNumeroCertificadoPAC":
                    return timbrador.NoCertificado;
            }

            string quien = Valor(p, "nombreUsuario") ?? Valor(p, "usuario");
            if (quien != usuario || Valor(p, "contrasena") != contrasena)
                throw new ErrorPAC("El usuario o la contraseña no son válidos.", "Acceso denegado al usuario '" + quien + "'.");

            switch (operacion)
            {
                case "ObtenerTFD":
                case "ObtenerTFDPrueba":
                    {
                        Timbre timbre = timbrador.Timbrar(Valor(p, "xmlComprobante"), quien, operacion.EndsWith("Prueba"), null, folios);
                        return Acuse(timbre.Tfd, timbre.Acuse);
                    }
                case "obtenerCFDIconReferencia":
                    {
                        string referencia = Valor(p, "referencia");
                        if (string.IsNullOrEmpty(referencia))
                            throw new ErrorPAC("Falta la referencia del comprobante.");
                        Timbre timbre = timbrador.Timbrar(Valor(p, "xmlComprobante"), quien, false, referencia, folios);
                        return Acuse(timbre.Cfdi, timbre.Acuse);
                    }
                case "recuperaComprobanteXML":
                    {
                        Timbre timbre = timbrador.Recuperar(quien, Valor(p, "referencia"), Valor(p, "xml"));
                        if (timbre == null)
                            throw new ErrorPAC("No existe un comprobante timbrado con esa referencia.");
                        return Acuse(timbre.Cfdi, timbre.Acuse);
                    }
                case "cancelaCFDI":
                case "cancelaCFDIPruebas":
                    {
                        var uuids = p.Elements(T + "listaUuid").Elements().Select(u => u.Value).ToList();
                        string acuse;
                        var estados = timbrador.Cancelar(quien, operacion.EndsWith("Pruebas"), Valor(p, "rfcEmisor"), uuids,
                                                         Valor(p, "pfxBase64"), Valor(p, "contrasenaPfx"), out acuse);
                        return new object[]
                        {
                            new XElement(T + "XmlAcuse", acuse),
                            new XElement(T + "ComprobantesCancelado", estados.Select(e =>
                                new XElement(T + "ComprobanteCancelado", new XElement(T + "UUID", e.Key.ToLowerInvariant()), new XElement(T + "Cancelado", e.Value))))
                        };
                    }
                case "obtenerInfoIntegrador":
                    return new object[]
                    {
                        new XElement(T + "Produccion_FoliosTotal", folios),
                        new XElement(T + "Produccion_FoliosConsumidos", timbrador.Consumidos(quien, false)),
                        new XElement(T + "Pruebas_FoliosTotal", folios),
                        new XElement(T + "Pruebas_FoliosConsumidos", timbrador.Consumidos(quien, true)),
                        new XElement(T + "FechaConsulta", Timbrador.Fecha(DateTime.Now))
                    };
                default:
                    throw new ErrorPAC("La operación " + operacion + " no está disponible en este servicio.");
            }
        }

        /// <summary>IOAcuseTimbradoCfdi.</summary>
        static object[] Acuse(string xml, string acuse)
        {
            return new object[] { new XElement(T + "Xml", xml), new XElement(T + "XmlAcuse", acuse) };
        }

        /// <summary>The text of a parameter, null when it is missing or nil.</summary>
        static string Valor(XElement operacion, string nombre)
        {
            XElement e = operacion.Elements().FirstOrDefault(x => x.Name.LocalName == nombre);
            return e == null || (string)e.Attribute(XNamespace.Get("http://www.w3.org/2001/XMLSchema-instance") + "nil") == "true" ? null : e.Value;
        }

        /// <summary>A fault; with its detail unless real is null.</summary>
        static string Falla(string codigo, string mensaje, string real)
        {
            return new XElement(Soap + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", Soap),
                new XElement(Soap + "Body",
                    new XElement(Soap + "Fault",
                        new XElement("faultcode", codigo),
                        new XElement("faultstring", mensaje),
                        real == null ? null : new XElement("detail",
                            new XElement("Error", new XElement("MensajeError", mensaje), new XElement("MensajeExcepcionReal", real))))))
                .ToString(SaveOptions.DisableFormatting);
        }
    }
}
