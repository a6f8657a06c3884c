// Stand-in for the fingerprint terminal maker's hardware SDK (COM interop Interop.NkHwSdk.dll, namespace NkHwSdk): discovery
// of the network terminals and their server set-up. Each terminal is a folder $NEOKOROS_SDK_DIR/terminais/<ip>/ (default
// folder "neokoros-sdk" beside this dll) holding terminal.ini ("serial=<serial number>", and "servidor=<host>" once
// AutoConfigureServer ran); discovery finds the terminals whose folders exist.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;

namespace NkHwSdk
{
    /// <summary>The folder that holds the devices' state.</summary>
    static class Estado
    {
        internal static string Pasta =>
            Environment.GetEnvironmentVariable("NEOKOROS_SDK_DIR") is string p && p != ""
                ? p : Path.Combine(Path.GetDirectoryName(typeof(Estado).Assembly.Location), "neokoros-sdk");
    }

    /// <summary>One terminal found by discovery.</summary>
    public class NeokorosFPTerminal
    {
        readonly string arquivo;

        internal NeokorosFPTerminal(string pasta, string serial)
        {
            arquivo = Path.Combine(pasta, "terminal.ini");
            IPAddress = Path.GetFileName(pasta);
            SerialNumber = serial;
        }

        public bool Active { get; set; }
        public string IPAddress { get; }
        public string SerialNumber { get; }

        /// <summary>Points the terminal at the capture server of this machine (kept in its terminal.ini).</summary>
        public void AutoConfigureServer()
        {
            if (!Active) throw new COMException("Terminal " + IPAddress + " is not active");
            var linhas = File.ReadAllLines(arquivo).Where(l => !l.StartsWith("servidor=")).ToList();
            linhas.Add("servidor=" + System.Net.Dns.GetHostName());
            File.WriteAllLines(arquivo, linhas);
        }
    }

    public class NeokorosFPMultiTerminal
    {
        readonly List<NeokorosFPTerminal> terminais = new List<NeokorosFPTerminal>();

        /// <summary>When set, a terminal whose terminal.ini has no serial is skipped; otherwise discovery fails on it.</summary>
        public bool ContinueOnError { get; set; }

        public int Count => terminais.Count;

        public NeokorosFPTerminal Terminal(int index) => terminais[index];

        public void DiscoverAll()
        {
            terminais.Clear();
            var pasta = Path.Combine(Estado.Pasta, "terminais");
            if (!Directory.Exists(pasta)) return;
            foreach (var dir in Directory.GetDirectories(pasta).OrderBy(d => d, StringComparer.Ordinal))
            {
                var ini = Path.Combine(dir, "terminal.ini");
                var serial = File.Exists(ini)
                    ? File.ReadAllLines(ini).Where(l => l.StartsWith("serial=")).Select(l => l.Substring(7).Trim()).FirstOrDefault()
                    : null;
                if (string.IsNullOrEmpty(serial))
                {
                    if (ContinueOnError) continue;
                    throw new COMException("Terminal " + Path.GetFileName(dir) + " did not answer");
                }
                terminais.Add(new NeokorosFPTerminal(dir, serial));
            }
        }

        public void DeactivateAll()
        {
            foreach (var t in terminais) t.Active = false;
        }

        public void Clear() => terminais.Clear();
    }
}
