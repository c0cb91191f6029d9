using System;
using System.Xml.Serialization;

namespace DllTimbreCFDI
{
    /// <summary>
    /// Timbre Fiscal Digital 1.0 (complemento que el PAC agrega al CFDI), Anexo 20 del SAT.
    /// </summary>
    [XmlType(AnonymousType = true, Namespace = "http://www.sat.gob.mx/TimbreFiscalDigital")]
    [XmlRoot("TimbreFiscalDigital", Namespace = "http://www.sat.gob.mx/TimbreFiscalDigital", IsNullable = false)]
    public class TimbreFiscalDigital
    {
        [XmlAttribute]
        public string UUID { get; set; }

        [XmlAttribute]
        public DateTime FechaTimbrado { get; set; }

        [XmlAttribute]
        public string noCertificadoSAT { get; set; }

        [XmlAttribute]
        public string selloSAT { get; set; }
    }
}
