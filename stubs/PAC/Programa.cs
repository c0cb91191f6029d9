// Stand-in for the stamping provider (PAC) and for the SAT's web site, for this machine only (see README):
// one small HTTP server on 127.0.0.1 that answers the SOAP 1.1 operations of the provider's two services
// (ioIntegradorCFDISoap, 002's client; TimbreCFDISoap, 003's client that 004 uses) and serves the SAT's schema
// and XSLT files at their paths under /sitio_internet/, for any host name, so that it also serves as the HTTP
// proxy through which the programs reach www.sat.gob.mx.
//   mono PAC.exe <port> <data folder> <user> <password> [folios]
// HTTP is read here from a loopback TcpListener: Mono's HttpListener bound to 127.0.0.1 refuses a proxied request
// for www.sat.gob.mx ("Invalid host"), and bound to every host name it listens on every interface.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace PAC
{
    static class Programa
    {
        static Servicio servicio;

        /// <summary>The files under sitio_internet beside the exe, by their path in lower case (the SAT's site ignores case).</summary>
        static readonly Dictionary<string, string> archivos = new Dictionary<string, string>();

        static int Main(string[] args)
        {
            if (args.Length < 4)
            {
                Console.Error.WriteLine("Uso: mono PAC.exe <puerto> <carpeta de datos> <usuario> <contraseña> [folios]");
                return 2;
            }
            string sitio = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sitio_internet");
            foreach (string archivo in Directory.GetFiles(sitio, "*", SearchOption.AllDirectories))
                archivos["/" + archivo.Substring(sitio.Length - "sitio_internet".Length).Replace('\\', '/').ToLowerInvariant()] = archivo;

            var timbrador = new Timbrador(args[1], sitio);
            servicio = new Servicio(timbrador, args[2], args[3], args.Length > 4 ? int.Parse(args[4]) : 1000);

            var escucha = new TcpListener(IPAddress.Loopback, int.Parse(args[0]));
            escucha.Start();
            Console.WriteLine("PAC de pruebas en http://127.0.0.1:{0}/ (datos en {1}, certificado {2})", args[0], Path.GetFullPath(args[1]), timbrador.NoCertificado);
            while (true)
            {
                TcpClient cliente = escucha.AcceptTcpClient();
                new Thread(() => Atender(cliente)) { IsBackground = true }.Start();
            }
        }

        /// <summary>One request a connection: GET of a SAT file, or POST of a SOAP message; the answer closes the connection.</summary>
        static void Atender(TcpClient cliente)
        {
            using (cliente)
            using (NetworkStream red = cliente.GetStream())
            {
                try
                {
                    string[] inicio = Linea(red).Split(' ');
                    var encabezados = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                    for (string linea = Linea(red); linea.Length > 0; linea = Linea(red))
                    {
                        int dos = linea.IndexOf(':');
                        if (dos > 0)
                            encabezados[linea.Substring(0, dos).Trim()] = linea.Substring(dos + 1).Trim();
                    }
                    // A proxied request names the whole address; the path is what counts.
                    string ruta = inicio[1];
                    if (ruta.StartsWith("http://", StringComparison.OrdinalIgnoreCase))
                        ruta = new Uri(ruta).AbsolutePath;
                    ruta = Uri.UnescapeDataString(ruta.Split('?')[0]);

                    string valor;
                    if (encabezados.TryGetValue("Expect", out valor) && valor.Equals("100-continue", StringComparison.OrdinalIgnoreCase))
                        Escribir(red, "HTTP/1.1 100 Continue\r\n\r\n");
                    byte[] cuerpo = Cuerpo(red, encabezados);

                    string archivo;
                    if (inicio[0] == "POST")
                    {
                        string respuesta;
                        bool bien = servicio.Atender(cuerpo, !ruta.EndsWith("/TimbreCFDI.asmx", StringComparison.OrdinalIgnoreCase), out respuesta);
                        Responder(red, bien ? "200 OK" : "500 Internal Server Error", "text/xml; charset=utf-8", Encoding.UTF8.GetBytes(respuesta));
                    }
                    else if (inicio[0] == "GET" && archivos.TryGetValue(ruta.ToLowerInvariant(), out archivo))
                        Responder(red, "200 OK", "text/xml", File.ReadAllBytes(archivo));
                    else
                        Responder(red, "404 Not Found", "text/plain", Encoding.UTF8.GetBytes("No existe: " + ruta));
                }
                catch (Exception ex)
                {
                    Console.Error.WriteLine(ex.Message);
                }
            }
        }

        static string Linea(Stream red)
        {
            var bytes = new List<byte>();
            for (int b = red.ReadByte(); b != '\n'; b = red.ReadByte())
            {
                if (b < 0)
                    throw new IOException("Conexión cerrada a media petición.");
                if (b != '\r')
                    bytes.Add((byte)b);
            }
            return Encoding.UTF8.GetString(bytes.ToArray());
        }

        /// <summary>The body, of Content-Length bytes (as every client here sends it).</summary>
        static byte[] Cuerpo(Stream red, Dictionary<string, string> encabezados)
        {
            var cuerpo = new MemoryStream();
            string valor;
            if (encabezados.TryGetValue("Content-Length", out valor))
                Leer(red, cuerpo, int.Parse(valor));
            return cuerpo.ToArray();
        }

        static void Leer(Stream red, Stream destino, int cuantos)
        {
            var bufer = new byte[8192];
            while (cuantos > 0)
            {
                int leidos = red.Read(bufer, 0, Math.Min(bufer.Length, cuantos));
                if (leidos <= 0)
                    throw new IOException("Conexión cerrada a media petición.");
                destino.Write(bufer, 0, leidos);
                cuantos -= leidos;
            }
        }

        static void Responder(Stream red, string estado, string tipo, byte[] cuerpo)
        {
            Escribir(red, string.Format("HTTP/1.1 {0}\r\nContent-Type: {1}\r\nContent-Length: {2}\r\nConnection: close\r\n\r\n", estado, tipo, cuerpo.Length));
            red.Write(cuerpo, 0, cuerpo.Length);
        }

        static void Escribir(Stream red, string texto)
        {
            byte[] bytes = Encoding.ASCII.GetBytes(texto);
            red.Write(bytes, 0, bytes.Length);
        }
    }
}
