// Stand-in for the Inner REP vendor SDK (namespace Sdk_Inner_Rep): a REP clock kept as a JSON file per device address
// in $SDK_INNER_REP_DIR (default ~/.sdk_inner_rep). What one run sends (clock, employer, settings, employees, templates)
// the next run reads back; each change is written to the clock's AFD record list with its own NSR, as a REP does.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Newtonsoft.Json;

namespace Sdk_Inner_Rep
{
    public class InnerRepPlusSDK
    {
        public enum StatusImpressora { SemPapel = 0, ComPapel = 1 }
    }

    public class InnerRepSdk
    {
        public enum InclusaoUsuarioListaBio
        {
            Liberado, ErroStringCartaoCom16Caracteres, ErroStringTemplate1Com404Caracteres, ErroStringTemplate2Com404Caracteres,
            JaExisteNaLista, ApenasMilUsuariosFace, ApenasQuatroMilUsuariosFace, ErroModeloBioInvalido, ErroConverterParaNumeroOuHexadecimal
        }

        private const int ERRO = 1;

        private Relogio m_relogio;
        private int m_modeloBio = -1;
        private Relogio.DadosEmpregador m_empregador;
        private Relogio.DadosEmpregador m_empregadorLido;
        private Relogio.DadosConfiguracao m_configuracao;
        private List<Relogio.Empregado> m_empregados;
        private readonly List<Relogio.Empregado> m_leituraEmpregados = new List<Relogio.Empregado>();
        private Relogio.Empregado m_empregadoLido;
        private readonly List<string[]> m_listaBio = new List<string[]>();
        private string[] m_bioLida;
        private int m_nsrSolicitado;

        #region Conexão

        public int DefineModeloRede(int modelo) => 0;
        public int DefineModeloBio(int modelo) { m_modeloBio = modelo; return 0; }

        public int DefineParametrosComunicacao(string ip, string chave)
        {
            if (string.IsNullOrWhiteSpace(ip) || string.IsNullOrEmpty(chave)) return ERRO;
            m_relogio = Relogio.Abrir(ip);
            return 0;
        }

        public int DefineRepIniciaConexao(int porta, int espera) => m_relogio == null || porta < 1 || porta > 65535 ? ERRO : 0;
        public int ConfiguraInnerRepClient(bool habilitar, bool dhcp, string ip, int porta, string mascara, string gateway, int intervalo, int espera) => m_relogio == null ? ERRO : 0;
        public int EnviaConfiguracoesRepClient() => m_relogio == null ? ERRO : 0;
        public int DefinePortaComunicacao(int porta) => m_relogio == null || porta < 1 || porta > 65535 ? ERRO : 0;

        #endregion

        #region Relógio, empregador e configurações

        public int EnviaRelogio()
        {
            if (m_relogio == null) return ERRO;
            var antes = m_relogio.Agora();
            m_relogio.DiferencaSegundos = 0;
            m_relogio.Registros.Add((m_relogio.Registros.Count + 1).ToString("D9") + "4" + antes.ToString("ddMMyyyyHHmm") + m_relogio.Agora().ToString("ddMMyyyyHHmm"));
            m_relogio.Salvar();
            return 0;
        }

        /// <summary>Sets the clock to the date and time given (not the PC's), with the same type 4 AFD record.</summary>
        public int EnviaRelogio(int dia, int mes, int ano, int hora, int minuto, int segundo)
        {
            if (m_relogio == null) return ERRO;
            DateTime novo;
            try { novo = new DateTime(ano, mes, dia, hora, minuto, segundo); } catch (ArgumentException) { return ERRO; }
            var antes = m_relogio.Agora();
            m_relogio.DiferencaSegundos = (novo - DateTime.Now).TotalSeconds;
            m_relogio.Registros.Add((m_relogio.Registros.Count + 1).ToString("D9") + "4" + antes.ToString("ddMMyyyyHHmm") + novo.ToString("ddMMyyyyHHmm"));
            m_relogio.Salvar();
            return 0;
        }

