/*
 * Runs the installer executable under Mono in a sandbox and checks its effects. The checks cover
 * DLLs copied into a system folder under WINDIR, regsvr32 calls logged by the regsvr32 found first
 * on PATH, and a shell script started from the application folder. The constructor writes each DLL
 * with known content and an executable script that drops a marker file. RodarInstalador finds the
 * stubs folder by walking up from the build output. Each test then reads calls.log and the marker.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Threading;
using Xunit;

namespace Galnelia.Comunicacao.Instalador.Tests
{
    // Runs the installer exe under Mono as its installer would, from a folder holding the DLLs, with
    // WINDIR pointed at a folder of the test's own and stubs/regsvr32 first on PATH.
    public class InstaladorTests : IDisposable
    {
        /// <summary>
        /// The expected calls follow this order, and the error test relies on EasyInner coming
        /// before Inner.
        /// </summary>
        static readonly string[] Dlls = { "EasyInner.dll", "Inner.dll", "InnerTCP.dll", "InnerTCP2.dll", "InnerTCPLib.dll" };
        readonly string raiz = Path.Combine(Path.GetTempPath(), "instalador-" + Guid.NewGuid().ToString("N"));
        string Pasta(string nome) => Path.Combine(raiz, nome);

        public InstaladorTests()
        {
            Directory.CreateDirectory(Pasta("app"));
            foreach (var dll in Dlls) File.WriteAllText(Path.Combine(Pasta("app"), dll), "conteudo de " + dll);
            var bat = Path.Combine(Pasta("app"), "RegistraDLLsTopData.bat");
            // Written as a shell script so that it runs here; the marker file it writes is the
            // only sign that the installer started it.
            File.WriteAllText(bat, "#!/bin/sh\necho ok > \"" + Path.Combine(raiz, "bat-executado.txt") + "\"\n");
            // Without the execute bit the script could not be started.
            Process.Start("chmod", "+x \"" + bat + "\"").WaitForExit();
        }

        public void Dispose() => Directory.Delete(raiz, true);

        void RodarInstalador()
        {
            // Walks up from the build output to the folder that holds stubs/regsvr32; if none is
            // found, Parent eventually returns null and the loop throws.
            var dir = new DirectoryInfo(AppContext.BaseDirectory);
            while (!File.Exists(Path.Combine(dir.FullName, "stubs", "regsvr32", "regsvr32"))) dir = dir.Parent;
            var psi = new ProcessStartInfo("mono", "\"" + typeof(Program).Assembly.Location + "\"")
            {
                UseShellExecute = false,
                WorkingDirectory = Pasta("app"),
            };
            // Lets Mono resolve Windows-style paths, with backslashes and any case, against the
            // Unix file system.
            psi.EnvironmentVariables["MONO_IOMAP"] = "all";
            psi.EnvironmentVariables["WINDIR"] = Pasta("windows");
            psi.EnvironmentVariables["REGSVR32_DIR"] = Pasta("regsvr32");
            // Puts the stubs folder first on PATH so its regsvr32 is found before any other; the
            // colon is the Unix PATH separator.
            psi.EnvironmentVariables["PATH"] = Path.Combine(dir.FullName, "stubs", "regsvr32") + ":" + Environment.GetEnvironmentVariable("PATH");
            // Fails the test if the installer has not exited within 60 s.
            using (var p = Process.Start(psi))
                Assert.True(p.WaitForExit(60000));
        }

        string[] Chamadas() => File.ReadAllLines(Path.Combine(Pasta("regsvr32"), "calls.log"));

        [Theory]
        [InlineData("SysWOW64", "SysWOW64")]
        [InlineData(null, "system32")]
        public void CopiaERegistraAsDllsNaPastaDoSistemaEIniciaOBat(string existente, string destino)
        {
            // When SysWOW64 is absent only system32 exists, so the two theory rows check both
            // folder choices.
            if (existente != null) Directory.CreateDirectory(Path.Combine(Pasta("windows"), existente));
            Directory.CreateDirectory(Path.Combine(Pasta("windows"), "system32"));

            RodarInstalador();

            var sistema = Path.Combine(Pasta("windows"), destino);
            var esperadas = new System.Collections.Generic.List<string>();
            foreach (var dll in Dlls)
            {
                Assert.Equal("conteudo de " + dll, File.ReadAllText(Path.Combine(sistema, dll)));
                // Unregistered before the copy lands, registered after it.
                esperadas.Add("/u /s " + Pasta("windows") + "\\" + destino + "\\" + dll + " [absent]");
                esperadas.Add("/s " + Pasta("windows") + "\\" + destino + "\\" + dll + " [present]");
            }
            Assert.Equal(esperadas.ToArray(), Chamadas());
            Assert.False(File.Exists(Path.Combine(Pasta("app"), "Log-Erros.txt")));
            // The script is started without waiting for it, so the marker is polled for up to 10
            // s.
            for (int i = 0; i < 100 && !File.Exists(Path.Combine(raiz, "bat-executado.txt")); i++) Thread.Sleep(100);
            Assert.True(File.Exists(Path.Combine(raiz, "bat-executado.txt")));
        }

        [Fact]
        public void PrimeiroErroParaTudoEFicaNoLogErros()
        {
            Directory.CreateDirectory(Path.Combine(Pasta("windows"), "SysWOW64"));
            // Removing Inner.dll makes its copy fail after its unregistration has already been
            // logged.
            File.Delete(Path.Combine(Pasta("app"), "Inner.dll"));

            RodarInstalador();

            // EasyInner went through; Inner was unregistered, its copy failed and nothing after it ran.
            Assert.Equal(3, Chamadas().Length);
            // Calls one and two belong to EasyInner, and the third is the unregistration of Inner.
            Assert.EndsWith("SysWOW64\\Inner.dll [absent]", Chamadas()[2]);
            Assert.True(File.Exists(Path.Combine(Pasta("windows"), "SysWOW64", "EasyInner.dll")));
            Assert.False(File.Exists(Path.Combine(Pasta("windows"), "SysWOW64", "InnerTCP.dll")));
            var log = File.ReadAllText(Path.Combine(Pasta("app"), "Log-Erros.txt"));
            Assert.Contains("Inner.dll", log);
            Assert.Contains("File.Copy", log);
            // Gives a script that might start late time to write the marker before its absence is
            // checked.
            Thread.Sleep(500);
            Assert.False(File.Exists(Path.Combine(raiz, "bat-executado.txt")));
        }
    }
}
