/*
 * Binds only the parts of a 3.x comprobante on the path to complements: the concept list with each
 * concept's ComplementoConcepto children, and the comprobante-level Complemento. XmlSerializer
 * skips elements and attributes it has no member for, so everything else is dropped on reading.
 */
using System.Xml;
using System.Xml.Serialization;

namespace DllTimbreCFDI.Version30
{
    // CFDI 3.0 (namespace http://www.sat.gob.mx/cfd/3, shared with 3.2) as XmlSerializer classes: the
    // library reads any 3.x comprobante through them to find its complements.

    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    [XmlRoot("Comprobante", Namespace = "http://www.sat.gob.mx/cfd/3", IsNullable = false)]
    public class Comprobante30 : ComprobanteBase
    {
        [XmlArrayItem("Concepto", IsNullable = false)]
        public ComprobanteConcepto[] Conceptos { get; set; }

        public ComprobanteComplemento Complemento { get; set; }
    }

    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    public class ComprobanteConcepto
    {
        /// <summary>
        /// Only ComplementoConcepto children are mapped, so each entry is a
        /// ComprobanteConceptoComplementoConcepto; other concept children are skipped.
        /// </summary>
        [XmlElement("ComplementoConcepto", typeof(ComprobanteConceptoComplementoConcepto))]
        public object[] Items { get; set; }
    }

    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    public class ComprobanteConceptoComplementoConcepto
    {
        [XmlAnyElement]
        public XmlElement[] Any { get; set; }
    }

    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    public class ComprobanteComplemento
    {
        /// <summary>
        /// Collects every child element as raw XML, whatever its namespace, so complements need no
        /// typed class.
        /// </summary>
        [XmlAnyElement]
        public XmlElement[] Any { get; set; }
    }
}
