// Stand-in for the stamping provider (see README): checks and stamps CFDI 3.2 comprobantes, keeps them, and cancels
// them. The stamp (Timbre Fiscal Digital 1.0) is signed with the stand-in's own test key, made at its first start in
// the data folder (pac.cer, pac.key). The data folder keeps timbres.txt (one line a stamp: UUID, user, mode, issuer's
// RFC, SHA-1 of the comprobante's seal, reference), timbres/<UUID>.xml (the stamped comprobante) and
// cancelados/<UUID>.xml (the cancellation receipt).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Security.Cryptography;
using System.Text;
using System.Xml;
using System.Xml.Schema;
using System.Xml.Xsl;
using Org.BouncyCastle.Crypto;
using Org.BouncyCastle.Crypto.Generators;
using Org.BouncyCastle.Crypto.Operators;
using Org.BouncyCastle.Math;
using Org.BouncyCastle.Pkcs;
using Org.BouncyCastle.Asn1.X509;
using Org.BouncyCastle.Security;
using Org.BouncyCastle.X509;

namespace PAC
{
    /// <summary>A stamped comprobante: the TFD alone, the whole comprobante and the receipt.</summary>
    class Timbre
    {
        public string Tfd, Cfdi, Acuse;
    }

    class Timbrador
    {
        const string Cfd = "http://www.sat.gob.mx/cfd/3";
        const string Tfd = "http://www.sat.gob.mx/TimbreFiscalDigital";
        const string Xsi = "http://www.w3.org/2001/XMLSchema-instance";

        readonly string datos, indice;
        readonly AsymmetricKeyParameter llave;
        readonly XslCompiledTransform cadenaCfdi = new XslCompiledTransform(), cadenaTfd = new XslCompiledTransform();
        readonly XmlSchemaSet esquemas = new XmlSchemaSet();
        readonly object candado = new object();

        /// <summary>The stand-in's certificate number (noCertificadoSAT): the ASCII digits of its serial number.</summary>
        public readonly string NoCertificado;

        public Timbrador(string datos, string sitio)
        {
            this.datos = datos;
            indice = Path.Combine(datos, "timbres.txt");
            Directory.CreateDirectory(Path.Combine(datos, "timbres"));
            Directory.CreateDirectory(Path.Combine(datos, "cancelados"));

            string cer = Path.Combine(datos, "pac.cer"), key = Path.Combine(datos, "pac.key");
            if (!File.Exists(key))
            {
                var generador = new RsaKeyPairGenerator();
                generador.Init(new KeyGenerationParameters(new SecureRandom(), 2048));
                AsymmetricCipherKeyPair par = generador.GenerateKeyPair();
                string numero = "20001000000" + new Random().Next(100000000, 999999999);
                var certificado = new X509V3CertificateGenerator();
                certificado.SetSerialNumber(new BigInteger(1, Encoding.ASCII.GetBytes(numero)));
                var nombre = new X509Name("CN=PAC DE PRUEBAS, O=PAC DE PRUEBAS");
                certificado.SetIssuerDN(nombre);
                certificado.SetSubjectDN(nombre);
                certificado.SetNotBefore(DateTime.UtcNow.AddDays(-1));
                certificado.SetNotAfter(DateTime.UtcNow.AddYears(4));
                certificado.SetPublicKey(par.Public);
                File.WriteAllBytes(cer, certificado.Generate(new Asn1SignatureFactory("SHA256WITHRSA", par.Private)).GetEncoded());
                File.WriteAllBytes(key, PrivateKeyInfoFactory.CreatePrivateKeyInfo(par.Private).GetEncoded());
            }
            llave = PrivateKeyFactory.CreateKey(File.ReadAllBytes(key));
            NoCertificado = Encoding.ASCII.GetString(new X509CertificateParser().ReadCertificate(File.ReadAllBytes(cer)).SerialNumber.ToByteArrayUnsigned());

            cadenaCfdi.Load(Path.Combine(sitio, "cfd", "3", "cadenaoriginal_3_2", "cadenaoriginal_3_2.xslt"));
            cadenaTfd.Load(Path.Combine(sitio, "TimbreFiscalDigital", "cadenaoriginal_TFD_1_0.xslt"));
            esquemas.Add(Cfd, Path.Combine(sitio, "cfd", "3", "cfdv32.xsd"));
        }

