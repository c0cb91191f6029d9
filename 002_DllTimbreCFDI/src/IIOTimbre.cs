using SynoNor.Comun.Metodos.Comun;

namespace DllTimbreCFDI
{
    /// <summary>
    /// Contrato del timbrador de CFDI (implementado por IOTimbre).
    /// </summary>
    public interface IIOTimbre
    {
    }

    /// <summary>
    /// Evento de bitácora: estatus del proceso y mensaje.
    /// </summary>
    public delegate void IOLogEventHandler(object sender, Enumerators.EnumEstatusProceso estatus, string mensaje);

    /// <summary>
    /// Evento que avisa que el PAC devolvió el TFD.
    /// </summary>
    public delegate void IOTFDEnviadoPACEventHandler(object sender, Enumerators.EnumEstatusProceso estatus, string mensaje);

    /// <summary>
    /// Códigos de error de timbrado (ManejadorExcepciones.ThrowException antepone el número al mensaje);
    /// la librería los da como número.
    /// </summary>
    public enum EnumErroresTimbre : short
    {
    }
}
