/*
 * Sends date and time, the employer and the employees, read from text files, to the gateway and,
 * depending on the configured send method, on to the device through a hub connection. Load reads
 * the configuration and checks that a user and device are set. A scheduled run then ticks the
 * boxes from the session and sends at once; otherwise the user ticks the boxes and clicks Enviar.
 * EnviarAsync gets a token, connects to the hub only when a hub command will follow, and posts
 * employer and people through RequisicaoService. It runs each hub command through
 * ExecutarComandoAsync, which waits on _termino until the client's end event completes it, and it
 * closes the connection in its finally block.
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
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using System.Windows.Forms;

namespace ZennoVel.View
{
    public partial class frmENVIAR : Form
    {
        private string _lang;
        private ConfiguracaoService _config;
        /// <summary>
        /// True only after ConectarAsync has succeeded; the finally block of EnviarAsync uses it,
        /// so Desconectar runs only for an open connection.
        /// </summary>
        private bool _conectado;
        /// <summary>
        /// Replaced before each hub command and completed by OnTerminoComunicacaoHandler with the
        /// warning text, where null or empty means success.
        /// </summary>
        private TaskCompletionSource<string> _termino;
        private readonly ILogger _logger = new Logger();
        private readonly ComunicacaoCliente _comunicacaoCliente = new ComunicacaoCliente();
        private readonly RequisicaoService _requisicaoService = new RequisicaoService();
        private readonly RequisicaoToken _requisicaoToken = new RequisicaoToken(new RequisicaoOptions() { ClientId = "2", UrlServidorAutenticacao = SessaoService.CaminhoAutenticador });

        public frmENVIAR()
        {
            InitializeComponent();
        }

        #region EVENTOS

        /// <summary>
        /// A scheduled run (/datahora, /lista) sends at once and closes; otherwise the user picks what to send.
        /// </summary>
        private async void frmENVIAR_Load(object sender, EventArgs e)
        {
            // The handlers are attached before any connection is made, so no progress or end event
            // of a send is missed.
            _comunicacaoCliente.OnConexaoErro += OnConexaoErroHandler;
            _comunicacaoCliente.OnAndamentoComunicacao += OnAndamentoComunicacaoHandler;
            _comunicacaoCliente.OnTerminoComunicacao += OnTerminoComunicacaoHandler;

            _lang = Extensions.LerCfglan();
            _config = ConfiguracaoService.BuscarConfiguracao();

            // A missing user or device closes the form before anything is sent, in a scheduled run
            // too.
            if (!ConsistirDados())
            {
                Close();
                return;
            }

            if (SessaoService.EhAgendamento)
            {
                // The employer box is not ticked from the session, so a scheduled run sends only
                // date and time and the people list.
                chkDATAHORA.Checked = SessaoService.DataHora;
                chkFUNCIONARIOS.Checked = SessaoService.Lista;

                await EnviarAsync();
                Close();
            }
        }

        private async void btnENVIAR_Click(object sender, EventArgs e)
        {
            if (!chkDATAHORA.Checked && !chkEMPREGADOR.Checked && !chkFUNCIONARIOS.Checked)
            {
                "Selecione o que deseja enviar.".Mensagem(MessageBoxIcon.Warning);
                return;
            }

            // The same call runs before and after the send; EnviarAsync catches its own
            // exceptions, so the second call is always reached.
            SecPANEL1.TravarControles();
            await EnviarAsync();
            SecPANEL1.TravarControles();
        }

        private void btnFECHAR_Click(object sender, EventArgs e)
        {
            Close();
        }

        #endregion

        #region ZENNOVEL CONNECT

        private void OnConexaoErroHandler(Exception ex)
        {
            _logger.LogError(ex.Message, ex);
        }

        private void OnAndamentoComunicacaoHandler(MensagemComunicacao mensagem)
        {
            // Invoke runs the update on the UI thread, as the controls require. Maximum is set
            // before Value because the Value setter throws when the value lies outside Minimum to
            // Maximum.
            Invoke(new Action(() =>
            {
                if (mensagem.Tipo == MensagemComunicacao.TipoMensagem.ProgressBar)
                {
                    prbCOMUNICANDO.Maximum = mensagem.Total;
                    prbCOMUNICANDO.Value = mensagem.Atual;
                    prbCOMUNICANDO.Style = ProgressBarStyle.Blocks;
                }
                else
                {
                    lblENVIANDO.Text = mensagem.Mensagem;
                    prbCOMUNICANDO.Style = ProgressBarStyle.Marquee;
                }
            }));
        }

        private void OnTerminoComunicacaoHandler(string aviso)
        {
            // The null check covers an end event arriving before any command; TrySetResult ignores
            // a second end event for a command that is already completed.
            _termino?.TrySetResult(aviso);
        }

        #endregion

        #region MÉTODOS

        private bool ConsistirDados()
        {
            var mensagem = !_config.UsuarioConfigurado() ? "Usuário não configurado."
                : _config.EquipamentoId == 0 ? "Equipamento não configurado."
                : null;

            if (mensagem == null) return true;

            mensagem.Mensagem(MessageBoxIcon.Warning);
            _logger.LogInformation(mensagem);
            return false;
        }

        /// <summary>
        /// Employer and people go to the gateway's database; sent directly, the device then gets them
        /// through the hub. Date and time exist only on the device, so they always go through the hub.
        /// </summary>
        private async Task EnviarAsync()
        {
            try
            {
                var direto = _config.MetodoEnvio == ConfiguracaoService.TipoMetodoEnvio.EnviarDiretamenteEquipamento;

                _logger.LogInformation($"Autenticando usuário {_config.Email}.");
                var token = await _requisicaoToken.BuscarTokenPorSenhaAsync(_config.Email, _config.Senha, usarCookie: true);

                // A connection is opened only when a hub command will follow: date and time always
                // use it, employer and people only in direct mode. Example: only the employer
                // ticked and sending not direct gives no connection, only the POST.
                if (chkDATAHORA.Checked || (direto && (chkEMPREGADOR.Checked || chkFUNCIONARIOS.Checked)))
                    await ConectarAsync(token.AccessToken);

                if (chkDATAHORA.Checked)
                {
                    _logger.LogInformation($"Enviando data e hora ao equipamento {_config.EquipamentoId}.");
                    await ExecutarComandoAsync(() => _comunicacaoCliente.EnviarDataHora(_config.EquipamentoId));
                }

                if (chkEMPREGADOR.Checked)
                {
                    _logger.LogInformation($"Enviando empregador do equipamento {_config.EquipamentoId}.");
                    // The POST runs before the hub command, so the device is sent the employer
                    // already stored. A bad CEI or CPF in emp_sai.txt throws before anything is
                    // posted.
                    await _requisicaoService.PostAsync("Empregador", LerEmpregadorArquivo(), token.AccessToken, _config.BancoId);
                    if (direto) await ExecutarComandoAsync(() => _comunicacaoCliente.EnviarEmpregador(_config.EquipamentoId));
                }

                if (chkFUNCIONARIOS.Checked)
                    await EnviarFuncionariosAsync(token.AccessToken, direto);

                "Envio concluído.".Mensagem(MessageBoxIcon.Information);
                _logger.LogInformation("Envio concluído.");
            }
            catch (RequisicaoException ex)
            {
                ex.ExibirMensagem().Mensagem(MessageBoxIcon.Error);
                _logger.LogError(ex.ExibirMensagem(), ex);
            }
            catch (Exception ex)
            {
                ex.Message.Mensagem(MessageBoxIcon.Error);
                _logger.LogError(ex.Message, ex);
            }
            finally
            {
                // Desconectar runs only after a successful connect; the flag is reset in any case,
                // ready for the next send.
                if (_conectado) _comunicacaoCliente.Desconectar();
                _conectado = false;
            }
        }

        private async Task ConectarAsync(string token)
        {
            // As in frmRECEBER: the IdCloud hub only for a device of that communication type.
            var hub = "ComunicacaoHub";
            // The device list is requested again at each connect; a device not found in the
            // database keeps ComunicacaoHub.
            var equipamento = (await new EquipamentoService().ListarEquipamentosAsync(_config.Email, _config.Senha, _config.BancoId)).FirstOrDefault(x => x.Id == _config.EquipamentoId);
            if (equipamento != null && equipamento.TipoDeComunicacao == Equipamento.TipoComunicacao.IdCloud)
                hub = "ComunicacaoIdCloudHub";

            _logger.LogInformation("Conectando com o ZennoVel.");
            _comunicacaoCliente.CaminhoGateway = SessaoService.CaminhoGateway;
            await _comunicacaoCliente.ConectarAsync(token, _config.BancoId, _lang, hub);
            _conectado = true;
        }

        /// <summary>
        /// Invokes one hub command and waits for the end of the communication; a warning ends the send.
        /// </summary>
        private async Task ExecutarComandoAsync(Action comando)
        {
            // A new source is made before the command is invoked, so the end event of this command
            // completes this wait and not an earlier one.
            _termino = new TaskCompletionSource<string>();
            comando();

            var aviso = await _termino.Task;
            // A non-empty warning becomes an exception, which EnviarAsync shows and which skips
            // the remaining items.
            if (!string.IsNullOrEmpty(aviso)) throw new Exception(aviso);
        }

        private async Task EnviarFuncionariosAsync(string token, bool direto)
        {
            // The device model decides whether the document column of the file is a PIS or a CPF
            // and which check applies.
            var modelo = await new EquipamentoService().BuscarDadosModelo(_config.EquipamentoId, _config.Email, _config.Senha, _config.BancoId);
            var rejeitados = new List<Rejeitado>();
            var funcionarios = new List<Funcionario>();

            // People refused by the local check never reach the gateway; they are listed with
            // their CPF when they have no PIS.
            foreach (var funcionario in LerFuncionariosArquivo(modelo))
            {
                var motivo = ConsistirFuncionario(funcionario, modelo);
                if (motivo == null) funcionarios.Add(funcionario);
                else rejeitados.Add(new Rejeitado { NumeroIdentificador = funcionario.NumeroIdentificador, Nome = funcionario.Nome, Pis = funcionario.Pis ?? funcionario.Cpf, Motivo = motivo });
            }

            if (_config.UsarNiveisParaSepararEmpresas)
                await InformarNivelAsync(funcionarios);

            // Starts as a copy of the people accepted locally; people refused by the gateway are
            // then removed from it.
            var enviados = new List<Funcionario>(funcionarios);
            try
            {
                _logger.LogInformation($"Enviando {funcionarios.Count} funcionário(s) do equipamento {_config.EquipamentoId}.");
                if (funcionarios.Count > 0)
                    await _requisicaoService.PostAsync($"Pessoas?equipamentoId={_config.EquipamentoId}", funcionarios, token, _config.BancoId);
            }
            catch (RequisicaoException ex)
            {
                // The gateway keeps the others and names each refused one by its position: "[i].Campo".
                foreach (var erro in ex.Erros)
                {
                    // Example: Propriedade "[3].Pis" gives index 3, the fourth person posted. A
                    // property without that prefix, or an index past the list, gives null; Remove
                    // then changes nothing, and the rejection is listed with empty fields.
                    var indice = Regex.Match(erro.Propriedade ?? "", @"^\[(\d+)\]");
                    var funcionario = indice.Success ? funcionarios.ElementAtOrDefault(int.Parse(indice.Groups[1].Value)) : null;
                    enviados.Remove(funcionario);
                    rejeitados.Add(new Rejeitado { NumeroIdentificador = funcionario?.NumeroIdentificador, Nome = funcionario?.Nome, Pis = funcionario?.Pis ?? funcionario?.Cpf, Motivo = erro.Mensagem });
                }
            }

            // The hub copies the list to the device only when at least one person was accepted.
            if (direto && enviados.Count > 0)
                await ExecutarComandoAsync(() => _comunicacaoCliente.EnviarListaPessoas(_config.EquipamentoId));

            // The PIS, or else the CPF, of each accepted person is recorded in either mode. A
            // warning from the hub command throws before this line, and then nothing is recorded.
            Extensions.SalvarEnvioOk(enviados.Select(x => x.Pis ?? x.Cpf));
            _logger.LogInformation($"{enviados.Count} funcionário(s) enviado(s), {rejeitados.Count} rejeitado(s).");

            if (rejeitados.Count > 0) MostrarRejeitados(rejeitados);
        }

        /// <summary>
        /// fun_sai.txt, fixed width as the sister programs read it: identifier 0-19, name 24-73, PIS
        /// (the CPF for a device that requires it) 74-93, master 94 ("S"), situation 95 ("E" excluded),
        /// password 96-101, provisional number 105-124.
        /// </summary>
        private List<Funcionario> LerFuncionariosArquivo(EquipamentoModelo modelo)
        {
            var funcionarios = new List<Funcionario>();

            // Blank lines are skipped and each line is padded to 125 characters, so every
            // Substring below stays in range and a field missing from a short line reads as
            // spaces.
            foreach (var linha in File.ReadAllLines(Path.Combine(SessaoService.CaminhoAplicacao, "fun_sai.txt"), Encoding.Default).Where(x => x.Trim().Length > 0).Select(x => x.PadRight(125)))
            {
                var documento = linha.Substring(74, 20).Trim();
                var provisorio = linha.Substring(105, 20).Trim().RetirarZerosEsquerda();

                // For a model that requires the CPF, the document goes to Cpf and Pis stays null,
                // otherwise it goes to Pis; an empty document leaves both null. Senha is kept only
                // when its six characters parse to a positive number: "001234" gives 1234, while
                // "000000" or blanks give null.
                funcionarios.Add(new Funcionario
                {
                    NumeroIdentificador = linha.Substring(0, 20).Trim().RetirarZerosEsquerda(),
                    Nome = linha.Substring(24, 50).Trim(),
                    Pis = modelo.ObrigaCpf || documento == "" ? null : documento,
                    Cpf = modelo.ObrigaCpf && documento != "" ? documento : null,
                    Master = linha.Substring(94, 1) == "S",
                    Acao = linha.Substring(95, 1) == "E" ? Funcionario.TipoAcao.Exclusao : Funcionario.TipoAcao.Inclusao,
                    Senha = int.TryParse(linha.Substring(96, 6), out var senha) && senha > 0 ? senha : (int?)null,
                    NumeroProvisorio = provisorio == "" ? null : provisorio,
                });
            }

            return funcionarios;
        }

        /// <summary>
        /// A REP needs a valid PIS, a device that requires the CPF a valid CPF; returns the reason for refusing, or null.
        /// </summary>
        private static string ConsistirFuncionario(Funcionario funcionario, EquipamentoModelo modelo)
        {
            // The CPF check comes first, so a model that requires the CPF is checked only on the
            // CPF even when it is a REP; other models accept everyone.
            if (modelo.ObrigaCpf) return (funcionario.Cpf ?? "").ValidarCpf() ? null : "CPF inválido.";
            if (modelo.EhRep) return (funcionario.Pis ?? "").ValidarPis() ? null : "PIS inválido.";
            return null;
        }

        /// <summary>
        /// With levels separating the companies, the people of this device get the level that frees it.
        /// </summary>
        private async Task InformarNivelAsync(List<Funcionario> funcionarios)
        {
            var niveis = await new NivelService().ObterListaNiveis(_config.Email, _config.Senha, _config.BancoId);
            // The first level with an item for this device that is not Bloqueado is used; when
            // there is none, the people are sent without a level.
            var nivel = niveis.FirstOrDefault(x => x.Itens != null && x.Itens.Any(i => i.EquipamentoId == _config.EquipamentoId && i.Liberacao != NivelItem.TipoLiberacao.Bloqueado));
            if (nivel == null) return;

            foreach (var funcionario in funcionarios)
            {
                funcionario.NivelId = nivel.Id;
                funcionario.Estado = Funcionario.TipoEstado.NivelDeAcesso;
            }
        }

        /// <summary>
        /// emp_sai.txt, first line, fixed width: type 0 ("0" CNPJ, else CPF), CNPJ/CPF 1-14, place
        /// 71-170, CEI 271-282, company name 286-435.
        /// </summary>
        private Empregador LerEmpregadorArquivo()
        {
            // Only the first line is read, and padding it to 436 characters keeps the last field,
            // 286 to 435, in range. An empty file makes First throw, which EnviarAsync reports.
            var linha = File.ReadLines(Path.Combine(SessaoService.CaminhoAplicacao, "emp_sai.txt"), Encoding.Default).First().PadRight(436);

            var empregador = new Empregador
            {
                EquipamentoId = _config.EquipamentoId,
                TipoDeDocumento = linha.Substring(0, 1) == "0" ? Empregador.TipoIdentificador.Cnpj : Empregador.TipoIdentificador.Cpf,
                Documento = linha.Substring(1, 14).Trim(),
                Local = linha.Substring(71, 100).Trim(),
                Cei = linha.Substring(271, 12).Trim(),
                RazaoSocial = linha.Substring(286, 150).Trim(),
            };

            // The CEI is always checked, the document only when it is a CPF.
            if (!empregador.Cei.ValidarCei()) throw new Exception("CEI do empregador inválido.");
            if (empregador.TipoDeDocumento == Empregador.TipoIdentificador.Cpf && !empregador.Documento.ValidarCpf()) throw new Exception("CPF do empregador inválido.");

            return empregador;
        }

        private void MostrarRejeitados(List<Rejeitado> rejeitados)
        {
            // In a scheduled run the rejections only go to the log; otherwise they are shown in a
            // modal frmREJEITADOS owned by this form.
            if (SessaoService.EhAgendamento)
            {
                foreach (var rejeitado in rejeitados)
                    _logger.LogInformation($"Funcionário rejeitado: {rejeitado.NumeroIdentificador} {rejeitado.Nome} {rejeitado.Pis} - {rejeitado.Motivo}");
                return;
            }

            using (var frm = new frmREJEITADOS())
            {
                frm.InformarRejeitados(rejeitados);
                frm.ShowDialog(this);
            }
        }

        #endregion
    }
}
