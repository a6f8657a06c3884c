// Stand-in for the CKREPII and CKREP3 communicator libraries (built with REP3) and the engine of CKREP1.exe (built with REP1): talks to the clock stand-in (stubs/BrarerixClock) in Brarerix packets.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using Brarerix.Comunicador373;

#if REP3
namespace CKREP3
#elif REP1
namespace CKREP1
#else
namespace CKREPII
#endif
{
    public class ComunicadorParams
    {
        public string NumeroSerie, CaminhoColeta, CaminhoArquivo, NomeArquivoColeta, EnderecoIP, PortaComunicacao, DataHora, SenhaDados, TimeOut, CaminhoWeb, DadoExtra;
        public bool ModoUSB, EjetarPenDrive, ModoIncremental, ModoOculto, ModoWeb;
#if REP3
        public string CPF, NSR, DataIntervalo;
#else
        public bool ValidaPIS;
#endif
    }

    /// <summary>Each call returns 0 on success, 1 on failure (the reason goes to standard error).</summary>
    public class Comunicador
    {
        public static Comunicador Instance { get; } = new Comunicador();
        ComunicadorParams p;
        Conexao conexao;

        public int Inicializar(ComunicadorParams parametros)
        {
            p = parametros;
            return p.NumeroSerie != null && p.NumeroSerie.Length == 17 ? 0 : 1;
        }

        public int Finalizar()
        {
            conexao?.Dispose();
            conexao = null;
            return 0;
        }

        Conexao Con => conexao ?? (conexao = new Conexao(p.EnderecoIP, string.IsNullOrEmpty(p.PortaComunicacao) ? 0 : int.Parse(p.PortaComunicacao), p.NumeroSerie, p.SenhaDados));

        int Executar(Action acao)
        {
            try { acao(); return 0; }
            catch (Exception ex) { Console.Error.WriteLine("Equipamento {0}: {1}", p.NumeroSerie, ex.Message); return 1; }
        }

        string Arquivo(string padrao) => Path.Combine(p.CaminhoArquivo ?? "", string.IsNullOrEmpty(p.NomeArquivoColeta) ? padrao : p.NomeArquivoColeta);

        void Enviar(Cmd cmd, byte[] dados)
        {
            if (p.ModoUSB) { PenDrive.Enfileirar(p.NumeroSerie, cmd, dados); Ejetar(); }
            else Con.Pedir(cmd, dados);
        }

        /// <summary>/e: after a pen-drive command the pen drive is ejected. Its folder (BRARERIX_PENDRIVE) becomes &lt;folder&gt;.ejetado,
        /// gone for the next pen-drive command until the pen drive is plugged again (BrarerixClock pendrive).</summary>
        void Ejetar()
        {
            if (!p.EjetarPenDrive) return;
            string pasta = Environment.GetEnvironmentVariable("BRARERIX_PENDRIVE").TrimEnd('/', '\\');
            Directory.Move(pasta, pasta + ".ejetado");
        }

        /// <summary>Web mode writes the result to &lt;CaminhoWeb&gt;\&lt;serial&gt;.txt; otherwise a window shows it for TimeOut seconds ("i": until closed), unless hidden.</summary>
        void Mostrar(string texto)
        {
            if (p.ModoWeb) File.WriteAllText(Path.Combine(p.CaminhoWeb, p.NumeroSerie + ".txt"), texto);
            else if (!p.ModoOculto) Aviso.Mostrar("Equipamento " + p.NumeroSerie, texto, p.TimeOut == "i" ? 0 : int.Parse(p.TimeOut));
        }

#if REP3
        public int AtualizarEquipamento(bool leitores) => Atualizar(leitores ? Cmd.Firmware : Cmd.EnviarFuncionarios);
#else
        /// <summary>modo 1 updates the readers' firmware; 0 and 3 (373 models) send the employees.</summary>
        public int AtualizarEquipamento(int modo) => Atualizar(modo == 1 ? Cmd.Firmware : Cmd.EnviarFuncionarios);
#endif

        int Atualizar(Cmd cmd) => Executar(() =>
        {
            byte[] dados = File.ReadAllBytes(Arquivo(""));
#if !REP3
            string invalido = cmd == Cmd.Firmware || !p.ValidaPIS ? null : Conexao.Linhas(Encoding.UTF8.GetString(dados)).Select(l => l.Split(';')[0]).FirstOrDefault(pis => !PisValido(pis));
            if (invalido != null) throw new InvalidDataException("PIS inválido: " + invalido);
#endif
            Enviar(cmd, dados);
            Mostrar(p.ModoUSB ? "Atualização gravada no pen drive." : "Equipamento atualizado.");
        });

        static bool PisValido(string pis)
        {
            if (pis.Length != 11 || !pis.All(char.IsDigit)) return false;
            int soma = 0;
            for (int i = 0; i < 10; i++) soma += (pis[i] - '0') * ("3298765432"[i] - '0');
            int dv = 11 - soma % 11;
            return pis[10] - '0' == (dv >= 10 ? 0 : dv);
        }

        public int Coletar() => Executar(() => Gravar(Con.Registros(Inicio())));

        public int ColetarUSB() => Executar(() => { Gravar(PenDrive.Ler(p.NumeroSerie, ".afd")); Ejetar(); });

        string ArquivoColeta => Path.Combine(p.CaminhoColeta ?? "", string.IsNullOrEmpty(p.NomeArquivoColeta) ? p.NumeroSerie + ".txt" : p.NomeArquivoColeta);

        /// <summary>First NSR to collect: after the last one in the collection file in incremental mode (/ad); REP3 may name it (/nsr).</summary>
        long Inicio()
        {
#if REP3
            if (!string.IsNullOrEmpty(p.NSR)) return long.Parse(p.NSR);
#endif
            return p.ModoIncremental && File.Exists(ArquivoColeta) ? File.ReadAllLines(ArquivoColeta).Select(Conexao.Nsr).DefaultIfEmpty(0).Max() + 1 : 1;
        }

        void Gravar(IEnumerable<string> registros)
        {
            long inicio = Inicio();
            var novos = registros.Where(r => Conexao.Nsr(r) >= inicio).ToList();
#if REP3
            if (!string.IsNullOrEmpty(p.DataIntervalo))   // dd/MM/yyyy-dd/MM/yyyy
            {
                DateTime[] d = p.DataIntervalo.Split('-').Select(s => DateTime.ParseExact(s, "dd/MM/yyyy", CultureInfo.InvariantCulture)).ToArray();
                novos = novos.Where(r => { var t = DateTime.ParseExact(r.Substring(10, 8), "ddMMyyyy", CultureInfo.InvariantCulture); return t >= d[0] && t <= d[1]; }).ToList();
            }
#endif
            if (p.ModoIncremental) File.AppendAllLines(ArquivoColeta, novos);
            else File.WriteAllLines(ArquivoColeta, novos);
            Mostrar(string.Format("{0} registros coletados em {1}.", novos.Count, ArquivoColeta));
        }

        /// <summary>Sets the clock to /dh (dd/MM/yyyy HH:mm:ss) or to this computer's time.</summary>
        public int AjustarDataHoraREP() => Executar(() =>
        {
            DateTime data = string.IsNullOrEmpty(p.DataHora) ? DateTime.Now : DateTime.ParseExact(p.DataHora, "dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture);
            Con.Pedir(Cmd.AjustarHora, data.ToString(Conexao.FormatoHora));
            Mostrar("Data e hora ajustadas: " + data.ToString("dd/MM/yyyy HH:mm:ss"));
        });

        public int ObterDataHoraREP() => Executar(() => Mostrar("Data e hora do equipamento: " + Con.LerHora().ToString("dd/MM/yyyy HH:mm:ss")));

#if REP3
        public int ObterAutonomiaBobina() => Executar(() => Mostrar("Autonomia da bobina: " + Con.Pedir(Cmd.Bobina, "") + " tíquetes"));

        /// <summary>DadoExtra "b" backs the templates up to the file, "r" restores them from it; otherwise they are shown.</summary>
        public int GerenciamentoBiometrico() => Executar(() =>
        {
            if (p.DadoExtra == "b") File.WriteAllText(Arquivo(p.NumeroSerie + ".bio"), Con.Pedir(Cmd.LerDigitais, ""));
            else if (p.DadoExtra == "r") Con.Pedir(Cmd.GravarDigitais, File.ReadAllBytes(Arquivo(p.NumeroSerie + ".bio")));
            else Mostrar("Digitais no equipamento:\r\n" + string.Join("\r\n", Conexao.Linhas(Con.Pedir(Cmd.LerDigitais, "")).Select(d => d.Split(';')[0])));
        });

        public int GerarListaUsuarios() => Executar(() =>
        {
            string[] usuarios = Conexao.Linhas(Con.Pedir(Cmd.LerFuncionarios, ""));
            File.WriteAllLines(Arquivo(p.NumeroSerie + ".usu"), usuarios);
            Mostrar(string.Format("{0} usuários em {1}.", usuarios.Length, Arquivo(p.NumeroSerie + ".usu")));
        });
#else
        /// <summary>Writes the clock's employees (lines "PIS;Name") to the sync script file.</summary>
        public int GerarScriptSincronizacao() => Executar(() =>
        {
            string[] funcionarios = p.ModoUSB ? PenDrive.Ler(p.NumeroSerie, ".fun") : Conexao.Linhas(Con.Pedir(Cmd.LerFuncionarios, ""));
            File.WriteAllLines(Arquivo(p.NumeroSerie + ".sin"), funcionarios);
            if (p.ModoUSB) Ejetar();
            Mostrar(string.Format("{0} funcionários em {1}.", funcionarios.Length, Arquivo(p.NumeroSerie + ".sin")));
        });

        /// <summary>Replaces the clock's employees with those of the sync script file.</summary>
        public int SincronizarBaseDados() => Executar(() =>
        {
            Enviar(Cmd.SubstituirFuncionarios, File.ReadAllBytes(Arquivo(p.NumeroSerie + ".sin")));
            Mostrar("Base sincronizada.");
        });
#endif
    }
}
