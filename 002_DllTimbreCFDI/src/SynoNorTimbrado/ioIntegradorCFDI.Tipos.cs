/*
 * Declares a SOAP header type and, for each asynchronous operation of the ioIntegradorCFDI client,
 * a completion delegate paired with an AsyncCompletedEventArgs subclass. A handler receives the
 * object that raised the event as sender and an args object whose inherited Error, Cancelled and
 * UserState properties tell how the call ended and which request it answers. Every args
 * constructor is internal, so only code in this assembly creates them.
 */
using System;
using System.ComponentModel;
using System.Web.Services.Protocols;
using System.Xml.Serialization;

// The rest of the ioIntegradorCFDI web reference. Its data types (IOAcuseTimbradoCfdi, IOAcuseCancelacion,
// ComprobanteCancelado, EnumCancelado, InfoIntegrador) are 003's, for the same service namespace
// (project-level using TimbradoCFDI.InvoiceWEB).
namespace DllTimbreCFDI.SynoNorTimbrado
{
    /// <summary>
    /// Encabezado SOAP de obtenerCFDIconReferencia (opcional; la librería no lo llena).
    /// </summary>
    [XmlType(Namespace = "http://tempuri.org/")]
    [XmlRoot(Namespace = "http://tempuri.org/", IsNullable = false)]
    public class SoapHeaderAplicativoGratuito : SoapHeader
    {
    }

    /// <summary>
    /// Completion signature for the ObtenerCFDI operation: sender is the object raising the event,
    /// e the outcome.
    /// </summary>
    public delegate void ObtenerCFDICompletedEventHandler(object sender, ObtenerCFDICompletedEventArgs e);

