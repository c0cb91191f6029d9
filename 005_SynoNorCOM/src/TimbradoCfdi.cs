/*
 * Exposes the IOTimbre stamping component to COM+ callers and reads stamp data back from a stamped
 * CFDI. Most properties and Aplicar methods forward straight to the single timbre instance,
 * converting object arguments to decimal and string identifiers to Guid so COM clients can pass
 * loosely typed values. XmlTfd parses a stamped XML into the Tfd document and caches the seal,
 * certificate and TFD attributes in private fields, which the getter-only properties read. It also
 * builds the TFD original string. Cancelar forwards to timbre.Cancelar and reduces the reply to
 * the first canceled UUID and its status.
 */
using DllTimbreCFDI;
using SynoNor.COM.IA;
using System;
using System.IO;
using System.Linq;
using System.Text;
using System.Xml;
using EnterpriseServices = System.EnterpriseServices;

namespace SynoNor.COM
{
    [EnterpriseServices.Description("Serviced Component")]
    [EnterpriseServices.EventTrackingEnabled(true)]
    public class TimbradoCfdi : EnterpriseServices.ServicedComponent, IATimbradoCfdi
    {
        string _rutabase;
        /// <summary>
        /// These fields are set only by XmlTfd; before it runs the matching properties return null,
        /// and a run that fails partway leaves the values assigned before the failure.
        /// </summary>
        string selloCfd;
        string noCert;
        string cert;
        string selloSAT;
        string noCertificadoSAT;
        string fechaTimbrado;
        string uUID;
        string cadenaOriginalTFD;
        
        /// <summary>
        /// One document reused across XmlTfd calls; each LoadXml replaces its previous content.
        /// </summary>
        XmlDocument Tfd = new XmlDocument();

        public TimbradoCfdi() { }

        /// <summary>
        /// Recupera el valor del sello digital del CFDI
        /// </summary>
        public string SelloCFD
        {
            get { return selloCfd; }
        }

        /// <summary>
        /// Recupera el valor del numero de certificado del 
        /// CFDI
        /// </summary>
        public string NoCert
        {
            get { return noCert; }
        }

        /// <summary>
        /// Recupera el valor del certificado del CFDI
        /// </summary>
        public string Cert
        {
            get { return cert; }
        }

        /// <summary>
        /// Recupera el valor del sello SAT del Timbre Fiscal Digital
        /// </summary>
        public string SelloSAT
        {
            get { return selloSAT; }
        }

        /// <summary>
        /// Recupera el valor del numero de certificado del
        /// SAT que sello el documento
        /// </summary>
        public string NoCertificadoSAT
        {
            get { return noCertificadoSAT; }
        }

        /// <summary>
        /// Recupera el valor de la fecha de sellado del documento
        /// </summary>
        public string FechaTimbrado
        {
            get { return fechaTimbrado; }
        }

        /// <summary>
        /// Recupera el valor del UUID del documento
        /// </summary>
        public string UUID
        {
            get { return uUID; }
        }

        /// <summary>
        /// Recupera la cadena original del timbre fiscal digital
        /// </summary>
        public string CadenaOriginalTFD
        {
            get { return cadenaOriginalTFD; }
        }
        /// <summary>
        /// Obtiene la información del SAT que timbra el CFDI
        /// </summary>
        /// <param name="xml">Comprobante timbrado</param>
        /// <param name="RutaXSLT">Ruta para la carga de la cadena original
        /// del TimbreFiscalDigital</param>
        public string XmlTfd(string xml, string RutaXSLT)
        {
            try
            {
                // A null resolver keeps external DTDs or entities from being loaded while parsing.
                Tfd.XmlResolver = null;
                Tfd.LoadXml(xml);
                // GetElementsByTagName matches the qualified name, so the element must use exactly
                // the cfdi prefix; a missing element or attribute throws, and the catch then
                // returns the exception message instead of XML.
                XmlNode n = Tfd.GetElementsByTagName("cfdi:Comprobante")[0];
                selloCfd = n.Attributes["sello"].Value;
                cert = n.Attributes["certificado"].Value;
                noCert = n.Attributes["noCertificado"].Value;

                string Tfd1 = null;
                // The TFD element is found the same way by its tfd-prefixed name, taking the first
                // match.
                n = Tfd.GetElementsByTagName("tfd:TimbreFiscalDigital")[0];
                selloSAT = n.Attributes["selloSAT"].Value;
                noCertificadoSAT = n.Attributes["noCertificadoSAT"].Value;
                fechaTimbrado = n.Attributes["FechaTimbrado"].Value;
                uUID = n.Attributes["UUID"].Value;

                // The TFD element text is captured before the document's top-level nodes are
                // removed below.
                Tfd1 = n.OuterXml;

                //Generar Cadena origi Timbre
                cadenaOriginalTFD = Utiles.obtieneCadenaOriginal(n.OuterXml, RutaXSLT);

                //Eliminar los nodos ajenos al Timbre
                foreach (XmlNode node in Tfd.ChildNodes)
                    if (node.Name != "xml")
                        Tfd.RemoveChild(node);

                // The document left after the removals is serialized to text.
                StringWriter sw = new StringWriter();
                XmlTextWriter xw = new XmlTextWriter(sw);
                Tfd.WriteTo(xw);

                // The result is the serialized remainder of Tfd followed directly by the saved TFD
                // element XML.
                return sw.ToString() + Tfd1;
            }
            
            catch (Exception e)
            {
                return e.Message;
            }
        }


