using System.Collections.Generic;
using System.IO;
using System.Xml;
using System.Xml.Xsl;

namespace DllTimbreCFDI
{
    /// <summary>
    /// Un complemento del SAT: nodo (prefijo:nombre en minúsculas), su namespace y su XSD.
    /// </summary>
    public class ComplementoNameSpace
    {
        public string NodoElemento;
        public string NameSpaceElemento;
        public string Ruta;
    }

    /// <summary>
    /// Complementos del SAT y cadena original por XSLT.
    /// </summary>
    public static class Utiles
    {
        /// <summary>
        /// Complementos del comprobante que la librería conoce: el TFD, el único que sus trabajos le ponen;
        /// su XSD local (bitXsltLocal) o en el sitio del SAT.
        /// </summary>
        public static List<ComplementoNameSpace> obtenerListaComplementoNamespace(string version, bool bitXsltLocal, string rutaArchivosXsdXslt)
        {
            return new List<ComplementoNameSpace>
            {
                new ComplementoNameSpace
                {
                    NodoElemento = "tfd:timbrefiscaldigital",
                    NameSpaceElemento = "http://www.sat.gob.mx/TimbreFiscalDigital",
                    Ruta = bitXsltLocal
                        ? rutaArchivosXsdXslt + @"sat\archivos\TFD\1.0\TimbreFiscalDigital.xsd"
                        : "http://www.sat.gob.mx/sitio_internet/TimbreFiscalDigital/TimbreFiscalDigital.xsd"
                }
            };
        }

        /// <summary>
        /// Complementos de concepto que la librería conoce: ninguno, pues ninguno de sus trabajos los pone.
        /// </summary>
        public static List<ComplementoNameSpace> obtenerListaComplementoConceptoNamespace(string version, bool bitXsltLocal, string rutaArchivosXsdXslt)
        {
            return new List<ComplementoNameSpace>();
        }

        /// <summary>
        /// Cadena original: el XML transformado con la hoja XSLT del SAT (ruta local o dirección).
        /// </summary>
        public static string obtieneCadenaOriginal(string xml, string rutaXslt)
        {
            var transformacion = new XslCompiledTransform();
            transformacion.Load(rutaXslt);
            using (XmlReader lector = XmlReader.Create(new StringReader(xml)))
            using (var salida = new StringWriter())
            {
                transformacion.Transform(lector, null, salida);
                return salida.ToString();
            }
        }
    }
}
