/*
 * Installs a fixed list of DLLs. For each name it silently unregisters the copy in the Windows
 * system folder, overwrites it with the file from the current directory and registers it again
 * with regsvr32. It then launches a batch file from that same directory. Source files and the
 * error log are both resolved against the process's current directory, not the executable's
 * location.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Text;

namespace Galnelia.Comunicacao.Instalador
{
    public class Log
    {
        public static void GravarLogErros(Exception ex)
        {
            var log = new StringBuilder();
            // A line of 30 dashes separates entries when the log file is appended to repeatedly.
            log.Append('-', 30);
            log.AppendLine();
            log.AppendLine(DateTime.Now.ToString());
            log.AppendLine(ex.Message);
            // A blank line stands in for a missing inner exception, so every entry has the same
            // number of lines.
            if(ex.InnerException == null)
            {
                log.AppendLine("");
            }
            else
            {
                log.AppendLine(ex.InnerException.ToString());
            }
            log.AppendLine(ex.Source);
            log.AppendLine(ex.StackTrace);

            // Failures while writing the log are swallowed, so the caller's catch block cannot
            // itself throw.
            try
            {
                using (StreamWriter streamWriter = new StreamWriter(Environment.CurrentDirectory + "\\Log-Erros.txt", true))
                {
                    streamWriter.WriteLine(log);
                }
            }
            catch { }
        }
    }

    public class Program
    {
        private static string _caminhoAplicacao
        {
            get
            {
                return Environment.CurrentDirectory + "\\";
            }
        }
        static void Main(string[] args)
        {
            CopiarERegistrarDlls();
        }

        private static void CopiarERegistrarDlls()
        {
            var diretorioSys = Environment.GetEnvironmentVariable("WINDIR") + "\\";
            // SysWOW64 exists only on 64-bit Windows, where it is the folder for 32-bit system
            // DLLs.
            if (Directory.Exists(diretorioSys + "SysWOW64\\"))
                diretorioSys += "SysWOW64\\";
            else
                diretorioSys += "system32\\";

            //copiar dlls topdata
            CopiarERegistrarDllsTopdata(diretorioSys);
        }

        private static void CopiarERegistrarDllsTopdata(string diretorioSys)
        {
            List<string> dllsTopdata = BuscarDllsTopData();

            // The first exception skips the remaining DLLs and the batch file. DLLs already
            // handled stay copied and registered.
            try
            {
                foreach (string dll in dllsTopdata)
                {
                    // WaitForExit makes the unregister finish before File.Copy overwrites the DLL.
                    Process.Start("regsvr32", "/u /s \"" + diretorioSys + dll + "\"").WaitForExit();
                    File.Copy(_caminhoAplicacao + dll, diretorioSys + dll, true);
                    Process.Start("regsvr32", "/s \"" + diretorioSys + dll + "\"").WaitForExit();
                }

                using (Process p = new Process())
                {
                    // The batch file is started but not awaited, so Main can return while it is
                    // still running.
                    p.StartInfo = new ProcessStartInfo(_caminhoAplicacao + "RegistraDLLsTopData.bat");
                    p.Start();
                }
            }
            catch (Exception ex)
            {
                Log.GravarLogErros(ex);
            }
        }

        private static List<string> BuscarDllsTopData()
        {
            return new List<String>
            {
               "EasyInner.dll",
               "Inner.dll",
               "InnerTCP.dll",
               "InnerTCP2.dll",
               "InnerTCPLib.dll"
            };
        }
    }
}
