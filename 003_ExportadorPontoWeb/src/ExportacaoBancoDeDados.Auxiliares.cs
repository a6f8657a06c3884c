using ExportadorPontoWeb.DTOs;
using ExportadorPontoWeb.Exportacao;
using Galnelia.DBA;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Text.RegularExpressions;

namespace ExportadorPontoWeb
{
    /// <summary>
    /// The members that the other pieces of this class call and that none of them holds: the step
    /// table, the resume bookkeeping, the error raising and the lookups of the steps.
    /// </summary>
    public partial class ExportacaoBancoDeDados
    {
        /// <summary>
        /// Set by the caller before Exportar: which employees and which punches go out.
        /// </summary>
        public ExportacaoFiltros ExportacaoFiltros;

        /// <summary>
        /// A punch time as the data-source rows keep it, HH:mm.
        /// </summary>
        private static readonly Regex _regexHora = new Regex(@"^([01]\d|2[0-3]):[0-5]\d$");

        private int _totalLinhasUltimoPasso;

        private Dictionary<string, string> _nFolhaEmpresas;

        private void PreencherDicionarioPassosExportacao()
        {
            _dicionarioPassosExportacao = new SortedDictionary<PassosExportacao, Action>
            {
                [PassosExportacao.Empresas] = ExportarEmpresas,
                [PassosExportacao.Departamentos] = ExportarDepartamentos,
                [PassosExportacao.Funcoes] = ExportarFuncoes,
                [PassosExportacao.Filtro1] = () => ExportarFiltrosAvancadosDeFuncionarios(1),
                [PassosExportacao.Filtro2] = () => ExportarFiltrosAvancadosDeFuncionarios(2),
                [PassosExportacao.Horarios] = ExportarHorarios,
                [PassosExportacao.EscalasCiclicas] = ExportarEscalas,
                [PassosExportacao.MotivosDemissao] = ExportarMotivosDemissao,
                [PassosExportacao.Cidades] = ExportarCidades,
                [PassosExportacao.Feriados] = ExportarFeriados,
                [PassosExportacao.ExportacaoCentroDeCustos] = ExportacaoCentroDeCustos,
                [PassosExportacao.Equipamentos] = ExportarEquipamentos,
                [PassosExportacao.AgendamentosComunicacao] = ExportarAgendamentosComunicacao,
                [PassosExportacao.PerguntasAdicionais] = ExportarPerguntasAdicionais,
                [PassosExportacao.Configuracao] = ExportarConfiguracoes,
                [PassosExportacao.Funcionarios] = ExportarFuncionarios,
                [PassosExportacao.Justificativas] = ExportarJustificativas,
                [PassosExportacao.AjustesParciais] = ExportarAjustesParciais,
                [PassosExportacao.BancoHoras] = ExportarBancoHoras,
                [PassosExportacao.BancoHorasCalculo] = ExportarBancoHorasCalculo,
                [PassosExportacao.FonteDados] = ExportarFonteDeDados,
                [PassosExportacao.Batidas] = ExportarBatidas,
                [PassosExportacao.Observacoes] = ExportarObservacoes,
                [PassosExportacao.ColunasMix] = ExportarColunasMix,
                [PassosExportacao.Afastamentos] = ExportarAfastamentos,
                [PassosExportacao.RodapeCartaoPonto] = ExportarRodapeCartaoPonto,
                [PassosExportacao.LayoutExportacaoBatidas] = ExportarLayoutExportacaoBatidas,
                [PassosExportacao.ColunasRenomeadas] = ExportarColunasRenomeadas,
                [PassosExportacao.LayoutExportacaoFuncionarios] = ExportarLayoutExportacaoFuncionarios,
                [PassosExportacao.LayoutImportacaoFuncionarios] = ExportarLayoutImportacaoFuncionarios,
                [PassosExportacao.SobreAviso] = ExportarSobreAviso,
                [PassosExportacao.LayoutImpressaoCalculo] = ExportarLayoutImpressaoCalculo,
                [PassosExportacao.Estruturas] = ExportarEstruturas,
                [PassosExportacao.UltimoAcesso] = ExportarUltimoAcesso,
                [PassosExportacao.Eventos] = ExportarEventos,
                [PassosExportacao.EventoLancamentos] = ExportarEventoLancamentos,
                [PassosExportacao.ExportacaoCalculos] = ExportarExportacaoCalculos,
                [PassosExportacao.ExtrasEspecificas] = ExportarExtrasEspecificas
            };
        }

