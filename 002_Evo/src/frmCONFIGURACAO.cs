/*
 * Edits the saved device configuration: model, serial number and listening port. On load, the
 * fields start at defaults: the first model and the port from a fresh EvoServerOptions. Saved
 * values then overwrite the defaults when the configuration file exists and holds at least three
 * entries: model index, serial and port. Saving validates the port, builds a ConfiguracoesService
 * from the fields, and closes the form only after both consistency check and save succeed.
 */
using System;
using System.IO;
using System.Windows.Forms;

namespace Evo
{
    public partial class frmCONFIGURACAO : Form
    {
        public frmCONFIGURACAO()
        {
            InitializeComponent();
        }

        private void frmCONFIGURACAO_Load(object sender, EventArgs e)
        {
            cboMODELO.SelectedIndex = 0;
            txtPORTA.Text = new EvoServerOptions().Porta.ToString();

            // Equipamento ainda não configurado: ficam os valores padrão.
            if (!File.Exists(Utils.RetornarArquivoConfiguracao()))
                return;

            var configuracoes = new ConfiguracoesService(new EvoServerOptions()).CarregarConfiguracoes();
            if (configuracoes == null || configuracoes.Count < 3)
                return;

            // byte.Parse throws if the stored model entry is not a small non-negative number. The
            // value is used as the combo index, where 0 is Evo50 and 1 is Evo40.
            cboMODELO.SelectedIndex = byte.Parse(configuracoes[0]);
            txtSERIAL.Text = configuracoes[1];
            txtPORTA.Text = configuracoes[2];
        }

        private void btnSALVAR_Click(object sender, EventArgs e)
        {
            // Only whole numbers from 1 to 65535 are accepted. Anything else keeps the form open.
            if (!int.TryParse(txtPORTA.Text, out var porta) || porta < 1 || porta > 65535)
            {
                Utils.Mensagem("Preencha a Porta corretamente", Utils.TipoIcone.Aviso);
                return;
            }

            var configuracoes = new ConfiguracoesService(new EvoServerOptions { Porta = porta })
            {
                NumeroSerial = txtSERIAL.Text.Trim(),
                Modelo = (ConfiguracoesService.TipoModelo)cboMODELO.SelectedIndex
            };

            // Short-circuit: the save is attempted only when ConsistirDados passes, and the form
            // stays open if either returns false.
            if (!configuracoes.ConsistirDados() || !configuracoes.SalvarConfiguracoes())
                return;

            Utils.Mensagem("Configurações salvas com sucesso.", Utils.TipoIcone.Informacao);
            Close();
        }

        private void btnCANCELAR_Click(object sender, EventArgs e)
        {
            Close();
        }
    }
}
