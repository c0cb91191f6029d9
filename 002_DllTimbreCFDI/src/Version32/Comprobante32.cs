/*
 * Maps a CFDI 3.2 comprobante for XmlSerializer in both directions. Dates live in DateTime
 * properties marked XmlIgnore and reach the XML through string proxy properties that both go
 * through Formato, so the text has one fixed pattern without zone or fraction. Optional numeric
 * attributes are written only when their matching Specified flag is true, and complements and
 * addenda are kept as raw XmlElement arrays rather than typed classes.
 */
using System;
using System.Globalization;
using System.Xml;
using System.Xml.Serialization;

namespace DllTimbreCFDI.Version32
{
    // CFDI 3.2 (Anexo 20 del SAT, namespace http://www.sat.gob.mx/cfd/3) as XmlSerializer classes,
    // with the parts the library fills and reads.

    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    [XmlRoot("Comprobante", Namespace = "http://www.sat.gob.mx/cfd/3", IsNullable = false)]
    public class Comprobante32 : ComprobanteBase
    {
        public ComprobanteEmisor Emisor { get; set; }

        public ComprobanteReceptor Receptor { get; set; }

        /// <summary>
        /// Serialized as a Conceptos wrapper with one Concepto child per entry; null entries are
        /// skipped because IsNullable is false.
        /// </summary>
        [XmlArrayItem("Concepto", IsNullable = false)]
        public ComprobanteConcepto[] Conceptos { get; set; }

        public ComprobanteImpuestos Impuestos { get; set; }

        public ComprobanteComplemento Complemento { get; set; }

        /// <summary>
        /// Elements go in as they are: an AddendaIO element placed here stays an XmlElement and is
        /// not bound to the AddendaIO class by this mapping.
        /// </summary>
        public ComprobanteAddenda Addenda { get; set; }

        /// <summary>
        /// Defaults to 3.2 for new objects; SelloCryptoManager builds the XSLT name from it, so 3.2
        /// becomes cadenaoriginal_3_2.xslt.
        /// </summary>
        [XmlAttribute]
        public string version { get; set; } = "3.2";

        [XmlAttribute]
        public string serie { get; set; }

        [XmlAttribute]
        public string folio { get; set; }

        /// <summary>Fecha de expedición; en el XML como aaaa-mm-ddThh:mm:ss (hora local, sin zona ni fracción).</summary>
        [XmlIgnore]
        public DateTime fecha { get; set; }

        /// <summary>
        /// Serialized in place of fecha: the getter formats and the setter parses, so XML text
        /// never touches fecha directly. Fractions of a second are dropped on writing, so a fecha
        /// with 250 ms reads back 250 ms earlier.
        /// </summary>
        [XmlAttribute("fecha")]
        public string fechaTexto
        {
            // An unset fecha is DateTime.MinValue and is still written, as the first instant of
            // year 1.
            get { return Formato.Fecha(fecha); }
            // Text that is not a valid xs:dateTime makes XmlConvert throw FormatException, which
            // fails deserialization.
            set { fecha = Formato.Fecha(value); }
        }

        /// <summary>
        /// SelloCryptoManager.SelloCFD yields this form: the Base64 RSA-SHA1 signature of the
        /// cadena original.
        /// </summary>
        [XmlAttribute]
        public string sello { get; set; }

        [XmlAttribute]
        public string formaDePago { get; set; }

        /// <summary>
        /// SelloCryptoManager.NoCertificado yields this form: the certificate serial read two hex
        /// digits at a time as ASCII, so serial 3330 gives 30.
        /// </summary>
        [XmlAttribute]
        public string noCertificado { get; set; }

        /// <summary>
        /// SelloCryptoManager.CertifidadoBase64 yields this form: the Base64 of the certificate's
        /// raw DER bytes.
        /// </summary>
        [XmlAttribute]
        public string certificado { get; set; }

        [XmlAttribute]
        public string condicionesDePago { get; set; }

        /// <summary>
        /// No Specified flag, so subTotal is always written, as 0 when unset; the same holds for
        /// total.
        /// </summary>
        [XmlAttribute]
        public decimal subTotal { get; set; }

        [XmlAttribute]
        public decimal descuento { get; set; }

        /// <summary>
        /// XmlSerializer writes descuento only when this is true and sets it to true when the
        /// attribute is read; without it descuento would be emitted as 0 on every comprobante.
        /// </summary>
        [XmlIgnore]
        public bool descuentoSpecified { get; set; }

        [XmlAttribute]
        public string motivoDescuento { get; set; }

        /// <summary>
        /// A string rather than a decimal, so the value is written exactly as given, with no number
        /// formatting.
        /// </summary>
        [XmlAttribute]
        public string TipoCambio { get; set; }

        [XmlAttribute]
        public string Moneda { get; set; }

        [XmlAttribute]
        public decimal total { get; set; }

        /// <summary>
        /// Written as the member name; an unset value is ingreso, the enum's zero member.
        /// </summary>
        [XmlAttribute]
        public ComprobanteTipoDeComprobante tipoDeComprobante { get; set; }

