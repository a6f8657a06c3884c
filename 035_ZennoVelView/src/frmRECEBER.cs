/*
 * Receives records from the configured device, imports them into a local text file, and then ends
 * the whole process. On load it validates the configuration, picks a hub from the device's
 * communication type, and authenticates. With the Tcp method it connects and asks the client to
 * receive records. Progress events then update the bar, and the end-of-communication event
 * triggers the gateway import, the disconnect and the exit. With any other method it imports
 * straight from the gateway and exits. The import pages through records from the saved last id,
 * writing the file and saving the new last id after each page.
 */
using Galnelia.Autenticacao.Client;
using ZennoVel.Cliente;
using ZennoVel.View.Logging;
using ZennoVel.View.Models;
using ZennoVel.View.Services;
using ZennoVel.View.Utils;
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using System.Threading.Tasks;
using System.Windows.Forms;
using MetodoRecebimento = ZennoVel.View.Services.ConfiguracaoService.TipoMetodoRecebimento;

namespace ZennoVel.View
{
    public partial class frmRECEBER : Form
    {
        private string _lang;
        private ConfiguracaoService _config;
        private readonly ILogger _logger = new Logger();
        private readonly ComunicacaoCliente _comunicacaoCliente = new ComunicacaoCliente();
        /// <summary>
        /// Shared by the load and by each gateway import, so both authenticate with the stored
        /// email and password against SessaoService.CaminhoAutenticador.
        /// </summary>
        private readonly RequisicaoToken _requisicaoToken = new RequisicaoToken(new RequisicaoOptions() { ClientId = "2", UrlServidorAutenticacao = SessaoService.CaminhoAutenticador });

        public frmRECEBER()
        {
            InitializeComponent();
        }
        #region EVENTOS

        private async void frmRECEBER_Load(object sender, EventArgs e)
        {
            // Handlers are attached before any connection is made, so every event the client
            // raises for this run reaches the form.
            _comunicacaoCliente.OnConexaoErro += OnConexaoErroHandler;
            _comunicacaoCliente.OnConexaoInstavel += OnConexaoInstavelHandler;
            _comunicacaoCliente.OnAndamentoComunicacao += OnAndamentoComunicacaoHandler;
            _comunicacaoCliente.OnTerminoComunicacao += OnTerminoComunicacaoHandlerAsync;

            _lang = Extensions.LerCfglan();
            // _config is loaded here and read by every later method, including ConsistirDados on
            // the next line and the cancel button.
            _config = ConfiguracaoService.BuscarConfiguracao();

            if (!ConsistirDados())
            {
                // Environment.Exit ends the whole process, not only this form, so an invalid
                // configuration closes the application once the warning is shown.
                Environment.Exit(0);
            }

            try
            {
                // Default hub name. It is replaced only when the configured device is found in the
                // account's list and its type is IdCloud. If the device is missing from the list,
                // the default stays.
                var hub = "ComunicacaoHub";
                var equipamentoService = new EquipamentoService();
                var equipamento = (await equipamentoService.ListarEquipamentosAsync(_config.Email, _config.Senha, _config.BancoId)).Where(x => x.Id == _config.EquipamentoId).FirstOrDefault();
                if (equipamento != null && equipamento.TipoDeComunicacao == Equipamento.TipoComunicacao.IdCloud)
                {
                    hub = "ComunicacaoIdCloudHub";
                }

                _logger.LogInformation($"Autenticando usuário {_config.Email}.");
                var token = await _requisicaoToken.BuscarTokenPorSenhaAsync(_config.Email, _config.Senha, usarCookie: true);

                // On the Tcp path this method returns once reception has started, and
                // OnTerminoComunicacaoHandlerAsync later does the import and the exit. Every other
                // method imports and exits right here.
                if (_config.MetodoRecebimento == MetodoRecebimento.Tcp)
                {
                    _comunicacaoCliente.CaminhoGateway = SessaoService.CaminhoGateway;

                    _logger.LogInformation("Conectando com o ZennoVel.");
                    await _comunicacaoCliente.ConectarAsync(token.AccessToken, _config.BancoId, _lang, hub);

                    _logger.LogInformation($"Recebendo registros do equipamento {_config.EquipamentoId}.");
                    _comunicacaoCliente.ReceberRegistros(_config.EquipamentoId);
                }
                else
                {
                    _logger.LogInformation($"Recebendo registros do equipamento {_config.EquipamentoId}.");

                    await BuscarRegistrosGatewayAsync();
                    "Comunicação concluída".Mensagem(MessageBoxIcon.Information);
                    Environment.Exit(0);
                }
            }
            catch (Exception ex)
            {
                ex.Message.Mensagem(MessageBoxIcon.Error);
                _logger.LogError(ex.Message, ex);
                // When SessaoService.Coleta is set, the failure is also appended to
                // FalhaAgendamento.txt before the process exits.
                if (SessaoService.Coleta)
                {
                    GravarLogFalhaAgendamento(ex.Message);
                }
                Environment.Exit(0);
            }
        }

