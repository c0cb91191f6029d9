using System;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Text;
using DllTimbreCFDI.Version32;

namespace DllTimbreCFDI.Clases
{
    /// <summary>
    /// Sello digital del comprobante: cadena original (XSLT del SAT), firma RSA-SHA1 con el CSD,
    /// número y contenido del certificado.
    /// </summary>
    public class SelloCryptoManager
    {
        public string SelloCFD { get; private set; }

        public string NoCertificado { get; private set; }

        public string CertifidadoBase64 { get; private set; }

        public string CadenaOriginal { get; private set; }

        /// <summary>
        /// Calcula el sello del comprobante tal como está; la hoja XSLT es la local o la del SAT según BitXsltLocal.
        /// </summary>
        public bool SellaComprobante(X509Certificate2 certificado, Comprobante32 comprobante)
        {
            string version = comprobante.version;
            string hoja = comprobante.BitXsltLocal
                ? string.Format(@"{0}sat\archivos\cfdi\{1}\cadenaoriginal_{2}.xslt", comprobante.RutaArchivosXsdXslt, version, version.Replace('.', '_'))
                : string.Format("http://www.sat.gob.mx/sitio_internet/cfd/3/cadenaoriginal_{0}/cadenaoriginal_{0}.xslt", version.Replace('.', '_'));

            CadenaOriginal = Utiles.obtieneCadenaOriginal(Serializador.SerializaComprobante(comprobante), hoja);

            using (RSA llave = certificado.GetRSAPrivateKey())
            {
                byte[] firma = llave.SignData(Encoding.UTF8.GetBytes(CadenaOriginal), HashAlgorithmName.SHA1, RSASignaturePadding.Pkcs1);
                SelloCFD = Convert.ToBase64String(firma);
            }

            // The SAT writes the certificate number as the ASCII digits of the serial number.
            string serie = certificado.SerialNumber;
            var numero = new StringBuilder();
            for (int i = 0; i + 1 < serie.Length; i += 2)
                numero.Append((char)Convert.ToByte(serie.Substring(i, 2), 16));
            NoCertificado = numero.ToString();

            CertifidadoBase64 = Convert.ToBase64String(certificado.RawData);
            return true;
        }
    }
}