        [XmlAttribute]
        public string metodoDePago { get; set; }

        [XmlAttribute]
        public string LugarExpedicion { get; set; }

        [XmlAttribute]
        public string NumCtaPago { get; set; }

        [XmlAttribute]
        public string FolioFiscalOrig { get; set; }

        [XmlAttribute]
        public string SerieFolioFiscalOrig { get; set; }

        [XmlIgnore]
        public DateTime FechaFolioFiscalOrig { get; set; }

        [XmlAttribute("FechaFolioFiscalOrig")]
        public string FechaFolioFiscalOrigTexto
        {
            // DateTime.MinValue means no date here: the getter returns null and XmlSerializer then
            // omits the attribute.
            get { return FechaFolioFiscalOrig == DateTime.MinValue ? null : Formato.Fecha(FechaFolioFiscalOrig); }
            // When the attribute is absent the setter is not called, so the DateTime stays
            // MinValue and writes back as no attribute.
            set { FechaFolioFiscalOrig = Formato.Fecha(value); }
        }

        [XmlAttribute]
        public decimal MontoFolioFiscalOrig { get; set; }

        /// <summary>
        /// Works like descuentoSpecified, for MontoFolioFiscalOrig.
        /// </summary>
        [XmlIgnore]
        public bool MontoFolioFiscalOrigSpecified { get; set; }
    }

    /// <summary>
    /// Shared by both date proxy pairs, so writing and reading use the same pattern.
    /// </summary>
    static class Formato
    {
        internal static string Fecha(DateTime fecha)
        {
            // InvariantCulture keeps separators and digits fixed whatever the thread culture; HH
            // gives a 24-hour clock, so 3 PM is written as 15.
            return fecha.ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture);
        }

