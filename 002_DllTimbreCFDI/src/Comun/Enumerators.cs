namespace SynoNor.Comun.Metodos.Comun
{
    public static class Enumerators
    {
        /// <summary>
        /// Tipo de mensaje de la bitácora del timbrado.
        /// </summary>
        public enum EnumEstatusProceso
        {
            Mensaje,
            Error,
            Advertencia,
            ProcesoIniciado,
            MetodoCompletado
        }
    }
}
