#region

using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using System.Xml;
using System.Xml.Serialization;
using DllTimbreCFDI.Version30;
using DllTimbreCFDI.Version32;
using Comprobante30 = DllTimbreCFDI.Version30.Comprobante30;
using Comprobante32 = DllTimbreCFDI.Version32.Comprobante32;

#endregion

namespace DllTimbreCFDI
{
    /// <summary>
    ///   Clase para serializar objetos a xml y deserializar strings
    /// </summary>
    public class Serializador
    {
        /// <summary>
        /// Serializa Comprobante Fiscal Digital
        /// </summary>
        /// <typeparam name="T"></typeparam>
        /// <param name="comprobante"></param>
        /// <returns></returns>
        public static string SerializaComprobante<T>(T comprobante) where T: ComprobanteBase, new()
        {
            // The version depends only on the simple type name. Any other ComprobanteBase subtype
            // leaves it empty, so none of the switches below match and the method fails later,
            // because xmlCfdi is still empty when it is loaded.
            string version = string.Empty;
            switch (typeof(T).Name)
            {
                case "Comprobante30":
                    version = "3.0";
                    break;
                case "Comprobante32":
                    version = "3.2";
                    break;
            }
            var xmlCfdi = string.Empty;
            var nameSpacesComplemento = new List<ComplementoNameSpace>();
            var namespaces = new XmlSerializerNamespaces();
            var cadenaXsiSchemaLocatio = new StringBuilder();

            #region "Deserializar primera vez para buscar los complementos"

            if (version == "3.0" || version == "3.2")
            {
                // This first pass runs without prefixes and serves only to find which add-on
                // elements are present. Its output is replaced further down.
                xmlCfdi = Serializa(comprobante);
                #region "Buscar los complementos opcionales"

                // Version 3.2 output is also read back as Comprobante30. This relies on both types
                // mapping the Complemento element so that its Any array is filled.
                var cfdiCoomprobante30 = DeSerializa<Comprobante30>(xmlCfdi);

                if (cfdiCoomprobante30.Complemento != null && cfdiCoomprobante30.Complemento.Any != null 
                    && 0 < cfdiCoomprobante30.Complemento.Any.Length)
                {
                    // The lookup table depends on whether XSLT and XSD files are local and on
                    // their path. Both come from the comprobante itself.
                    var listaComplementosNamespace = Utiles.obtenerListaComplementoNamespace(version,
                                                              comprobante.BitXsltLocal, comprobante.RutaArchivosXsdXslt);

                    cfdiCoomprobante30.Complemento.Any.ToList().ForEach(elemento =>
                    {
                        // Element names are lowercased before the match. SingleOrDefault throws if
                        // two table entries share the same element name, and elements not in the
                        // table are silently skipped.
                        ComplementoNameSpace cns = listaComplementosNamespace.SingleOrDefault(p => p.NodoElemento == elemento.Name.ToLower());
                        if (cns != null) nameSpacesComplemento.Add(cns);

                    });
                }

                #endregion
            }

            #endregion

            switch (version)
            {
                case "3.0":
                    namespaces.Add("cfdi", "http://www.sat.gob.mx/cfd/3");
                    xmlCfdi = Serializa(comprobante as Comprobante30, namespaces);
                    break;
                case "3.2":
                    namespaces.Add("cfdi", "http://www.sat.gob.mx/cfd/3");
                    xmlCfdi = Serializa(comprobante as Comprobante32, namespaces);
                    break;
            }

            //Se convirte el XML en Objeto XmlNode
            var xCfdi = new XmlDocument
                            {
                                PreserveWhitespace = false
                            };

            xCfdi.LoadXml(xmlCfdi);

            var xnms = new XmlNamespaceManager(xCfdi.NameTable);

            switch (version)
            {
                case "3.0":
                    // The main schema pair is inserted first so that add-on pairs follow it, for
                    // example "ns xsd ns2 xsd2".
                    cadenaXsiSchemaLocatio.Insert(0, "http://www.sat.gob.mx/cfd/3 http://www.sat.gob.mx/sitio_internet/cfd/3/cfdv3.xsd");
                    xnms.AddNamespace("cfdi", "http://www.sat.gob.mx/cfd/3");
                    break;
                case "3.2":
                    cadenaXsiSchemaLocatio.Insert(0, "http://www.sat.gob.mx/cfd/3 http://www.sat.gob.mx/sitio_internet/cfd/3/cfdv32.xsd");
                    xnms.AddNamespace("cfdi", "http://www.sat.gob.mx/cfd/3");
                    break;
            }

            if (nameSpacesComplemento != null)
            {
                foreach (var item in nameSpacesComplemento)
                {
                    cadenaXsiSchemaLocatio.AppendFormat(" {0} {1}", item.NameSpaceElemento, item.Ruta);
                }
            }

            var xmlAttribute = xCfdi.CreateAttribute("xsi", "schemaLocation", "http://www.w3.org/2001/XMLSchema-instance");
            // Trim removes the leading space added by the " {0} {1}" format when there is no main
            // pair.
            xmlAttribute.Value = cadenaXsiSchemaLocatio.ToString().Trim();
            var aa = xCfdi.SelectSingleNode("//cfdi:Comprobante", xnms);
            // Putting schemaLocation before the first attribute assumes Comprobante already has at
            // least one attribute. Without one, Attributes[0] is null and InsertBefore throws.
            aa.Attributes.InsertBefore(xmlAttribute, aa.Attributes[0]);
            xmlCfdi = xCfdi.OuterXml;
            return xmlCfdi;
        }

