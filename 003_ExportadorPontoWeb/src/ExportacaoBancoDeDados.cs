/*
 * Exports a local time-keeping database to remote web services by running a sorted sequence of
 * steps; each step reads a table through _conexao and POSTs one record per row through an HTTP
 * requester. CarregarDadosRequisicao must run first to authenticate and build the three
 * requesters. PrepararExportacao then binds them to the selected target database and fills the
 * step table, CarregarBancoDeDadosParaExportacao opens the local connection, and Exportar walks
 * the steps. A failing row stops the run and leaves its step and row index in shared fields, which
 * RetomarExportacao uses to repeat it, skip it or cancel before restarting Exportar on a pool
 * thread. Cancellation is a flag polled between rows and between steps.
 */
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Data;
using System.Windows.Forms;
using Galnelia.DBA;
using System.Threading.Tasks;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
using System.Linq;
using Galnelia.Autenticacao.Client;
using ExportadorPontoWeb.DTOs;
using ExportadorPontoWeb;

namespace ExportadorPontoWeb
{
	public partial class ExportacaoBancoDeDados
	{
		/// <summary>
		/// Step actions keyed by enum; being sorted, Last() yields the highest step, which Exportar
		/// uses as the end of its loop.
		/// </summary>
		private SortedDictionary<PassosExportacao, Action> _dicionarioPassosExportacao;

		private PassosExportacao? _ultimoPassoExportacao;

		/// <summary>
		/// Step currently running, set at the top of each Exportar* method and passed to LancarErro
		/// with the failing row.
		/// </summary>
		private PassosExportacao _passoExportacao;

		private string _mensagemProgresso;

		private RequisicaoHttp _requisicaoIntegracaoExterna;

		private RequisicaoHttp _requisicaoPontoWeb;

		private RequisicaoHttp _requisicaoWebServiceBackups;

		private IDBConnection _conexao;

		private Galnelia.Traducao.Traducao _traducao;

		/// <summary>
		/// Set by Cancelar; read once per row by each step and once per step by Exportar.
		/// </summary>
		private bool _cancelar;

		/// <summary>
		/// When true, Exportar handles step errors itself and reruns the step past the failed row
		/// instead of stopping.
		/// </summary>
		private bool _deveIgnorarTodosErros;

		/// <summary>
		/// Row index of the last stopping failure, taken from ExportacaoException.LinhaBase;
		/// RetomarExportacao restarts at it or skips it.
		/// </summary>
		private int _ultimaLinhaExportacao;

		/// <summary>
		/// Errors of the last stopping failure, added to ListaErrosIgnorados only when the user
		/// chooses to ignore them.
		/// </summary>
		private List<InformacoesErroExportacao> _ultimosErrosExportacao;

		public DadosBanco.TipoBanco TipoBancoExportado;

		/// <summary>
		/// Row index at which the next run of a step begins; moved by the resume and ignore paths.
		/// </summary>
		public int LinhaInicialExportacao;

		public PassosExportacao PassoInicialExportacao;

		/// <summary>
		/// Collects ignored errors across resumes of one export; PrepararExportacao replaces it
		/// with an empty list.
		/// </summary>
		public List<InformacoesErroExportacao> ListaErrosIgnorados;

		private Dictionary<string, int> _configuracoesExportaveis;

		private List<string> _configuracoesEquipamento;

		private const int TESTE_RELOGIO = 1;

		private const int TAMANHO_JUSTIFICATIVA = 7;

		private const int TAMANHO_LOTE = 200;

		private const int EQUIPAMENTO_CONTROLID_IDCLASS = 6;

		private const int EQUIPAMENTO_CONTROLID_REPIDX = 5;

		private const int EQUIPAMENTO_HENRYPRISMA = 18;

		private const int EQUIPAMENTO_HENRYPRISMA_SF = 21;

		private const int EQUIPAMENTO_HENRYPRISMA_SFADV = 32;

		private const int EQUIPAMENTO_HENRYPRIMME_PONTO = 19;

		private const int EQUIPAMENTO_HENRYPRIMME_PONTOSF = 24;

		private const int EQUIPAMENTO_HENRYHEXA = 26;

		private const int EQUIPAMENTO_HENRYPRIMME_ACESSO_ARGOS = 20;

		private const int EQUIPAMENTO_TOPDATA = 101;

		private const int EQUIPAMENTO_DIMEP = 103;

		private const int DIMEP_PRINTPOINT_II = 104;

		private const int DIMEP_MINIPRINT = 105;

		private const int DIMEP_PRINTPOINT_III = 106;

		private const int DIMEP_SMARTPRINT = 107;

		private const int DIMEP_SMARTPOINT = 108;