        public static string Fecha(DateTime fecha)
        {
            return fecha.ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture);
        }

        /// <summary>
        /// Checks the comprobante (it parses, has no stamp yet, fits the CFDI 3.2 schema, and its seal verifies with its
        /// certificate over its cadena original) and stamps it, or gives back the stamp it already has under the same
        /// reference or seal in that mode. A new stamp takes one of the user's folios of that mode.
        /// </summary>
        public Timbre Timbrar(string xml, string usuario, bool prueba, string referencia, int folios)
        {
            var documento = new XmlDocument { PreserveWhitespace = true, XmlResolver = null };
            try
            {
                documento.LoadXml(xml ?? "");
            }
            catch (XmlException ex)
            {
                throw new ErrorPAC("301 - La estructura del XML es incorrecta.", ex.Message);
            }
            XmlElement comprobante = documento.DocumentElement;
            if (comprobante.LocalName != "Comprobante" || comprobante.NamespaceURI != Cfd)
                throw new ErrorPAC("301 - La estructura del XML es incorrecta.", "El documento no es un cfdi:Comprobante.");
            if (documento.GetElementsByTagName("TimbreFiscalDigital", Tfd).Count > 0)
                throw new ErrorPAC("307 - El CFDI contiene un timbre previo.");
            try
            {
                documento.Schemas = esquemas;
                documento.Validate(null);
            }
            catch (XmlSchemaValidationException ex)
            {
                throw new ErrorPAC("301 - La estructura del XML es incorrecta.", ex.Message);
            }

            // Only the seal is checked against the comprobante's own certificate. Unlike the SAT's
            // rules for stamping CFDI 3.2, the certificate is not matched to the issuer's RFC and
            // is not checked to be a CSD issued by the SAT and in force. The issue date is not
            // held within 72 hours before stamping either, so a comprobante dated years back is
            // stamped here.
            string sello = comprobante.GetAttribute("sello");
            if (!SelloValido(Cadena(cadenaCfdi, documento), sello, comprobante.GetAttribute("certificado")))
                throw new ErrorPAC("302 - Sello mal formado o inválido.", "El sello no corresponde a la cadena original con el certificado del comprobante.");
            string huella = Huella(sello);
            string rfc = ((XmlElement)comprobante.GetElementsByTagName("Emisor", Cfd)[0]).GetAttribute("rfc");

            lock (candado)
            {
                string[] previo = Registros().FirstOrDefault(r => r[1] == usuario && r[2] == (prueba ? "T" : "P") && ((referencia != null && r[5] == referencia) || r[4] == huella));
                if (previo != null)
                    return Cargar(previo[0]);
                if (Consumidos(usuario, prueba) >= folios)
                    throw new ErrorPAC("El usuario no tiene folios disponibles.", folios + " folios consumidos.");

                string uuid = Guid.NewGuid().ToString().ToUpperInvariant();
                XmlElement tfd = documento.CreateElement("tfd", "TimbreFiscalDigital", Tfd);
                tfd.SetAttribute("xmlns:xsi", Xsi);
                XmlAttribute ubicacion = documento.CreateAttribute("xsi", "schemaLocation", Xsi);
                ubicacion.Value = Tfd + " http://www.sat.gob.mx/sitio_internet/TimbreFiscalDigital/TimbreFiscalDigital.xsd";
                tfd.Attributes.Append(ubicacion);
                tfd.SetAttribute("version", "1.0");
                tfd.SetAttribute("UUID", uuid);
                tfd.SetAttribute("FechaTimbrado", Fecha(DateTime.Now));
                tfd.SetAttribute("selloCFD", sello);
                tfd.SetAttribute("noCertificadoSAT", NoCertificado);
                var solo = new XmlDocument();
                solo.LoadXml(tfd.OuterXml);
                tfd.SetAttribute("selloSAT", Firmar(Cadena(cadenaTfd, solo)));

                // The stamp goes in cfdi:Complemento, which comes after Impuestos and before Addenda.
                var complemento = (XmlElement)comprobante.GetElementsByTagName("Complemento", Cfd).Cast<XmlNode>().FirstOrDefault(n => n.ParentNode == comprobante);
                if (complemento == null)
                {
                    complemento = documento.CreateElement(comprobante.Prefix, "Complemento", Cfd);
                    XmlNode addenda = comprobante.GetElementsByTagName("Addenda", Cfd).Cast<XmlNode>().FirstOrDefault(n => n.ParentNode == comprobante);
                    comprobante.InsertBefore(complemento, addenda);
                }
                complemento.AppendChild(tfd);

                File.WriteAllText(Path.Combine(datos, "timbres", uuid + ".xml"), documento.OuterXml, new UTF8Encoding(false));
                File.AppendAllText(indice, string.Join("\t", uuid, usuario, prueba ? "T" : "P", rfc, huella, referencia ?? "") + "\n");
                return Cargar(uuid);
            }
        }

