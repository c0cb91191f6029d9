using System;
using System.EnterpriseServices;
using SynoNor.Cfdi.Impresos.V33;
using SynoNor.COM;
using SynoNor.Comun;
using System.Xml.Xsl;
using System.Xml.Schema;

namespace SynoNor.COM.IA
{
    /// <summary>
    /// COM-facing contract for building, stamping and cancelling a CFDI. Members expose only
    /// strings, bools, DateTime, int and Object so the interface can be called through COM Interop
    /// from late-bound clients.
    /// </summary>
    public interface IATimbradoCfdi
    {
        // Propiedades
        #region Propiedades
        string SelloCFD { get; }
        /// <summary>
        /// The stamp and certificate properties are read-only; they are meant to be read after
        /// EnviarXML returns true, so set the invoice data and send before reading them.
        /// </summary>
        string NoCert { get; }
        string Cert { get; }
        string SelloSAT { get; }
        string NoCertificadoSAT { get; }
        string FechaTimbrado { get; }
        string UUID { get; }
        /// <summary>
        /// Read-only alongside UUID and SelloSAT, so it is filled by the stamping step rather than
        /// by the caller.
        /// </summary>
        string CadenaOriginalTFD { get; }
        string XMLComprobante { get; }
        #endregion

        /// <summary>
        /// Takes the XML as text and the path of an XSLT, and returns a string, so a caller can
        /// derive a TFD string from any stamped XML without loading it into this object first.
        /// </summary>
        string XmlTfd(string xml, string RutaXSLT);
        /// <summary>
        /// Base folder for the configured paths; set it before sending or loading files.
        /// </summary>
        string rutaBase { get; set; }
        /// <summary>
        /// Chooses between production and test stamping; keep it false while testing so test
        /// invoices are not stamped in production.
        /// </summary>
        bool ModoProduccion { get; set; }
        bool NomenclaturaAplicarFormato { get; set; }
        string NomenclaturaArchivoXMLGenerado { get; set; }
        string NombreArchivoXML { get; set; }
        /// <summary>
        /// Typed as Object rather than a string array so COM callers can pass a variant holding the
        /// destination directories; the accepted shape is set by the implementing class.
        /// </summary>
        void RutasDestino(Object directorios);
        bool BitGenerarLogEnArchivo { get; set; }
        string RutaArchivoLogFisico { get; set; }
        string RutaArchivosRDLC { get; set; }
        bool BitEliminarFuenteProcesoCorrecto { get; set; }
        bool BitGenerarPDF { get; set; }
        /// <summary>
        /// Credentials for the stamping web service, kept apart from the SAT certificate settings
        /// that follow.
        /// </summary>
        string Id_Integrador { get; set; }
        string WsUsuario { get; set; }
        string WsContraseña { get; set; }
        string Id_Cliente { get; set; }
        /// <summary>
        /// Paths to the SAT .cer and .key files plus the key password, used to seal the invoice
        /// before it is sent.
        /// </summary>
        string SatRutaSatArchivoCer { get; set; }
        string SatRutaArchivoKey { get; set; }
        string SatContrasena { get; set; }
        /// <summary>
        /// When true, the invoice is validated before the web service is called.
        /// </summary>
        bool BitValidaAntesDeEnviar { get; set; }
        string NomenclaturaArchivoLogFisico { get; set; }
        /// <summary>
        /// Pairs with RutaArchivoXslt: selects a local XSLT file instead of one obtained elsewhere.
        /// </summary>
        bool BitXsltLocal { get; set; }
        string RutaArchivoXslt { get; set; }

        // PARA CANCELAR CFDI 
        #region PARA CANCELAR CFDI
        string UUID_A_Cancelar { set; }
        #endregion

        // Comprobante
        #region COMPROBANTE

        /// <summary>
        /// Aplica la información correspondiente con el comprobante.
        /// </summary>
        /// <param name="numCtaPago">NumCtaPago</param>
        /// <param name="lugarExpedicion">LugarExpedicionString</param>
        /// <param name="metodoPago">MetodoPagoString</param>
        /// <param name="tipoComprobante">TipoComprobanteString</param>
        /// <param name="moneda">Moneda</param>
        /// <param name="formaPago">FormaPagoString</param>
        /// <param name="fecha">Fecha</param>
        /// <param name="serie">Serie</param>
        /// <param name="folio">Folio</param>
        /// <param name="total">Total</param>
        /// <param name="subtotal">Subtotal</param>
        /// <param name="descuento">Descuento</param>
        /// <param name="TipoDeCambio">TipoDeCambio</param>
        void AplicarComprobante(string numCtaPago, string lugarExpedicion, string metodoPago, string tipoComprobante, string moneda, string formaPago, DateTime fecha, string serie, string folio, Object total, Object subtotal, Object descuento, String TipoDeCambio);
        #endregion

        // Emisor
        #region EMISOR

        /// <summary>
        /// Define la información del emisor.
        /// </summary>
        /// <param name="razonSocial">RazonSocial</param>
        /// <param name="rfc">Rfc</param>        
        void AplicarEmisor(string razonSocial, string rfc);