        /// <summary>The clock's date and time as ddMMyyyyHHmmss.</summary>
        public string LeRelogio() => m_relogio?.Agora().ToString("ddMMyyyyHHmmss");

        /// <summary>Loads the employer held by the clock for the Le*Empregador readers; 1 when none was sent yet.</summary>
        public int SolicitaDadosEmpregador()
        {
            m_empregadorLido = m_relogio?.Empregador;
            return m_empregadorLido == null ? ERRO : 0;
        }

        public string LeRazaoSocialEmpregador() => m_empregadorLido?.RazaoSocial;
        public string LeDocumentoEmpregador() => m_empregadorLido?.Documento;
        public string LeCeiEmpregador() => m_empregadorLido?.Cei;
        public string LeLocalEmpregador() => m_empregadorLido?.Local;
        public int LeTipoDocumentoEmpregador() => m_empregadorLido?.TipoDocumento ?? 0;

        public int ConfiguraHorarioVerao(int diaInicio, int mesInicio, int anoInicio, int horaInicio, int minutoInicio,
                                         int diaFim, int mesFim, int anoFim, int horaFim, int minutoFim)
        {
            Configuracao().HorarioVerao = new[] { diaInicio, mesInicio, anoInicio, horaInicio, minutoInicio, diaFim, mesFim, anoFim, horaFim, minutoFim };
            return 0;
        }

        public int ConfiguraInnerRep(string local, string senha, string senhaRelogio, string senhaBiometria, string formatoCartao)
        {
            if (local == null || local.Length > 100) return 1;
            if (!Digitos(senha, 6)) return 2;
            if (!Digitos(senhaRelogio, 6)) return 3;
            if (!Digitos(senhaBiometria, 6)) return 4;
            if (!string.IsNullOrEmpty(formatoCartao) && formatoCartao.Split(' ').Any(x => !Digitos(x, 2))) return 5;
            var configuracao = Configuracao();
            configuracao.Local = local;
            configuracao.Senha = senha;
            configuracao.SenhaRelogio = senhaRelogio;
            configuracao.SenhaBiometria = senhaBiometria;
            configuracao.FormatoCartao = formatoCartao;
            return 0;
        }

        public int ConfiguraEmpregador(string razaoSocial, string documento, string cei, int tipoDocumento)
        {
            if (string.IsNullOrWhiteSpace(razaoSocial) || razaoSocial.Length > 150) return 1;
            if (tipoDocumento != 1 && tipoDocumento != 2) return 4;
            if (!Digitos(documento, tipoDocumento == 1 ? 14 : 11)) return 2;
            if (cei == null || cei.Length > 12 || cei.Any(c => !char.IsDigit(c))) return 3;
            m_empregador = new Relogio.DadosEmpregador { RazaoSocial = razaoSocial, Documento = documento, Cei = cei, TipoDocumento = tipoDocumento };
            return 0;
        }

        public int LimpaListaEmpregados()
        {
            m_empregados = new List<Relogio.Empregado>();
            return 0;
        }

        public int IncluiEmpregadoLista(string nome, string pis, string cartao, string nomeExibicao, bool teclado, string senha, bool verificarBiometria)
        {
            if (m_empregados == null) m_empregados = new List<Relogio.Empregado>();
            if (string.IsNullOrWhiteSpace(nome) || nome.Length > 52) return 1;
            if (!Digitos(pis, 11) && !Digitos(pis, 12)) return 2;
            if (cartao == null || cartao.Length > 16 || cartao.Any(c => !char.IsDigit(c))) return 3;
            if (nomeExibicao == null || nomeExibicao.Length > 16) return 4;
            if (!string.IsNullOrEmpty(senha) && !Digitos(senha, 4)) return 6;
            if (m_empregados.Any(x => x.Pis.TrimStart('0') == pis.TrimStart('0'))) return 8;
            if (cartao != "" && m_empregados.Any(x => x.Cartao == cartao)) return 9;
            m_empregados.Add(new Relogio.Empregado { Nome = nome, Pis = pis.PadLeft(12, '0'), Cartao = cartao, NomeExibicao = nomeExibicao, Teclado = teclado, Senha = senha, VerificarBiometria = verificarBiometria });
            return 0;
        }