        /// <summary>A stamp of the user, found by its reference or else by the seal of the comprobante given; null if none.</summary>
        public Timbre Recuperar(string usuario, string referencia, string xml)
        {
            string huella = null;
            if (string.IsNullOrEmpty(referencia))
            {
                var documento = new XmlDocument { XmlResolver = null };
                try
                {
                    documento.LoadXml(xml ?? "");
                }
                catch (XmlException ex)
                {
                    throw new ErrorPAC("301 - La estructura del XML es incorrecta.", ex.Message);
                }
                huella = Huella(documento.DocumentElement.GetAttribute("sello"));
            }
            lock (candado)
            {
                string[] registro = Registros().FirstOrDefault(r => r[1] == usuario && (huella == null ? r[5] == referencia : r[4] == huella));
                return registro == null ? null : Cargar(registro[0]);
            }
        }

        /// <summary>
        /// Cancels the user's stamps of that mode issued by the RFC, with the issuer's PFX, and gives each UUID's outcome
        /// (an EnumCancelado name) and the receipt.
        /// </summary>
        public List<KeyValuePair<string, string>> Cancelar(string usuario, bool prueba, string rfc, List<string> uuids, string pfxBase64, string contrasenaPfx, out string acuse)
        {
            try
            {
                Pkcs12Store pfx = new Pkcs12StoreBuilder().Build();
                pfx.Load(new MemoryStream(Convert.FromBase64String(pfxBase64 ?? "")), (contrasenaPfx ?? "").ToCharArray());
                // Unlike a cancellation at the SAT, the PFX is only opened and checked for a
                // private key. It is not compared with the stamps' certificate or the RFC, nothing
                // is signed with it, and the receipts built below carry no signature.
                if (!pfx.Aliases.Any(pfx.IsKeyEntry))
                    throw new IOException("El PFX no tiene llave privada.");
            }
            catch (Exception ex)
            {
                throw new ErrorPAC("El archivo PFX o su contraseña no son válidos.", ex.Message);
            }

            var estados = new List<KeyValuePair<string, string>>();
            var folios = new StringBuilder();
            string fecha = Fecha(DateTime.Now);
            lock (candado)
            {
                List<string[]> registros = Registros();
                foreach (string texto in uuids)
                {
                    string uuid = texto.Trim().ToUpperInvariant();
                    string[] registro = registros.FirstOrDefault(r => r[0] == uuid && r[1] == usuario && r[2] == (prueba ? "T" : "P"));
                    string cancelado = Path.Combine(datos, "cancelados", uuid + ".xml");
                    string estado, codigo;
                    if (registro == null)
                    {
                        estado = "UUIDNoExiste";
                        codigo = "205";
                    }
                    else if (!string.Equals(registro[3], rfc, StringComparison.OrdinalIgnoreCase))
                    {
                        estado = "NoCorrespondeAlEmisor";
                        codigo = "203";
                    }
                    else if (File.Exists(cancelado))
                    {
                        estado = "PreviamenteCancelado";
                        codigo = "202";
                    }
                    else
                    {
                        estado = "Cancelado";
                        codigo = "201";
                        File.WriteAllText(cancelado, string.Format("<Acuse xmlns=\"http://cancelacfd.sat.gob.mx\" Fecha=\"{0}\" RfcEmisor=\"{1}\"><Folios><UUID>{2}</UUID><EstatusUUID>201</EstatusUUID></Folios></Acuse>",
                                                                   fecha, Escapar(rfc), uuid));
                    }
                    estados.Add(new KeyValuePair<string, string>(uuid, estado));
                    folios.AppendFormat("<Folios><UUID>{0}</UUID><EstatusUUID>{1}</EstatusUUID></Folios>", Escapar(uuid), codigo);
                }
            }
            acuse = string.Format("<Acuse xmlns=\"http://cancelacfd.sat.gob.mx\" Fecha=\"{0}\" RfcEmisor=\"{1}\">{2}</Acuse>", fecha, Escapar(rfc), folios);
            return estados;
        }

