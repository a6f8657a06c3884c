// Stand-in for the Control iD REP SDK (namespace RepCid, class RepCid) that drives the REP iDX: a clock kept as a JSON file per
// device address in $REPCID_DIR (default ~/.repcid). What one run sends (clock, employer, daylight saving, users, templates) the
// next run reads back; each change goes to the clock's AFD record list with its own NSR, as a REP does.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Newtonsoft.Json;

namespace RepCid
{
    public class RepCid
    {
        public enum ErrosRep { OK = 0, ErroConexao = 1, ErroAutenticacao = 2, ErroNaoConectado = 3, ErroParametro = 4, ErroNaoEncontrado = 5 }

        private Relogio m_relogio;
        private Queue<Relogio.Usuario> m_leituraUsuarios;
        private Queue<string> m_leituraAfd;

        /// <summary>The clock at this address answers on its port (1818 unless changed) to its communication password.</summary>
        public ErrosRep Conectar(string ip, int porta, uint senha)
        {
            if (string.IsNullOrWhiteSpace(ip)) return ErrosRep.ErroParametro;
            var relogio = Relogio.Abrir(ip);
            if (porta != relogio.Porta) return ErrosRep.ErroConexao;
            if (senha != relogio.Senha) return ErrosRep.ErroAutenticacao;
            m_relogio = relogio;
            return ErrosRep.OK;
        }

        public void Desconectar()
        {
            m_relogio = null;
        }

        public ErrosRep GravarDataHora(DateTime dataHora)
        {
            if (m_relogio == null) return ErrosRep.ErroNaoConectado;
            var antes = m_relogio.Agora();
            m_relogio.DiferencaSegundos = (dataHora - DateTime.Now).TotalSeconds;
            m_relogio.Registrar("4", antes.ToString("ddMMyyyyHHmm") + m_relogio.Agora().ToString("ddMMyyyyHHmm"), antes);
            m_relogio.Salvar();
            return ErrosRep.OK;
        }

        /// <summary>Daylight saving from inicio to fim; habilitar false turns it off.</summary>
        public ErrosRep GravarConfigHVerao(bool habilitar, DateTime inicio, DateTime fim)
        {
            if (m_relogio == null) return ErrosRep.ErroNaoConectado;
            if (habilitar && inicio > fim) return ErrosRep.ErroParametro;
            m_relogio.HorarioVerao = habilitar ? new[] { inicio, fim } : null;
            m_relogio.Salvar();
            return ErrosRep.OK;
        }

        /// <summary>Serial number, last NSR written, and whether the printer has paper.</summary>
        public ErrosRep LerInfo(out string numeroSerial, out int ultimoNsr, out bool comPapel)
        {
            numeroSerial = m_relogio?.NumeroSerial;
            ultimoNsr = m_relogio?.Registros.Count ?? 0;
            comPapel = m_relogio?.ComPapel ?? false;
            return m_relogio == null ? ErrosRep.ErroNaoConectado : ErrosRep.OK;
        }

        /// <summary>tipoDocumento 1 CNPJ, 2 CPF.</summary>
        public ErrosRep GravarEmpregador(string documento, int tipoDocumento, string cei, string razaoSocial, string local)
        {
            if (m_relogio == null) return ErrosRep.ErroNaoConectado;
            if ((tipoDocumento != 1 && tipoDocumento != 2) || !Digitos(documento, tipoDocumento == 1 ? 14 : 11) || (cei ?? "").Length > 12
                || string.IsNullOrWhiteSpace(razaoSocial) || razaoSocial.Length > 150 || (local ?? "").Length > 100)
                return ErrosRep.ErroParametro;
            m_relogio.Empregador = new Relogio.DadosEmpregador { Documento = documento, TipoDocumento = tipoDocumento, Cei = cei ?? "", RazaoSocial = razaoSocial, Local = local ?? "" };
            m_relogio.Registrar("2", tipoDocumento + documento.PadLeft(14, '0') + (cei ?? "").PadLeft(12, '0') + razaoSocial.PadRight(150) + (local ?? "").PadRight(100));
            m_relogio.Salvar();
            return ErrosRep.OK;
        }

