/*
 * Declares the data shapes, callbacks, step enum, exceptions and string helpers used by the
 * database export. Error details gathered as InformacoesErroExportacao go into
 * ExportacaoException, which formats them either as a multi-block report or as compact lines.
 * ExportacaoRequisicaoException carries one message for one step and row. In both exceptions, the
 * Description text of the PassosExportacao value is translated through Tradutor and becomes the
 * table label of every message. Extensions holds lenient helpers: SafeSubstring, SafeInt and
 * SafeFloat give an empty string or zero for empty or unparsable text.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Windows.Forms;
using static ExportadorPontoWeb.Utils;
using ExportadorPontoWeb.DTOs;
using System.Text;
using System.ComponentModel;

namespace ExportadorPontoWeb
{
    #region Estruturas de classes utilizadas na exportação 

    public partial class ExportacaoBancoDeDados
    {
        /// <summary>
        /// Groups DadosErro results into separate lists. The last three are lists of lists, so each
        /// holds several independent error lists rather than one flat list.
        /// </summary>
        public class DadosErroHorario
        {
            public List<DadosErro> Erros { get; set; }
            public List<DadosErro> ErrosOpcoes { get; set; }
            public List<DadosErro> ErrosExtras { get; set; }
            public List<DadosErro> ErrosDescanso { get; set; }
            public List<List<DadosErro>> ErrosPorDia { get; set; }
            public List<List<DadosErro>> ErrosToleranciaEspecifica { get; set; }
            public List<List<DadosErro>> ErrosColunasEmDias { get; set; }
        }

        public class DadosErro
        {
            public string Property { get; set; }
            public string Message { get; set; }
        }

        /// <summary>
        /// Has the same two-string shape as DadosErro under different property names. As a separate
        /// type, it cannot be passed where DadosErro is expected.
        /// </summary>
        public class DadosErroConfiguracoes
        {
            public string Propriedade { get; set; }
            public string Mensagem { get; set; }
        }

        /// <summary>
        /// Carries both an Id and a Linha. InformacoesErroExportacao instead pairs a single
        /// LinhaErro with the table name.
        /// </summary>
        public class InformacoesErroExportacaoLote
        {
            public int Id { get; set; }
            public int Linha { get; set; }
            public List<String> Erros { get; set; }
            public List<String> Informacoes { get; set; }
        }

        /// <summary>
        /// One entry of an ExportacaoException report. Its Erros lines are printed under the error
        /// heading and its Informacoes lines after them. Both lists are enumerated without null
        /// checks, so both must be set before a message is built.
        /// </summary>
        public class InformacoesErroExportacao
        {
            public string Tabela { get; set; }
            public int LinhaErro { get; set; }
            public List<String> Erros { get; set; }
            public List<String> Informacoes { get; set; }
        }

        public class LayoutImportacaoFuncionario
        {
            /// <summary>
            /// Define onde o campo inica dentro da linha
            /// </summary>
            public int Inicio { get; set; }
            /// <summary>
            /// Define o tamanho do campo
            /// </summary>
            public int Tamanho { get; set; }
            public int TipoCampo { get; set; }
        }

        public class ExtrasAutorizadasAuxiliar
        {
            public DateTime DataBatida { get; set; }
            public int FuncionarioId { get; set; }
            public int HorasAutorizadasEspecificas { get; set; }
        }
        #endregion

        #region Delegates
        public delegate void ErroEventHandler(string erro, ExportacaoBancoDeDados exportador);
        public delegate void PreparacaoEventHandler(string mensagem);
        public delegate void ProgressoEventHandler(string mensagem, int passo, int total);
        public delegate void ExportacaoFinalizadaEventHandler();
        /// <summary>
        /// The only delegate here that returns a value, so the code raising it receives the
        /// handler's bool answer.
        /// </summary>
        public delegate bool AvisoEmpresasExistentesEventHandler(List<EmpresaDTO> empresas, DataTable empresasBancoOrigem);
        public delegate void ErrosIgnoradosEventHandler(List<InformacoesErroExportacao> informacoesErros);
        #endregion

        #region Enums
        public enum OpcoesFluxo
        {
            Repetir,
            Ignorar,
            IgnorarTodos,
            Cancelar
        }

        /// <summary>
        /// No value is given explicitly, so the members are numbered from zero in declaration
        /// order. The two aliases at the end take no new numbers.
        /// </summary>
        public enum PassosExportacao
        {
            [Description("Empresas")]
            Empresas,
            [Description("Departamentos")]
            Departamentos,
            [Description("Funções")]
            Funcoes,
            [Description("Filtro 1")]
            Filtro1,
            [Description("Filtro 2")]
            Filtro2,
            [Description("Horários")]
            Horarios,
            [Description("Escalas Cíclicas")]
            EscalasCiclicas,
            [Description("Motivos de demissão")]
            MotivosDemissao,
            [Description("Cidades")]
            Cidades,
            [Description("Feriados")]
            Feriados,
            [Description("Centro de Custos")]
            ExportacaoCentroDeCustos,
            [Description("Equipamentos")]
            Equipamentos,
            [Description("Agendamentos de Comunicação")]
            AgendamentosComunicacao,
            [Description("Perguntas Adicionais")]
            PerguntasAdicionais,
            [Description("Configurações")]
            Configuracao,
            [Description("Funcionários")]
            Funcionarios,
            [Description("Justificativas")]
            Justificativas,
            [Description("Ajustes parciais")]
            AjustesParciais,
            [Description("Banco de Horas")]
            BancoHoras,
            [Description("Banco de Horas Cálculo")]
            BancoHorasCalculo,
            [Description("Fonte de dados")]
            FonteDados,
            [Description("Batidas")]
            Batidas,
            [Description("Observações")]
            Observacoes,
            [Description("Colunas Mix")]
            ColunasMix,
            [Description("Afastamentos")]
            Afastamentos,
            [Description("Rodapé do Cartão Ponto")]
            RodapeCartaoPonto,
            [Description("Layout de Exportação de Batidas")]
            LayoutExportacaoBatidas,
            [Description("Colunas Renomeadas")]
            ColunasRenomeadas,
            [Description("Layout de Exportação de Funcionários")]
            LayoutExportacaoFuncionarios,
            [Description("Layout de Importação de Funcionários")]
            LayoutImportacaoFuncionarios,
            [Description("Sobre Aviso")]
            SobreAviso,
            [Description("Layout de Impressão de Cálculos")]
            LayoutImpressaoCalculo,
            [Description("Estruturas")]
            Estruturas,
            [Description("Último Acesso")]
            UltimoAcesso,
            [Description("Eventos")]
            Eventos,
            [Description("Lançamento de Eventos")]
            EventoLancamentos,
            [Description("Exportação de Cálculos")]
            ExportacaoCalculos,
            [Description("Exportação de Extras Específicas")]
            ExtrasEspecificas,
            // Names that the step methods of another version use, each the member of the same meaning.
            [Description("Filtro 1")]
            Filtros1 = Filtro1,
            [Description("Filtro 2")]
            Filtros2 = Filtro2
        }
        #endregion    
    }

    public class ExportacaoCanceladaException : Exception
    {
        public string Mensagem { get; set; }

        /// <summary>
        /// The text goes into Mensagem, not the base Exception message. Exception.Message therefore
        /// keeps its default text, and callers must read Mensagem. The second word is lowercased
        /// after translation, giving a single sentence.
        /// </summary>
        public ExportacaoCanceladaException()
        {
            Mensagem = Tradutor.TraduzPalavra("Exportação") + " " + Tradutor.TraduzPalavra("cancelada pelo usuário").ToLower();
        }
    }

    public class ExportacaoException : Exception
    {
        public ExportacaoBancoDeDados.PassosExportacao PassoImportacao { get; set; }
        public int LinhaBase { get; set; }
        public List<ExportacaoBancoDeDados.InformacoesErroExportacao> Erros { get; set; }
        public bool DeveMostrarErroComoLinha { get; set; }

        /// <summary>
        /// Stores the entries as given. Their LinhaErro values are not shifted, unlike in the
        /// overload below.
        /// </summary>
        public ExportacaoException(ExportacaoBancoDeDados.PassosExportacao passoImportacao, int linha, List<ExportacaoBancoDeDados.InformacoesErroExportacao> erros, bool deveMostrarErroComoLinha = true)
        {
            PassoImportacao = passoImportacao;
            LinhaBase = linha;
            Erros = erros;
            DeveMostrarErroComoLinha = deveMostrarErroComoLinha;
        }

        public ExportacaoException(ExportacaoBancoDeDados.PassosExportacao passoImportacao, int linha, List<string> erros, List<string> informacoes, bool deveMostrarErroComoLinha = true)
        {
            Erros = new List<ExportacaoBancoDeDados.InformacoesErroExportacao>(1);
            var erro = new ExportacaoBancoDeDados.InformacoesErroExportacao
            {
                Erros = erros,
                Informacoes = informacoes,
                LinhaErro = linha + 1
            };
            DeveMostrarErroComoLinha = deveMostrarErroComoLinha;
            // The table name comes from the step's Description text, translated, so this entry
            // carries the same label the message builders print.
            erro.Tabela = Tradutor.TraduzPalavra(passoImportacao.RetornarDescricaoValorEnum());
            PassoImportacao = passoImportacao;
            LinhaBase = linha;
            Erros.Add(erro);
        }

        /// <summary>
        /// Builds one block per entry: a table line, a Linha or Id line, a blank line, an error
        /// heading with each error line, a blank line, then each info line. The table label always
        /// comes from the exception's PassoImportacao, not from the entry's Tabela. With two
        /// entries, the output is block one, the star separator, then block two.
        /// </summary>
        public string CriarMensagemErro()
        {
            StringBuilder mensagemAgrupada = new StringBuilder();
            var totalErros = Erros.Count;
            for (int i = 0; i < Erros.Count; i++)
            {
                mensagemAgrupada.Append(Tradutor.TraduzPalavra("Tabela") + ": ");
                mensagemAgrupada.Append(Tradutor.TraduzPalavra(PassoImportacao.RetornarDescricaoValorEnum()));
                mensagemAgrupada.AppendLine(string.Empty);

                mensagemAgrupada.Append(DeveMostrarErroComoLinha ? Tradutor.TraduzPalavra("Linha") : "Id");
                mensagemAgrupada.AppendLine(": " + Erros[i].LinhaErro);
                mensagemAgrupada.AppendLine(string.Empty);

                mensagemAgrupada.AppendLine(Tradutor.TraduzPalavra("Erro") + ": ");
                foreach (string erro in Erros[i].Erros)
                {
                    mensagemAgrupada.AppendLine(erro);
                }
                mensagemAgrupada.AppendLine(string.Empty);

                foreach (string info in Erros[i].Informacoes)
                {
                    mensagemAgrupada.AppendLine(info);
                }

                // The separator goes only between blocks, so the last block ends without one. An
                // empty Erros list produces an empty string.
                if (i != totalErros - 1)
                {
                    mensagemAgrupada.AppendLine(string.Empty);
                    mensagemAgrupada.AppendLine("* * * * * * * *");
                    mensagemAgrupada.AppendLine(string.Empty);
                }
            }

            return mensagemAgrupada.ToString();
        }

        /// <summary>
        /// Puts each entry on one line shaped as Erro Tabela step, Linha n, then the error texts
        /// separated by spaces and the info texts each followed by ", ".
        /// </summary>
        public string CriarMensagemErroCompacta()
        {
            StringBuilder mensagemAgrupada = new StringBuilder();
            foreach (var erro in Erros)
            {
                mensagemAgrupada.Append(Tradutor.TraduzPalavra("Erro") + " ");
                mensagemAgrupada.Append(Tradutor.TraduzPalavra("Tabela") + " ");
                mensagemAgrupada.Append(Tradutor.TraduzPalavra(PassoImportacao.RetornarDescricaoValorEnum()));
                mensagemAgrupada.Append(", ");

                mensagemAgrupada.Append(DeveMostrarErroComoLinha ? Tradutor.TraduzPalavra("Linha", true) : "Id");
                mensagemAgrupada.Append(" " + erro.LinhaErro);
                mensagemAgrupada.Append(", ");

                foreach (var erroExportacao in erro.Erros)
                {
                    mensagemAgrupada.Append(erroExportacao);
                    mensagemAgrupada.Append(" ");
                }

                foreach (string info in erro.Informacoes)
                {
                    mensagemAgrupada.Append(info);
                    mensagemAgrupada.Append(", ");
                }

                mensagemAgrupada.AppendLine(string.Empty);
                // Every new line after the first starts with 20 spaces, so the lines after the
                // first appear indented beneath the first.
                mensagemAgrupada.Append(new String(' ', 20));
            }

            string mensagemTotal = mensagemAgrupada.ToString();
            // Drops the trailing padding, line break and the last ", " separator, if any.
            return mensagemTotal.TrimEnd().TrimEnd(','); 
        }
    }

    public class ExportacaoRequisicaoException : Exception
    {
        public string Mensagem { get; set; }
        public bool DeveMostrarErroComoLinha { get; set; }

        public ExportacaoBancoDeDados.PassosExportacao PassoExportacao { get; set; }
        public int LinhaErro { get; set; }

        /// <summary>
        /// The message is translated once, here. CriarMensagemErro appends it as stored, and
        /// linhaErro is kept unchanged, with no +1 shift.
        /// </summary>
        public ExportacaoRequisicaoException(ExportacaoBancoDeDados.PassosExportacao passoExportacao, int linhaErro, string mensagem, bool deveMostrarErroComoLinha = true)
        {
            Mensagem = Tradutor.TraduzPalavra(mensagem);
            PassoExportacao = passoExportacao;
            LinhaErro = linhaErro;
            DeveMostrarErroComoLinha = deveMostrarErroComoLinha;
        }

        /// <summary>
        /// Produces a single line in the same shape as one compact ExportacaoException entry. For
        /// example, step Cidades, row 7 and message M give Erro Tabela, the translated Cidades
        /// label, ", ", the Linha label, " 7, " and then M.
        /// </summary>
        public string CriarMensagemErro()
        {
            StringBuilder mensagemAgrupada = new StringBuilder();
            mensagemAgrupada.Append(Tradutor.TraduzPalavra("Erro") + " ");
            mensagemAgrupada.Append(Tradutor.TraduzPalavra("Tabela") + " ");
            mensagemAgrupada.Append(Tradutor.TraduzPalavra(PassoExportacao.RetornarDescricaoValorEnum()));
            mensagemAgrupada.Append(", ");

            mensagemAgrupada.Append(DeveMostrarErroComoLinha ? Tradutor.TraduzPalavra("Linha", true) : "Id");
            mensagemAgrupada.Append(" " + LinhaErro);
            mensagemAgrupada.Append(", ");

            mensagemAgrupada.Append(Mensagem);
            return mensagemAgrupada.ToString();
        }
    }
    #region Métodos de extenções utilizados na exportação
    public static class Extensions
    {
        /// <summary>
        /// Returns an empty string for null or empty text, so the result is never null.
        /// </summary>
        public static string SafeSubstring(this string texto, int startIndex, int length)
        {
            if (string.IsNullOrEmpty(texto))
            {
                return string.Empty;
            }

            // A startIndex at or past the end gives an empty string. A field running past the
            // end is cut at the end of the text. Example: "abcdef" with (4, 3) gives "ef".
            if (texto.Length <= startIndex)
            {
                return string.Empty;
            }
            return texto.Substring(startIndex, Math.Min(length, texto.Length - startIndex));
        }

        /// <summary>
        /// Parses the object's ToString text. TryParse sets the out value to 0 on failure, so "abc"
        /// or "" gives 0. Parsing uses the current culture, so group separators follow its rules.
        /// </summary>
        public static int SafeInt(this object texto)
        {
            int inteiro;
            int.TryParse(texto.ToString(), out inteiro);

            return inteiro;
        }

        /// <summary>
        /// Works like SafeInt and returns 0 when parsing fails. The decimal separator follows the
        /// current culture, so "1,5" and "1.5" parse differently depending on it.
        /// </summary>
        public static float SafeFloat(this object texto)
        {
            float number;
            float.TryParse(texto.ToString(), out number);

            return number;
        }

        /// <summary>
        /// Only "0" and any casing of "false" give false; every other text, including "" and "no",
        /// gives true. The "False" written by ToConfigBool reads back as false.
        /// </summary>
        public static bool SafeBool(this object texto)
        {
            return !(texto.ToString() == "0" || texto.ToString().ToUpper() == "FALSE");
        }

        /// <summary>
        /// Writes the capitalized "True" and "False" forms. SafeBool reads them back, and so do
        /// case-insensitive parsers.
        /// </summary>
        public static String ToConfigBool(this bool configBool)
        {
            if (configBool == false)
                return "False";
            else
                return "True";
        }

        /// <summary>
        /// Keeps only characters that Char.IsDigit accepts, in their original order. For example,
        /// "123.456-78" gives "12345678". Null or empty input gives an empty string.
        /// </summary>
        public static string OnlyNumbers(this string texto)
        {
            StringBuilder finalString = new StringBuilder();

            if (string.IsNullOrEmpty(texto))
            {
                return String.Empty;
            }

            foreach (var c in texto)
            {
                if (Char.IsDigit(c))
                {
                    finalString.Append(c);
                }
            }
            return finalString.ToString();
        }

        /// <summary>
        /// The bounds match the SQL Server smalldatetime range. Both ends are inclusive, but the
        /// upper end is midnight, so a time later on 2079-06-06 returns false.
        /// </summary>
        public static bool IsSmallDateTime(this DateTime data)
        {
            if (data < new DateTime(1900, 1, 1) || data > new DateTime(2079, 06, 06))
                return false;
            else
                return true;
        }

        /// <summary>
        /// Uses integer division and remainder. For example, 125 gives "02:05", and 6000 gives
        /// "100:00", since the hour part is not capped at two digits.
        /// </summary>
        public static string MinutesToHour(this int minutes)
        {
            return string.Format("{0:00}:{1:00}", (minutes / 60), (minutes % 60));
        }
    }
    #endregion
}
