/*
 * Shows rejected records in a read-only grid and can save them as a fixed-width text file.
 * InformarRejeitados must be called before the form loads, since both the Load handler and the
 * save read the stored list. Load builds a four-column DataTable, binds it to the grid and adds
 * rows sorted by Nome.
 */
using ZennoVel.View.Logging;
using ZennoVel.View.Models;
using ZennoVel.View.Utils;
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Windows.Forms;

namespace ZennoVel.View
{
    public partial class frmREJEITADOS : Form
    {
        private List<Rejeitado> _rejeitados;
        private DataTable _tabela;
        private readonly ILogger _logger = new Logger();

        public frmREJEITADOS()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Only the reference is stored. Changes made to the list after load appear in a saved file
        /// but not in the grid.
        /// </summary>
        public void InformarRejeitados(List<Rejeitado> rejeitados)
        {
            _rejeitados = rejeitados;
        }

        private void AjustarTabela()
        {
            // Columns are added before binding so the grid generates columns with these names, and
            // the name lookups below rely on them.
            _tabela = new DataTable();
            _tabela.Columns.Add("NumeroIdentificador");
            _tabela.Columns.Add("Nome");
            _tabela.Columns.Add("Pis");
            _tabela.Columns.Add("Motivo");

            dgvGRADE.DataSource = _tabela;
            dgvGRADE.Columns["NumeroIdentificador"].HeaderText = "Número Identificador";
            dgvGRADE.Columns["NumeroIdentificador"].Width = 150;
            dgvGRADE.Columns["Nome"].HeaderText = "Nome";
            dgvGRADE.Columns["Nome"].Width = 200;
            dgvGRADE.Columns["Pis"].HeaderText = "Número Pis";
            dgvGRADE.Columns["Pis"].Width = 150;
            dgvGRADE.Columns["Motivo"].HeaderText = "Motivo";
            dgvGRADE.Columns["Motivo"].Width = 200;
        }

        private void SalvarArquivo(string nomeArquivo)
        {
            try
            {
                // Passing false overwrites any existing file of that name.
                using (var sw = new StreamWriter(nomeArquivo, false))
                {
                    foreach (var rejeitado in _rejeitados)
                    {
                        // Pis and NumeroIdentificador are left-aligned in 21 characters and Nome
                        // in 101. Longer values are not cut, which shifts the later fields. For
                        // example, an 11-character Pis is followed by 10 spaces. The file puts Pis
                        // first, unlike the grid.
                        var linha = string.Format("{0,-21}{1,-21}{2,-101}{3}", rejeitado.Pis, rejeitado.NumeroIdentificador, rejeitado.Nome, rejeitado.Motivo);
                        sw.WriteLine(linha);
                    }
                }
            }
            catch (Exception ex)
            {
                "Houve um erro ao salvar o arquivo.".Mensagem(MessageBoxIcon.Error);
                _logger.LogError(ex.Message, ex);
            }
        }

        #region EVENTOS

        private void frmREJEITADOS_Load(object sender, EventArgs e)
        {
            AjustarTabela();

            // Sorting applies only to the grid. The saved file keeps the order of the list as it
            // was passed.
            foreach (var item in _rejeitados.OrderBy(x => x.Nome))
            {
                _tabela.Rows.Add(item.NumeroIdentificador, item.Nome, item.Pis, item.Motivo);
            }
        }

        private void btnFECHAR_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void btnSALVAR_Click(object sender, EventArgs e)
        {
            using (var sf = new SaveFileDialog())
            {
                // The default name carries the current date and time to the second, so repeated
                // saves get distinct default names.
                sf.FileName = "ListaRejeitados " + DateTime.Now.ToString("dd-MM-yy HH-mm-ss") + ".txt";
                sf.Filter = "Arquivos Texto (*.txt)|*.txt|Todos os arquivos (*.*)|*.*";

                if (sf.ShowDialog() == DialogResult.OK)
                {
                    SalvarArquivo(sf.FileName);
                }
            }
        }

        #endregion
    }
}
