using System.Xml.Serialization;

namespace DllTimbreCFDI
{
    /// <summary>
    /// Base de los comprobantes (Comprobante30, Comprobante32): dónde están los XSD y XSLT del SAT.
    /// Nada de esto se serializa.
    /// </summary>
    public class ComprobanteBase
    {
        /// <summary>
        /// true: los XSD y XSLT se leen de RutaArchivosXsdXslt; false: de las direcciones del SAT.
        /// </summary>
        [XmlIgnore]
        public bool BitXsltLocal { get; set; }

        /// <summary>
        /// Carpeta que contiene "sat\archivos\...".
        /// </summary>
        [XmlIgnore]
        public string RutaArchivosXsdXslt { get; set; }
    }
}
