using System.Configuration;

namespace DllTimbreCFDI.Properties
{
    /// <summary>
    /// Configuración de la librería: la dirección del servicio de timbrado (ioIntegradorCFDI). El programa
    /// que la usa la cambia en su .config, sección applicationSettings/DllTimbreCFDI.Properties.Settings.
    /// </summary>
    public sealed class Settings : ApplicationSettingsBase
    {
        static readonly Settings defaultInstance = (Settings)Synchronized(new Settings());

        public static Settings Default
        {
            get { return defaultInstance; }
        }

        [ApplicationScopedSetting]
        [SpecialSetting(SpecialSetting.WebServiceUrl)]
        [DefaultSettingValue("http://localhost:8090/ioIntegradorCFDI.asmx")]
        public string DllTimbreCFDI_SynoNorTimbrado_ioIntegradorCFDI
        {
            get { return (string)this["DllTimbreCFDI_SynoNorTimbrado_ioIntegradorCFDI"]; }
        }
    }
}
