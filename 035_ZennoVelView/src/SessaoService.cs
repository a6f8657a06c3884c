/*
 * Holds process-wide session state set at startup: the device code and the three scheduling
 * switches, plus paths taken from the environment and the app settings.
 */
using System;
using System.Configuration;

namespace ZennoVel.View
{
    public class SessaoService
    {
        public static int CodigoEquipamento { get; set; }
        public static bool DataHora { get; set; }
        public static bool Lista { get; set; }
        public static bool Coleta { get; set; }

        /// <summary>
        /// True when the run was started with any scheduling switch; Extensions.Mensagem then shows
        /// no dialogs.
        /// </summary>
        public static bool EhAgendamento
        {
            get
            {
                return Coleta || Lista || DataHora;
            }
        }

        public static string CaminhoAplicacao
        {
            get
            {
                return AppDomain.CurrentDomain.BaseDirectory;
            }
        }

        /// <summary>
        /// Read from the application config on every access; a missing or empty entry falls back to
        /// a built-in default address.
        /// </summary>
        public static string CaminhoAutenticador
        {
            get
            {
                var url = ConfigurationManager.AppSettings["CaminhoAutenticador"];
                if (string.IsNullOrEmpty(url)) url = "https://autenticador.example";
                return url;
            }
        }

        public static string CaminhoGateway
        {
            get
            {
                var url = ConfigurationManager.AppSettings["CaminhoGateway"];
                if (string.IsNullOrEmpty(url)) url = "https://gateway.example";
                return url;
            }
        }
    }
}
