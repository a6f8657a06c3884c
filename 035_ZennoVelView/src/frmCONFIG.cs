/*
 * Lets the user log in, choose one of their databases and a device in it, and set the send and
 * receive methods, then saves these choices to the stored configuration. Load reads the
 * configuration into _config and, when a user is already saved, logs in again through EntrarAsync.
 * EntrarAsync fills the database list and then calls CarregarEquipamentosAsync, which lists the
 * devices of the selected database. Saving runs ConsistirDados first, copies the choices into
 * _config and writes it.
 */
using ZennoVel.View.Logging;
using ZennoVel.View.Services;
using ZennoVel.View.Utils;
using System;
using System.Data;
using System.Linq;
using System.Threading.Tasks;
using System.Windows.Forms;

namespace ZennoVel.View
{
    public partial class frmCONFIG : Form
    {
        /// <summary>
        /// Set in Load and read by every other method, so the handlers rely on Load having run
        /// first.
        /// </summary>
        private ConfiguracaoService _config;
        private readonly ILogger _logger = new Logger();
        private readonly LoginService _loginService = new LoginService();
        private readonly EquipamentoService _equipamentoService = new EquipamentoService();
        // Set while the database list is filled by code, so that its change event does not load the devices twice.
        private bool _carregando;

        public frmCONFIG()
        {
            InitializeComponent();
        }

        #region EVENTOS

        private async void frmCONFIG_Load(object sender, EventArgs e)
        {
            _config = ConfiguracaoService.BuscarConfiguracao();

            // The combo index is the enum value cast to int, so the combo items must stay in the
            // order of the TipoMetodoEnvio and TipoMetodoRecebimento members; saving casts back
            // the same way.
            cboENVIO.SelectedIndex = (int)_config.MetodoEnvio;
            cboRECEBIMENTO.SelectedIndex = (int)_config.MetodoRecebimento;
            chkNIVEIS.Checked = _config.UsarNiveisParaSepararEmpresas;

            // Without a saved user, both lists stay empty until the user clicks Entrar.
            if (!_config.UsuarioConfigurado()) return;

            // A saved user logs in again, so the saved database and device show selected.
            txtEMAIL.Text = _config.Email;
            txtSENHA.Text = _config.Senha;

            await EntrarAsync();
        }

        private async void btnENTRAR_Click(object sender, EventArgs e)
        {
            await EntrarAsync();
        }

        private async void cboBANCO_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (_carregando) return;

            await CarregarEquipamentosAsync();
        }

        private void btnSALVAR_Click(object sender, EventArgs e)
        {
            if (!ConsistirDados()) return;

            // ConsistirDados has made sure both combos have a selection, so SelectedValue holds
            // the bound Identificador string and the bound Id int.
            var bancoId = (string)cboBANCO.SelectedValue;
            var equipamentoId = (int)cboEQUIPAMENTO.SelectedValue;

            // Another database or device has records of its own: the collection starts again from the first one.
            if (_config.BancoId != bancoId || _config.EquipamentoId != equipamentoId)
                _config.UltimoRegistro = 0;

            _config.BancoId = bancoId;
            _config.EquipamentoId = equipamentoId;
            _config.MetodoEnvio = (ConfiguracaoService.TipoMetodoEnvio)cboENVIO.SelectedIndex;
            _config.MetodoRecebimento = (ConfiguracaoService.TipoMetodoRecebimento)cboRECEBIMENTO.SelectedIndex;
            _config.UsarNiveisParaSepararEmpresas = chkNIVEIS.Checked;

            try
            {
                _config.SalvarConfiguracao();
            }
            catch (Exception ex)
            {
                // On a failed save the form stays open, with the new choices already copied into
                // _config, so the user can try again.
                ex.Message.Mensagem(MessageBoxIcon.Error);
                _logger.LogError(ex.Message, ex);
                return;
            }

            _logger.LogInformation($"Configuração salva: banco {bancoId}, equipamento {equipamentoId}.");
            "Configurações salvas com sucesso.".Mensagem(MessageBoxIcon.Information);
            Close();
        }

        private void btnCANCELAR_Click(object sender, EventArgs e)
        {
            Close();
        }

        #endregion

        #region MÉTODOS

        /// <summary>
        /// Logs in with the typed e-mail and password (LoginService keeps them in the configuration
        /// only when the login succeeds) and lists the user's databases.
        /// </summary>
        private async Task EntrarAsync()
        {
            // Both lists are cleared first, so a failed login leaves no database or device
            // selected to be saved.
            cboBANCO.DataSource = null;
            cboEQUIPAMENTO.DataSource = null;

            try
            {
                _logger.LogInformation($"Autenticando usuário {txtEMAIL.Text.Trim()}.");
                await _loginService.Login(txtEMAIL.Text.Trim(), txtSENHA.Text);

                // The databases are requested with the e-mail and password from _config rather
                // than the text boxes, which relies on Login having stored them there.
                var bancos = await _loginService.RequisitarBancosUsuario(_config.Email, _config.Senha);

                _carregando = true;
                cboBANCO.DisplayMember = "Nome";
                cboBANCO.ValueMember = "Identificador";
                cboBANCO.DataSource = bancos;
                // FindIndex gives -1 when the saved BancoId is not among the rows, as on first
                // use, which leaves no database selected; CarregarEquipamentosAsync then returns
                // at once.
                cboBANCO.SelectedIndex = bancos.Rows.Cast<DataRow>().ToList().FindIndex(x => (string)x["Identificador"] == _config.BancoId);
                _carregando = false;

                lblUSUARIO.Text = _config.Nome;
                await CarregarEquipamentosAsync();
            }
            catch (Exception ex)
            {
                // Reset here as well, so a failure while filling the list does not leave later
                // selection changes ignored.
                _carregando = false;
                ex.Message.Mensagem(MessageBoxIcon.Error);
                _logger.LogError(ex.Message, ex);
            }
        }

        private async Task CarregarEquipamentosAsync()
        {
            cboEQUIPAMENTO.DataSource = null;

            // With no database selected, the device list stays empty.
            if (cboBANCO.SelectedIndex < 0) return;

            try
            {
                var equipamentos = await _equipamentoService.ListarEquipamentosAsync(_config.Email, _config.Senha, (string)cboBANCO.SelectedValue);

                cboEQUIPAMENTO.DisplayMember = "Descricao";
                cboEQUIPAMENTO.ValueMember = "Id";
                cboEQUIPAMENTO.DataSource = equipamentos;
                // Gives -1 when the saved device is not in this database, for example after
                // another database is chosen, so the user must pick a device.
                cboEQUIPAMENTO.SelectedIndex = equipamentos.FindIndex(x => x.Id == _config.EquipamentoId);
            }
            catch (Exception ex)
            {
                ex.Message.Mensagem(MessageBoxIcon.Error);
                _logger.LogError(ex.Message, ex);
            }
        }

        private bool ConsistirDados()
        {
            // The checks run in order and the first one that fails gives the message.
            var mensagem = !_config.UsuarioConfigurado() ? "Informe o e-mail e a senha e clique em Entrar."
                : cboBANCO.SelectedIndex < 0 ? "Selecione o banco de dados."
                : cboEQUIPAMENTO.SelectedIndex < 0 ? "Selecione o equipamento."
                : null;

            if (mensagem == null) return true;

            mensagem.Mensagem(MessageBoxIcon.Warning);
            _logger.LogInformation(mensagem);
            return false;
        }

        #endregion
    }
}
