/*
 * Starts the desktop app from the command line. The first argument picks the configuration, send
 * or receive form, and the second is the device code stored in session state. Any later /datahora,
 * /lista or /coleta switch marks a scheduled run. The chosen form then runs on the UI message
 * loop.
 */
using ZennoVel.View.Properties;
using System;
using System.Linq;
using System.Windows.Forms;

namespace ZennoVel.View
{
    static class Program
    {
        /// <summary>
        /// O ponto de entrada principal para o aplicativo.
        /// </summary>
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);

            IniciarAplicacao();
        }

        static void IniciarAplicacao()
        {
            Form frmInicio = null;

            string[] args = Environment.GetCommandLineArgs();

            // GetCommandLineArgs puts the executable path at index 0, so fewer than three entries
            // means the mode or the device code is missing, and the process exits silently.
            if (args.Count() < 3) Environment.Exit(0);

            // Set before any form is built so that later reads, such as the configuration file
            // name built from it, see this device; Convert.ToInt32 throws on a non-numeric code.
            SessaoService.CodigoEquipamento = Convert.ToInt32(args[2]);

            // Matched by case-insensitive prefix, so "Config2" also selects the configuration
            // form; the three prefixes don't overlap, so at most one form is chosen.
            if (args[1].ToLower().StartsWith("config"))
                frmInicio = new frmCONFIG();

            if (args[1].ToLower().StartsWith("enviar"))
                frmInicio = new frmENVIAR();

            if (args[1].ToLower().StartsWith("receber"))
                frmInicio = new frmRECEBER();

            // Verifica se o AV rodou em modo de agendamento
            if (args.Count() > 3)
            {
                // Switches are compared case-insensitively and unknown ones are ignored; any of
                // the three makes SessaoService.EhAgendamento true. They are set after the form
                // object is created but before it runs.
                for (int i = 3; i <= args.Count() - 1; i++)
                {
                    switch (args[i].ToLower())
                    {
                        case "/datahora":
                            SessaoService.DataHora = true;
                            break;
                        case "/lista":
                            SessaoService.Lista = true;
                            break;
                        case "/coleta":
                            SessaoService.Coleta = true;
                            break;
                    }
                }
            }

            // An unrecognized mode leaves no form, and the app ends without showing anything.
            if (frmInicio != null)
                Application.Run(frmInicio);
        }
    }
}
