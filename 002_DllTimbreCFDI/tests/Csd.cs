/*
 * Each instance creates a fresh 2048-bit RSA pair in its own new temporary folder. It saves a
 * self-signed X.509 certificate as DER in Cer, and the private key as a PKCS#8
 * EncryptedPrivateKeyInfo in Key, encrypted under Contrasena. Tests hand these paths and the
 * password to IOTimbre, then check the seal against the public key read back from Cer.
 */
using System;
using System.IO;
using System.Text;
using Org.BouncyCastle.Asn1;
using Org.BouncyCastle.Asn1.Pkcs;
using Org.BouncyCastle.Asn1.X509;
using Org.BouncyCastle.Crypto;
using Org.BouncyCastle.Crypto.Digests;
using Org.BouncyCastle.Crypto.Generators;
using Org.BouncyCastle.Crypto.Operators;
using Org.BouncyCastle.Crypto.Parameters;
using Org.BouncyCastle.Math;
using Org.BouncyCastle.Pkcs;
using Org.BouncyCastle.Security;
using Org.BouncyCastle.X509;

namespace DllTimbreCFDI.Tests
{
    /// <summary>
    /// A throwaway issuer's CSD written as the SAT hands it out: .cer (X.509, DER) and .key (PKCS#8
    /// encrypted with PBES2/3DES, DER), the serial number being the ASCII digits of the certificate number.
    /// </summary>
    sealed class Csd
    {
        public const string Numero = "30001000000300023708";
        public const string Contrasena = "12345678a";
        /// <summary>
        /// Set once in the constructor; tests also use Carpeta as an output folder.
        /// </summary>
        public readonly string Carpeta, Cer, Key;

        public Csd()
        {
            Carpeta = Path.Combine(Path.GetTempPath(), "csd-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(Carpeta);
            Cer = Path.Combine(Carpeta, "csd.cer");
            Key = Path.Combine(Carpeta, "csd.key");

            var generador = new RsaKeyPairGenerator();
            generador.Init(new KeyGenerationParameters(new SecureRandom(), 2048));
            AsymmetricCipherKeyPair par = generador.GenerateKeyPair();

            var certificado = new X509V3CertificateGenerator();
            // Sign 1 makes the integer positive with the ASCII bytes of Numero as its big-endian
            // magnitude. Reading the serial's bytes back as ASCII therefore gives Numero, which
            // SelladoTests checks.
            certificado.SetSerialNumber(new BigInteger(1, Encoding.ASCII.GetBytes(Numero)));
            var nombre = new X509Name("CN=EMPRESA DE PRUEBA SA DE CV, O=EMPRESA DE PRUEBA SA DE CV");
            certificado.SetIssuerDN(nombre);
            // Issuer and subject are the same name and the signature uses the pair's own private
            // key, so the certificate is self-signed.
            certificado.SetSubjectDN(nombre);
            // Valid from a day before creation to four years after it.
            certificado.SetNotBefore(DateTime.UtcNow.AddDays(-1));
            certificado.SetNotAfter(DateTime.UtcNow.AddYears(4));
            certificado.SetPublicKey(par.Public);
            File.WriteAllBytes(Cer, certificado.Generate(new Asn1SignatureFactory("SHA256WITHRSA", par.Private)).GetEncoded());

            // PBES2: PBKDF2 (HMAC-SHA1) and DES-EDE3-CBC, as in the SAT's .key files.
            var azar = new SecureRandom();
            // Eight bytes each; the IV matches DES-EDE3's 8-byte block.
            byte[] salt = new byte[8], iv = new byte[8];
            azar.NextBytes(salt);
            azar.NextBytes(iv);
            var derivacion = new Pkcs5S2ParametersGenerator(new Sha1Digest());
            derivacion.Init(PbeParametersGenerator.Pkcs5PasswordToUtf8Bytes(Contrasena.ToCharArray()), salt, 2048);
            IBufferedCipher cifrado = CipherUtilities.GetCipher("DESEDE/CBC/PKCS7PADDING");
            // 192 bits is the three-key DES-EDE3 key length. The salt and the 2048 iterations must
            // equal those written into Pbkdf2Params, so a reader deriving from the file gets the
            // same key.
            cifrado.Init(true, new ParametersWithIV(derivacion.GenerateDerivedParameters("DESEDE", 192), iv));
            var pbes2 = new PbeS2Parameters(
                new KeyDerivationFunc(PkcsObjectIdentifiers.IdPbkdf2, new Pbkdf2Params(salt, 2048)),
                new EncryptionScheme(PkcsObjectIdentifiers.DesEde3Cbc, new DerOctetString(iv)));
            var llave = new EncryptedPrivateKeyInfo(new AlgorithmIdentifier(PkcsObjectIdentifiers.IdPbeS2, pbes2),
                cifrado.DoFinal(PrivateKeyInfoFactory.CreatePrivateKeyInfo(par.Private).GetEncoded()));
            File.WriteAllBytes(Key, llave.GetEncoded());
        }
    }
}
