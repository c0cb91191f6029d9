#region

using System.Collections.Generic;
using System.Web.Services.Protocols;
using System.Xml;
using DllTimbreCFDI;

#endregion

namespace DllTimbreCFDI
{
    /// <summary>
    ///   Clase para el manejo de excepciones de los servicios web
    /// </summary>
    public class ManejadorExcepciones : SoapException
    {
        /// <summary>
        ///   Excepcion SOAP
        /// </summary>
        protected SoapException excepcionSoap;

        /// <summary>
        ///   Constructor predeterminado
        /// </summary>
        /// <param name="excepcion">Una excepcion</param>
        public ManejadorExcepciones(SoapException excepcion)
        {
            excepcionSoap = excepcion;
        }

        /// <summary>
        /// Wraps an XML fragment as the fault detail. The fragment is set as the InnerXml of a bare
        /// "detail" element, so it must be well-formed content or the constructor throws.
        /// </summary>
        public ManejadorExcepciones(string xml)
        {
            var xmlDoc = new XmlDocument();
            // With no resolver, external entities and DTDs named inside the fragment are not
            // fetched while it is parsed.
            xmlDoc.XmlResolver = null;
            XmlNode detailNode = xmlDoc.CreateNode(XmlNodeType.Element, "detail", "");
            detailNode.InnerXml = xml;
            xmlDoc.AppendChild(detailNode);
            // The detail element must be the document element, because the properties below read
            // Error/MensajeError relative to it.
            excepcionSoap = new SoapException("", ClientFaultCode, "", xmlDoc.DocumentElement);
        }

        /// <summary>
        ///   Propiedad de solo lectura para obtener el mensaje de la excepcion
        /// </summary>
        public string MensajeExcepcion
        {
            get { return excepcionSoap.Detail.OuterXml; }
        }

        /// <summary>
        ///   Propiedad de solo lecturar para obtener el mensaje de Error del detalle de la excepcion
        /// </summary>
        public string MensajeError
        {
            // Returns an empty string, not null, when the detail has no Error/MensajeError node,
            // so callers can concatenate it without a check.
            get
            {
                var nodoStMensajeError = excepcionSoap.Detail.SelectSingleNode("Error/MensajeError");
                if (nodoStMensajeError != null)
                {
                    return nodoStMensajeError.InnerText;
                }

                return "";
            }
        }

        /// <summary>
        ///   Propiedad de solo lecturar para obtener el mensaje Excepcion del detalle de la excepcion
        /// </summary>
        public string MensajeExcepcionReal
        {
            get
            {
                var nodoStMensajeExcepcionReal = excepcionSoap.Detail.SelectSingleNode("Error/MensajeExcepcionReal");
                if (nodoStMensajeExcepcionReal != null)
                {
                    return nodoStMensajeExcepcionReal.InnerText;
                }
                return "";
            }
        }

        /// <summary>
        ///   Metodo para crear y lanzar las excepciones personalizadas
        /// </summary>
        /// <param name="mensajeError">Mensaje de error a mostrar</param>
        /// <param name="mensajeExcepcionReal">Mensaje de la excepcion original</param>
        /// <param name="errorDesde">Cliente o Servidor </param>
        public static SoapException ThrowException(EnumErroresTimbre errorEnum, string mensajeError, string mensajeExcepcionReal,
                                                   EnumErrorDesde errorDesde)
        {
            // The enum is cast to short before the int overload takes it, so values that do not
            // fit in a short would wrap.
            return ThrowException((short) errorEnum, mensajeError, mensajeExcepcionReal, errorDesde);
        }

        /// <summary>
        ///   Metodo para crear y lanzar las excepciones personalizadas
        /// </summary>
        /// <param name="mensajeError">Mensaje de error a mostrar</param>
        /// <param name="mensajeExcepcionReal">Mensaje de la excepcion original</param>
        /// <param name="errorDesde">Cliente o Servidor </param>
        public static SoapException ThrowException(int numeroError, string mensajeError, string mensajeExcepcionReal,
                                                   EnumErrorDesde errorDesde)
        {
            // The number prefixes the text, so code 301 with "Sello invalido" becomes "301 - Sello
            // invalido".
            var mensage = numeroError + " - " + mensajeError;
            return ThrowException(mensage, mensajeExcepcionReal, errorDesde);
        }

        /// <summary>
        ///   Metodo para crear y lanzar las excepciones personalizadas
        /// </summary>
        /// <param name="mensajeError">Mensaje de error a mostrar</param>
        /// <param name="mensajeExcepcionReal">Mensaje de la excepcion original</param>
        /// <param name="errorDesde">Cliente o Servidor</param>
        public static SoapException ThrowException(string mensajeError, string mensajeExcepcionReal, EnumErrorDesde errorDesde)
        {
            var xnl = new List<XmlNode>();
            var oXmlDoc = new XmlDocument();

            // Any value other than Cliente, including Servidor, gives a server fault code.
            var fc = (errorDesde == EnumErrorDesde.Cliente) ? ClientFaultCode : ServerFaultCode;

            // The detail uses the standard SOAP detail name and namespace, while Error and its
            // children are in no namespace, which is what the XPath in MensajeError expects.
            XmlNode nodoDetalle = oXmlDoc.CreateNode(XmlNodeType.Element, DetailElementName.Name, DetailElementName.Namespace);
            XmlNode nodErr = oXmlDoc.CreateNode(XmlNodeType.Element, "Error", "");
            XmlNode nodo = oXmlDoc.CreateNode(XmlNodeType.Element, "MensajeError", nodErr.NamespaceURI);
            nodo.InnerText = mensajeError;
            xnl.Add(nodo);
            nodo = oXmlDoc.CreateNode(XmlNodeType.Element, "MensajeExcepcionReal", nodErr.NamespaceURI);
            nodo.InnerText = mensajeExcepcionReal;
            xnl.Add(nodo);

            foreach (XmlNode nodecito in xnl)
            {
                nodErr.AppendChild(nodecito);
            }
            nodoDetalle.AppendChild(nodErr);

            // The actor argument gets the Error node's namespace, which here is always an empty
            // string.
            return new SoapException(mensajeError, fc, nodErr.NamespaceURI, nodoDetalle);
        }

        /// <summary>
        ///   Enumeracion para los posibles causantes de la excepcion
        /// </summary>
        public enum EnumErrorDesde
        {
            Cliente,
            Servidor
        }
    }
}
