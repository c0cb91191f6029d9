namespace SynoNor.Comun.Utilidades
{
    /// <summary>
    /// El serializador de la librería (DllTimbreCFDI.Serializador) bajo el nombre de las utilidades comunes.
    /// </summary>
    public class Serializador : DllTimbreCFDI.Serializador
    {
    }
}
