// Stand-in for the SQL Server host: listens on 127.0.0.1 for TDS clients (System.Data.SqlClient) and keeps each database in a SQLite file.
using System;
using System.Configuration;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text.RegularExpressions;
using System.Threading;

namespace SqlServerStandIn
{
    static class Program
    {
        // SqlServer.exe [--port N] [--data FOLDER] [--schema FOLDER]: folders given here are taken from the current folder;
        // the defaults come from SqlServer.exe.config, their folders taken from the exe's.
        static int Main(string[] args)
        {
            var exeDir = AppDomain.CurrentDomain.BaseDirectory;
            string Setting(string name, bool folder)
            {
                int i = Array.IndexOf(args, "--" + name);
                if (i >= 0 && i + 1 < args.Length) return folder && args[i + 1] != "" ? Path.GetFullPath(args[i + 1]) : args[i + 1];
                var s = ConfigurationManager.AppSettings[name] ?? "";
                return folder && s != "" ? Path.GetFullPath(Path.Combine(exeDir, s)) : s;
            }
            int port = int.Parse(Setting("port", false) is string p && p != "" ? p : "1433");
            Catalog.Folder = Setting("data", true);
            if (Catalog.Folder == "") Catalog.Folder = Path.Combine(exeDir, "data");
            Directory.CreateDirectory(Catalog.Folder);
            var schema = Setting("schema", true);
            if (schema != "") LoadSchemas(schema);

            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" + ((IPEndPoint)listener.LocalEndpoint).Port + ", databases in " + Catalog.Folder);
            while (true)
            {
                var client = listener.AcceptTcpClient();
                client.NoDelay = true;
                new Thread(new TdsConnection(client).Run) { IsBackground = true }.Start();
            }
        }

        // Each FOLDER/NAME.sql creates database NAME when it is missing, run as a client's script would be (batches split at GO, from master).
        static void LoadSchemas(string folder)
        {
            foreach (var file in Directory.GetFiles(folder, "*.sql").OrderBy(f => f))
            {
                var name = Path.GetFileNameWithoutExtension(file);
                if (Catalog.Find(name) != null) continue;
                using (var s = new Session("master"))
                    foreach (var batch in Regex.Split(File.ReadAllText(file), "^GO", RegexOptions.Multiline | RegexOptions.IgnoreCase))
                        foreach (var r in s.Execute(batch, null).Where(r => r.Error != null))
                            Console.Error.WriteLine(Path.GetFileName(file) + ": " + r.Error.Message);
                Console.WriteLine("created database " + name + " from " + file);
            }
        }
    }
}
