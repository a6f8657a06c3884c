// Stand-in for installutil.exe (copied to the Windows folder's Microsoft.NET\Framework\v4.0.30319\installutil.exe) and, with "sc" first, for sc.exe.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Configuration.Install;
using System.IO;
using System.Linq;
using System.Reflection;

namespace ServiceManager
{
    public static class Program
    {
        public static int Main(string[] args)
        {
            try
            {
                return args.Length > 0 && args[0] == "sc" ? Sc(args.Skip(1).ToArray()) : InstallUtil(args);
            }
            catch (Exception ex)
            {
                Console.Error.WriteLine(ex.GetBaseException().Message);
                return 1;
            }
        }

        /// <summary>
        /// installutil [/u] [/LogFile=F] [/name=value …] EXE: runs the exe's [RunInstaller(true)] installers' BeforeInstall
        /// (BeforeUninstall) with those parameters, as installutil does, then adds (removes) each ServiceInstaller's service.
        /// </summary>
        static int InstallUtil(string[] args)
        {
            var desinstalar = args.Any(a => a.Equals("/u", StringComparison.OrdinalIgnoreCase) || a.Equals("/uninstall", StringComparison.OrdinalIgnoreCase));
            bool Opcao(string a) => System.Text.RegularExpressions.Regex.IsMatch(a, "^[/-][A-Za-z]+(=.*)?$");   // /name=value; an exe path may start with / too
            var exe = Path.GetFullPath(args.Last(a => !Opcao(a)).Replace('\\', Path.DirectorySeparatorChar));
            var parametros = args.Where(a => Opcao(a) && !a.Equals("/u", StringComparison.OrdinalIgnoreCase)).ToArray();
            var contexto = new InstallContext(null, parametros);
            foreach (var a in parametros.Where(x => x.Contains("=")))   // Mono's InstallContext leaves them out
                contexto.Parameters[a.Substring(1, a.IndexOf('=') - 1).ToLowerInvariant()] = a.Substring(a.IndexOf('=') + 1).Trim('"');
            var log = new List<string>();
            var falhou = false;
            foreach (var tipo in Assembly.LoadFrom(exe).GetTypes().Where(t => t.GetCustomAttribute<RunInstallerAttribute>()?.RunInstaller == true))
            {
                var instalador = (Installer)Activator.CreateInstance(tipo);
                instalador.Context = contexto;
                var evento = desinstalar ? "OnBeforeUninstall" : "OnBeforeInstall";
                typeof(Installer).GetMethod(evento, BindingFlags.Instance | BindingFlags.NonPublic).Invoke(instalador, new object[] { new Hashtable() });
                foreach (var servico in Todos(instalador).Where(i => i.GetType().FullName == "System.ServiceProcess.ServiceInstaller"))
                {
                    var nome = (string)servico.GetType().GetProperty("ServiceName").GetValue(servico);
                    if (desinstalar)
                    {
                        // A missing or already existing service is logged and skipped, and the
                        // remaining services are still handled, with exit code 1. installutil
                        // itself rolls back the whole run on such a failure.
                        if (Registro.Ler(nome) == null) { log.Add($"Service {nome} is not installed."); falhou = true; continue; }
                        if (Registro.Processo(nome) != null) Registro.Parar(nome);
                        Registro.Remover(nome);
                        log.Add($"Service {nome} is being removed from the system... removed.");
                    }
                    else
                    {
                        if (Registro.Ler(nome) != null) { log.Add($"Service {nome} already exists."); falhou = true; continue; }
                        var modo = Convert.ToString(servico.GetType().GetProperty("StartType").GetValue(servico));
                        Registro.Gravar(nome, new Dictionary<string, string>
                        {
                            ["Exe"] = exe,
                            ["DisplayName"] = (string)servico.GetType().GetProperty("DisplayName").GetValue(servico),
                            ["StartMode"] = modo == "Automatic" ? "Auto" : modo,
                        });
                        log.Add($"Installing service {nome}... Service {nome} has been successfully installed.");
                    }
                }
            }
            // The log file is written only when /LogFile is given, while installutil by default
            // writes a log named after the assembly. No InstallState file is written either.
            var arquivoLog = contexto.Parameters["logfile"];
            if (!string.IsNullOrEmpty(arquivoLog)) File.AppendAllLines(arquivoLog.Replace('\\', Path.DirectorySeparatorChar), log);
            log.ForEach(Console.WriteLine);
            return falhou ? 1 : 0;
        }

        static IEnumerable<Installer> Todos(Installer i) => new[] { i }.Concat(i.Installers.Cast<Installer>().SelectMany(Todos));

        /// <summary>sc failure NAME reset= N actions= A: keeps the recovery actions of an installed service.</summary>
        static int Sc(string[] args)
        {
            if (args.Length >= 2 && args[0].Equals("failure", StringComparison.OrdinalIgnoreCase))
            {
                var servico = Registro.Ler(args[1]);
                if (servico == null) { Console.WriteLine("[SC] OpenService FAILED 1060:\n\nThe specified service does not exist as an installed service."); return 1060; }
                // Each option and its value are stored unchecked, where sc parses and checks them.
                // For example, reset= 86400 becomes FailureReset=86400 and actions= restart/60000
                // becomes FailureActions=restart/60000.
                for (var i = 2; i + 1 < args.Length; i += 2)
                    servico["Failure" + char.ToUpperInvariant(args[i][0]) + args[i].Substring(1).TrimEnd('=')] = args[i + 1];
                Registro.Gravar(args[1], servico);
                Console.WriteLine("[SC] ChangeServiceConfig2 SUCCESS");
                return 0;
            }
            Console.WriteLine("[SC] only 'failure' is served by this stand-in");
            return 87;
        }
    }
}
