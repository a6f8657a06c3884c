/*
 * Entry point: enables visual styles, hands the command-line arguments to TratarParametros and
 * ends the process with the code it returns.
 */
using System;
using System.Windows.Forms;
using ComunicadorBrinorix.Classes;

namespace ComunicadorBrinorix
{
    static class Program
    {
        /// <summary>
        /// Ponto de entrada principal para o aplicativo.
        /// </summary>
        [STAThread]
        static void Main(string[] parametros)
        {
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);            

            TratarParametros trataP = new TratarParametros(parametros);
            Environment.Exit(trataP.ExecutarComunicador());            
        }
    }
}