        /// <summary>
        /// Metodo para convertir la secuencia de bytes utf a un string(Codificacion UTF8)
        /// </summary>
        /// <param name="characters">Conjunto de bytes utf</param>
        /// <returns>Un string en formato de codificacion UTF8 </returns>
        private static string UTF8ByteArrayToString(byte[] characters)
        {
            var encoding = new UTF8Encoding();
            var constructedString = encoding.GetString(characters);
            return (constructedString);
        }

        /// <summary>
        /// Metodo para convertir un string a Secuencia de bytes UTF8
        /// </summary>
        /// <param name="pXmlString">Cadena de texto</param>
        /// <returns>Objeto de secuencia de bytes utf8</returns>
        private static byte[] StringToUTF8ByteArray(string pXmlString)
        {
            var encoding = new UTF8Encoding();
            var byteArray = encoding.GetBytes(pXmlString);
            return byteArray;
        }

        /// <summary>
        /// Metodo para serializar objetos a Strings Xml
        /// </summary>
        /// <typeparam name="T">El tipo del objeto a serializar</typeparam>
        /// <param name="objeto">Un objeto del tipo T</param>
        /// <returns>Xml String</returns>
        public static string Serializa<T>(T objeto, XmlSerializerNamespaces namespaces = null)
        {
            // Any serialization error is swallowed and salida stays null, so the Trim call below
            // throws a NullReferenceException instead of the original exception.
            string salida = null;

            try
            {
                var streamMem = new MemoryStream();
                // UTF8Encoding(false) writes no byte order mark, so the decoded string does not
                // start with U+FEFF before the XML declaration.
                Encoding codificacion = new UTF8Encoding(false);

                //Se crea un objeto serializador
                var serializer = new XmlSerializer(typeof(T));
                var xtw = new XmlTextWriter(streamMem, codificacion);

                //Se serializa el Objeto y se guarda en el Stream xtw
                if (namespaces != null)
                {
                    serializer.Serialize(xtw, objeto, namespaces);
                }
                else
                {
                    serializer.Serialize(xtw, objeto);
                }

                // The writer is not flushed before the stream is read. The output is complete only
                // because Serialize ends the document and flushes it.
                streamMem = (MemoryStream)xtw.BaseStream;

                salida = UTF8ByteArrayToString(streamMem.ToArray());
            }
            catch (Exception)
            {
                //No hacer nada el lanzará una nueva excepcion con los strings vacios y la trazabilidad
            }

            //Se quitan espacios en blanco
            return salida.Trim();
        }