		/// <summary>
		/// Events are invoked without null checks, so each one used by a run needs a subscriber
		/// before exporting.
		/// </summary>
		public event ProgressoEventHandler Progresso;

		public event ErrosIgnoradosEventHandler ErrosIgnoradosEvent;

		public event ErroEventHandler ErroEvent;

		public event ExportacaoFinalizadaEventHandler ExportacaoFinalizada;

		public event PreparacaoEventHandler Preparacao;

		/// <summary>
		/// The handler's bool answer decides whether the export may overwrite a target that already
		/// has companies.
		/// </summary>
		public event AvisoEmpresasExistentesEventHandler AvisoEmpresasExistentes;

		/// <summary>
		/// Resets run state for a new export. The three requesters are dereferenced here, so
		/// CarregarDadosRequisicao must have completed first.
		/// </summary>
		public void PrepararExportacao(string bancoSelecionado)
		{
			_cancelar = false;
			_deveIgnorarTodosErros = false;
			_ultimaLinhaExportacao = 0;
			_traducao = Utils.Tradutor;
			_requisicaoPontoWeb.BancoPontoWebSelecionado = bancoSelecionado;
			_requisicaoIntegracaoExterna.BancoPontoWebSelecionado = bancoSelecionado;
			_requisicaoWebServiceBackups.BancoPontoWebSelecionado = bancoSelecionado;
			PreencherDicionarioPassosExportacao();
			// A new list, so errors ignored in an earlier export are not shown again after this
			// one.
			ListaErrosIgnorados = new List<InformacoesErroExportacao>();
		}

		/// <summary>
		/// A fresh run checks the remote companies, which may ask the user and take a backup, and
		/// posts a start log; a resume skips both, so they happen once per export.
		/// </summary>
		public void Exportar(bool retomarExportacao = false)
		{
			try
			{
				if (!retomarExportacao)
				{
					ValidarEmpresasCadastradas();
					_requisicaoIntegracaoExterna.Post("GravarLogsIniciarBkp", null);
				}
				// Steps run in enum order from PassoInicialExportacao up to the largest key, each
				// enum value in that range being looked up in the dictionary.
				for (PassosExportacao passoExportacao = PassoInicialExportacao; passoExportacao <= _dicionarioPassosExportacao.Last().Key; passoExportacao++)
				{
					// Step methods only return early on the flag; this check turns it into
					// ExportacaoCanceladaException at the next step boundary.
					if (_cancelar)
					{
						throw new ExportacaoCanceladaException();
					}
					// While ignore-all is on, a failure records its errors, moves the start line
					// past the failed row with PularLinha and reruns the same step from there
					// until it completes; without ignore-all the filter does not match and the run
					// stops.
					while (true)
					{
						try
						{
							_dicionarioPassosExportacao[passoExportacao]();
							break;
						}
						catch (ExportacaoException ex) when (_deveIgnorarTodosErros)
						{
							ListaErrosIgnorados.AddRange(ex.Erros);
							Utils.GravarLogExportacao(ex);
							Utils.GravarLogExportacao(_traducao.TraduzPalavra("Usuário escolheu") + " " + _traducao.TraduzPalavra("Ignorar"));
							PassoInicialExportacao = _ultimoPassoExportacao.GetValueOrDefault();
							LinhaInicialExportacao = PularLinha(ex.LinhaBase);
						}
					}
				}
				Utils.GravarLogExportacao(Utils.Tradutor.TraduzPalavra("Processo concluído"));
				Utils.ExibirMensagem(Utils.Tradutor.TraduzPalavra("Processo concluído com êxito"), MessageBoxIcon.Asterisk, MessageBoxButtons.OK);
				ExportacaoFinalizada();
				MostrarErrosIgnorados();
			}
			catch (ExportacaoException ex)
			{
				// The run pauses here rather than ends: errors and row index are kept for
				// RetomarExportacao, ErroEvent lets the user choose, and ExportacaoFinalizada is
				// not raised.
				Utils.GravarLogExportacao(ex);
				_ultimosErrosExportacao = ex.Erros;
				_ultimaLinhaExportacao = ex.LinhaBase;
				ErroEvent(ex.CriarMensagemErro(), this);
			}
			catch (ExportacaoCanceladaException ex)
			{
				// A cancel still counts as finished and still lists the errors ignored before it.
				Utils.GravarLogExportacao(Utils.Tradutor.TraduzPalavra("Cancelado pelo usuário"));
				Utils.ExibirMensagem(ex.Mensagem, MessageBoxIcon.Exclamation, MessageBoxButtons.OK);
				ExportacaoFinalizada();
				MostrarErrosIgnorados();
			}
			catch (ExportacaoRequisicaoException ex)
			{
				// Request failures end the run without listing ignored errors.
				Utils.GravarLogExportacao(ex);
				Utils.ExibirMensagem(ex.Mensagem, MessageBoxIcon.Hand, MessageBoxButtons.OK);
				ExportacaoFinalizada();
			}
			catch (RequisicaoException ex)
			{
				Utils.ExibirMensagem(Utils.Tradutor.TraduzPalavra(ex.Message), MessageBoxIcon.Hand, MessageBoxButtons.OK);
				ExportacaoFinalizada();
			}
			catch (Exception ex)
			{
				// Any other exception, including the plain Exception thrown by
				// ValidarEmpresasCadastradas and GerarBackupPontoWeb, is logged and shown as an
				// unexpected error.
				Utils.GravarErro(ex);
				Utils.ExibirMensagem(Utils.Tradutor.TraduzPalavra("Houve um erro inesperado durante a exportação"), MessageBoxIcon.Hand, MessageBoxButtons.OK);
				ExportacaoFinalizada();
			}
		}

