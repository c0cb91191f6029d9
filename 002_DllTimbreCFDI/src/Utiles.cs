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
    /// Catálogo de complementos del SAT y cadena original por XSLT.
    /// </summary>
    public static class Utiles
    {
        /// <summary>
        /// Complementos del comprobante: nodo, namespace, carpeta en el sitio del SAT y archivo XSD.
        /// </summary>
        static readonly string[][] complementos =
        {
            new[] { "tfd:timbrefiscaldigital", "http://www.sat.gob.mx/TimbreFiscalDigital", "TimbreFiscalDigital", "TimbreFiscalDigital.xsd" },
            new[] { "implocal:impuestoslocales", "http://www.sat.gob.mx/implocal", "implocal", "implocal.xsd" },
            new[] { "donat:donatarias", "http://www.sat.gob.mx/donat", "donat", "donat11.xsd" },
            new[] { "divisas:divisas", "http://www.sat.gob.mx/divisas", "divisas", "divisas.xsd" },
            new[] { "leyendasfisc:leyendasfiscales", "http://www.sat.gob.mx/leyendasFiscales", "leyendasFiscales", "leyendasFisc.xsd" },
            new[] { "pfic:pfintegrantecoordinado", "http://www.sat.gob.mx/pfic", "pfic", "pfic.xsd" },
            new[] { "tpe:turistapasajeroextranjero", "http://www.sat.gob.mx/TuristaPasajeroExtranjero", "TuristaPasajeroExtranjero", "TuristaPasajeroExtranjero.xsd" },
            new[] { "nomina:nomina", "http://www.sat.gob.mx/nomina", "nomina", "nomina11.xsd" },
            new[] { "ecc:estadodecuentacombustible", "http://www.sat.gob.mx/ecc", "ecc", "ecc.xsd" }
        };

        /// <summary>
        /// Complementos de concepto (nodo dentro de ComplementoConcepto).
        /// </summary>
        static readonly string[][] complementosConcepto =
        {
            new[] { "iedu:insteducativas", "http://www.sat.gob.mx/iedu", "iedu", "iedu.xsd" },
            new[] { "ventavehiculos:ventavehiculos", "http://www.sat.gob.mx/ventavehiculos", "ventavehiculos", "ventavehiculos.xsd" },
            new[] { "terceros:porcuentadeterceros", "http://www.sat.gob.mx/terceros", "terceros", "terceros11.xsd" }
        };

        /// <summary>
        /// Complementos del SAT para la versión del CFDI; el XSD local (bitXsltLocal) o en el sitio del SAT.
        /// </summary>
        public static List<ComplementoNameSpace> obtenerListaComplementoNamespace(string version, bool bitXsltLocal, string rutaArchivosXsdXslt)
        {
            return lista(complementos, bitXsltLocal, rutaArchivosXsdXslt);
        }

        /// <summary>
        /// Complementos de concepto del SAT para la versión del CFDI.
        /// </summary>
        public static List<ComplementoNameSpace> obtenerListaComplementoConceptoNamespace(string version, bool bitXsltLocal, string rutaArchivosXsdXslt)
        {
            return lista(complementosConcepto, bitXsltLocal, rutaArchivosXsdXslt);
        }

        static List<ComplementoNameSpace> lista(string[][] catalogo, bool bitXsltLocal, string rutaArchivosXsdXslt)
        {
            var resultado = new List<ComplementoNameSpace>();
            foreach (string[] c in catalogo)
            {
                string ruta;
                if (!bitXsltLocal)
                    ruta = c[2] == "TimbreFiscalDigital"
                        ? "http://www.sat.gob.mx/sitio_internet/TimbreFiscalDigital/TimbreFiscalDigital.xsd"
                        : string.Format("http://www.sat.gob.mx/sitio_internet/cfd/{0}/{1}", c[2], c[3]);
                else
                    ruta = c[2] == "TimbreFiscalDigital"
                        ? rutaArchivosXsdXslt + @"sat\archivos\TFD\1.0\TimbreFiscalDigital.xsd"
                        : string.Format(@"{0}sat\archivos\complementos\{1}\{2}", rutaArchivosXsdXslt, c[2], c[3]);
                resultado.Add(new ComplementoNameSpace { NodoElemento = c[0], NameSpaceElemento = c[1], Ruta = ruta });
            }
            return resultado;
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
