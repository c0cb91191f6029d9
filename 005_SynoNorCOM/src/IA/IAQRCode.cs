/*
 * Declares the QR-code generation and saving calls exposed to COM.
 */
namespace SynoNor.COM.IA
{
    public interface IAQRCode
    {
        object[] imgQRCode(string xml);
        void GuardarQRCode(object srcImagen, string pathArchivo);
    }
}