        /// <summary>
        /// Writes what was staged (employer, settings, the employee list after LimpaListaEmpregados) to the clock,
        /// with an AFD record for the employer (type 2) and for each employee included, changed or removed (type 5).
        /// </summary>
        public int EnviaConfiguracoes()
        {
            if (m_relogio == null) return ERRO;
            if (m_empregador != null) m_empregador.Local = m_configuracao?.Local ?? m_relogio.Configuracao?.Local ?? "";
            if (m_empregador != null && JsonConvert.SerializeObject(m_empregador) != JsonConvert.SerializeObject(m_relogio.Empregador))
            {
                m_relogio.Empregador = m_empregador;
                m_relogio.Registrar("2", m_empregador.TipoDocumento + m_empregador.Documento.PadLeft(14, '0') + m_empregador.Cei.PadLeft(12, '0')
                                         + m_empregador.RazaoSocial.PadRight(150) + m_empregador.Local.PadRight(100));
            }
            if (m_configuracao != null) m_relogio.Configuracao = m_configuracao;
            if (m_empregados != null)
            {
                foreach (var antigo in m_relogio.Empregados.Where(a => !m_empregados.Any(n => n.Pis == a.Pis)))
                    m_relogio.Registrar("5", "E" + antigo.Pis + antigo.Nome.PadRight(52));
                foreach (var novo in m_empregados)
                {
                    var antigo = m_relogio.Empregados.FirstOrDefault(a => a.Pis == novo.Pis);
                    if (antigo == null || JsonConvert.SerializeObject(antigo) != JsonConvert.SerializeObject(novo))
                        m_relogio.Registrar("5", (antigo == null ? "I" : "A") + novo.Pis + novo.Nome.PadRight(52));
                }
                m_relogio.Empregados = m_empregados;
            }
            m_relogio.Salvar();
            m_empregador = null;
            m_configuracao = null;
            m_empregados = null;
            return 0;
        }

        public int SolicitaStatusPapel() => m_relogio == null ? ERRO : 0;
        public int LeStatusImpressora1() => m_relogio.Impressoras[0];
        public int LeStatusImpressora2() => m_relogio.Impressoras[1];

        #endregion

        #region Leitura de empregados

        public int SolicitarDadosEmpregados()
        {
            if (m_relogio == null) return ERRO;
            m_leituraEmpregados.Clear();
            m_leituraEmpregados.AddRange(m_relogio.Empregados);
            return 0;
        }

        public int QuantidadeEmpregadosNoRep() => m_leituraEmpregados.Count;

        public int LeDadosEmpregados(int indice)
        {
            if (indice < 0 || indice >= m_leituraEmpregados.Count) return ERRO;
            m_empregadoLido = m_leituraEmpregados[indice];
            return 0;
        }

        public string LeNome() => m_empregadoLido?.Nome;
        public string LePis() => m_empregadoLido?.Pis;
        public string LeCartao() => m_empregadoLido?.Cartao;
        public string LeSenha() => m_empregadoLido?.Senha;
        public string LeVerificarBiometria() => m_empregadoLido?.VerificarBiometria.ToString();

        #endregion

        #region Biometria

        public int LimpaListaBio()
        {
            m_listaBio.Clear();
            return 0;
        }

        public int IncluiUsuarioListaBio(string idBiometria, string template1, string template2)
        {
            if (m_modeloBio < 0) return (int)InclusaoUsuarioListaBio.ErroModeloBioInvalido;
            if (string.IsNullOrEmpty(idBiometria) || idBiometria.Length > 16) return (int)InclusaoUsuarioListaBio.ErroStringCartaoCom16Caracteres;
            if (string.IsNullOrEmpty(template1)) return (int)InclusaoUsuarioListaBio.ErroStringTemplate1Com404Caracteres;
            if (m_listaBio.Any(x => x[0] == idBiometria)) return (int)InclusaoUsuarioListaBio.JaExisteNaLista;
            if (!idBiometria.All(char.IsDigit)) return (int)InclusaoUsuarioListaBio.ErroConverterParaNumeroOuHexadecimal;
            m_listaBio.Add(new[] { idBiometria, template1, template2 });
            return 0;
        }

