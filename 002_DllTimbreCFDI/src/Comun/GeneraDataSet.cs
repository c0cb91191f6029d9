using System.Linq;
using System.Xml;
using DllTimbreCFDI;
using DllTimbreCFDI.Version32;

namespace SynoNor.Comun.Entidades.DeSistema.DataSet
{
    /// <summary>
    /// El DataSet del reporte de un comprobante timbrado que se da (IOTimbre.GenerarDsComprobante sobre él),
    /// con la cadena original del timbre hecha con la XSLT dada.
    /// </summary>
    public static class GeneraDataSet
    {
        /// <param name="rutaLogo">No se usa: el DataSet no lleva logotipo.</param>
        public static dsComprobante GeneradsCfdi(bool estatus, Comprobante32 comprobante, string rutaXsltTfd, string rutaLogo)
        {
            var timbre = new IOTimbre();
            timbre.Comprobante = comprobante;
            XmlElement tfd = comprobante.Complemento.Any.Single(p => p.Name.ToLower() == "tfd:timbrefiscaldigital");
            timbre.CadenaOriginalTFD = Utiles.obtieneCadenaOriginal(tfd.OuterXml, rutaXsltTfd);
            return timbre.GenerarDsComprobante(estatus);
        }
    }
}