        /// <summary>
        /// The step that was interrupted starts again at the stored row (or, for the punch steps,
        /// after the stored id); every other step starts at its first row.
        /// </summary>
        private int RetornarIndicePrimeiraLinhaExportacao()
        {
            return _passoExportacao == PassoInicialExportacao ? LinhaInicialExportacao : 0;
        }

        private void AtualizarUltimoPassoExportacao(int totalLinhas)
        {
            _ultimoPassoExportacao = _passoExportacao;
            _totalLinhasUltimoPasso = totalLinhas;
        }

        /// <summary>
        /// The start index that passes over the failed row. The data-source and punch steps keep
        /// the last id sent as their index and read the ids after it, so that index already
        /// passes over the failed batch.
        /// </summary>
        private int PularLinha(int linha)
        {
            if (_ultimoPassoExportacao == PassosExportacao.FonteDados || _ultimoPassoExportacao == PassosExportacao.Batidas)
            {
                return linha;
            }
            return linha + 1;
        }

        /// <summary>
        /// Raises the failure of one post. A refusal with a body (a 400) becomes an
        /// ExportacaoException with the messages of that body, which the run offers to repeat,
        /// skip or cancel; a failure without a body (no answer, another status) ends the run
        /// with an ExportacaoRequisicaoException. With no row information the post was a batch,
        /// whose body lists the refused rows.
        /// </summary>
        private void LancarErro(RequisicaoHttpResultado resultado, PassosExportacao passo, int linha, List<string> informacoes, bool deveMostrarErroComoLinha = true)
        {
            if (string.IsNullOrWhiteSpace(resultado.Conteudo))
            {
                throw new ExportacaoRequisicaoException(passo, linha, resultado.MensagemErro, deveMostrarErroComoLinha);
            }

            if (informacoes == null)
            {
                List<InformacoesErroExportacaoLote> lote = null;
                try
                {
                    lote = JsonConvert.DeserializeObject<List<InformacoesErroExportacaoLote>>(resultado.Conteudo);
                }
                catch (JsonException)
                {
                }

                if (lote == null || lote.Count == 0)
                {
                    throw new ExportacaoException(passo, linha, RetornarMensagensErro(passo, resultado.Conteudo), new List<string>(), deveMostrarErroComoLinha);
                }

                var erros = lote.Select(x => new InformacoesErroExportacao
                {
                    Tabela = _traducao.TraduzPalavra(passo.RetornarDescricaoValorEnum()),
                    LinhaErro = deveMostrarErroComoLinha ? x.Linha : x.Id,
                    Erros = x.Erros ?? new List<string>(),
                    Informacoes = x.Informacoes ?? new List<string>()
                }).ToList();
                throw new ExportacaoException(passo, linha, erros, deveMostrarErroComoLinha);
            }

            throw new ExportacaoException(passo, linha, RetornarMensagensErro(passo, resultado.Conteudo), informacoes, deveMostrarErroComoLinha);
        }