        /// <summary>The stamps the user has taken in that mode.</summary>
        public int Consumidos(string usuario, bool prueba)
        {
            lock (candado)
                return Registros().Count(r => r[1] == usuario && r[2] == (prueba ? "T" : "P"));
        }

        List<string[]> Registros()
        {
            if (!File.Exists(indice))
                return new List<string[]>();
            return File.ReadAllLines(indice).Where(l => l.Length > 0).Select(l => l.Split('\t')).ToList();
        }

        Timbre Cargar(string uuid)
        {
            var documento = new XmlDocument { PreserveWhitespace = true };
            documento.Load(Path.Combine(datos, "timbres", uuid + ".xml"));
            var tfd = (XmlElement)documento.GetElementsByTagName("TimbreFiscalDigital", Tfd)[0];
            var emisor = (XmlElement)documento.GetElementsByTagName("Emisor", Cfd)[0];
            return new Timbre
            {
                Tfd = tfd.OuterXml,
                Cfdi = documento.OuterXml,
                Acuse = string.Format("<AcuseRecepcion UUID=\"{0}\" FechaTimbrado=\"{1}\" RfcEmisor=\"{2}\" noCertificadoSAT=\"{3}\" Estatus=\"Comprobante timbrado satisfactoriamente\"/>",
                                      uuid, tfd.GetAttribute("FechaTimbrado"), Escapar(emisor.GetAttribute("rfc")), tfd.GetAttribute("noCertificadoSAT"))
            };
        }

        static string Escapar(string texto)
        {
            return System.Security.SecurityElement.Escape(texto ?? "");
        }

        static string Cadena(XslCompiledTransform hoja, XmlDocument documento)
        {
            using (var salida = new StringWriter())
            {
                hoja.Transform(documento, null, salida);
                return salida.ToString();
            }
        }

        /// <summary>SHA-1 with RSA over the UTF-8 cadena original, as CFDI 3.2 seals.</summary>
        static bool SelloValido(string cadena, string sello, string certificado)
        {
            try
            {
                X509Certificate emisor = new X509CertificateParser().ReadCertificate(Convert.FromBase64String(certificado));
                ISigner verificador = SignerUtilities.GetSigner("SHA1WITHRSA");
                verificador.Init(false, emisor.GetPublicKey());
                byte[] bytes = Encoding.UTF8.GetBytes(cadena);
                verificador.BlockUpdate(bytes, 0, bytes.Length);
                return verificador.VerifySignature(Convert.FromBase64String(sello));
            }
            catch (Exception)
            {
                return false;
            }
        }

        string Firmar(string cadena)
        {
            ISigner firmante = SignerUtilities.GetSigner("SHA1WITHRSA");
            firmante.Init(true, llave);
            byte[] bytes = Encoding.UTF8.GetBytes(cadena);
            firmante.BlockUpdate(bytes, 0, bytes.Length);
            return Convert.ToBase64String(firmante.GenerateSignature());
        }

        static string Huella(string sello)
        {
            using (var sha1 = SHA1.Create())
                return BitConverter.ToString(sha1.ComputeHash(Encoding.UTF8.GetBytes(sello ?? ""))).Replace("-", "");
        }
    }
}