		/// <summary>
		/// Only when the remote side already has companies is the user asked, given the remote list
		/// and the local companies; declining cancels the run, and accepting logs the choice and
		/// takes a remote restore point before anything is written. An empty remote list skips
		/// both.
		/// </summary>
		private void ValidarEmpresasCadastradas()
		{
			RequisicaoHttpResultado requisicaoHttpResultado = _requisicaoIntegracaoExterna.Get("Empresas");
			if (requisicaoHttpResultado.Erro)
			{
				throw new Exception(requisicaoHttpResultado.MensagemErro);
			}
			List<EmpresaDTO> list = JsonConvert.DeserializeObject<List<EmpresaDTO>>(requisicaoHttpResultado.Conteudo);
			if (list.Count > 0)
			{
				// The interpolated {1} renders as the literal 1, so the filter is id > 1, the same
				// one ExportarEmpresas uses.
				string sql = $"SELECT nome, cnpj FROM empresas where id > {1}";
				DataTable empresasBanco = _conexao.RetornaTabela(sql);
				if (!AvisoEmpresasExistentes(list, empresasBanco))
				{
					throw new ExportacaoCanceladaException();
				}
				Utils.GravarLogExportacao(_traducao.TraduzPalavra("Usuário escolheu") + " " + _traducao.TraduzPalavra("sobrescrever informações do banco de dados"));
				GerarBackupPontoWeb();
			}
		}

		/// <summary>
		/// Requests a remote restore point, then polls its status: success returns, while
		/// completion with errors or any failed request throws a plain Exception. Any other status
		/// value keeps the loop polling.
		/// </summary>
		private void GerarBackupPontoWeb()
		{
			Preparacao("Gerando ponto de restauração");
			RequisicaoHttpResultado requisicaoHttpResultado = _requisicaoWebServiceBackups.Post("Backups/PontoOff", null);
			if (requisicaoHttpResultado.Erro)
			{
				throw new Exception(requisicaoHttpResultado.MensagemErro);
			}
			while (true)
			{
				VerificarCancelamento(5000);
				RequisicaoHttpResultado requisicaoHttpResultadoStatus = _requisicaoWebServiceBackups.Get("Backups/StatusUltimo");
				if (requisicaoHttpResultadoStatus.Erro)
				{
					throw new Exception(requisicaoHttpResultadoStatus.MensagemErro);
				}
				BackupsDTO.TipoUploadConcluido tipoUploadConcluido = JsonConvert.DeserializeObject<BackupsDTO.TipoUploadConcluido>(requisicaoHttpResultadoStatus.Conteudo);
				if (tipoUploadConcluido == BackupsDTO.TipoUploadConcluido.ConcluidoComErros)
				{
					break;
				}
				if (tipoUploadConcluido == BackupsDTO.TipoUploadConcluido.ConcluidoSucesso)
				{
					return;
				}
			}
			throw new Exception("Erro ao gerar Ponto de Restauração");
		}