        public int IncluiIdUsuarioNaListaBio(string idBiometria)
        {
            if (string.IsNullOrEmpty(idBiometria) || idBiometria.Length > 16) return (int)InclusaoUsuarioListaBio.ErroStringCartaoCom16Caracteres;
            if (m_listaBio.Any(x => x[0] == idBiometria)) return (int)InclusaoUsuarioListaBio.JaExisteNaLista;
            m_listaBio.Add(new[] { idBiometria, null, null });
            return 0;
        }

        /// <summary>1 sends the list's templates, 2 reads the templates of the listed ids, 3 erases them, 4 lists the ids that have templates.</summary>
        public int GerenciamentoBio(int operacao)
        {
            if (m_relogio == null) return ERRO;
            var digitais = m_relogio.Digitais;
            switch (operacao)
            {
                case 1:
                    foreach (var item in m_listaBio) digitais[item[0]] = new[] { item[1], item[2] };
                    break;
                case 2:
                    var lidos = m_listaBio.Where(x => digitais.ContainsKey(x[0])).Select(x => new[] { x[0], digitais[x[0]][0], digitais[x[0]][1] }).ToList();
                    m_listaBio.Clear();
                    m_listaBio.AddRange(lidos);
                    return 0;
                case 3:
                    foreach (var item in m_listaBio) digitais.Remove(item[0]);
                    break;
                case 4:
                    m_listaBio.Clear();
                    m_listaBio.AddRange(digitais.Keys.Select(x => new[] { x, null, null }));
                    return 0;
                default:
                    return ERRO;
            }
            m_relogio.Salvar();
            return 0;
        }

        public int LeituraTamanhoListaBio() => m_listaBio.Count;

        public int DefinePosicaoLeituraListaBio(int posicao)
        {
            if (posicao < 0 || posicao >= m_listaBio.Count) return ERRO;
            m_bioLida = m_listaBio[posicao];
            return 0;
        }

        public string LeIdBiometria() => m_bioLida?[0];
        public string LeTemplate1() => m_bioLida?[1];
        public string LeTemplate2() => m_bioLida?[2];

        #endregion

        #region Registros (AFD)

        public int SolicitaRegistroDoNsr(int nsr)
        {
            if (m_relogio == null) return ERRO;
            m_nsrSolicitado = nsr;
            return 0;
        }

        /// <summary>
        /// 1: the clock is busy (<see cref="Relogio.Ocupar"/>); 2: the record asked for follows; 3: it follows and is the
        /// clock's last record; 4: the NSR asked for is past the last record (end of reading).
        /// </summary>
        public int RecebeStatusLeitura()
        {
            if (m_relogio.LeiturasOcupado > 0)
            {
                m_relogio.LeiturasOcupado--;
                m_relogio.Salvar();
                return 1;
            }
            return m_nsrSolicitado > m_relogio.Registros.Count ? 4 : m_nsrSolicitado == m_relogio.Registros.Count ? 3 : 2;
        }

        /// <summary>0: read; 3: that NSR is not in the clock's memory.</summary>
        public int RecebeResultadoLeitura() => m_nsrSolicitado < 1 || m_nsrSolicitado > m_relogio.Registros.Count ? 3 : 0;

        public string LeLinhaDoRegistro() => m_relogio.Registros[m_nsrSolicitado - 1];
        public string LeNumeroSerialDoInnerRep() => m_relogio.NumeroSerial;
        public int FinalizaLeitura() => 0;

        #endregion

