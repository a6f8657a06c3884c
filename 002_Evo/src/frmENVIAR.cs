/*
 * Sends date/time and/or the employee list to a device that connects to this program. Enviar
 * starts an EvoServer on the configured port (entry 2 of the saved configuration). On a worker
 * thread, it waits for the socket whose serial matches the configured one, then performs the
 * checked sends. Cancel sets static ProcessoCancelado flags on EvoServer and EvoSocket to stop the
 * wait or transfer. Results and errors are reported with Utils.Mensagem, and the server is always
 * stopped at the end.
 */
using System;
using System.Linq;
using System.Threading.Tasks;
using System.Windows.Forms;

namespace Evo
{
    public partial class frmENVIAR : Form
    {
        public frmENVIAR()
        {
            InitializeComponent();
        }

        private async void frmENVIAR_Shown(object sender, EventArgs e)
        {
            // Em segundo plano o envio segue os parâmetros e a tela fecha ao terminar.
            if (!VariaveisComunicacao.SegundoPlano)
                return;

            chkDATAHORA.Checked = VariaveisComunicacao.AgendaEnvioDataHora;
            chkLISTA.Checked = VariaveisComunicacao.AgendaEnvioFuncionarios;
            await Enviar();
            Close();
        }

        private async void btnENVIAR_Click(object sender, EventArgs e)
        {
            await Enviar();
        }

        private void btnCANCELAR_Click(object sender, EventArgs e)
        {
            EvoServer.ProcessoCancelado = true;
            EvoSocket.ProcessoCancelado = true;
        }

        private async Task Enviar()
        {
            var dados = Utils.BuscarDadosEquipamentoConfiguracoes();
            if (dados == null)
                return;

            var configuracoes = new ConfiguracoesService(new EvoServerOptions()).CarregarConfiguracoes();
            if (configuracoes == null)
                return;

            // Checkbox states are read here on the UI thread, because the worker lambda must not
            // touch controls directly.
            var enviarDataHora = chkDATAHORA.Checked;
            var enviarLista = chkLISTA.Checked;
            EvoServer servidor = null;
            btnENVIAR.Enabled = false;
            try
            {
                servidor = new EvoServer(new EvoServerOptions { Porta = int.Parse(configuracoes[2]) });
                servidor.Iniciar();

                // The blocking wait for the device and the transfer run off the UI thread.
                // Progress text comes back through InformarAndamento.
                await Task.Run(() =>
                {
                    InformarAndamento("Aguardando conexão do equipamento...");
                    var socket = servidor.BuscarSocket(dados.NumeroSerial);

                    if (enviarDataHora)
                    {
                        InformarAndamento("Enviando data e hora...");
                        socket.EnviarDataHora();
                    }

                    if (enviarLista)
                        EnviarLista(socket);
                });

                Utils.Mensagem("Comunicação concluída com sucesso.", Utils.TipoIcone.Informacao);
            }
            catch (EvoCancellationException ex)
            {
                Utils.Mensagem(ex.Message, Utils.TipoIcone.Aviso);
            }
            catch (EvoException ex)
            {
                Utils.Mensagem(ex.Message, Utils.TipoIcone.Erro);
            }
            catch (Exception ex)
            {
                EvoLogger.GravaLogErro(ex);
                Utils.Mensagem(ConstantesComunicacao.MENSAGEM_ERRO_INESPERADO, Utils.TipoIcone.Erro);
            }
            finally
            {
                // Stopping the server here runs on success, error and cancel alike, and the button
                // is re-enabled for another attempt.
                servidor?.Parar();
                lblSTATUS.Text = "";
                btnENVIAR.Enabled = true;
            }
        }

        /// <summary>
        /// Apaga do equipamento quem não está ativo em fun_sai.txt e envia os demais.
        /// </summary>
        private void EnviarLista(EvoSocket socket)
        {
            var envioFuncionarioService = new EnvioFuncionarioService();

            InformarAndamento("Lendo arquivo de funcionários...");
            // Only entries not marked Excluido count as active. They decide both what is sent and
            // what is kept on the device.
            var funcionarios = envioFuncionarioService.LerFuncionariosArquivo().Where(f => !f.Excluido).ToList();

            // The firmware is checked before anything on the device is changed, so an old firmware
            // leaves its employee list untouched.
            if (!envioFuncionarioService.VerificarVersaoFirmwareMinima(socket.Firmware))
                throw new EvoException($"A versão do firmware do equipamento ({socket.Firmware}) não permite o envio de funcionários. Atualize o firmware do equipamento.");

            InformarAndamento("Lendo funcionários do equipamento...");
            var numerosEquipamento = socket.LerFuncionariosEquipamento(envioFuncionarioService);

            InformarAndamento("Apagando funcionários...");
            // Example: the device holds 1, 2 and 3, and the active file list is 2, 3 and 4. Number
            // 1 is deleted, then 2, 3 and 4 are sent.
            socket.ApagarFuncionarios(numerosEquipamento.Where(n => !funcionarios.Any(f => f.NumeroIdentificador == n)).ToList());

            InformarAndamento("Enviando funcionários...");
            socket.EnviarFuncionarios(funcionarios);
        }

        private void InformarAndamento(string mensagem)
        {
            // Invoke marshals the label update to the UI thread and blocks the worker until it is
            // applied.
            Invoke(new Action(() => lblSTATUS.Text = mensagem));
        }
    }
}