		/// <summary>
		/// Applies the user's answer to a stopped row and restarts Exportar as a resume on a pool
		/// thread. Repetir restarts at the failed row; Ignorar and IgnorarTodos record its errors
		/// and start after it via PularLinha, and IgnorarTodos also stops later errors from pausing
		/// the run. Cancelar only sets the flag, so the restarted Exportar throws before its first
		/// step and ends with the cancel message.
		/// </summary>
		public void RetomarExportacao(OpcoesFluxo opcao)
		{
			switch (opcao)
			{
			case OpcoesFluxo.Repetir:
				Utils.GravarLogExportacao(_traducao.TraduzPalavra("Usuário escolheu") + " " + _traducao.TraduzPalavra("Repetir"));
				LinhaInicialExportacao = _ultimaLinhaExportacao;
				PassoInicialExportacao = _ultimoPassoExportacao.GetValueOrDefault();
				break;
			case OpcoesFluxo.Ignorar:
				ListaErrosIgnorados.AddRange(_ultimosErrosExportacao);
				Utils.GravarLogExportacao(_traducao.TraduzPalavra("Usuário escolheu") + " " + _traducao.TraduzPalavra("Ignorar"));
				LinhaInicialExportacao = PularLinha(_ultimaLinhaExportacao);
				PassoInicialExportacao = _ultimoPassoExportacao.GetValueOrDefault();
				break;
			case OpcoesFluxo.IgnorarTodos:
				ListaErrosIgnorados.AddRange(_ultimosErrosExportacao);
				Utils.GravarLogExportacao(_traducao.TraduzPalavra("Usuário escolheu") + " " + _traducao.TraduzPalavra("Ignorar Todos"));
				LinhaInicialExportacao = PularLinha(_ultimaLinhaExportacao);
				PassoInicialExportacao = _ultimoPassoExportacao.GetValueOrDefault();
				_deveIgnorarTodosErros = true;
				break;
			case OpcoesFluxo.Cancelar:
				Cancelar();
				break;
			}
			// Exportar is not awaited; its outcome reaches the caller only through the events and
			// message boxes.
			Task.Run(delegate
			{
				Exportar(retomarExportacao: true);
			});
		}

		/// <summary>
		/// Only raises the flag; the running step stops at its next row check, and Exportar stops
		/// at its next step.
		/// </summary>
		public void Cancelar()
		{
			_cancelar = true;
		}

		/// <summary>
		/// Authenticates with the given credentials and returns the table produced by the token
		/// request. The integration requester's token is copied into the other two, so all three
		/// share one login; only the backup requester targets Utils.CaminhoWebServiceBackups.
		/// </summary>
		public async Task<DataTable> CarregarDadosRequisicao(string email, string senha)
		{
			Preparacao("Buscando autenticação");
			_requisicaoIntegracaoExterna = new RequisicaoHttp
			{
				Email = email,
				Senha = senha
			};
			DataTable result = await _requisicaoIntegracaoExterna.RequisitarTokenAsync();
			_requisicaoPontoWeb = new RequisicaoHttp
			{
				Email = email,
				Senha = senha,
				Token = _requisicaoIntegracaoExterna.Token
			};
			_requisicaoWebServiceBackups = new RequisicaoHttp
			{
				UrlServidor = Utils.CaminhoWebServiceBackups,
				Email = email,
				Senha = senha,
				Token = _requisicaoIntegracaoExterna.Token
			};
			return result;
		}

		/// <summary>
		/// Opens the local source database. The preparation message appears only on a fresh run,
		/// and a non-empty TimeoutConsulta app setting overrides the connection's response timeout
		/// through SafeInt.
		/// </summary>
		public void CarregarBancoDeDadosParaExportacao()
		{
			BancoDeDados bancoDeDados = new BancoDeDados();
			if (LinhaInicialExportacao == 0 && !_ultimoPassoExportacao.HasValue)
			{
				Preparacao("Carregando banco de dados");
			}
			_conexao = bancoDeDados.CriarBancoDeDados();
			TipoBancoExportado = bancoDeDados.TipoBanco;
			string timeoutConsulta = ConfigurationManager.AppSettings["TimeoutConsulta"];
			if (!string.IsNullOrEmpty(timeoutConsulta))
			{
				_conexao.TimeOutResposta = timeoutConsulta.SafeInt();
			}
		}