        /// <summary>
        /// The messages of a refusal body: schedules answer with their errors per part, settings
        /// with Propriedade/Mensagem, the other routes with a list of Property/Message. A body of
        /// another shape is shown as it came.
        /// </summary>
        private static List<string> RetornarMensagensErro(PassosExportacao passo, string conteudo)
        {
            string Texto(string propriedade, string mensagem) => string.IsNullOrEmpty(propriedade) ? mensagem : propriedade + ": " + mensagem;

            try
            {
                switch (passo)
                {
                    case PassosExportacao.Horarios:
                    case PassosExportacao.EscalasCiclicas:
                        var erroHorario = JsonConvert.DeserializeObject<DadosErroHorario>(conteudo);
                        var listas = new[] { erroHorario.Erros, erroHorario.ErrosOpcoes, erroHorario.ErrosExtras, erroHorario.ErrosDescanso }
                            .Concat(erroHorario.ErrosPorDia ?? new List<List<DadosErro>>())
                            .Concat(erroHorario.ErrosToleranciaEspecifica ?? new List<List<DadosErro>>())
                            .Concat(erroHorario.ErrosColunasEmDias ?? new List<List<DadosErro>>());
                        return listas.Where(x => x != null).SelectMany(x => x).Select(x => Texto(x.Property, x.Message)).ToList();
                    case PassosExportacao.Configuracao:
                    case PassosExportacao.UltimoAcesso:
                        return JsonConvert.DeserializeObject<List<DadosErroConfiguracoes>>(conteudo).Select(x => Texto(x.Propriedade, x.Mensagem)).ToList();
                    default:
                        return JsonConvert.DeserializeObject<List<DadosErro>>(conteudo).Select(x => Texto(x.Property, x.Message)).ToList();
                }
            }
            catch (JsonException)
            {
                return new List<string> { conteudo };
            }
        }

        /// <summary>
        /// Normalizes a stored punch time to HH:mm ("8:05" gives "08:05"). An empty value gives
        /// null; text without a time is left as it is.
        /// </summary>
        private string CorrigirHora(string hora)
        {
            if (string.IsNullOrWhiteSpace(hora))
            {
                return null;
            }
            var encontrada = Regex.Match(hora, @"(\d{1,2}):(\d{2})");
            if (!encontrada.Success)
            {
                return hora.Trim();
            }
            return encontrada.Groups[1].Value.PadLeft(2, '0') + ":" + encontrada.Groups[2].Value;
        }

        private string ConsultarValorConfigs(string nome)
        {
            _conexao.PreparaSelectComando("SELECT valor FROM configs WHERE nome = @nome");
            _conexao.Insere_Parametro("@nome", nome, TiposCampos.Texto);
            using (DataTable tabela = _conexao.RetornaSelectComando())
            {
                return tabela.Rows.Count > 0 ? tabela.Rows[0]["valor"].ToString() : string.Empty;
            }
        }

        /// <summary>
        /// The closing date of the calculations (configs DataEncerramentoCalculos), or null when
        /// none is set.
        /// </summary>
        private DateTime? BuscarDataEncerramentoCalculos()
        {
            DateTime data;
            return DateTime.TryParse(ConsultarValorConfigs("DataEncerramentoCalculos"), out data) ? data : (DateTime?)null;
        }

        private bool RetornaPreencherFolgaConfigs()
        {
            var valor = ConsultarValorConfigs("PreencherFolga");
            return !string.IsNullOrEmpty(valor) && valor.SafeBool();
        }

        private string ConsultarConfiguracaoEspecial(string nome)
        {
            return ConsultarValorConfigs(nome);
        }

        /// <summary>
        /// The first row of a schedule number (its header fields and its first day).
        /// </summary>
        private DataRow RetornarHorario(int numero)
        {
            _conexao.PreparaSelectComando("SELECT * FROM horarios WHERE numero = @numero");
            _conexao.Insere_Parametro("@numero", numero, TiposCampos.Inteiro);
            DataTable tabela = _conexao.RetornaSelectComando();
            return tabela.Rows.Count > 0 ? tabela.Rows[0] : null;
        }

        /// <summary>
        /// The name of the monthly-rotation copy of a schedule; employees on a monthly rotation
        /// name the same text as their scale.
        /// </summary>
        private string RetornarNomeHorarioEscalaMensal(string descricao)
        {
            return descricao + " - " + _traducao.TraduzPalavra("Escala Mensal");
        }

