// Stand-in for SQL Server, for this machine only (see README): a small TDS server on 127.0.0.1 that the
// programs' own System.Data.SqlClient (Mono's) talks to in their SQL Server mode (t_path.conexion '2').
//   mono SqlServer.exe <port> <data folder> <user> <password> [schema.sql]
// It accepts only the given user and password. Each catalog (Initial Catalog) is a SQLite file <name>.db in the
// data folder; a catalog that is not there yet is made at its first login from the main schema (001's
// Data/SAA.sql, copied beside the exe by the build, or the file given last), with a new installation's rows.
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text.RegularExpressions;
using System.Threading;
using Mono.Data.Sqlite;

namespace SqlServer
{
    sealed class Server
    {
        public readonly string User, Password;
        readonly string folder, schema;
        readonly object creating = new object();

        public Server(string folder, string user, string password, string schema)
        {
            this.folder = Path.GetFullPath(folder);
            User = user;
            Password = password;
            this.schema = schema;
            Directory.CreateDirectory(this.folder);
        }

        /// <summary>The catalog's file (names ignore case, as SQL Server's do), made from the schema when missing.</summary>
        public Catalog Open(string name)
        {
            if (!Regex.IsMatch(name, @"^[\w\- ]+$"))
                throw new SqlError(4060, "Cannot open database \"" + name + "\" requested by the login. The login failed.", 11);
            lock (creating)
            {
                string file = Directory.GetFiles(folder, "*.db").FirstOrDefault(f => string.Equals(Path.GetFileNameWithoutExtension(f), name, StringComparison.OrdinalIgnoreCase));
                if (file == null)
                {
                    file = Path.Combine(folder, name + ".db");
                    string temp = file + ".new";
                    File.Delete(temp);
                    using (var cn = new SqliteConnection("Data Source=" + temp + ";Version=3"))
                    using (var cmd = new SqliteCommand(File.ReadAllText(schema), cn))
                    {
                        cn.Open();
                        cmd.ExecuteNonQuery();
                    }
                    File.Move(temp, file);
                    Console.WriteLine("Catalog {0} created from {1}", name, schema);
                }
                return new Catalog(Path.GetFileNameWithoutExtension(file), file);
            }
        }
    }

    static class Program
    {
        static int Main(string[] args)
        {
            if (args.Length < 4)
            {
                Console.Error.WriteLine("Usage: mono SqlServer.exe <port> <data folder> <user> <password> [schema.sql]");
                return 2;
            }
            string schema = args.Length > 4 ? args[4] : Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SAA.sql");
            var server = new Server(args[1], args[2], args[3], schema);
            var listener = new TcpListener(IPAddress.Loopback, int.Parse(args[0]));
            listener.Start();
            Console.WriteLine("SQL Server stand-in on 127.0.0.1,{0} (catalogs in {1})", args[0], Path.GetFullPath(args[1]));
            int spid = 51;
            while (true)
            {
                TcpClient client = listener.AcceptTcpClient();
                var channel = new TdsChannel(client.GetStream(), (ushort)Interlocked.Increment(ref spid));
                new Thread(() =>
                {
                    using (client)
                    {
                        try
                        {
                            new Session(channel, server).Run();
                        }
                        catch (Exception e) when (e is IOException || e is SocketException || e is ObjectDisposedException)
                        {
                        }
                        catch (Exception e)
                        {
                            Console.Error.WriteLine(e);
                        }
                    }
                }) { IsBackground = true }.Start();
            }
        }
    }
}