		/// <summary>
		/// Posts each local company with id above 1, starting at the resume index; progress shows i
		/// + 1 of the row count, e.g. index 4 of 10 shows 5/10.
		/// </summary>
		private void ExportarEmpresas()
		{
			_passoExportacao = PassosExportacao.Empresas;
			_mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("empresas").ToLower();
			using DataTable dataTable = _conexao.RetornaTabela($"select * from empresas where id > {1}");
			for (int i = RetornarIndicePrimeiraLinhaExportacao(); i <= dataTable.Rows.Count - 1; i++)
			{
				AtualizarUltimoPassoExportacao(dataTable.Rows.Count);
				Progresso(_mensagemProgresso, i + 1, dataTable.Rows.Count);
				DataRow dataRow = dataTable.Rows[i];
				if (_cancelar)
				{
					return;
				}
				// A blank or whitespace ajuste_rel_modweb is sent as null, not as empty text.
				string configEspecificaInclusaoManualPonto = (!string.IsNullOrWhiteSpace(dataRow["ajuste_rel_modweb"].ToString())) ? dataRow["ajuste_rel_modweb"].ToString() : null;
				EmpresaDTO empresaDTO = new EmpresaDTO
				{
					Cep = dataRow["cep"].ToString(),
					Fax = dataRow["fax"].ToString(),
					CEI = dataRow["cnae"].ToString(),
					Nome = dataRow["nome"].ToString(),
					Uf = dataRow["estado"].ToString(),
					Pais = dataRow["pais"].ToString(),
					Documento = dataRow["cnpj"].ToString(),
					Bairro = dataRow["bairro"].ToString(),
					Cidade = dataRow["cidade"].ToString(),
					Telefone = dataRow["telefone"].ToString(),
					Endereco = dataRow["endereco"].ToString(),
					Inscricao = dataRow["inscricao"].ToString(),
					NFolhaEmpresa = dataRow["n_folha"].ToString(),
					TipoDocumento = (dataRow["usa_cpf"].SafeBool() ? EmpresaDTO.TipoDeDocumento.Cpf : EmpresaDTO.TipoDeDocumento.Cnpj),
					ResponsavelCargo = dataRow["cartao_cargo"].ToString(),
					ResponsavelNome = dataRow["cartao_responsavel"].ToString(),
					ResponsavelEmail = dataRow["responsavel_email"].ToString(),
					ConfigEspecificaInclusaoManualPonto = configEspecificaInclusaoManualPonto
				};
				// An empty country is sent as Brasil.
				if (string.IsNullOrEmpty(empresaDTO.Pais))
				{
					empresaDTO.Pais = "Brasil";
				}
				// Only this call adds ignorarValidacoesTipoRep=true to the request.
				RequisicaoHttpResultado requisicaoHttpResultado = _requisicaoIntegracaoExterna.Post("Empresas", empresaDTO, "ignorarValidacoesTipoRep=true");
				if (requisicaoHttpResultado.Erro)
				{
					List<string> list = new List<string>
					{
						"Id: " + dataRow["id"],
						_traducao.TraduzPalavra("Nome") + ": " + empresaDTO.Nome,
						_traducao.TraduzPalavra("CNPJ/CPF") + ": " + empresaDTO.Documento
					};
					// The context lines identify the row in the error message, and i is the index
					// reported with the failure, which decides where a resume starts.
					LancarErro(requisicaoHttpResultado, _passoExportacao, i, list);
				}
			}
		}