        internal static DateTime Fecha(string texto)
        {
            return XmlConvert.ToDateTime(texto, XmlDateTimeSerializationMode.Unspecified);
        }
    }

    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    public class ComprobanteEmisor
    {
        /// <summary>
        /// t_UbicacionFiscal and t_Ubicacion declare the same attributes but stay separate XML
        /// types; the fiscal address uses the first.
        /// </summary>
        public t_UbicacionFiscal DomicilioFiscal { get; set; }

        public t_Ubicacion ExpedidoEn { get; set; }

        /// <summary>
        /// XmlElement on an array writes each entry as a sibling RegimenFiscal element directly
        /// under Emisor, with no wrapper element, unlike Conceptos.
        /// </summary>
        [XmlElement("RegimenFiscal")]
        public ComprobanteEmisorRegimenFiscal[] RegimenFiscal { get; set; }

        [XmlAttribute]
        public string rfc { get; set; }

        [XmlAttribute]
        public string nombre { get; set; }
    }

    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    public class ComprobanteEmisorRegimenFiscal
    {
        [XmlAttribute]
        public string Regimen { get; set; }
    }

    [XmlType(Namespace = "http://www.sat.gob.mx/cfd/3")]
    public class t_UbicacionFiscal
    {
        [XmlAttribute] public string calle { get; set; }
        [XmlAttribute] public string noExterior { get; set; }
        [XmlAttribute] public string noInterior { get; set; }
        [XmlAttribute] public string colonia { get; set; }
        [XmlAttribute] public string localidad { get; set; }
        [XmlAttribute] public string referencia { get; set; }
        [XmlAttribute] public string municipio { get; set; }
        [XmlAttribute] public string estado { get; set; }
        [XmlAttribute] public string pais { get; set; }
        [XmlAttribute] public string codigoPostal { get; set; }
    }

    [XmlType(Namespace = "http://www.sat.gob.mx/cfd/3")]
    public class t_Ubicacion
    {
        [XmlAttribute] public string calle { get; set; }
        [XmlAttribute] public string noExterior { get; set; }
        [XmlAttribute] public string noInterior { get; set; }
        [XmlAttribute] public string colonia { get; set; }
        [XmlAttribute] public string localidad { get; set; }
        [XmlAttribute] public string referencia { get; set; }
        [XmlAttribute] public string municipio { get; set; }
        [XmlAttribute] public string estado { get; set; }
        [XmlAttribute] public string pais { get; set; }
        [XmlAttribute] public string codigoPostal { get; set; }
    }

    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    public class ComprobanteReceptor
    {
        public t_Ubicacion Domicilio { get; set; }

        [XmlAttribute]
        public string rfc { get; set; }

        [XmlAttribute]
        public string nombre { get; set; }
    }

    /// <summary>
    /// Each child of a concept picks its Items entry type by element name: ComplementoConcepto,
    /// CuentaPredial, InformacionAduanera or Parte map to the four classes listed on Items, kept in
    /// document order.
    /// </summary>
    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    public class ComprobanteConcepto
    {
        /// <summary>InformacionAduanera, CuentaPredial, ComplementoConcepto o Parte.</summary>
        [XmlElement("ComplementoConcepto", typeof(ComprobanteConceptoComplementoConcepto))]
        [XmlElement("CuentaPredial", typeof(ComprobanteConceptoCuentaPredial))]
        [XmlElement("InformacionAduanera", typeof(t_InformacionAduanera))]
        [XmlElement("Parte", typeof(ComprobanteConceptoParte))]
        public object[] Items { get; set; }

        /// <summary>
        /// XmlSerializer writes decimal attributes with invariant formatting, so 1.5 is never
        /// written as 1,5.
        /// </summary>
        [XmlAttribute] public decimal cantidad { get; set; }
        [XmlAttribute] public string unidad { get; set; }
        [XmlAttribute] public string noIdentificacion { get; set; }
        [XmlAttribute] public string descripcion { get; set; }
        [XmlAttribute] public decimal valorUnitario { get; set; }
        [XmlAttribute] public decimal importe { get; set; }
    }

    [XmlType(Namespace = "http://www.sat.gob.mx/cfd/3")]
    public class t_InformacionAduanera
    {
        [XmlAttribute] public string numero { get; set; }
        /// <summary>
        /// DataType date writes only the calendar part, as yyyy-MM-dd, dropping the time of day.
        /// </summary>
        [XmlAttribute(DataType = "date")] public DateTime fecha { get; set; }
        [XmlAttribute] public string aduana { get; set; }
    }

    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    public class ComprobanteConceptoCuentaPredial
    {
        [XmlAttribute] public string numero { get; set; }
    }

    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    public class ComprobanteConceptoComplementoConcepto
    {
        [XmlAnyElement]
        public XmlElement[] Any { get; set; }
    }

    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    public class ComprobanteConceptoParte
    {
        /// <summary>
        /// Repeated InformacionAduanera elements sit directly under Parte, with no wrapper.
        /// </summary>
        [XmlElement("InformacionAduanera")]
        public t_InformacionAduanera[] InformacionAduanera { get; set; }

        [XmlAttribute] public decimal cantidad { get; set; }
        [XmlAttribute] public string unidad { get; set; }
        [XmlAttribute] public string noIdentificacion { get; set; }
        [XmlAttribute] public string descripcion { get; set; }
        [XmlAttribute] public decimal valorUnitario { get; set; }
        [XmlAttribute] public decimal importe { get; set; }
    }

    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    public class ComprobanteImpuestos
    {
        /// <summary>
        /// Wrapped in a Retenciones element with one Retencion child per entry; a null array writes
        /// no wrapper.
        /// </summary>
        [XmlArrayItem("Retencion", IsNullable = false)]
        public ComprobanteImpuestosRetencion[] Retenciones { get; set; }

        [XmlArrayItem("Traslado", IsNullable = false)]
        public ComprobanteImpuestosTraslado[] Traslados { get; set; }

        [XmlAttribute]
        public decimal totalImpuestosRetenidos { get; set; }

        /// <summary>
        /// Controls whether totalImpuestosRetenidos is written, in the same way as
        /// descuentoSpecified.
        /// </summary>
        [XmlIgnore]
        public bool totalImpuestosRetenidosSpecified { get; set; }

        [XmlAttribute]
        public decimal totalImpuestosTrasladados { get; set; }

        [XmlIgnore]
        public bool totalImpuestosTrasladadosSpecified { get; set; }
    }

    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    public class ComprobanteImpuestosRetencion
    {
        /// <summary>
        /// Written as ISR or IVA, the enum member names.
        /// </summary>
        [XmlAttribute] public ComprobanteImpuestosRetencionImpuesto impuesto { get; set; }
        [XmlAttribute] public decimal importe { get; set; }
    }

    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    public class ComprobanteImpuestosTraslado
    {
        [XmlAttribute] public ComprobanteImpuestosTrasladoImpuesto impuesto { get; set; }
        [XmlAttribute] public decimal tasa { get; set; }
        [XmlAttribute] public decimal importe { get; set; }
    }

    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    public class ComprobanteComplemento
    {
        /// <summary>
        /// GeneraDataSet.GeneradsCfdi searches this array for an element named
        /// tfd:TimbreFiscalDigital, compared in lower case, and expects exactly one: none or
        /// several makes Single throw.
        /// </summary>
        [XmlAnyElement]
        public XmlElement[] Any { get; set; }
    }

    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    public class ComprobanteAddenda
    {
        [XmlAnyElement]
        public XmlElement[] Any { get; set; }
    }

    /// <summary>
    /// Names are lower case because XmlSerializer writes and reads enum members by their exact
    /// names; any other XML value fails deserialization.
    /// </summary>
    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    public enum ComprobanteTipoDeComprobante
    {
        ingreso,
        egreso,
        traslado
    }

    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    public enum ComprobanteImpuestosRetencionImpuesto
    {
        ISR,
        IVA
    }

    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/cfd/3")]
    public enum ComprobanteImpuestosTrasladoImpuesto
    {
        IVA,
        IEPS
    }
}