        private void btnCANCELAR_Click(object sender, EventArgs e)
        {
            // Cancelling applies only to the Tcp path. With any other method the click does
            // nothing.
            if (_config.MetodoRecebimento == MetodoRecebimento.Tcp)
            {
                _logger.LogInformation("Cancelando comunicação.");
                _comunicacaoCliente.CancelarComunicacao(_config.EquipamentoId);
            }
        }

        #endregion

        #region ZENNOVEL CONNECT

        private void OnConexaoErroHandler(Exception ex)
        {
            _logger.LogError(ex.Message, ex);
        }

        private void OnConexaoInstavelHandler()
        {
            _logger.LogInformation("Conexão instável.");
        }

        private void OnAndamentoComunicacaoHandler(MensagemComunicacao mensagem)
        {
            if (mensagem.Tipo == MensagemComunicacao.TipoMensagem.ProgressBar)
            {
                // Invoke runs the update on the thread that owns the form, so controls can be
                // changed even if the client raises the event on another thread. Maximum is set
                // before Value because a Value above Maximum throws. For example, Total 500 and
                // Atual 120 give a bar filled to 24% in blocks instead of the marquee.
                Invoke(new Action(() =>
                {
                    prbCOMUNICANDO.Maximum = mensagem.Total;
                    prbCOMUNICANDO.Value = mensagem.Atual;
                    prbCOMUNICANDO.Style = ProgressBarStyle.Blocks;
                }));
            }
            else
            {
                // Any non-progress message replaces the label text and returns the bar to marquee,
                // since no count is known.
                Invoke(new Action(() =>
                {
                    lblRECEBENDO.Text = mensagem.Mensagem;
                    prbCOMUNICANDO.Style = ProgressBarStyle.Marquee;
                }));
            }
        }

        private async void OnTerminoComunicacaoHandlerAsync(string aviso)
        {
            try
            {
                // Invoke waits for the delegate to finish, so the import below starts only after
                // this notice has been handled.
                Invoke(new Action(() =>
                {
                    if (string.IsNullOrEmpty(aviso))
                    {
                        var msg = "Comunicação com o equipamento concluída.";

                        msg.Mensagem(MessageBoxIcon.Information);
                        _logger.LogInformation(msg);
                    }
                    else
                    {
                        // A non-empty aviso is reported as an error, but the import below still
                        // runs.
                        aviso.Mensagem(MessageBoxIcon.Error);
                        _logger.LogInformation(aviso);
                    }
                }));

                await BuscarRegistrosGatewayAsync();
            }
            catch (Exception ex)
            {
                ex.Message.Mensagem(MessageBoxIcon.Error);
                _logger.LogError(ex.Message, ex);
                if (SessaoService.Coleta)
                {
                    GravarLogFalhaAgendamento(ex.Message);
                }
            }
            finally
            {
                // Disconnect runs whether the import succeeded or failed, and the process exits
                // either way.
                _comunicacaoCliente.Desconectar();
            }

            Environment.Exit(0);
        }

        #endregion

        #region MÉTODOS