		/// <summary>
		/// Each schedule spans several rows sharing a numero, so rows are grouped and one
		/// HorarioDTO is built per group from its first row, with days from every row. Schedules
		/// used by employees on a monthly scale are posted again as monthly-scale copies in a
		/// second phase, and resume indexes cover both phases: group i reports i, copy j reports
		/// groups + j.
		/// </summary>
		private void ExportarHorarios()
		{
			_passoExportacao = PassosExportacao.Horarios;
			_mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("horários").ToLower();
			List<HorarioDTO> cadastrosEscalaMensal = new List<HorarioDTO>();
			int indicePrimeiraLinha = RetornarIndicePrimeiraLinhaExportacao();
			bool preencherFolga = RetornaPreencherFolgaConfigs();
			bool usaConfigEspecialDescanso = ConsultarConfiguracaoEspecial("config_especial").ToUpper().Contains("VIP_INFO_NORMETRA");
			List<List<DataRow>> source;
			using (DataTable dataTable = _conexao.RetornaTabela("select * from horarios"))
			{
				source = dataTable.Rows.Cast<DataRow>().GroupBy((DataRow x) => x["numero"])
					.Select((IGrouping<object, DataRow> x) => x.Select((DataRow y) => y).ToList())
					.ToList<List<DataRow>>();
				// Unlike the other steps this loop always starts at 0: groups before the resume
				// index are rebuilt but not posted, so the copy list gets the same entries and
				// positions on every run. Note that it passes the table's row count, not the group
				// count.
				for (int i = 0; i <= source.Count - 1; i++)
				{
					AtualizarUltimoPassoExportacao(dataTable.Rows.Count);
					List<DataRow> list = source[i];
					Progresso(_mensagemProgresso, i + 1, source.Count);
					DataRow dataRow = list[0];
					if (_cancelar)
					{
						return;
					}
					HorarioDTO horarioDTO = BuscarDadosHorario(dataRow);
					horarioDTO.Opcoes = BuscarOpcoesHorario(dataRow, preencherFolga, horarioDTO);
					horarioDTO.Extras = BuscarExtrasHorario(dataRow, horarioDTO);
					horarioDTO.Descanso = BuscarDescansoHorario(dataRow, horarioDTO, usaConfigEspecialDescanso);
					horarioDTO.FaixasExtras = BuscarFaixasExtrasHorario(dataRow);
					horarioDTO.Dias = BuscarDiasHorario(list, horarioDTO.Opcoes);
					horarioDTO.ColunasEmDias = BuscarListaColunasEmDia(dataRow);
					// The folga setting overrides whatever BuscarOpcoesHorario chose for blank
					// days.
					if (preencherFolga)
					{
						horarioDTO.Opcoes.PreencherFaltasQuandoDiaEstiverEmBranco = true;
						horarioDTO.Opcoes.TipoPreencherQuandoDiaEstiverEmBranco = HorarioOpcoesDTO.TipoPreencherDiaEmBranco.Folga;
					}
					if (horarioDTO.Opcoes.UsaToleranciaEspecifica)
					{
						using DataTable dataTableTolerancia = _conexao.RetornaTabela($"select * from tolerancia_especifica where horario_num = {horarioDTO.Numero}");
						horarioDTO.ToleranciaEspecifica = BuscarToleranciasEspecificaHorario(dataTableTolerancia);
					}
					// A null result marks a group skipped for a resume and counts as no error.
					RequisicaoHttpResultado requisicaoHttpResultado = (i >= indicePrimeiraLinha) ? _requisicaoIntegracaoExterna.Post("Horarios", horarioDTO) : null;
					if (requisicaoHttpResultado != null && requisicaoHttpResultado.Erro)
					{
						List<string> list2 = new List<string>
						{
							_traducao.TraduzPalavra("Descrição") + ": " + horarioDTO.Descricao,
							_traducao.TraduzPalavra("Número") + " " + _traducao.TraduzPalavra("do").ToLower() + " " + _traducao.TraduzPalavra("Horário") + ": " + horarioDTO.Numero
						};
						List<string> linhaBase = list2;
						LancarErro(requisicaoHttpResultado, _passoExportacao, i, linhaBase);
					}
					// The copy reuses the DTO after it was posted: its first day becomes Dia, the
					// day list is emptied, and type and description change.
					if (_conexao.TemRegistros(RetornarConsultaSqlFuncionariosEmEscalaMensal(horarioDTO.Numero)))
					{
						horarioDTO.Dia = horarioDTO.Dias.First();
						horarioDTO.Dias.Clear();
						horarioDTO.Tipo = HorarioDTO.TipoHorario.EscalaMensal;
						horarioDTO.Descricao = RetornarNomeHorarioEscalaMensal(horarioDTO.Descricao);
						cadastrosEscalaMensal.Add(horarioDTO);
					}
				}
			}
			if (cadastrosEscalaMensal.Count <= 0)
			{
				return;
			}
			_mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("horários de escalas mensais").ToLower();
			// With 10 groups, a copy failing at j = 2 reports 12; repeating starts the first loop
			// at 12 so no group posts, and this loop starts at 12 - 10 = 2. A fresh run or a
			// failure in a group, e.g. index 4, gives a negative difference, so copies start at 0.
			for (int j = Math.Max(0, indicePrimeiraLinha - source.Count); j < cadastrosEscalaMensal.Count; j++)
			{
				Progresso(_mensagemProgresso, j + 1, cadastrosEscalaMensal.Count);
				HorarioDTO horarioEscalaMensal = cadastrosEscalaMensal[j];
				if (_cancelar)
				{
					return;
				}
				RequisicaoHttpResultado requisicaoHttpResultadoEscalaMensal = _requisicaoIntegracaoExterna.Post("Horarios", horarioEscalaMensal);
				if (requisicaoHttpResultadoEscalaMensal.Erro)
				{
					List<string> list3 = new List<string>
					{
						_traducao.TraduzPalavra("Descrição") + ": " + horarioEscalaMensal.Descricao,
						_traducao.TraduzPalavra("Número") + " " + _traducao.TraduzPalavra("do").ToLower() + " " + _traducao.TraduzPalavra("Horário") + ": " + horarioEscalaMensal.Numero
					};
					List<string> linhaBaseEscalaMensal = list3;
					// This error carries index j from the copy list offset by the group count, so
					// a resume skips every group and continues in the copy list.
					LancarErro(requisicaoHttpResultadoEscalaMensal, _passoExportacao, source.Count + j, linhaBaseEscalaMensal);
				}
			}
		}

