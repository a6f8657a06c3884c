/*
 * Keeps the per-device settings, including the login credentials, as one lazily loaded
 * process-wide instance saved to a JSON file named after the device code. BuscarConfiguracao loads
 * the instance once and caches it. SalvarConfiguracao writes the cached instance back with the
 * password encrypted, while in memory the password stays plain. Because the path depends on
 * SessaoService.CodigoEquipamento, that code must be set before the first load.
 */
using Newtonsoft.Json;
using ZennoVel.View.Utils;
using System;
using System.IO;

namespace ZennoVel.View.Services
{
    public class ConfiguracaoService
    {
        public string Nome { get; set; }

        public string Email { get; set; }

        public string Senha { get; set; }

        public string BancoId { get; set; }

        public int EquipamentoId { get; set; }

        public int UltimoRegistro { get; set; }

        public TipoMetodoEnvio MetodoEnvio { get; set; }

        public TipoMetodoRecebimento MetodoRecebimento { get; set; }

        public DateTime UltimaComunicacao { get; set; }

        /// <summary>
        /// Checks the cached instance, not this object, and returns false when nothing is loaded or
        /// when either credential is null or empty.
        /// </summary>
        public bool UsuarioConfigurado()
        {
            if (string.IsNullOrEmpty(s_instancia?.Email))
                return false;

            if (string.IsNullOrEmpty(s_instancia?.Senha))
                return false;

            return true;
        }

        /// <summary>
        /// Works on the cached instance, so BuscarConfiguracao must have run first.
        /// </summary>
        public void SalvarConfiguracao()
        {
            var senha = s_instancia.Senha;
            // The password is swapped for its encrypted form only while serializing and is
            // restored right after, so callers keep reading the plain value; a null password is
            // saved as the encryption of an empty string.
            s_instancia.Senha = Criptografia.Criptografar(senha ?? "");
            s_instancia.UltimaComunicacao = DateTime.Now;

            string textoJson = JsonConvert.SerializeObject(s_instancia, Formatting.Indented);

            s_instancia.Senha = senha;

            // A StreamWriter opened on a path overwrites any existing file.
            using (StreamWriter tw = new StreamWriter(ObterCaminhoJson()))
            {
                tw.Write(textoJson);
            }
        }

        /// <summary>
        /// After the first call, later calls return the same object even if the file changes.
        /// </summary>
        public static ConfiguracaoService BuscarConfiguracao() // Getter
        {
            if (s_instancia != null)
                return s_instancia;

            s_instancia = new ConfiguracaoService();

            // With no file, fresh defaults are cached and returned, so UsuarioConfigurado reports
            // false until credentials are set.
            if (!File.Exists(ObterCaminhoJson()))
                return s_instancia;

            using (StreamReader sr = new StreamReader(ObterCaminhoJson()))
            {
                s_instancia = JsonConvert.DeserializeObject<ConfiguracaoService>(sr.ReadToEnd());
                // Files written by SalvarConfiguracao always hold an encrypted string in this
                // field.
                s_instancia.Senha = Criptografia.Descriptografar(s_instancia.Senha);
            }

            return s_instancia;
        }

        private static string ObterCaminhoJson()
        {
            // Device code 12 gives configuracao00012.json; codes longer than five digits are
            // written in full.
            var nomeArquivo = $"configuracao{SessaoService.CodigoEquipamento.ToString("00000")}.json";

            return Path.Combine(SessaoService.CaminhoAplicacao, nomeArquivo);
        }

        // Enums
        public enum TipoMetodoEnvio
        {
            EnviarDiretamenteEquipamento,
            EnviarDadosBancoGateway
        }

        public enum TipoMetodoRecebimento
        {
            ReceberDiretamenteEquipamento,
            ReceberBatidasBancoGateway,
            /// <summary>
            /// Tcp shares the value 0 with ReceberDiretamenteEquipamento, so the two can't be told
            /// apart once stored.
            /// </summary>
            Tcp = ReceberDiretamenteEquipamento
        }

        public bool UsarNiveisParaSepararEmpresas { get; set; } = true;

        #region Singleton

        private static ConfiguracaoService s_instancia;

        #endregion Singleton
    }
}
