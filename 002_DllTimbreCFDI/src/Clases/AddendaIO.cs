/*
 * Maps an AddendaIO element for XmlSerializer: three child elements named after the properties,
 * each carrying its data only as string attributes.
 */
using System.Xml.Serialization;

namespace DllTimbreCFDI.Clases
{
    /// <summary>
    /// Addenda con los datos que el PDF imprime además del CFDI (se lee del primer nodo de la Addenda).
    /// </summary>
    [XmlRoot("AddendaIO")]
    public class AddendaIO
    {
        /// <summary>
        /// Written as a DatosGenericos child element; a null value writes no element, and a missing
        /// element reads back as null.
        /// </summary>
        public AddendaIODatosGenericos DatosGenericos { get; set; }

        public AddendaIOEmisor Emisor { get; set; }

        public AddendaIOReceptor Receptor { get; set; }
    }

    public class AddendaIODatosGenericos
    {
        /// <summary>
        /// Attribute names match the property names exactly, case included; a null string writes no
        /// attribute.
        /// </summary>
        [XmlAttribute] public string importeLetra { get; set; }
        [XmlAttribute] public string numeroOrden { get; set; }
        [XmlAttribute] public string numeroProveedor { get; set; }
        [XmlAttribute] public string observaciones { get; set; }
        [XmlAttribute] public string comprador { get; set; }
        [XmlAttribute] public string numeroCliente { get; set; }
        [XmlAttribute] public string agenteVentas { get; set; }
    }

    public class AddendaIOEmisor
    {
        [XmlAttribute] public string paginaWeb { get; set; }
        [XmlAttribute] public string telefono { get; set; }
        [XmlAttribute] public string correoElectronicoComercial { get; set; }
    }

    public class AddendaIOReceptor
    {
        /// <summary>
        /// Separate from DatosGenericos.numeroCliente: the two attributes are read and written
        /// independently of each other.
        /// </summary>
        [XmlAttribute] public string correoElectronicoComercial { get; set; }
        [XmlAttribute] public string numeroCliente { get; set; }
        [XmlAttribute] public string telefono { get; set; }
    }
}
