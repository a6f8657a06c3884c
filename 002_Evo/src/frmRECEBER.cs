/*
 * Receives punch records as soon as the form is shown, then closes it. Receber starts an EvoServer
 * on the configured port and waits on a worker thread for the device with the configured serial.
 * It collects the records through RecebimentoRegistroService and writes them to registros.txt in
 * the program folder. Cancel sets the static ProcessoCancelado flags on EvoServer and EvoSocket.
 * Errors are reported by kind, and the server is stopped in every case.
 */
using System;
using System.Threading.Tasks;
using System.Windows.Forms;

namespace Evo
{
    public partial class frmRECEBER : Form
    {
        public frmRECEBER()
        {
            InitializeComponent();
        }

        private async void frmRECEBER_Shown(object sender, EventArgs e)
        {
            // Close runs after Receber returns, whether it succeeded, failed or was cancelled.
            await Receber();
            Close();
        }

        private void btnCANCELAR_Click(object sender, EventArgs e)
        {
            EvoServer.ProcessoCancelado = true;
            EvoSocket.ProcessoCancelado = true;
        }

        private async Task Receber()
        {
            var dados = Utils.BuscarDadosEquipamentoConfiguracoes();
            if (dados == null)
                return;

            var configuracoes = new ConfiguracoesService(new EvoServerOptions()).CarregarConfiguracoes();
            if (configuracoes == null)
                return;

            EvoServer servidor = null;
            try
            {
                servidor = new EvoServer(new EvoServerOptions { Porta = int.Parse(configuracoes[2]) });
                servidor.Iniciar();

                var recebimentoRegistroService = new RecebimentoRegistroService();
                var registros = await Task.Run(() =>
                {
                    InformarAndamento("Aguardando conexão do equipamento...");
                    // Blocks until the device with this serial connects, or until cancellation
                    // raises an exception.
                    var socket = servidor.BuscarSocket(dados.NumeroSerial);

                    InformarAndamento("Recebendo registros...");
                    return socket.ReceberRegistros(recebimentoRegistroService);
                });

                // Mesmo arquivo de registros que os demais programas de comunicação gravam.
                recebimentoRegistroService.GravarArquivoBatidas(registros, Application.StartupPath + "\\registros.txt");
                Utils.Mensagem($"{registros.Count} registro(s) recebido(s).", Utils.TipoIcone.Informacao);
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
                servidor?.Parar();
            }
        }

        private void InformarAndamento(string mensagem)
        {
            // Invoke runs the update on the UI thread, since this is called from the worker
            // started in Receber.
            Invoke(new Action(() => lblSTATUS.Text = mensagem));
        }
    }
}