        #region Variables timbrado
        /// <summary>
        /// Falls back to the process working directory plus a trailing backslash when no base path
        /// was set; e.g. working directory C:\App gives C:\App\.
        /// </summary>
        public string rutaBase{ get { if (string.IsNullOrEmpty(_rutabase)) { return Directory.GetCurrentDirectory() + "\\"; } else {   return _rutabase; }  } set { _rutabase = value; } }
        /// <summary>
        /// These properties hold no state of their own; reads and writes go straight to the timbre
        /// instance.
        /// </summary>
        public bool ModoProduccion { get { return timbre.ModoProduccion; } set { timbre.ModoProduccion = value; } }
        public bool NomenclaturaAplicarFormato { get { return timbre.NomenclaturaAplicarFormato; } set { timbre.NomenclaturaAplicarFormato = value; } }
        public string NombreArchivoXML { get { return timbre.NombreArchivoXML; } set { timbre.NombreArchivoXML = value; } }
        public string NomenclaturaArchivoXMLGenerado { get { return timbre.NomenclaturaArchivoXMLGenerado; } set { timbre.NomenclaturaArchivoXMLGenerado = value; } }
        /// <summary>
        /// Takes object so COM callers can pass an array; anything other than a string array fails
        /// the cast, and the list stored in timbre is a new copy.
        /// </summary>
        public void RutasDestino(object directorios) { timbre.RutasDestino = ((string[])directorios).ToList(); }
        public bool BitGenerarLogEnArchivo { get { return timbre.BitGenerarLogEnArchivo; } set { timbre.BitGenerarLogEnArchivo = value; } }
        public string RutaArchivoLogFisico { get { return timbre.RutaArchivoLogFisico; } set { timbre.RutaArchivoLogFisico = value; } }
        public string RutaArchivosRDLC { get { return timbre.RutaArchivosRDLC; } set { timbre.RutaArchivosRDLC = value; } }
        public bool BitEliminarFuenteProcesoCorrecto { get { return timbre.BitEliminarFuenteProcesoCorrecto; } set { timbre.BitEliminarFuenteProcesoCorrecto = value; } }
        public bool BitGenerarPDF { get { return timbre.BitGenerarPDF; } set { timbre.BitGenerarPDF = value; } }
        /// <summary>
        /// The setter throws FormatException for text that is not a GUID; the getter returns the
        /// Guid in its default hyphenated 36-character form.
        /// </summary>
        public string Id_Integrador { get { return timbre.Id_Integrador.ToString(); } set { timbre.Id_Integrador = new Guid(value); } }
        /// <summary>
        /// A null stored value is read back as an empty string.
        /// </summary>
        public string WsUsuario { get { return timbre.WsUsuario ?? string.Empty; } set { timbre.WsUsuario = value; } }
        public string WsContraseña { get { return timbre.WsContraseña ?? string.Empty; } set { timbre.WsContraseña = value; } }
        public string Id_Cliente { get { return timbre.Id_Cliente.ToString(); } set { timbre.Id_Cliente = new Guid(value); } }
        public string XMLComprobante { get { return timbre.XMLComprobante; } }
        public string SatRutaSatArchivoCer { get { return timbre.SatRutaSatArchivoCer; } set { timbre.SatRutaSatArchivoCer = value; } }
        public string SatRutaArchivoKey { get { return timbre.SatRutaArchivoKey; } set { timbre.SatRutaArchivoKey = value; } }
        public string SatContrasena { get { return timbre.SatContrasena; } set { timbre.SatContrasena = value; } }
        public bool BitValidaAntesDeEnviar { get { return timbre.BitValidaAntesDeEnviar; } set { timbre.BitValidaAntesDeEnviar = value; } }
        public string NomenclaturaArchivoLogFisico { get { return timbre.NomenclaturaArchivoLogFisico; } set { timbre.NomenclaturaArchivoLogFisico = value; } }
        public bool BitXsltLocal { get { return timbre.BitXsltLocal; } set { timbre.BitXsltLocal = value; } }
        public string RutaArchivoXslt { get { return timbre.RutaArchivoXslt; } set { timbre.RutaArchivoXslt = value; } }
        /// <summary>
        /// Write-only; each assignment replaces the cancel list with a one-element array holding
        /// just that UUID.
        /// </summary>
        public string UUID_A_Cancelar { set { timbre.UUIDs_A_Cancelar = new string[] { value }; } }
        





        //--Componentes de negocio
        public IOTimbre timbre = new IOTimbre();                    //timbrado