        public ErrosRep LerEmpregador(out string documento, out int tipoDocumento, out string cei, out string razaoSocial, out string local)
        {
            var empregador = m_relogio?.Empregador;
            documento = empregador?.Documento; tipoDocumento = empregador?.TipoDocumento ?? 0; cei = empregador?.Cei; razaoSocial = empregador?.RazaoSocial; local = empregador?.Local;
            return m_relogio == null ? ErrosRep.ErroNaoConectado : empregador == null ? ErrosRep.ErroNaoEncontrado : ErrosRep.OK;
        }

        /// <summary>Includes the user, or changes the one with this PIS; codigo is the bar code, rfid the proximity card (0 none).</summary>
        public ErrosRep GravarUsuario(string pis, string nome, long codigo, long rfid, string senha)
        {
            if (m_relogio == null) return ErrosRep.ErroNaoConectado;
            if (!Digitos(pis, 11) || string.IsNullOrWhiteSpace(nome) || nome.Length > 52 || codigo < 0 || rfid < 0 || (!string.IsNullOrEmpty(senha) && !senha.All(char.IsDigit)))
                return ErrosRep.ErroParametro;
            var antigo = m_relogio.Usuarios.FirstOrDefault(x => x.Pis == pis);
            if (m_relogio.Usuarios.Any(x => x.Pis != pis && ((codigo != 0 && x.Codigo == codigo) || (rfid != 0 && x.Rfid == rfid))))
                return ErrosRep.ErroParametro;
            m_relogio.Registrar("5", (antigo == null ? "I" : "A") + pis.PadLeft(12, '0') + nome.PadRight(52));
            if (antigo == null)
                m_relogio.Usuarios.Add(antigo = new Relogio.Usuario { Pis = pis, Digitais = new List<string>() });
            antigo.Nome = nome; antigo.Codigo = codigo; antigo.Rfid = rfid; antigo.Senha = senha ?? "";
            m_relogio.Salvar();
            return ErrosRep.OK;
        }

        public ErrosRep RemoverUsuario(string pis)
        {
            if (m_relogio == null) return ErrosRep.ErroNaoConectado;
            var usuario = m_relogio.Usuarios.FirstOrDefault(x => x.Pis == pis);
            if (usuario == null) return ErrosRep.ErroNaoEncontrado;
            m_relogio.Usuarios.Remove(usuario);
            m_relogio.Registrar("5", "E" + pis.PadLeft(12, '0') + usuario.Nome.PadRight(52));
            m_relogio.Salvar();
            return ErrosRep.OK;
        }

        /// <summary>Starts reading the users; LerUsuario gives them one by one.</summary>
        public ErrosRep CarregarUsuarios()
        {
            if (m_relogio == null) return ErrosRep.ErroNaoConectado;
            m_leituraUsuarios = new Queue<Relogio.Usuario>(m_relogio.Usuarios);
            return ErrosRep.OK;
        }

        public bool LerUsuario(out string pis, out string nome, out long codigo, out long rfid, out string senha)
        {
            var usuario = m_leituraUsuarios != null && m_leituraUsuarios.Count > 0 ? m_leituraUsuarios.Dequeue() : null;
            pis = usuario?.Pis; nome = usuario?.Nome; codigo = usuario?.Codigo ?? 0; rfid = usuario?.Rfid ?? 0; senha = usuario?.Senha;
            return usuario != null;
        }

        /// <summary>Templates of the user (base64 text each), replacing those held.</summary>
        public ErrosRep GravarDigitais(string pis, string[] templates)
        {
            var usuario = m_relogio?.Usuarios.FirstOrDefault(x => x.Pis == pis);
            if (m_relogio == null) return ErrosRep.ErroNaoConectado;
            if (usuario == null) return ErrosRep.ErroNaoEncontrado;
            if (templates == null || templates.Length == 0 || templates.Length > 10) return ErrosRep.ErroParametro;
            usuario.Digitais = templates.ToList();
            m_relogio.Salvar();
            return ErrosRep.OK;
        }

        public ErrosRep LerDigitais(string pis, out string[] templates)
        {
            var usuario = m_relogio?.Usuarios.FirstOrDefault(x => x.Pis == pis);
            templates = usuario?.Digitais.ToArray() ?? new string[0];
            return m_relogio == null ? ErrosRep.ErroNaoConectado : usuario == null ? ErrosRep.ErroNaoEncontrado : ErrosRep.OK;
        }