        /// <summary>
        /// With several companies the sheet number is suggested with the company's own sheet
        /// number in front ("01.0005" for company "01"); the service keeps the company apart, so
        /// that prefix and its separator are removed.
        /// </summary>
        private string RemoverSugestaoMultiEmpresaNFolha(string nFolha, string empresaId)
        {
            if (_nFolhaEmpresas == null)
            {
                _nFolhaEmpresas = new Dictionary<string, string>();
                using (DataTable empresas = _conexao.RetornaTabela("SELECT id, n_folha FROM empresas"))
                {
                    foreach (DataRow empresa in empresas.Rows)
                    {
                        _nFolhaEmpresas[empresa["id"].ToString()] = empresa["n_folha"].ToString().Trim();
                    }
                }
            }

            string prefixo;
            if (!_nFolhaEmpresas.TryGetValue(empresaId, out prefixo) || string.IsNullOrEmpty(prefixo) || nFolha.Length <= prefixo.Length || !nFolha.StartsWith(prefixo))
            {
                return nFolha;
            }
            var resto = nFolha.Substring(prefixo.Length);
            if (char.IsLetterOrDigit(resto[0]))
            {
                return nFolha;
            }
            resto = resto.TrimStart('.', '-', '/', ' ');
            return resto.Length == 0 ? nFolha : resto;
        }

        /// <summary>
        /// The column of the daily punch screen that a DiarioColuna setting names: 0 to 9 are the
        /// five entry/exit pairs.
        /// </summary>
        private string RetornarNomeColunaPontoDiario(int coluna)
        {
            if (coluna < 0 || coluna > 9)
            {
                return coluna.ToString();
            }
            return (coluna % 2 == 0 ? "Entrada " : "Saída ") + (coluna / 2 + 1);
        }

        /// <summary>
        /// The local settings (configs.nome) that the service keeps, with its key for each. The
        /// order counts: the DiarioColuna settings go out as one value, joined in this order.
        /// </summary>
        private Dictionary<string, string> RetornarMapeamentoConfiguracoes()
        {
            return new Dictionary<string, string>
            {
                ["ExNOT_ATE_ULTIMA"] = "ExtrasNoturnasAteUltimaBatida",
                ["DiarioColuna1"] = "ColunasPontoDiario",
                ["DiarioColuna2"] = "ColunasPontoDiario",
                ["DiarioColuna3"] = "ColunasPontoDiario",
                ["DiarioColuna4"] = "ColunasPontoDiario"
            };
        }

        /// <summary>
        /// The service's field of the employee import layout for a local field code, the same
        /// codes as the employee export layout; fixed text and spaces have no place in an import
        /// layout and give -1.
        /// </summary>
        private int MapearTipoCampoParaPontoWeb(int tipoCampo)
        {
            switch (tipoCampo)
            {
                case 0: return (int)LayoutExportacaoFuncionariosDTO.TCampo.NumeroFolha;
                case 1: return (int)LayoutExportacaoFuncionariosDTO.TCampo.Nome;
                case 2: return (int)LayoutExportacaoFuncionariosDTO.TCampo.NumeroIdentificador;
                case 3: return (int)LayoutExportacaoFuncionariosDTO.TCampo.Carteira;
                case 4: return (int)LayoutExportacaoFuncionariosDTO.TCampo.EmpresaDocumento;
                case 6: return (int)LayoutExportacaoFuncionariosDTO.TCampo.HorarioNumero;
                case 8: return (int)LayoutExportacaoFuncionariosDTO.TCampo.Funcao;
                case 9: return (int)LayoutExportacaoFuncionariosDTO.TCampo.Departamento;
                case 11: return (int)LayoutExportacaoFuncionariosDTO.TCampo.Admissao;
                case 12: return (int)LayoutExportacaoFuncionariosDTO.TCampo.Demissao;
                case 13: return (int)LayoutExportacaoFuncionariosDTO.TCampo.Observacao;
                case 19: return (int)LayoutExportacaoFuncionariosDTO.TCampo.NumeroPisPasep;
                default: return -1;
            }
        }

        #region Configurações de equipamentos

