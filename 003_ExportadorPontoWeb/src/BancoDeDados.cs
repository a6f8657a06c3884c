/*
 * Builds the database connection for the exporter from a bc_config.ini file found one folder above
 * the application path. CriarBancoDeDados reads the file into a DadosBanco, keeps its database
 * type in TipoBanco for later callers, and then picks a Galnelia.DBA connection class from that
 * type. Server and connection values may be stored as plain text or in a numeric encoded form that
 * DescodificarBCConfig turns back into text.
 */
using System;
using System.IO;

namespace ExportadorPontoWeb
{
    public class BancoDeDados
    {
        public ExportadorPontoWeb.DadosBanco.TipoBanco TipoBanco { get; set; }

        public Galnelia.DBA.IDBConnection CriarBancoDeDados()
        {
            var dadosBanco = LerArquivoConfiguracao();

            // TipoBanco is set only here, so it stays at its default (Access) until this method
            // has run.
            TipoBanco = dadosBanco.TipoDoBanco;

            return BuscarConexaoBanco(dadosBanco);
        }

        private Galnelia.DBA.IDBConnection BuscarConexaoBanco(DadosBanco dados)
        {
            switch (dados.TipoDoBanco)
            {
                // Access ignores the server and database name settings and always opens psec.dat
                // in the folder above the application path.
                case DadosBanco.TipoBanco.Access:
                    return new Galnelia.DBA.clsACCESS("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + ExportadorPontoWeb.Utils.CaminhoAplicacao + @"..\psec.dat;");
                case DadosBanco.TipoBanco.SQLServer:
                    return new Galnelia.DBA.clsSQLSERVER("Data Source=" + dados.Servidor + ";Initial Catalog=" + dados.NomeBanco + ";" + dados.Conexao);
                case DadosBanco.TipoBanco.Oracle:
                    // A PROVEDOR: MICROSOFT line in the file selects clsMS_ORACLE; otherwise
                    // clsORACLE gets the same connection string.
                    if (dados.UsaOracleMS)
                        return new Galnelia.DBA.clsMS_ORACLE("Data Source=" + dados.Servidor + ";" + dados.Conexao);
                    else
                        return new Galnelia.DBA.clsORACLE("Data Source=" + dados.Servidor + ";" + dados.Conexao);
                default:
                    return new Galnelia.DBA.clsACCESS("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + ExportadorPontoWeb.Utils.CaminhoAplicacao + @"..\psec.dat;");
            }
        }

        private DadosBanco LerArquivoConfiguracao()
        {
            string nomeArquivo = ExportadorPontoWeb.Utils.CaminhoAplicacao + @"..\bc_config.ini";
            if (!File.Exists(nomeArquivo))
                throw new Exception("Arquivo não encontrado bc_config.ini");

            // NomeBanco starts at PontoGalnelia4 and is used for SQL Server unless a NOME_BANCOS
            // line replaces it; TipoDoBanco starts at Access.
            DadosBanco dados = new DadosBanco() { NomeBanco = "PontoGalnelia4" };
            using (StreamReader arq = new StreamReader(nomeArquivo))
            {
                while (!arq.EndOfStream)
                {
                    // Keys are matched upper-cased; server, database and connection text keep
                    // their original case in the connection string.
                    var linhaOriginal = arq.ReadLine().Trim();
                    var linha = linhaOriginal.ToUpper();
                    // Blank lines and lines beginning with # are skipped; because the line was
                    // trimmed first, an indented # also counts.
                    if (string.IsNullOrEmpty(linha.Trim()) || linha.Substring(0, 1) == "#")
                        continue;

                    if (linha.StartsWith("TIPO_BANCO"))
                    {
                        // A value other than the three names leaves the type unchanged, and a line
                        // without a colon gives IndexOf -1, so the whole line is compared and
                        // never matches.
                        if (linha.Substring(linha.IndexOf(':') + 1).Trim() == "ACCESS")
                            dados.TipoDoBanco = DadosBanco.TipoBanco.Access;
                        else if (linha.Substring(linha.IndexOf(':') + 1).Trim() == "SQL SERVER")
                            dados.TipoDoBanco = DadosBanco.TipoBanco.SQLServer;
                        else if (linha.Substring(linha.IndexOf(':') + 1).Trim() == "ORACLE")
                            dados.TipoDoBanco = DadosBanco.TipoBanco.Oracle;
                    }
                    else if (linha.StartsWith("SERVIDOR-X"))
                    {
                        // The -X keys are tested before the plain SERVIDOR and CONEXAO keys
                        // because those shorter prefixes would also match SERVIDOR-X and
                        // CONEXAO-X.
                        dados.Servidor = DescodificarBCConfig(linha.Substring(linha.IndexOf(':') + 1).Trim());
                    }
                    else if (linha.StartsWith("SERVIDOR"))
                    {
                        // The colon position is taken from the upper-cased copy but applied to the
                        // original line, so the server name keeps its case.
                        dados.Servidor = linhaOriginal.Substring(linha.IndexOf(':') + 1);
                    }
                    else if (linha.StartsWith("CONEXAO-X"))
                    {
                        dados.Conexao = DescodificarBCConfig(linha.Substring(linha.IndexOf(':') + 1).Trim());
                    }
                    else if (linha.StartsWith("CONEXAO"))
                    {
                        dados.Conexao = linhaOriginal.Substring(linha.IndexOf(':') + 1).Trim();
                    }
                    else if (linha.StartsWith("NOME_BANCOS"))
                    {
                        dados.NomeBanco = linhaOriginal.Substring(linha.IndexOf(':') + 1).Trim();
                    }
                    else if (linha.StartsWith("PROVEDOR") && linha.Substring(linha.IndexOf(':') + 1).Trim() == "MICROSOFT")
                        dados.UsaOracleMS = true;
                }
            }

            return dados;
        }

        //Descodificar aquivo de configuração
        private string DescodificarBCConfig(string texto)
        {
            string retVal = "";
            // Each three-digit group is one character: the group minus 43 is its character code,
            // so 108 becomes 65, which is A. Trailing digits fewer than three are dropped, and a
            // non-numeric group makes Convert.ToInt32 throw.
            while (texto.Length >= 3)
            {
                string strCar = texto.Substring(0, 3);
                strCar = (Convert.ToInt32(strCar) - 43).ToString();

                retVal += ((char)Convert.ToInt32(strCar)).ToString();
                texto = texto.Substring(3);
            }

            return retVal;
        }
    }
}