        public ErrosRep RemoverDigitais(string pis)
        {
            var usuario = m_relogio?.Usuarios.FirstOrDefault(x => x.Pis == pis);
            if (m_relogio == null) return ErrosRep.ErroNaoConectado;
            if (usuario == null) return ErrosRep.ErroNaoEncontrado;
            usuario.Digitais.Clear();
            m_relogio.Salvar();
            return ErrosRep.OK;
        }

        /// <summary>Starts reading the AFD from this NSR on; LerAFD gives the lines one by one.</summary>
        public ErrosRep BuscarAFD(int nsrInicial)
        {
            if (m_relogio == null) return ErrosRep.ErroNaoConectado;
            if (nsrInicial < 1) return ErrosRep.ErroParametro;
            m_leituraAfd = new Queue<string>(m_relogio.Registros.Skip(nsrInicial - 1));
            return ErrosRep.OK;
        }

        public bool LerAFD(out string linha)
        {
            linha = m_leituraAfd != null && m_leituraAfd.Count > 0 ? m_leituraAfd.Dequeue() : null;
            return linha != null;
        }

        private static bool Digitos(string texto, int tamanho) => texto != null && texto.Length == tamanho && texto.All(char.IsDigit);
    }

    /// <summary>
    /// The clock itself: its state in the device folder. <see cref="Marcar"/> and <see cref="DefinirPapel"/> are what
    /// happens at the clock (a person punching, the paper roll running out or being replaced).
    /// </summary>
    public class Relogio
    {
        public class DadosEmpregador { public string Documento, Cei, RazaoSocial, Local; public int TipoDocumento; }
        public class Usuario { public string Pis, Nome, Senha; public long Codigo, Rfid; public List<string> Digitais; }

        public string Endereco;
        public string NumeroSerial;
        public int Porta = 1818;
        public uint Senha;
        public double DiferencaSegundos;
        public bool ComPapel = true;
        public DateTime[] HorarioVerao;
        public DadosEmpregador Empregador;
        public List<Usuario> Usuarios = new List<Usuario>();
        public List<string> Registros = new List<string>();

        public static string Pasta => Environment.GetEnvironmentVariable("REPCID_DIR") is string pasta && pasta != ""
            ? pasta : Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".repcid");

        private static string Arquivo(string endereco) => Path.Combine(Pasta, string.Concat(endereco.Split(Path.GetInvalidFileNameChars())) + ".json");

        /// <summary>The clock at this address; a clock first reached gets its serial number from its address.</summary>
        public static Relogio Abrir(string endereco)
        {
            var arquivo = Arquivo(endereco);
            if (File.Exists(arquivo)) return JsonConvert.DeserializeObject<Relogio>(File.ReadAllText(arquivo));
            var digitos = new string(endereco.Where(char.IsDigit).ToArray());
            return new Relogio { Endereco = endereco, NumeroSerial = "0000400" + digitos.Substring(Math.Max(0, digitos.Length - 10)).PadLeft(10, '0') };
        }

        public void Salvar()
        {
            Directory.CreateDirectory(Pasta);
            File.WriteAllText(Arquivo(Endereco), JsonConvert.SerializeObject(this, Formatting.Indented));
        }

        public DateTime Agora() => DateTime.Now.AddSeconds(DiferencaSegundos);

        public void Registrar(string tipo, string dados, DateTime? quando = null)
        {
            Registros.Add((Registros.Count + 1).ToString("D9") + tipo + (quando ?? Agora()).ToString("ddMMyyyyHHmm") + dados);
        }

        /// <summary>A person punches at the clock by bar code: a type 3 record with the user's PIS.</summary>
        public static void Marcar(string endereco, long codigo)
        {
            var relogio = Abrir(endereco);
            var usuario = relogio.Usuarios.FirstOrDefault(x => x.Codigo == codigo)
                          ?? throw new InvalidOperationException("Código não cadastrado no relógio: " + codigo);
            relogio.Registrar("3", usuario.Pis.PadLeft(12, '0'));
            relogio.Salvar();
        }

        public static void DefinirPapel(string endereco, bool comPapel)
        {
            var relogio = Abrir(endereco);
            relogio.ComPapel = comPapel;
            relogio.Salvar();
        }
    }
}