        // The service's equipment types (the numbering of the web catalogue).
        private const int WEB_GARVEDEX_PRIMME_ACESSO = 0;
        private const int WEB_GARVEDEX_PRISMA = 1;
        private const int WEB_GARVEDEX_PRIMME_PONTO = 2;
        private const int WEB_GARVEDEX_PRISMA_SF = 3;
        private const int WEB_GARVEDEX_HEXA = 4;
        private const int WEB_CONTROLID_REPIDX = 5;
        private const int WEB_CONTROLID_IDCLASS = 6;
        private const int WEB_TOPDATA_INNER_REP = 9;
        private const int WEB_GARVEDEX_PRIMME_PONTO_SF = 13;
        private const int WEB_DIMEP_PRINTPOINT_II = 18;
        private const int WEB_DIMEP_PRINTPOINT_III = 19;
        private const int WEB_DIMEP_MINIPRINT = 20;
        private const int WEB_GARVEDEX_HEXA_ADVANCED = 21;
        private const int WEB_GARVEDEX_PRISMA_SF_ADVANCED = 22;
        private const int WEB_DIMEP_SMARTPRINT = 29;
        private const int WEB_DIMEP_SMARTPOINT = 30;
        private const int WEB_GARVEDEX_PRISMA_SF_ADVANCED_671 = 37;
        private const int WEB_GARVEDEX_HEXA_ADVANCED_671 = 40;
        private const int WEB_GARVEDEX_PRIMME_PONTO_SF_671 = 42;

        // The communication value of a Garvedex settings line that names the Garvedex protocol
        // (the 671 models).
        private const string COMUNICACAO_GARVEDEX = "5";

        /// <summary>
        /// The service's type for a local equipment type; a type the service numbers alike is
        /// passed on as it is.
        /// </summary>
        private int RetornarTipoEquipamento(int tipo)
        {
            switch (tipo)
            {
                case EQUIPAMENTO_HENRYPRIMME_ACESSO_ARGOS: return WEB_GARVEDEX_PRIMME_ACESSO;
                case EQUIPAMENTO_HENRYPRISMA: return WEB_GARVEDEX_PRISMA;
                case EQUIPAMENTO_HENRYPRIMME_PONTO: return WEB_GARVEDEX_PRIMME_PONTO;
                case EQUIPAMENTO_HENRYPRISMA_SF: return WEB_GARVEDEX_PRISMA_SF;
                case EQUIPAMENTO_HENRYHEXA: return WEB_GARVEDEX_HEXA;
                case EQUIPAMENTO_HENRYPRIMME_PONTOSF: return WEB_GARVEDEX_PRIMME_PONTO_SF;
                case EQUIPAMENTO_HENRYPRISMA_SFADV: return WEB_GARVEDEX_PRISMA_SF_ADVANCED;
                case EQUIPAMENTO_CONTROLID_REPIDX: return WEB_CONTROLID_REPIDX;
                case EQUIPAMENTO_CONTROLID_IDCLASS: return WEB_CONTROLID_IDCLASS;
                case EQUIPAMENTO_TOPDATA: return WEB_TOPDATA_INNER_REP;
                case EQUIPAMENTO_DIMEP:
                case DIMEP_PRINTPOINT_II: return WEB_DIMEP_PRINTPOINT_II;
                case DIMEP_PRINTPOINT_III: return WEB_DIMEP_PRINTPOINT_III;
                case DIMEP_MINIPRINT: return WEB_DIMEP_MINIPRINT;
                case DIMEP_SMARTPRINT: return WEB_DIMEP_SMARTPRINT;
                case DIMEP_SMARTPOINT: return WEB_DIMEP_SMARTPOINT;
                default: return tipo;
            }
        }

        private EquipamentoDTO.TipoComunicacao RetornarTipoComunicacao(int tipoComunicacao)
        {
            return tipoComunicacao >= 0 && tipoComunicacao <= byte.MaxValue && Enum.IsDefined(typeof(EquipamentoDTO.TipoComunicacao), (byte)tipoComunicacao)
                ? (EquipamentoDTO.TipoComunicacao)tipoComunicacao
                : EquipamentoDTO.TipoComunicacao.Nenhum;
        }

