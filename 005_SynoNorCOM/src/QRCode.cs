/*
 * Builds a QR code for a stamped CFDI and saves it as an image. imgQRCode reads the comprobante
 * XML into a DataSet, takes the issuer and receiver RFCs, the total and the TFD UUID, formats them
 * into a query string and encodes it with the ThoughtWorks encoder. It returns both the Image and
 * its BMP bytes. GuardarQRCode expects a byte array like that second element and writes it to disk
 * as a JPEG at quality 100.
 */
using ThoughtWorks.QRCode.Codec;
using System;
using System.Data;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;
using System.Xml;
using EnterpriseServices = System.EnterpriseServices;
using System.IO.Compression;
namespace SynoNor.COM
{
    [EnterpriseServices.EventTrackingEnabled(true)]
    [EnterpriseServices.Description("Serviced Component")]
    public class QRCode : EnterpriseServices.ServicedComponent, IA.IAQRCode
    {
        public QRCode() { }
        
        #region QRCode

        /// <summary>
        /// obtiene código del timbre
        /// </summary>
        /// <param name="xml">Comprobante</param>
        /// <returns>Imagen QRCode</returns>
        public object[] imgQRCode(string xml)
        {
            // On success holds two elements, the Image and its BMP bytes; on any exception holds a
            // single element with the error message, so callers tell the cases apart by length.
            object[] resultado;
            Image imQrCode = null;
            try
            {                                                       // Leer Información del xml
                StringReader Sxml = new System.IO.StringReader(xml);
                XmlTextReader XmlR = new XmlTextReader(Sxml);
                // A null resolver stops external DTDs or entities from being fetched while the XML
                // is read.
                XmlR.XmlResolver = null;
                DataSet Sdata = new DataSet();

                // ReadXml infers tables from the element structure; the lookups below need tables
                // named Emisor, Receptor, Comprobante and TimbreFiscalDigital with at least one
                // row, otherwise they throw and the catch returns the message.
                Sdata.ReadXml(XmlR);
                XmlR.Close();

                QRCodeEncoder CodQR = new QRCodeEncoder();
                // Error correction level M with byte mode; version 7 fixes the symbol at 45 by 45
                // modules, and scale 4 sets the pixels drawn per module.
                CodQR.QRCodeErrorCorrect = QRCodeEncoder.ERROR_CORRECTION.M;
                CodQR.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE;
                CodQR.QRCodeVersion = 7;
                CodQR.QRCodeScale = 4;                              // Tamano de la imagen
                CodQR.QRCodeForegroundColor = Color.Black;          // Color de la imagen
  
                string parametros = "?re={0}&rr={1}&tt={2}&id={3}";
                // Both RFCs and the UUID are upper-cased; the total is padded to ten integer
                // digits and six decimals, e.g. 1234.5 becomes 0000001234.500000.
                parametros =string.Format(parametros, Sdata.Tables["Emisor"].Rows[0]["rfc"].ToString().ToUpper(),
                                                         Sdata.Tables["Receptor"].Rows[0]["rfc"].ToString().ToUpper(),
                                                        Convert.ToDecimal( Sdata.Tables["Comprobante"].Rows[0]["total"].ToString()).ToString("0000000000.000000"),
                                                         Sdata.Tables["TimbreFiscalDigital"].Rows[0]["UUID"].ToString().ToUpper());
                
                 imQrCode = CodQR.Encode(parametros);
                MemoryStream ms = new MemoryStream();                                
                // The image is serialized as BMP into memory so its bytes can be returned
                // alongside the Image object.
                imQrCode.Save(ms, System.Drawing.Imaging.ImageFormat.Bmp);

                resultado = new object[2]{ imQrCode, ms.ToArray()} ;
            }
            catch (Exception er)
            {
                resultado = new object[1]{er.Message};
            }
            return resultado;
        }

        

        public void GuardarQRCode(object srcImagen, string pathArchivo)
        {
            // A null argument writes nothing; a non-null value that is not a byte array makes the
            // as-cast yield null, and the MemoryStream constructor then throws.
            if (srcImagen != null)
            {
                Bitmap img = null;

                byte[] imageData = srcImagen as byte[];
                Stream streamImagen = new MemoryStream(imageData);
                StreamReader srdImagen = new StreamReader(streamImagen);
                // The StreamReader only wraps the stream; its BaseStream is the same MemoryStream,
                // decoded with embedded colour management and data validation enabled.
                img = (Bitmap)Image.FromStream(srdImagen.BaseStream, true, true);
                
                // Get an ImageCodecInfo object that represents the JPEG codec.
                ImageCodecInfo imageCodecInfo = null;
                // Takes the first installed encoder whose MIME type is image/jpeg.
                foreach (ImageCodecInfo codec in ImageCodecInfo.GetImageEncoders())
                {
                    if (codec.MimeType == "image/jpeg")
                    {
                        imageCodecInfo = codec;
                        break;
                    }
                }

                // Create an Encoder object based on the GUID
                // for the Quality parameter category.
                System.Drawing.Imaging.Encoder myEncoder = System.Drawing.Imaging.Encoder.Quality;

                // Create an EncoderParameters object.
                // An EncoderParameters object has an array of EncoderParameter
                // objects. In this case, there is only one
                // EncoderParameter object in the array.
                EncoderParameters myEncoderParameters = new EncoderParameters();

                // Save the bitmap as a JPEG file with quality level 100.
                myEncoderParameters.Param[0] = new EncoderParameter(myEncoder, 100L);
                // The file format comes from the chosen codec, not from the extension of
                // pathArchivo.
                img.Save(pathArchivo, imageCodecInfo, myEncoderParameters);

            }
        }

        #endregion
    }       
}
