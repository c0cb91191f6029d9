using System;
using System.IO;

namespace SynoNor.Comun.Utilidades
{
    /// <summary>
    /// Bitácora en archivo de texto: una línea por mensaje (fecha y hora, tabulador, mensaje) en el archivo
    /// del día, Log_yyyy-MM-dd.txt, dentro de la carpeta dada, relativa a la carpeta del programa.
    /// </summary>
    public class Logs
    {
        public void GuardaLog(string carpeta, string mensaje)
        {
            try
            {
                string ruta = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, carpeta);
                Directory.CreateDirectory(ruta);
                File.AppendAllText(Path.Combine(ruta, string.Format("Log_{0:yyyy-MM-dd}.txt", DateTime.Now)),
                                   string.Format("{0:dd/MM/yyyy HH:mm:ss}\t{1}{2}", DateTime.Now, mensaje, Environment.NewLine));
            }
            catch (Exception)
            {
                // Como la bitácora de IOTimbre, una falla al escribirla no detiene el proceso.
            }
        }
    }
}

// Espacios de nombres que los archivos importan sin usar ningún tipo de ellos: Comprobante32 es el de
// 002 (alias en el proyecto) y nada de los impresos V33 se usa aquí.
namespace SynoNor.Comun.Entidades.DeSistema.Version32 { }
namespace SynoNor.Cfdi.Impresos.V33 { }