        /// <summary>
        /// Metodo para serializar el TFD
        /// </summary>
        /// <param name="tfd">Timbre fiscal digital</param>
        /// <returns>TFD serializado en xml</returns>
        public static string SerializaTFD(TimbreFiscalDigital tfd)
        {
            var salida = string.Empty;

            // A null stamp returns an empty string instead of throwing.
            if (tfd != null)
            {
                try
                {
                    var namespaces = new XmlSerializerNamespaces();
                    // The same prefix must be registered in the namespace manager below, or the
                    // XPath lookup finds nothing.
                    namespaces.Add("tfdObjeto", "http://www.sat.gob.mx/TimbreFiscalDigital");

                    #region Serializar
                    salida = Serializa(tfd, namespaces);
                    #endregion

                    #region Insertar el xsi schema location que no se genera por serialización
                    var xTfd = new XmlDocument
                    {
                        PreserveWhitespace = false
                    };

                    xTfd.LoadXml(salida);
                    
                    var xmlAttribute = xTfd.CreateAttribute("xsi", "schemaLocation",
                                                            "http://www.w3.org/2001/XMLSchema-instance");
                    xmlAttribute.Value = "http://www.sat.gob.mx/TimbreFiscalDigital http://www.sat.gob.mx/TimbreFiscalDigital/TimbreFiscalDigital.xsd";

                    var xnms = new XmlNamespaceManager(xTfd.NameTable);
                    xnms.AddNamespace("tfdObjeto", "http://www.sat.gob.mx/TimbreFiscalDigital");

                    // The XPath literal ends with a trailing space.
                    var aa = xTfd.SelectSingleNode("//tfdObjeto:TimbreFiscalDigital ", xnms);
                    aa.Attributes.InsertBefore(xmlAttribute, aa.Attributes[0]);
                    salida = xTfd.OuterXml;
                    #endregion

                }
                catch (Exception exception)
                {
                    // Only the message is kept. The inner exception and its stack trace are
                    // dropped.
                    throw new Exception(exception.Message);
                }
            }
            
            return salida;
        }

        /// <summary>
        /// Metodo para convertir un objecto en string 
        /// Este metodo sirve para obtener los strings por reflection de los objetos genericos sin parametro de tipo
        /// </summary>
        /// <param name="objeto">El objeto a convertir a cadena</param>
        /// <returns>Cadena del objeto serializada</returns>
        public static string Serializa(object objeto, XmlSerializerNamespaces namespaces = null)
        {
            // Uses the runtime type, not T, so callers holding only an object reference still get
            // the derived type's XML mapping.
            string salida = null;

            try
            {
                var tipo = objeto.GetType();

                var streamMem = new MemoryStream();
                Encoding codificacion = new UTF8Encoding(false);

                //Se crea un objeto serializador
                var serializer = new XmlSerializer(tipo);
                var xtw = new XmlTextWriter(streamMem, codificacion);

                //Se serializa el Objeto y se guarda en el Stream xtw
                if (namespaces != null)
                {
                    serializer.Serialize(xtw, objeto, namespaces);
                }
                else
                {
                    serializer.Serialize(xtw, objeto);
                }

                streamMem = (MemoryStream)xtw.BaseStream;

                salida = UTF8ByteArrayToString(streamMem.ToArray());
            }
            catch (Exception)
            {
                //No hacer nada el lanzará una nueva excepcion con los strings vacios y la trazabilidad
            }

            //Se quitan espacios en blanco
            return salida.Trim();
        }

        public static string Serializa<T>(T objeto, Formatting formato, XmlSerializerNamespaces namespaces = null)
        {
            string salida = null;

            try
            {
                var streamMem = new MemoryStream();
                Encoding codificacion = new UTF8Encoding(false);

                //Se crea un objeto serializador
                var serializer = new XmlSerializer(typeof(T));

                // Formatting.Indented adds whitespace between elements. The final Trim removes
                // only leading and trailing whitespace.
                var xtw = new XmlTextWriter(streamMem, codificacion) {Formatting = formato};
                
                //Se serializa el Objeto y se guarda en el Stream xtw
                if (namespaces != null)
                {
                    serializer.Serialize(xtw, objeto, namespaces);
                }
                else
                {
                    serializer.Serialize(xtw, objeto);
                }

                streamMem = (MemoryStream)xtw.BaseStream;
                salida = UTF8ByteArrayToString(streamMem.ToArray());
            }
            catch (Exception)
            {
                //No hacer nada el lanzará una nueva excepcion con los strings vacios y la trazabilidad
            }

            //Se quitan espacios en blanco
            return salida.Trim();
        }

        /// <summary>
        /// Metodo para deserializar strings Xml a Objetos
        /// </summary>
        /// <typeparam name="T">El tipo del objeto a deserializar</typeparam>
        /// <param name="xml">Xml string</param>
        /// <returns>Objeto desrializado</returns>
        public static T DeSerializa<T>(string xml)
        {
            XmlSerializer serializer = new XmlSerializer(typeof(T));

            // Encode the string into a byte array.
            var encoding = new UTF8Encoding(false);
            // The string is re-encoded as UTF-8 bytes. A declaration that names another encoding
            // could make the reader decode these bytes differently.
            var streamMem = new MemoryStream(StringToUTF8ByteArray(xml));
            // This writer is created and then discarded. Deserialize reads the stream from
            // position zero.
            new XmlTextWriter(streamMem, encoding);
            return (T)serializer.Deserialize(streamMem);
        }
    }
}