    /// <summary>Resultado de ObtenerCFDIAsync (IOAcuseTimbradoCfdi).</summary>
    public class ObtenerCFDICompletedEventArgs : AsyncCompletedEventArgs
    {
        /// <summary>
        /// Passes only exception, cancelled and userState on to AsyncCompletedEventArgs, which
        /// exposes them as Error, Cancelled and UserState.
        /// </summary>
        internal ObtenerCFDICompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState)
            : base(exception, cancelled, userState) { }
    }

    public delegate void ObtenerTFDCompletedEventHandler(object sender, ObtenerTFDCompletedEventArgs e);

    /// <summary>Resultado de ObtenerTFDAsync (IOAcuseTimbradoCfdi).</summary>
    public class ObtenerTFDCompletedEventArgs : AsyncCompletedEventArgs
    {
        /// <summary>
        /// The inherited RaiseExceptionIfNecessary throws when Error is set or Cancelled is true,
        /// so a handler can check both with one call before reading anything else.
        /// </summary>
        internal ObtenerTFDCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState)
            : base(exception, cancelled, userState) { }
    }

    public delegate void ObtenerCFDIPruebaCompletedEventHandler(object sender, ObtenerCFDIPruebaCompletedEventArgs e);

    /// <summary>Resultado de ObtenerCFDIPruebaAsync (IOAcuseTimbradoCfdi).</summary>
    public class ObtenerCFDIPruebaCompletedEventArgs : AsyncCompletedEventArgs
    {
        /// <summary>
        /// UserState holds the object supplied as userState for the request, which lets a single
        /// handler tell apart several requests still running.
        /// </summary>
        internal ObtenerCFDIPruebaCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState)
            : base(exception, cancelled, userState) { }
    }

    public delegate void ObtenerTFDPruebaCompletedEventHandler(object sender, ObtenerTFDPruebaCompletedEventArgs e);

    /// <summary>Resultado de ObtenerTFDPruebaAsync (IOAcuseTimbradoCfdi).</summary>
    public class ObtenerTFDPruebaCompletedEventArgs : AsyncCompletedEventArgs
    {
        /// <summary>
        /// A null exception with cancelled false means the call ended normally.
        /// </summary>
        internal ObtenerTFDPruebaCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState)
            : base(exception, cancelled, userState) { }
    }

    /// <summary>
    /// Handlers for the cancellation operation take the same two arguments as every other
    /// completion delegate here.
    /// </summary>
    public delegate void cancelaCFDICompletedEventHandler(object sender, cancelaCFDICompletedEventArgs e);

    /// <summary>Resultado de cancelaCFDIAsync (IOAcuseCancelacion).</summary>
    public class cancelaCFDICompletedEventArgs : AsyncCompletedEventArgs
    {
        /// <summary>
        /// Error holds the exception the cancellation call ended with, and is null when none
        /// occurred.
        /// </summary>
        internal cancelaCFDICompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState)
            : base(exception, cancelled, userState) { }
    }

    public delegate void cancelaCFDI_PEMCompletedEventHandler(object sender, cancelaCFDI_PEMCompletedEventArgs e);

    /// <summary>Resultado de cancelaCFDI_PEMAsync (IOAcuseCancelacion).</summary>
    public class cancelaCFDI_PEMCompletedEventArgs : AsyncCompletedEventArgs
    {
        /// <summary>
        /// Same construction as the cancelaCFDI args; the two operations get separate types so each
        /// event keeps its own handler type.
        /// </summary>
        internal cancelaCFDI_PEMCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState)
            : base(exception, cancelled, userState) { }
    }

    public delegate void obtieneNumeroCertificadoPACCompletedEventHandler(object sender, obtieneNumeroCertificadoPACCompletedEventArgs e);

    /// <summary>Resultado de obtieneNumeroCertificadoPACAsync (string).</summary>
    public class obtieneNumeroCertificadoPACCompletedEventArgs : AsyncCompletedEventArgs
    {
        /// <summary>
        /// Cancelled is true when the call was cancelled before it finished; Error may then be
        /// null.
        /// </summary>
        internal obtieneNumeroCertificadoPACCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState)
            : base(exception, cancelled, userState) { }
    }

    public delegate void obtieneAcuseCancelacionCompletedEventHandler(object sender, obtieneAcuseCancelacionCompletedEventArgs e);

    /// <summary>Resultado de obtieneAcuseCancelacionAsync (IOAcuseTimbradoCfdi).</summary>
    public class obtieneAcuseCancelacionCompletedEventArgs : AsyncCompletedEventArgs
    {
        internal obtieneAcuseCancelacionCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState)
            : base(exception, cancelled, userState) { }
    }

    public delegate void obtieneFechaCompletedEventHandler(object sender, obtieneFechaCompletedEventArgs e);

    /// <summary>Resultado de obtieneFechaAsync (string).</summary>
    public class obtieneFechaCompletedEventArgs : AsyncCompletedEventArgs
    {
        /// <summary>
        /// Being internal, this constructor cannot be called from other assemblies; outside code
        /// only receives instances through the event.
        /// </summary>
        internal obtieneFechaCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState)
            : base(exception, cancelled, userState) { }
    }

    public delegate void recuperaComprobanteXMLCompletedEventHandler(object sender, recuperaComprobanteXMLCompletedEventArgs e);

    /// <summary>Resultado de recuperaComprobanteXMLAsync (IOAcuseTimbradoCfdi).</summary>
    public class recuperaComprobanteXMLCompletedEventArgs : AsyncCompletedEventArgs
    {
        internal recuperaComprobanteXMLCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState)
            : base(exception, cancelled, userState) { }
    }

    public delegate void obtenerCFDIconReferenciaCompletedEventHandler(object sender, obtenerCFDIconReferenciaCompletedEventArgs e);

    /// <summary>Resultado de obtenerCFDIconReferenciaAsync (IOAcuseTimbradoCfdi).</summary>
    public class obtenerCFDIconReferenciaCompletedEventArgs : AsyncCompletedEventArgs
    {
        /// <summary>
        /// Built the same way as the other args, from the exception, cancellation flag and user
        /// state.
        /// </summary>
        internal obtenerCFDIconReferenciaCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState)
            : base(exception, cancelled, userState) { }
    }

    public delegate void obtenerInfoIntegradorCompletedEventHandler(object sender, obtenerInfoIntegradorCompletedEventArgs e);

    /// <summary>Resultado de obtenerInfoIntegradorAsync (InfoIntegrador).</summary>
    public class obtenerInfoIntegradorCompletedEventArgs : AsyncCompletedEventArgs
    {
        /// <summary>
        /// Like the rest, its state is the Error, Cancelled and UserState of the base class.
        /// </summary>
        internal obtenerInfoIntegradorCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState)
            : base(exception, cancelled, userState) { }
    }
}