		/// <summary>
		/// Turns each cyclic scale into a new EscalaCiclica schedule numbered after the highest
		/// existing schedule number. Its base data comes from the schedule of the scale's first
		/// cycle item, and each item in ciclo order becomes one day with its own schedule and
		/// duration.
		/// </summary>
		private void ExportarEscalas()
		{
			_passoExportacao = PassosExportacao.EscalasCiclicas;
			_mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("escalas").ToLower();
			int numero = 0;
			bool preencherFolga = RetornaPreencherFolgaConfigs();
			bool usaConfigEspecialDescanso = ConsultarConfiguracaoEspecial("config_especial").ToUpper().Contains("VIP_INFO_NORMETRA");
			// Descending order puts the largest numero first; an empty table leaves numero at 0.
			using (DataTable dataTable = _conexao.RetornaTabela("select numero from horarios order by numero desc", 1))
			{
				if (dataTable.Rows.Count > 0)
				{
					numero = dataTable.Rows[0]["numero"].SafeInt();
				}
			}
			List<DataRow> dadosCiclosEscala;
			using (DataTable dataTableCiclos = _conexao.RetornaTabela("select * from escalas_itens order by ciclo"))
			{
				dadosCiclosEscala = dataTableCiclos.Rows.Cast<DataRow>().ToList();
			}
			using DataTable dataTableEscalas = _conexao.RetornaTabela("select * from escalas");
			for (int i = RetornarIndicePrimeiraLinhaExportacao(); i <= dataTableEscalas.Rows.Count - 1; i++)
			{
				AtualizarUltimoPassoExportacao(dataTableEscalas.Rows.Count);
				DataRow item = dataTableEscalas.Rows[i];
				int numeroDia = 0;
				Progresso(_mensagemProgresso, i + 1, dataTableEscalas.Rows.Count);
				// break ends the loop and so the method, the same as return in the other steps.
				if (_cancelar)
				{
					break;
				}
				// A scale with no cycle items is skipped without a post.
				DataRow dataRow = dadosCiclosEscala.Where((DataRow x) => x["escala_id"].ToString() == item["id"].ToString()).FirstOrDefault();
				if (dataRow == null)
				{
					continue;
				}
				DataRow dataRowHorario = RetornarHorario(dataRow["horario_num"].SafeInt());
				HorarioDTO horarioDTO = BuscarDadosHorario(dataRowHorario);
				// The number derives from the row position, e.g. highest existing 15 and index 3
				// gives 19, so it lies above every exported schedule number.
				int numeroHorario = numero + (i + 1);
				horarioDTO.Tipo = HorarioDTO.TipoHorario.EscalaCiclica;
				horarioDTO.Descricao = item["descricao"].ToString();
				horarioDTO.DataBase = Convert.ToDateTime(item["data_base"].ToString());
				horarioDTO.Opcoes = BuscarOpcoesHorario(dataRowHorario, preencherFolga);
				horarioDTO.Extras = BuscarExtrasHorario(dataRowHorario);
				horarioDTO.Descanso = BuscarDescansoHorario(dataRowHorario, null, usaConfigEspecialDescanso);
				horarioDTO.FaixasExtras = BuscarFaixasExtrasHorario(dataRowHorario);
				List<HorarioItemDTO> list = new List<HorarioItemDTO>();
				foreach (DataRow ciclo in dadosCiclosEscala.Where((DataRow x) => x["escala_id"].ToString() == item["id"].ToString()))
				{
					HorarioItemDTO horarioItemDTO = PreencheDadosDiaHorario(horarioDTO.Opcoes, RetornarHorario(ciclo["horario_num"].SafeInt()));
					horarioItemDTO.HorarioNumero = numeroHorario;
					horarioItemDTO.Duracao = ciclo["duracao"].SafeInt();
					// DiaSemana takes a 0-based position in the cycle, counting the items in ciclo
					// order.
					horarioItemDTO.DiaSemana = numeroDia;
					numeroDia++;
					list.Add(horarioItemDTO);
				}
				horarioDTO.Ciclos = list;
				// The generated number is copied into the DTO and each child object so every part
				// refers to the new schedule.
				horarioDTO.Numero = numeroHorario;
				horarioDTO.Opcoes.HorarioNumero = numeroHorario;
				horarioDTO.Extras.HorarioNumero = numeroHorario;
				horarioDTO.Descanso.HorarioNumero = numeroHorario;
				foreach (HorarioFaixasDTO faixasExtra in horarioDTO.FaixasExtras)
				{
					faixasExtra.HorarioNumero = numeroHorario;
				}
				RequisicaoHttpResultado requisicaoHttpResultado = _requisicaoIntegracaoExterna.Post("Horarios", horarioDTO);
				if (requisicaoHttpResultado.Erro)
				{
					List<string> list2 = new List<string>
					{
						_traducao.TraduzPalavra("Descrição") + ": " + horarioDTO.Descricao,
						_traducao.TraduzPalavra("Número") + " " + _traducao.TraduzPalavra("do").ToLower() + " " + _traducao.TraduzPalavra("Horário") + ": " + horarioDTO.Numero
					};
					List<string> linhaBase = list2;
					LancarErro(requisicaoHttpResultado, _passoExportacao, i, linhaBase);
				}
			}
		}

