using SynoNor.Comun.Entidades.DeSistema.DataSet;
using SynoNor.Comun.Entidades.DeSistema.Version32;
using SynoNor.Comun.Utilidades;

namespace SynoNor.COM.IA
{
    /// <summary>
    /// COM interface for PDF generation; defaults here and on the class should stay the same.
    /// </summary>
    public interface IAGeneraPDF
    {
        /// <summary>
        /// Obtiene o establece la propiedad de la ruta base con la que accedere al directorio de archivos SAT, RDLC, etc.
        /// </summary>
        string rutaBase { get; set; }

        /// <summary>
        /// Función encargada de la generación del PDF
        /// </summary>
        /// <param name="directorioPlantillaRDLC">Directorio donde se encuentran los archivos RDLC</param>
        /// <returns>Exitso o no</returns>
        bool PDF(string xmlComprobante, string directorioPlantillaRDLC, string directorioArchivosSAT, string directorioDestino = @"C:\", string ruta_Logo_Plantilla = "", string nombreArchivoPdf = "default.pdf");
    }
}
