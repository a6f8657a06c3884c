using System;
using System.Drawing;
using System.Windows.Forms;
using ComunicadorBrinorix.Classes;

namespace ComunicadorBrinorix
{
    /// <summary>
    /// Shows the date and time read from a clock (/rr). Like the message boxes, it stays hidden under /WEB.
    /// </summary>
    internal class FExibirMensagem : Form
    {
        internal Label lblDataHora = new Label { Dock = DockStyle.Fill, TextAlign = ContentAlignment.MiddleCenter, Font = new Font(FontFamily.GenericSansSerif, 14) };

        public void ExecuteForm(string numeroEquipamento, DateTime dataHora)
        {
            Button ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Dock = DockStyle.Bottom };
            Text = "Equipamento " + numeroEquipamento;
            Size = new Size(320, 160);
            StartPosition = FormStartPosition.CenterScreen;
            lblDataHora.Text = dataHora.ToString("dd/MM/yyyy HH:mm:ss");
            Controls.Add(lblDataHora);
            Controls.Add(ok);
            AcceptButton = ok;
            if (TratarParametros.exibirAlertas)
                ShowDialog();
        }
    }
}