        /// <summary>
        /// Declara la información del domicilio fiscal del emisor.
        /// </summary>
        /// <param name="codigoPostal">CodigoPostal</param>
        /// <param name="pais">Pais</param>
        /// <param name="estado">Estado</param>
        /// <param name="municipio">Municipio</param>
        /// <param name="colonia">Colonia</param>
        /// <param name="noInterior">NoInterior</param>
        /// <param name="noExterior">NoExterior</param>
        /// <param name="calle">Calle</param>
        /// <param name="localidad">Localidad</param>
        /// <param name="referencia">Referencia</param>
        void AplicarEmisorDomicilioFiscal(string codigoPostal, string pais, string estado, string municipio, string colonia, string noInterior, string noExterior, string calle, string localidad, string referencia);

        /// <summary>
        /// Aplica el nombre del regimen fiscal al emisor.
        /// </summary>
        /// <param name="nombreRegimen">NombreRegimen</param>
        void AplicarEmisorRegimenFiscal(string nombreRegimen);


        /// <summary>
        /// Aplica el domicilio en que es expedido el comprobante.
        /// </summary>
        /// <param name="codigoPostal">CodigoPostal</param>
        /// <param name="pais">Pais</param>
        /// <param name="estado">Estado</param>
        /// <param name="municipio">Municipio</param>
        /// <param name="colonia">Colonia</param>
        /// <param name="noInterior">NoInterior</param>
        /// <param name="noExterior">NoExterior</param>
        /// <param name="calle">Calle</param>
        /// <param name="localidad">Localidad</param>
        /// <param name="referencia">Referencia</param>
        void AplicarEmisorExpedidoEn
        (
         string codigoPostal,
            string pais,
            string estado,
            string municipio,
            string colonia,
            string noInterior,
            string noExterior,
            string calle,
            string localidad,
            string referencia
        );

        #endregion

        // Receptor
        #region Receptor
        /// <summary>
        /// Declara la información del receptor.
        /// </summary>
        /// <param name="razonSocial">RazonSocial</param>
        /// <param name="rfc">Rfc</param>        
        void AplicarReceptor(string razonSocial, string rfc);

        /// <summary>
        /// Declara la información del domicilio del receptor.
        /// </summary>
        /// <param name="codigoPostal">CodigoPostal</param>
        /// <param name="pais">Pais</param>
        /// <param name="estado">Estado</param>
        /// <param name="municipio">Municipio</param>
        /// <param name="colonia">Colonia</param>
        /// <param name="noInterior">NoInterior</param>
        /// <param name="noExterior">NoExterior</param>
        /// <param name="calle">Calle</param>
        /// <param name="localidad">Localidad</param>
        /// <param name="referencia">Referencia</param>
        void AplicarReceptorDomicilio
        (
            string codigoPostal,
            string pais,
            string estado,
            string municipio,
            string colonia,
            string noInterior,
            string noExterior,
            string calle,
            string localidad,
            string referencia
        );
        #endregion

        // Concepto
        #region Conceptos
        /// <summary>
        /// Declara la información del concepto.
        /// </summary>
        /// <param name="noIdentificacion">NoIdentificacion</param>        
        /// <param name="importe">Importe</param>        
        /// <param name="valorunitario">Valor Unitario</param>        
        /// <param name="descripcion">Descripcion</param>                
        /// <param name="unidad">Unidad</param>        
        /// <param name="cantidad">Cantidad</param>        
        void AplicarConcepto
        (
            string noIdentificacion,
            Object importe,
            Object valorunitario,
            string descripcion,
            String unidad,
            Object cantidad
        );
        #endregion

        /// <summary>
        /// Aplica la información aduanal a los conceptos.
        /// </summary>
        /// <param name="indiceConcepto">IndiceDelConcepto</param>
        /// <param name="Pedimento">Pedimento</param>
        /// <param name="Fecha">Fecha</param>
        /// <param name="Aduana">Aduana</param>
        void AplicarInformacionAduanal(int indiceConcepto, string Pedimento, DateTime Fecha, string Aduana);

        // Impuestos
        #region Impuestos
        /// <summary>
        /// Aplica los impuestos trasladados a nivel Comprobante.
        /// </summary>
        /// <param name="importe">Importe del impuesto.</param>        
        /// <param name="tasa">TasaDelImpuesto</param>        
        /// <param name="tipoImpuesto">TipoDeImpuesto</param>        
        void AplicarImpuestosTrasladados(object importe, object tasa, string tipoImpuesto);
        #endregion

        /// <summary>
        /// Envia a timbar el comprobante previamente generado en formato de texto plano.
        /// </summary>
        /// <returns>El comprobante generado en XML.</returns>
        bool EnviarXML(string Referencia = null);

        /// <summary>
        /// Carga un archivo por medio de su ruta.
        /// </summary>
        /// <param name="ruta">Ruta</param>      
        /// <returns>Exitoso o puede cargar la informacion las bases de datos.</returns>
        bool CargarDesdeArchivoXML(string ruta);
        /// <summary>
        /// Returns the file text as a string, unlike CargarDesdeArchivoXML, which loads the file
        /// into this object and reports success as a bool.
        /// </summary>
        string LeerArchivo(string ruta);

        /// <summary>
        /// Cancela el CFDI
        /// </summary>
        /// <param name="rfc">RFC del emisor</param>
        /// <param name="PFX">Certificado (.cer)</param>
        /// <param name="PasswordPFX">Llave Privada (.key)</param>
        /// <returns>Respuesta del SAT</returns>
        string Cancelar(string rfc, string PFX, string PasswordPFX);

    }
}
