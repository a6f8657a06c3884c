// Stand-in for the Windows service control manager's database: one file per installed service in the folder SERVICE_MANAGER_DIR.
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;

namespace ServiceManager
{
    /// <summary>
    /// NAME.service holds Key=Value lines (Exe, DisplayName, StartMode Auto/Manual/Disabled, FailureActions);
    /// NAME.lock is mono-service's lock file with the running host's process id.
    /// </summary>
    public static class Registro
    {
        public static string Pasta
        {
            get
            {
                var pasta = Environment.GetEnvironmentVariable("SERVICE_MANAGER_DIR");
                if (string.IsNullOrEmpty(pasta)) pasta = Path.Combine(Path.GetTempPath(), "service-manager");
                Directory.CreateDirectory(pasta);
                return pasta;
            }
        }

        static string Arquivo(string nome) => Path.Combine(Pasta, nome + ".service");
        public static string Trava(string nome) => Path.Combine(Pasta, nome + ".lock");

        public static Dictionary<string, string> Ler(string nome)
        {
            if (!File.Exists(Arquivo(nome))) return null;
            return File.ReadAllLines(Arquivo(nome)).Where(l => l.Contains("="))
                .ToDictionary(l => l.Substring(0, l.IndexOf('=')), l => l.Substring(l.IndexOf('=') + 1), StringComparer.OrdinalIgnoreCase);
        }

        public static Dictionary<string, string> LerExistente(string nome) =>
            Ler(nome) ?? throw new InvalidOperationException($"Service {nome} was not found on computer '.'. (1060)");

        public static void Gravar(string nome, Dictionary<string, string> valores) =>
            File.WriteAllLines(Arquivo(nome), valores.Select(kv => kv.Key + "=" + kv.Value));

        public static void Remover(string nome)
        {
            File.Delete(Arquivo(nome));
        }

        /// <summary>The host's process id while mono-service runs it, else null.</summary>
        public static int? Processo(string nome)
        {
            try
            {
                if (!int.TryParse(File.ReadAllText(Trava(nome)).Trim(), out var pid)) return null;
                return Directory.Exists("/proc/" + pid) ? pid : (int?)null;
            }
            catch (IOException) { return null; }
        }

        /// <summary>
        /// Win32_Service.State: Stopped without a host process; Start Pending until the service's OnStart has returned, as
        /// the SCM does; then Running. mono-service sets up its control signals (TERM, USR1, USR2) right after OnStart.
        /// </summary>
        public static string Estado(string nome)
        {
            LerExistente(nome);
            var pid = Processo(nome);
            if (pid == null) return "Stopped";
            const ulong controle = (1UL << 14) | (1UL << 9) | (1UL << 11);   // bit n-1 of SigCgt for signals 15, 10, 12
            try
            {
                var sigCgt = File.ReadLines($"/proc/{pid}/status").First(l => l.StartsWith("SigCgt:")).Substring(7).Trim();
                return (Convert.ToUInt64(sigCgt, 16) & controle) == controle ? "Running" : "Start Pending";
            }
            catch (IOException) { return "Stopped"; }   // the host ended meanwhile
        }

        public static void Iniciar(string nome)
        {
            var servico = LerExistente(nome);
            if (servico["StartMode"] == "Disabled") throw new InvalidOperationException($"Cannot start service {nome} on computer '.'. The service is disabled.");
            if (Processo(nome) != null) throw new InvalidOperationException($"An instance of the service {nome} is already running.");
            var exe = servico["Exe"];
            var psi = new ProcessStartInfo("mono-service", $"-l:\"{Trava(nome)}\" -d:\"{Path.GetDirectoryName(exe)}\" -m:{nome} \"{exe}\"") { UseShellExecute = false };
            using (var p = Process.Start(psi))
            {
                p.WaitForExit();
                if (p.ExitCode != 0) throw new InvalidOperationException($"Cannot start service {nome} on computer '.' (mono-service exit {p.ExitCode}).");
            }
        }

        public static void Parar(string nome)
        {
            LerExistente(nome);
            var pid = Processo(nome) ?? throw new InvalidOperationException($"Cannot stop {nome} service on computer '.'. The service has not been started.");
            using (var p = Process.Start(new ProcessStartInfo("kill", "-TERM " + pid) { UseShellExecute = false })) p.WaitForExit();
        }
    }
}