        #endregion

        #region Metodos 


        /// <summary>
        /// Monetary arguments arrive as object and go through Convert.ToDecimal; a null becomes 0
        /// and strings are parsed with the current culture.
        /// </summary>
        public void AplicarComprobante(string numCtaPago, string lugarExpedicion, string metodoPago, string tipoComprobante, string moneda, string formaPago, DateTime fecha, string serie, string folio, object total, object subtotal, object descuento, string TipoDeCambio)
        {
            timbre.AplicarComprobante(numCtaPago, lugarExpedicion, metodoPago, tipoComprobante, moneda, formaPago, fecha, serie, folio, Convert.ToDecimal(total), Convert.ToDecimal(subtotal), Convert.ToDecimal(descuento), TipoDeCambio);
        }

        public void AplicarEmisor(string razonSocial, string rfc) { timbre.AplicarEmisor(razonSocial, rfc); }
        public void AplicarEmisorDomicilioFiscal(string codigoPostal, string pais, string estado, string municipio, string colonia, string noInterior, string noExterior, string calle, string localidad, string referencia) { timbre.AplicarEmisorDomicilioFiscal(codigoPostal, pais, estado, municipio, colonia, noInterior, noExterior, calle, localidad, referencia); }
        public void AplicarEmisorRegimenFiscal(string nombreRegimen) { timbre.AplicarEmisorRegimenFiscal(nombreRegimen); }
        public void AplicarEmisorExpedidoEn(string codigoPostal, string pais, string estado, string municipio, string colonia, string noInterior, string noExterior, string calle, string localidad, string referencia) { timbre.AplicarEmisorExpedidoEn(codigoPostal, pais, estado, municipio, colonia, noInterior, noExterior, calle, localidad, referencia); }

        public void AplicarReceptor(string razonSocial, string rfc) { timbre.AplicarReceptor(razonSocial, rfc); }
        public void AplicarReceptorDomicilio(string codigoPostal, string pais, string estado, string municipio, string colonia, string noInterior, string noExterior, string calle, string localidad, string referencia) { timbre.AplicarReceptorDomicilio(codigoPostal, pais, estado, municipio, colonia, noInterior, noExterior, calle, localidad, referencia); }

        /// <summary>
        /// Amount, unit value and quantity are converted to decimal the same way before the concept
        /// is added.
        /// </summary>
        public void AplicarConcepto(string noIdentificacion, object importe, object valorunitario, string descripcion, string unidad, object cantidad) { timbre.AplicarConcepto(noIdentificacion, Convert.ToDecimal(importe), Convert.ToDecimal(valorunitario), descripcion, unidad, Convert.ToDecimal(cantidad)); }
        public void AplicarInformacionAduanal(int indiceConcepto, string Pedimento, DateTime Fecha, string Aduana) { timbre.AplicarInformacionAduanal(indiceConcepto, Pedimento, Fecha, Aduana); }
        public void AplicarImpuestosTrasladados(object importe, object tasa, string tipoImpuesto) { timbre.AplicarImpuestosTrasladados(Convert.ToDecimal(importe), Convert.ToDecimal(tasa), tipoImpuesto); }
        public void AplicarImpuestosRetenidos(object importe, string tipoImpuesto) { timbre.AplicarImpuestosRetenidos(Convert.ToDecimal(importe), tipoImpuesto); }

        /// <summary>
        /// A null or empty reference selects the parameterless EnviarXML overload rather than
        /// passing an empty value.
        /// </summary>
        public bool EnviarXML(string Referencia = null) { if (!string.IsNullOrEmpty(Referencia)) { return timbre.EnviarXML(Referencia); } else { return timbre.EnviarXML(); } }

        public bool CargarDesdeArchivoXML(string ruta)
        {
            return timbre.CargarDesdeArchivoXML(ruta);
        }

        public string LeerArchivo(string ruta)
        {
            string contenido = string.Empty;
            try
            {
                // Any read failure is rethrown as a new Exception carrying only the original
                // message, without the original as inner exception.
                contenido = File.ReadAllText(ruta, Encoding.UTF8);
            }
            catch (Exception e)
            {
                throw (new Exception("No se pudo procesar el XML, debido al siguiente problema: " + e.Message));
            }
            return contenido;
        }

        public string Cancelar(string rfc, string PFX, string PasswordPFX)
        {
            string Resultado = string.Empty;
            // The null-conditional access makes a null reply give a null array, which leaves the
            // result as an empty string.
            SynoNorTimbrado.ComprobanteCancelado[] ArrCancelados = timbre.Cancelar(rfc, PFX, PasswordPFX)?.ComprobantesCancelado;
            if (ArrCancelados != null && ArrCancelados.Length > 0)
            {
                // Only the first canceled entry is reported, as UUID and status joined by a pipe,
                // e.g. "uuid|status".
                Resultado = string.Format("{0}|{1}", ArrCancelados[0].UUID, ArrCancelados[0].Cancelado);
            }
            return Resultado;
        }
        #endregion
    }
}
