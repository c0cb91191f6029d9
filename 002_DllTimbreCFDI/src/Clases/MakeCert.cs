using System.IO;
using Org.BouncyCastle.Crypto;
using Org.BouncyCastle.Pkcs;
using Org.BouncyCastle.Security;
using Org.BouncyCastle.X509;

namespace DllTimbreCFDI.Clases
{
    /// <summary>
    /// Une el certificado de sello digital del SAT y su llave en un PFX.
    /// </summary>
    public static class MakeCert
    {
        /// <summary>
        /// PFX (PKCS#12) protegido con la misma contraseña que la llave.
        /// </summary>
        /// <param name="cer">Archivo .cer (X.509, DER).</param>
        /// <param name="key">Archivo .key (PKCS#8 cifrado, DER).</param>
        /// <param name="password">Contraseña de la llave.</param>
        /// <param name="alias">Nombre de la entrada en el PFX ("" para el de omisión).</param>
        public static byte[] generatePFX(byte[] cer, byte[] key, string password, string alias)
        {
            AsymmetricKeyParameter llave = PrivateKeyFactory.DecryptKey(password.ToCharArray(), key);
            X509Certificate certificado = new X509CertificateParser().ReadCertificate(cer);

            // The builder's defaults (3DES keys, SHA-1 MAC) are what Mono's X509Certificate2 imports.
            Pkcs12Store almacen = new Pkcs12StoreBuilder().Build();
            almacen.SetKeyEntry(string.IsNullOrEmpty(alias) ? "CSD" : alias, new AsymmetricKeyEntry(llave),
                                new[] { new X509CertificateEntry(certificado) });
            using (var pfx = new MemoryStream())
            {
                almacen.Save(pfx, password.ToCharArray(), new SecureRandom());
                return pfx.ToArray();
            }
        }
    }
}
