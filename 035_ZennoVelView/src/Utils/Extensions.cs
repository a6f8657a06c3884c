/*
 * Gathers WinForms helpers and Brazilian document checks: centering and enabling controls, message
 * boxes that respect scheduled runs, and writing the list of sent PIS numbers. It also cleans
 * digits, validates the check digits of CEI, PIS and CPF, and reads the UI language from
 * cfglan.ini. SomenteNumeros and RetornarSomenteNumeros differ on an empty result: the first
 * returns an empty string, the second "0".
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows.Forms;

namespace ZennoVel.View.Utils
{
    public static class Extensions
    {
        public static void Centralizar(this Control controle, Control form)
        {
            // Integer division centers the control in the parent's client area: a form 400 wide
            // and a control 100 wide give x = 150.
            controle.Location = new Point(
                (form.ClientSize.Width / 2) - (controle.Size.Width / 2),
                (form.ClientSize.Height / 2) - (controle.Size.Height / 2)
            );

            // With no anchors the control keeps its relative position, so it stays near the center
            // when the parent resizes.
            controle.Anchor = (AnchorStyles.None);
        }

        public static void SalvarEnvioOk(IEnumerable<string> listaPis)
        {
            // Overwrites envio_ok.txt on every call, one PIS per line, using Encoding.Default.
            using (StreamWriter sw = new StreamWriter(Path.Combine(SessaoService.CaminhoAplicacao, "envio_ok.txt"), false, Encoding.Default))
            {
                foreach (var item in listaPis)
                {
                    sw.WriteLine(item);
                }
            }
        }

        public static DialogResult Mensagem(this string mensagem, MessageBoxIcon icone)
        {
            // In a scheduled run no dialog is shown, and OK is returned as if the user had
            // confirmed.
            if (SessaoService.EhAgendamento)
            {
                return DialogResult.OK;
            }

            return MessageBox.Show(mensagem, "ZennoVel", MessageBoxButtons.OK, icone);
        }

        /// <summary>
        /// Retira os zeros a esquerda da string
        /// </summary>
        /// <param name="texto">Valor para retirar os zeros</param>
        /// <returns>Retorna a string com os zeros retirados</returns>
        public static string RetirarZerosEsquerda(this string texto)
        {
            if (string.IsNullOrEmpty(texto)) return string.Empty;

            // An all-zero input such as "000" becomes an empty string.
            return texto.TrimStart(new char[] { '0' });
        }

        /// <summary>
        /// Retira os caracteres não númericos
        /// </summary>
        /// <param name="texto">Valor para retirar os caracteres não númericos</param>
        /// <returns>Retorna a string com os caracteres retirados</returns>
        public static string SomenteNumeros(this string texto)
        {
            if (string.IsNullOrEmpty(texto)) return string.Empty;

            StringBuilder numeros = new StringBuilder();

            foreach (var caracter in texto)
            {
                // char.IsNumber also accepts numerals outside 0-9, such as superscript digits.
                if (char.IsNumber(caracter)) numeros.Append(caracter);

            }

            return numeros.ToString();
        }

        public static bool ValidarCei(this string cei)
        {
            // An empty CEI counts as valid, so the field is optional; otherwise exactly 12 digits
            // are needed once other characters are dropped.
            if (string.IsNullOrEmpty(cei)) return true;
            if (SomenteNumeros(cei).Count() != 12) return false;

            cei = SomenteNumeros(cei);

            int valor = 0;

            // The first 11 digits are weighted 7, 4, 1, 8, 5, 2, 1, 6, 3, 7, 4; the sum is at most
            // 432, so it fits in three digits.
            valor += Convert.ToInt32(cei.Substring(0, 1)) * 7;
            valor += Convert.ToInt32(cei.Substring(1, 1)) * 4;
            valor += Convert.ToInt32(cei.Substring(2, 1));
            valor += Convert.ToInt32(cei.Substring(3, 1)) * 8;
            valor += Convert.ToInt32(cei.Substring(4, 1)) * 5;
            valor += Convert.ToInt32(cei.Substring(5, 1)) * 2;
            valor += Convert.ToInt32(cei.Substring(6, 1));
            valor += Convert.ToInt32(cei.Substring(7, 1)) * 6;
            valor += Convert.ToInt32(cei.Substring(8, 1)) * 3;
            valor += Convert.ToInt32(cei.Substring(9, 1)) * 7;
            valor += Convert.ToInt32(cei.Substring(10, 1)) * 4;

            int digito = Convert.ToInt32(cei.Substring(11, 1));

            // "0##" pads the sum to three digits, and c is the last digit of tens plus units: a
            // sum of 87 becomes "087", 8 + 7 = 15, c = 5, so the check digit must be (10 - 5) % 10
            // = 5.
            string soma1 = valor.ToString("0##");
            int c = Convert.ToInt32((Convert.ToInt32(soma1.Substring(1, 1)) + Convert.ToInt32(soma1.Substring(2, 1))).ToString("0#").Substring(1, 1));

            return (digito == (10 - c) % 10);
        }

        public static bool ValidarPis(this string pis)
        {
            var multiplicador = new int[] { 3, 2, 9, 8, 7, 6, 5, 4, 3, 2 };
            var soma = 0;

            // Dots and dashes are dropped and short input is left-padded to 11 digits; an all-zero
            // value is rejected next.
            pis = pis.Replace("-", "").Replace(".", "").PadLeft(11, '0');

            if (pis.Replace("0", "").Trim().Length == 0)
                return false;

            // Weights 3, 2, 9, 8, 7, 6, 5, 4, 3, 2 apply to the first ten characters, and any
            // non-digit among them makes the PIS invalid.
            for (int i = 0; i < 10; i++)
            {
                int numeroInt;

                if (!int.TryParse(pis[i].ToString(), out numeroInt))
                    return false;

                soma += int.Parse(pis[i].ToString()) * multiplicador[i];
            }

            int resto = soma % 11;
            // Remainders 0 and 1 give check digit 0, and any other remainder gives 11 minus it: a
            // sum of 105 leaves 6, so the digit must be 5.
            resto = resto < 2 ? 0 : 11 - resto;

            // EndsWith compares the last character, since the check digit is always a single
            // digit.
            return pis.EndsWith(resto.ToString());
        }

        public static bool ValidarCpf(this string cpf)
        {
            if (string.IsNullOrWhiteSpace(cpf))
                return false;

            // Punctuation is stripped; blank input has already returned false above.
            cpf = RetornarSomenteNumeros(cpf);

            if (cpf.Length != 11)
                return false;

            //verifica se todos os números do CPF são iguais
            if (cpf.All(x => x == cpf[0]))
                return false;

            // Weights run down from length + 1 to 2, so 9 digits get weights 10 to 2 and 10 digits
            // get 11 to 2; remainders below 2 give 0.
            string CalcularDigitoVerificador(string valor)
            {

                var numeros = Enumerable.Reverse(Enumerable.Range(2, valor.Length)).ToArray();
                var soma = 0;
                for (var i = 0; i < valor.Length; i++)
                {
                    soma += int.Parse(valor[i].ToString()) * numeros[i];
                }
                var resto = soma % 11;
                resto = resto < 2 ? 0 : 11 - resto;
                return resto.ToString();
            }
            // Both check digits are recomputed from the first nine digits, and the rebuilt number
            // must equal the input.
            string tempcpf = cpf.Substring(0, 9);
            tempcpf = tempcpf + CalcularDigitoVerificador(tempcpf);
            tempcpf = tempcpf + CalcularDigitoVerificador(tempcpf);

            return cpf == tempcpf;
        }

        public static string RetornarSomenteNumeros(object campo)
        {
            // Null, blank or digit-free input all give "0" rather than an empty string.
            string valor = campo?.ToString();

            if (string.IsNullOrWhiteSpace(valor))
                return "0";

            var textoNumerico = new StringBuilder();

            for (int i = 0; i < valor.Length; i++)
            {
                if (char.IsNumber(valor[i]))
                    textoNumerico.Append(valor[i]);
            }

            if (textoNumerico.Length == 0)
                textoNumerico.Append("0");

            return textoNumerico.ToString();
        }

        public static void TravarControles(this Control controle)
        {
            // Recurses into the children first, then flips this control's own flag; because it
            // toggles rather than sets, a child that was already disabled becomes enabled, and a
            // second call restores every original state.
            foreach (var c in controle.Controls)
            {
                TravarControles((Control)c);
            }

            controle.Enabled = !controle.Enabled;
        }

        /// <summary>
        /// Obtém o idioma do cfglan.ini. Se não encontrar retorna pt-BR
        /// </summary>
        public static string LerCfglan()
        {
            var languages = new[] { "pt-BR", "en-US", "es" };
            // cfglan.ini is read from the parent of the application directory; when it is missing,
            // pt-BR is used.
            var cfgLan = Path.Combine(SessaoService.CaminhoAplicacao, @"..\cfglan.ini");

            if (!File.Exists(cfgLan)) return languages[0];

            // Lê os dados do arquivo
            var texto = File.ReadAllText(cfgLan);

            // Tenta ler do novo cfglan, que é composto de várias seções tipo ini
            var regexLanguage = new System.Text.RegularExpressions.Regex(@"\[Language\]\r?\nLanguage=(\d+)", System.Text.RegularExpressions.RegexOptions.IgnoreCase);
            // The sectioned format is tried first: "[Language]" followed by "Language=1" on the
            // next line gives index 1, en-US; otherwise the first character of the file is taken
            // as the index.
            var match = regexLanguage.Match(texto);

            int indexLanguage = match.Success
                ? int.Parse(match.Groups[1].Value)
                : int.Parse(texto[0].ToString());

            // Index 0 is pt-BR, 1 is en-US and 2 is es.
            return languages[indexLanguage];
        }

    }
}