        /// <summary>
        /// Positions, in the local settings line, of the settings the service keeps for each
        /// family: Garvedex REPs (serial, communication, IP, port), Control iD REPs (port,
        /// serial) and Inner REPs (serial, port, model). Other types send no settings.
        /// </summary>
        private Dictionary<string, int> CarregarConfiguracoesExportaveis(int tipo)
        {
            switch (tipo)
            {
                case WEB_GARVEDEX_PRISMA:
                case WEB_GARVEDEX_PRIMME_PONTO:
                case WEB_GARVEDEX_PRISMA_SF:
                case WEB_GARVEDEX_HEXA:
                case WEB_GARVEDEX_PRIMME_PONTO_SF:
                case WEB_GARVEDEX_HEXA_ADVANCED:
                case WEB_GARVEDEX_PRISMA_SF_ADVANCED:
                    return new Dictionary<string, int> { ["NUMEROSERIAL"] = 0, ["TIPOCOMUNICACAO"] = 7, ["IP"] = 9, ["PORTA"] = 10 };
                case WEB_CONTROLID_REPIDX:
                case WEB_CONTROLID_IDCLASS:
                    return new Dictionary<string, int> { ["PORTA"] = 0, ["NUMEROSERIAL"] = 8 };
                case WEB_TOPDATA_INNER_REP:
                    return new Dictionary<string, int> { ["NUMEROSERIAL"] = 0, ["PORTA"] = 2, ["MODELO"] = 6 };
                default:
                    return new Dictionary<string, int>();
            }
        }

        private bool VerificarEnvioConfiguracoes(int tipo)
        {
            return CarregarConfiguracoesExportaveis(tipo).Count > 0;
        }

        /// <summary>
        /// The values of the settings line of one equipment ("v0\v1\...\", the last separator
        /// closing the line).
        /// </summary>
        private List<string> CarregarConfiguracoes(int tipo, int codigo, string configuracao)
        {
            if (string.IsNullOrWhiteSpace(configuracao))
            {
                return new List<string>();
            }
            return configuracao.TrimEnd('\\').Split('\\').ToList();
        }

        private string RetornarConfiguracaoEquipamento(string nome)
        {
            int indice;
            return _configuracoesExportaveis.TryGetValue(nome, out indice) ? _configuracoesEquipamento.ElementAtOrDefault(indice) : null;
        }

        /// <summary>
        /// A Garvedex REP whose settings name the Garvedex protocol is the 671 model of the same
        /// line; any other type stays.
        /// </summary>
        private int RetornarTipoEquipamentoConfigEquipamento(int tipo, string tipoComunicacao)
        {
            if (tipoComunicacao?.Trim() != COMUNICACAO_GARVEDEX)
            {
                return tipo;
            }
            switch (tipo)
            {
                case WEB_GARVEDEX_PRISMA_SF_ADVANCED: return WEB_GARVEDEX_PRISMA_SF_ADVANCED_671;
                case WEB_GARVEDEX_HEXA_ADVANCED: return WEB_GARVEDEX_HEXA_ADVANCED_671;
                case WEB_GARVEDEX_PRIMME_PONTO_SF: return WEB_GARVEDEX_PRIMME_PONTO_SF_671;
                default: return tipo;
            }
        }

        /// <summary>
        /// The settings the service keeps, as NAME=value in line order; the IP of the row stands
        /// in for an empty IP setting.
        /// </summary>
        private List<string> CriarListaConfiguracoesEquipamento(DataRow linha)
        {
            var lista = new List<string>();
            foreach (var configuracao in _configuracoesExportaveis.OrderBy(x => x.Value))
            {
                var valor = _configuracoesEquipamento.ElementAtOrDefault(configuracao.Value) ?? string.Empty;
                if (configuracao.Key == "IP" && string.IsNullOrEmpty(valor) && linha["ip"] != DBNull.Value)
                {
                    valor = linha["ip"].ToString();
                }
                lista.Add(configuracao.Key + "=" + valor);
            }
            return lista;
        }

        #endregion
    }
}