        /// <summary>
        /// Returns false, after a warning, at the first missing item. The user is checked first,
        /// then the device, where an EquipamentoId of 0 counts as not configured.
        /// </summary>
        private bool ConsistirDados()
        {
            if (!_config.UsuarioConfigurado())
            {
                "Usuário não configurado.".Mensagem(MessageBoxIcon.Warning);

                _logger.LogInformation("Usuário não configurado.");
                return false;
            }

            if (_config.EquipamentoId == 0)
            {
                "Equipamento não configurado.".Mensagem(MessageBoxIcon.Warning);

                _logger.LogInformation("Equipamento não configurado.");
                return false;
            }

            return true;
        }

        private async Task BuscarRegistrosGatewayAsync()
        {
            Invoke(new Action(() =>
            {
                lblRECEBENDO.Text = "Importando registros para o sistema.";
                prbCOMUNICANDO.Style = ProgressBarStyle.Marquee;
            }));

            var requisicaoService = new RequisicaoService();
            var token = await _requisicaoToken.BuscarTokenPorSenhaAsync(_config.Email, _config.Senha, usarCookie: true);

            // The first request starts from the saved last id. After each page, the server's
            // IdProximosRegistros becomes the next starting point.
            var retorno = new RetornoRegistros { IdProximosRegistros = _config.UltimoRegistro };
            // Applies to each page request separately, not to the whole loop.
            var timeout = TimeSpan.FromMinutes(2);
            var primeiraIteracao = true;

            // Se retornar null não existe mais registros para importar
            do
            {
                // Each page asks for at most 1000 records starting at registroId.
                var parametros = $"registroId={retorno.IdProximosRegistros.Value}&equipamentoId={_config.EquipamentoId}&quantidade={1000}";
                retorno = await requisicaoService.GetAsync<RetornoRegistros>("Registros?" + parametros, token.AccessToken, _config.BancoId, timeout);

                _logger.LogInformation($"{retorno.Registros.Count} registro(s) recebidos(s).");

                // Only the first page overwrites registros.txt, and later pages append. For
                // example, pages of 1000, 1000 and 300 records leave 2300 lines.
                SalvarArquivoRegistros(retorno.Registros, !primeiraIteracao);
                SalvarUltimoRegistro(retorno.Registros);
                primeiraIteracao = false;
            }
            while (retorno.IdProximosRegistros != null);
        }

        /// <summary>
        /// When append is false and there are no records, the old file is deleted so no lines from
        /// a previous run remain. Otherwise each Registro is written as one line with
        /// Encoding.Default.
        /// </summary>
        private void SalvarArquivoRegistros(List<Registro> registros, bool append = false)
        {
            var caminhoArquivo2 = Path.Combine(SessaoService.CaminhoAplicacao, "registros.txt");

            if (registros.Count == 0 && !append)
            {
                File.Delete(caminhoArquivo2);
                return;
            }

            using (var sw = new StreamWriter(caminhoArquivo2, append, Encoding.Default))
            {
                foreach (var registro in registros)
                {
                    sw.WriteLine(registro.ToString());
                }
            }
        }

        private void SalvarUltimoRegistro(List<Registro> registros)
        {
            if (registros.Count > 0)
            {
                // The highest Id in the page becomes the resume point, not the last element. For
                // example, ids 7, 12 and 9 store 12.
                _config.UltimoRegistro = registros.Max(x => x.Id);
                _logger.LogInformation($"Último registro Id coletado {_config.UltimoRegistro} do equipamento {_config.EquipamentoId}.");
            }
            
            // The configuration is saved even for an empty page, so it is written once per page.
            _config.SalvarConfiguracao();
        }

        private void GravarLogFalhaAgendamento(string mensagem)
        {
            var caminhoArquivo = Path.Combine(SessaoService.CaminhoAplicacao, "FalhaAgendamento.txt");
            // Each line is prefixed with SessaoService.CodigoEquipamento, and the file is opened
            // for append so earlier failures are kept.
            var msg = $"{SessaoService.CodigoEquipamento} - {mensagem}";
            using (var sw = new StreamWriter(caminhoArquivo, true))
            {
                sw.WriteLine(msg);
            }
        }

        #endregion
    }
}
