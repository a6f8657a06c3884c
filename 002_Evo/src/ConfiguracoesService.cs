/*
 * Saves equipment settings to the configuration file path that Utils returns, reads them back, and
 * checks that a serial number was entered. SalvarConfiguracoes writes three lines in this order:
 * model, serial and port. CarregarConfiguracoes returns every line in file order, so callers must
 * index the list by that same order. Errors are logged and shown to the user as a message rather
 * than thrown.
 */
using System;
using System.Collections.Generic;
using System.IO;

namespace Evo
{
    public class ConfiguracoesService
    {
        private readonly EvoServerOptions m_serverOptions;

        public string NumeroSerial { get; set; }
        public TipoModelo Modelo { get; set; }

        /// <summary>
        /// Only this constructor sets the server options, and SalvarConfiguracoes reads the port
        /// from them.
        /// </summary>
        public ConfiguracoesService(EvoServerOptions serverOptions)
        {
            m_serverOptions = serverOptions;
        }

        public ConfiguracoesService(string numeroSerial)
        {
            NumeroSerial = numeroSerial;
        }

        public bool SalvarConfiguracoes()
        {
            try
            {
                using (StreamWriter sw = new StreamWriter(Utils.RetornarArquivoConfiguracao()))
                {
                    // The enum is written as its number, so Evo50 is stored as 0 and Evo40 as 1.
                    sw.WriteLine((byte)Modelo);
                    sw.WriteLine(NumeroSerial);
                    sw.WriteLine(m_serverOptions.Porta.ToString());
                }
                return true;
            }
            catch (Exception ex)
            {
                EvoLogger.GravaLogErro(ex);
                Utils.Mensagem("Houve um erro inesperado ao salvar configurações.", Utils.TipoIcone.Erro);
                return false;
            }
        }

        public List<string> CarregarConfiguracoes()
        {
            try
            {
                using (StreamReader sr = new StreamReader(Utils.RetornarArquivoConfiguracao()))
                {
                    List<string> config = new List<string>();

                    // An empty file gives an empty list. Null is returned only when reading fails.
                    while (!sr.EndOfStream)
                        config.Add(sr.ReadLine());

                    return config;
                }
            }
            catch (Exception ex)
            {
                Utils.Mensagem("Houve um erro inesperado ao ler as configurações.", Utils.TipoIcone.Erro);
                EvoLogger.GravaLogErro(ex);

                return null;
            }
        }

        public bool ConsistirDados()
        {
            // Null and empty are rejected, but a serial made only of spaces passes.
            if (String.IsNullOrEmpty(NumeroSerial))
            {
                Utils.Mensagem("Preencha o Número Serial corretamente", Utils.TipoIcone.Aviso);
                return false;
            }

            return true;
        }

        public enum TipoModelo : byte
        {
            Evo50,
            Evo40
        }
    }
}
