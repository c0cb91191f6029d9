// Stand-in for ThoughtWorks.QRCode's QRCodeEncoder (the library is not served): the members that
// 002 (IOTimbre) and 005 (QRCode) call, handing the encoding on to QRCoder.
using System;
using System.Drawing;
using QRCoder;

namespace ThoughtWorks.QRCode.Codec
{
    public class QRCodeEncoder
    {
        public enum ERROR_CORRECTION { M }

        public enum ENCODE_MODE { BYTE }

        public ERROR_CORRECTION QRCodeErrorCorrect { get; set; } = ERROR_CORRECTION.M;

        public ENCODE_MODE QRCodeEncodeMode { get; set; } = ENCODE_MODE.BYTE;

        /// <summary>Symbol version 1-40; 0 lets the encoder pick the smallest that holds the text.</summary>
        public int QRCodeVersion { get; set; }

        /// <summary>Pixels per module.</summary>
        public int QRCodeScale { get; set; } = 4;

        public Color QRCodeForegroundColor { get; set; } = Color.Black;

        /// <summary>The text as a QR symbol (BYTE: UTF-8 byte mode) in the foreground colour on white, with the quiet zone.</summary>
        public Bitmap Encode(string content)
        {
            var nivel = (QRCodeGenerator.ECCLevel)Enum.Parse(typeof(QRCodeGenerator.ECCLevel), QRCodeErrorCorrect.ToString());
            using (var generador = new QRCodeGenerator())
            using (QRCodeData datos = generador.CreateQrCode(content, nivel, QRCodeEncodeMode == ENCODE_MODE.BYTE, false, QRCodeGenerator.EciMode.Default, QRCodeVersion > 0 ? QRCodeVersion : -1))
            using (var simbolo = new QRCoder.QRCode(datos))
            {
                return simbolo.GetGraphic(QRCodeScale, QRCodeForegroundColor, Color.White, true);
            }
        }
    }
}
