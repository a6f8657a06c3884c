using System;
using System.Drawing;
using System.IO;
using System.Windows.Forms;

namespace Evo
{
    public static class Utils
    {
        public static string NumeroEquipamento { get; set; }

        public static DadosEquipamentoConfiguracoes BuscarDadosEquipamentoConfiguracoes()
        {
            try
            {
                var dados = new DadosEquipamentoConfiguracoes();
                using (var reader = new StreamReader(RetornarArquivoConfiguracao()))
                {
                    // First line holds the model number; the byte cast keeps only the low 8 bits,
                    // so 256 becomes 0.
                    dados.Modelo = (ConfiguracoesService.TipoModelo)(byte)int.Parse(reader.ReadLine());
                    dados.NumeroSerial = reader.ReadLine();
                }

                return dados;
            }
            catch (IOException)
            {
                Mensagem("É necessário configurar o equipamento antes de efetuar uma comunicação.", TipoIcone.Aviso);
                return null;
            }
            catch (Exception error)
            {
                Mensagem(
                    "Houve um erro inesperado ao comunicar com o equipamento.",
                    TipoIcone.Erro);

                EvoLogger.GravaLogErro(error);

                // Callers must handle null, which is returned after any failure.
                return null;
            }
        }
        public static string RetornarArquivoConfiguracao()
        {
            // For NumeroEquipamento "1" the file is rep_0001.ini in the startup folder; a null
            // number gives rep_000.ini.
            return Application.StartupPath + "\\rep_000" + NumeroEquipamento + ".ini";
        }

        /// <summary>
        /// Formata a posição do componente na tela
        /// </summary>
        public static void CentralizaObjeto(Control controle, Control pai)
        {
            int alturaAtiva = pai.Height;

            // Only controls placed directly on a class derived from Form lose 34 pixels of height,
            // the value used for the title bar.
            if (pai.GetType().BaseType == typeof(Form))
            {
                alturaAtiva -= 34;//Descontar barra de Form
            }

            controle.Location = new Point((pai.Width / 2) - (controle.Width / 2), alturaAtiva / 2 - controle.Height / 2);
        }

        /// <summary>
        /// Exibe uma mensagem na tela usando message box ou gravando no log de acordo com o tipo de processamento (background ou não)
        /// </summary>
        public static void Mensagem(string mensagem, TipoIcone icone)
        {
            // Unattended runs must not block on a dialog, so the message goes to the log.
            if (VariaveisComunicacao.SegundoPlano)
            {
                EvoLogger.GravaMensagem(mensagem);
            }
            else
            {
                // Informacao and any other value fall back to the information icon.
                var i = MessageBoxIcon.Asterisk;
                switch (icone)
                {
                    case TipoIcone.Aviso: i = MessageBoxIcon.Warning; break;
                    case TipoIcone.Erro: i = MessageBoxIcon.Error; break;
                }
                MessageBox.Show(mensagem, "", MessageBoxButtons.OK, i);
            }
        }

        public class DadosEquipamentoConfiguracoes
        {
            public ConfiguracoesService.TipoModelo Modelo { get; set; }
            public string NumeroSerial { get; set; }
        }

        ///<summary>Enumera os tipos de icones que contém mensagens a serem chamadas pela rotina Mensagem</summary>
        public enum TipoIcone
        {
            ///<summary>Exibe uma mensagem com um ícone Informativo</summary>
            Informacao,
            ///<summary>Exibe uma mensagem com um ícone de Aviso</summary>
            Aviso,
            ///<summary>Exibe uma mensagem com um ícone de Erro</summary>
            Erro,
        }
    }
}
