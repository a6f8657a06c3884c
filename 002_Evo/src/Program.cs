/*
 * Starts the program from its command line. The first argument picks the form to open, and the
 * second is stored as the equipment number. Any later switches schedule communication tasks and
 * mark the run as background.
 */
using System;
using System.Diagnostics;
using System.Windows.Forms;

namespace Evo
{
    static class Program
    {
        /// <summary>
        /// Parâmetros de entrada
        /// tipo + numero do equipamento + exportação de dados
        /// Ex: conf 129                              Abre o sistema no modo configuração 
        /// Parâmetros de comunicação
        /// /datahora /lista /coleta
        /// </summary>
        [STAThread]
        static void Main(string[] args)
        {
            // The mode and the equipment number are both required, so zero or one argument ends
            // the program before any form is built.
            if (args.Length <= 1)
            {
                Utils.Mensagem("Falha ao abrir o arquivo. \n\nPreencha o número do equipamento corretamente.", Utils.TipoIcone.Aviso);
                return;
            }

            Utils.NumeroEquipamento = args[1];

            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);

            Form formInicio = null;

            switch (args[0])
            {
                case "conf":
                    formInicio = new frmCONFIGURACAO();
                    break;
                case "env":
                    formInicio = new frmENVIAR();
                    break;
                case "rec":
                    {
                        // The count includes this process, so two or more means another copy named
                        // Evo is already running. In that case no form is created and nothing is
                        // run.
                        int executando = Process.GetProcessesByName("Evo").Length;

                        if (executando >= 2)
                            Utils.Mensagem("Este programa já está aberto neste computador", Utils.TipoIcone.Aviso);
                        else
                            formInicio = new frmRECEBER();
                        break;
                    }
                // An unknown mode exits here, before any switch is read.
                default:
                    Utils.Mensagem("Falha ao abrir o arquivo. \n\nVerifique os parâmetros de inicialização.", Utils.TipoIcone.Erro);
                    return;
            }

            if (args.Length > 2)
            {
                // Switches start at the third argument. Unknown ones are ignored, and a repeated
                // switch just sets the same flag again.
                for (int x = 2; x < args.Length; x++)
                {
                    switch (args[x])
                    {
                        case "/datahora":
                            VariaveisComunicacao.AgendaEnvioDataHora = true;
                            break;
                        case "/lista":
                            VariaveisComunicacao.AgendaEnvioFuncionarios = true;
                            break;
                        case "/coleta":
                            VariaveisComunicacao.AgendaRecebimentoRegistros = true;
                            break;
                    }
                }
            }

            // Any one of the three switches is enough to mark the run as background.
            if (VariaveisComunicacao.AgendaEnvioDataHora || VariaveisComunicacao.AgendaEnvioFuncionarios || VariaveisComunicacao.AgendaRecebimentoRegistros)
                VariaveisComunicacao.SegundoPlano = true;

            if (formInicio != null)
                Application.Run(formInicio);
        }
    }
}