		/// <summary>
		/// Posts each function as an object holding only its description.
		/// </summary>
		private void ExportarFuncoes()
		{
			_passoExportacao = PassosExportacao.Funcoes;
			_mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("funções").ToLower();
			using DataTable dataTable = _conexao.RetornaTabela("select * from funcoes");
			for (int i = RetornarIndicePrimeiraLinhaExportacao(); i <= dataTable.Rows.Count - 1; i++)
			{
				AtualizarUltimoPassoExportacao(dataTable.Rows.Count);
				Progresso(_mensagemProgresso, i + 1, dataTable.Rows.Count);
				DataRow dataRow = dataTable.Rows[i];
				if (_cancelar)
				{
					return;
				}
				var funcao = new
				{
					Descricao = dataRow["descricao"].ToString()
				};
				RequisicaoHttpResultado requisicaoHttpResultado = _requisicaoIntegracaoExterna.Post("Funcoes", funcao);
				if (requisicaoHttpResultado.Erro)
				{
					List<string> list = new List<string>
					{
						"Id: " + dataRow["id"],
						_traducao.TraduzPalavra("Descrição") + ": " + funcao.Descricao
					};
					LancarErro(requisicaoHttpResultado, _passoExportacao, i, list);
				}
			}
		}

		/// <summary>
		/// Posts each department with dep_n_folha as its number.
		/// </summary>
		private void ExportarDepartamentos()
		{
			_passoExportacao = PassosExportacao.Departamentos;
			_mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("departamentos").ToLower();
			using DataTable dataTable = _conexao.RetornaTabela("select * from departamentos");
			for (int i = RetornarIndicePrimeiraLinhaExportacao(); i <= dataTable.Rows.Count - 1; i++)
			{
				AtualizarUltimoPassoExportacao(dataTable.Rows.Count);
				Progresso(_mensagemProgresso, i + 1, dataTable.Rows.Count);
				DataRow dataRow = dataTable.Rows[i];
				if (_cancelar)
				{
					return;
				}
				var departamento = new
				{
					Numero = dataRow["dep_n_folha"].ToString(),
					Descricao = dataRow["descricao"].ToString()
				};
				RequisicaoHttpResultado requisicaoHttpResultado = _requisicaoIntegracaoExterna.Post("Departamentos", departamento);
				if (requisicaoHttpResultado.Erro)
				{
					List<string> list = new List<string>
					{
						"Id: " + dataRow["id"],
						_traducao.TraduzPalavra("Descrição") + ": " + departamento.Descricao
					};
					LancarErro(requisicaoHttpResultado, _passoExportacao, i, list);
				}
			}
		}

		/// <summary>
		/// Serves both filter steps: numeroFiltro picks table filtro{n}, endpoint Filtros{n} and
		/// the step, where 1 means Filtros1 and any other value Filtros2.
		/// </summary>
		private void ExportarFiltrosAvancadosDeFuncionarios(int numeroFiltro)
		{
			_passoExportacao = (numeroFiltro == 1) ? PassosExportacao.Filtros1 : PassosExportacao.Filtros2;
			_mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra($"Filtros {numeroFiltro}").ToLower();
			using DataTable dataTable = _conexao.RetornaTabela($"select * from filtro{numeroFiltro}");
			for (int i = RetornarIndicePrimeiraLinhaExportacao(); i <= dataTable.Rows.Count - 1; i++)
			{
				AtualizarUltimoPassoExportacao(dataTable.Rows.Count);
				Progresso(_mensagemProgresso, i + 1, dataTable.Rows.Count);
				DataRow dataRow = dataTable.Rows[i];
				if (_cancelar)
				{
					return;
				}
				var filtro = new
				{
					Codigo = dataRow["codigo"].ToString(),
					Descricao = dataRow["descricao"].ToString()
				};
				RequisicaoHttpResultado requisicaoHttpResultado = _requisicaoIntegracaoExterna.Post($"Filtros{numeroFiltro}", filtro);
				if (requisicaoHttpResultado.Erro)
				{
					List<string> list = new List<string>
					{
						"Id: " + dataRow["id"],
						_traducao.TraduzPalavra("Descrição") + ": " + filtro.Descricao
					};
					LancarErro(requisicaoHttpResultado, _passoExportacao, i, list);
				}
			}
		}
	}
}
