// Stand-in for CKREP1.exe: runs one command on a REP clock, "<command> /NR<serial> [/net /ip<ip[:port]> /s<password> /to<s> /e /web[<dir>] path file]"; exit 0, 16002 failure, 16006 bad arguments.
using System;
using System.IO;
using System.Reflection;
using System.Runtime.CompilerServices;

namespace CKREP1
{
    static class Program
    {
        [STAThread]
        static int Main(string[] args)
        {
            // 001 starts "<folder>\CKREP1.exe": Mono then takes the folder above as the base, so the libraries are looked up beside this exe.
            AppDomain.CurrentDomain.AssemblyResolve += (s, e) => Assembly.LoadFrom(Path.Combine(Path.GetDirectoryName(typeof(Program).Assembly.Location.Replace('\\', '/')), new AssemblyName(e.Name).Name + ".dll"));
            return Executar(args);
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        static int Executar(string[] args)
        {
            var p = new ComunicadorParams { NumeroSerie = "", CaminhoArquivo = "", CaminhoColeta = "", NomeArquivoColeta = "", EnderecoIP = "", SenhaDados = "", TimeOut = "10", ModoUSB = true };
            for (int i = 1; i < args.Length; i++)
            {
                string a = args[i].Trim(), l = a.ToLower();
                if (l == "/net") p.ModoUSB = false;
                else if (l.StartsWith("/nr")) p.NumeroSerie = a.Substring(3);
                else if (l.StartsWith("/ip")) { string[] s = a.Substring(3).Split(':'); p.EnderecoIP = s[0]; p.PortaComunicacao = s.Length > 1 ? s[1] : ""; }
                else if (l.StartsWith("/to")) p.TimeOut = a.Substring(3);
                else if (l.StartsWith("/s")) p.SenhaDados = a.Substring(2);
                else if (l.StartsWith("/e")) p.EjetarPenDrive = true;
                else if (l.StartsWith("/web")) { p.ModoOculto = true; p.CaminhoWeb = a.Substring(4); p.ModoWeb = p.CaminhoWeb.Length > 0; }
                else if (a.Contains("\\") || a.Contains(":")) p.CaminhoArquivo = p.CaminhoColeta = a;
                else p.NomeArquivoColeta = a;
            }
            Comunicador c = Comunicador.Instance;
            if (args.Length == 0 || c.Inicializar(p) != 0) return 16006;
            try
            {
                switch (args[0].ToLower())
                {
                    case "/a": return Saida(c.AtualizarEquipamento(0));
                    case "/c": return Saida(p.ModoUSB ? c.ColetarUSB() : c.Coletar());
                    case "/co": p.ModoOculto = true; return Saida(c.Coletar());
                    case "/er": return Saida(c.AjustarDataHoraREP());
                    case "/rr": return Saida(c.ObterDataHoraREP());
                    default: return 16006;
                }
            }
            finally
            {
                c.Finalizar();
            }
        }

        static int Saida(int r) => r == 0 ? 0 : 16002;
    }
}