        private Relogio.DadosConfiguracao Configuracao() => m_configuracao ?? (m_configuracao = JsonConvert.DeserializeObject<Relogio.DadosConfiguracao>(JsonConvert.SerializeObject(m_relogio?.Configuracao ?? new Relogio.DadosConfiguracao())));

        private static bool Digitos(string texto, int tamanho) => texto != null && texto.Length == tamanho && texto.All(char.IsDigit);
    }

    /// <summary>
    /// The clock itself, as the vendor SDK reaches it: its state in the device folder. <see cref="Marcar"/> and
    /// <see cref="DefinirPapel"/> are what happens at the clock (a person punching, the paper roll running out).
    /// </summary>
    public class Relogio
    {
        public class DadosEmpregador { public string RazaoSocial, Documento, Cei, Local; public int TipoDocumento; }
        public class DadosConfiguracao { public string Local, Senha, SenhaRelogio, SenhaBiometria, FormatoCartao; public int[] HorarioVerao; }
        public class Empregado { public string Nome, Pis, Cartao, NomeExibicao, Senha; public bool Teclado, VerificarBiometria; }

        public string Endereco;
        public string NumeroSerial;
        public double DiferencaSegundos;
        public DadosEmpregador Empregador;
        public DadosConfiguracao Configuracao;
        public List<Empregado> Empregados = new List<Empregado>();
        public Dictionary<string, string[]> Digitais = new Dictionary<string, string[]>();
        public List<string> Registros = new List<string>();
        public int[] Impressoras = { 1, 1 };
        public int LeiturasOcupado;

        public static string Pasta => Environment.GetEnvironmentVariable("SDK_INNER_REP_DIR") is string pasta && pasta != ""
            ? pasta : Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".sdk_inner_rep");

        private static string Arquivo(string endereco) => Path.Combine(Pasta, string.Concat(endereco.Split(Path.GetInvalidFileNameChars())) + ".json");

        /// <summary>The clock at this address; a clock first reached gets its serial number from its address.</summary>
        public static Relogio Abrir(string endereco)
        {
            var arquivo = Arquivo(endereco);
            if (File.Exists(arquivo)) return JsonConvert.DeserializeObject<Relogio>(File.ReadAllText(arquivo));
            var digitos = new string(endereco.Where(char.IsDigit).ToArray());
            return new Relogio { Endereco = endereco, NumeroSerial = digitos.Substring(Math.Max(0, digitos.Length - 17)).PadLeft(17, '0') };
        }

        public void Salvar()
        {
            Directory.CreateDirectory(Pasta);
            File.WriteAllText(Arquivo(Endereco), JsonConvert.SerializeObject(this, Formatting.Indented));
        }

        public DateTime Agora() => DateTime.Now.AddSeconds(DiferencaSegundos);

        public void Registrar(string tipo, string dados)
        {
            Registros.Add((Registros.Count + 1).ToString("D9") + tipo + Agora().ToString("ddMMyyyyHHmm") + dados);
        }

        /// <summary>A person presents the card at the clock: a type 3 record with the PIS of the employee holding it.</summary>
        public static void Marcar(string endereco, string cartao)
        {
            var relogio = Abrir(endereco);
            var empregado = relogio.Empregados.FirstOrDefault(x => x.Cartao == cartao)
                            ?? throw new InvalidOperationException("Cartão não cadastrado no relógio: " + cartao);
            relogio.Registrar("3", empregado.Pis);
            relogio.Salvar();
        }

        /// <summary>The clock is busy (status 1) for the next reads of the record reading status.</summary>
        public static void Ocupar(string endereco, int leituras)
        {
            var relogio = Abrir(endereco);
            relogio.LeiturasOcupado = leituras;
            relogio.Salvar();
        }

        /// <summary>Paper state of each printer: 0 without paper, 1 with paper.</summary>
        public static void DefinirPapel(string endereco, int impressora1, int impressora2)
        {
            var relogio = Abrir(endereco);
            relogio.Impressoras = new[] { impressora1, impressora2 };
            relogio.Salvar();
        }
    }
}
