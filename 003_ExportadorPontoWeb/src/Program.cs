/*
 * Runs the exporter from the command line. Main reads the arguments and may hand control to the
 * updater. It then wires each question the export engine raises (errors, companies already
 * present, ignored errors, progress) to console prompts and answers. It signs in through
 * CarregarDadosRequisicao to get the databases, picks one, and calls PrepararExportacao and then
 * CarregarBancoDeDadosParaExportacao. Finally it sets the filters, starts Exportar on a pool
 * thread and blocks until ExportacaoFinalizada fires. The exit code is 2 for bad arguments, 1 for
 * a failed login, no database or a failed load, and 0 otherwise.
 */
using ExportadorPontoWeb.Exportacao;
using ExportadorPontoWeb.Services;
using Galnelia.Autenticacao.Client;
using System;
using System.Data;
using System.Linq;
using System.Threading;
using System.Threading.Tasks;
using System.Windows.Forms;

namespace ExportadorPontoWeb
{
    /// <summary>
    /// The start of the exporter: checks for a newer version, logs in, picks the database and runs
    /// the export, answering the engine's questions on the console.
    /// ExportadorPontoWeb.exe EMAIL SENHA [BANCO] [--demitidos] [--batidas nenhuma|AAAA-MM-DD]
    /// </summary>
    public static class Program
    {
        [STAThread]
        public static int Main(string[] args)
        {
            // Positional arguments are those not starting with "--". The value after --batidas
            // does not start with "--", so it lands here too and is taken out below.
            var posicionais = args.Where(a => !a.StartsWith("--")).ToList();
            int iBatidas = Array.IndexOf(args, "--batidas");
            // Email and password are required, and --batidas must be followed by a value.
            // Otherwise the usage line is printed and the exit code is 2.
            if (posicionais.Count < 2 || (iBatidas >= 0 && iBatidas + 1 >= args.Length))
            {
                Console.WriteLine("ExportadorPontoWeb.exe EMAIL SENHA [BANCO] [--demitidos] [--batidas nenhuma|AAAA-MM-DD]");
                return 2;
            }
            var batidas = iBatidas >= 0 ? args[iBatidas + 1] : null;
            // Example: "EMAIL SENHA --batidas nenhuma" first gives [EMAIL, SENHA, nenhuma]. After
            // the removal only two remain, so the database falls back to the first one listed.
            posicionais.Remove(batidas);

            // Translations must be loaded before any TraduzPalavra call below.
            Utils.CarregarTraducao();

            try
            {
                var atualizacao = new AtualizacaoService();
                if (atualizacao.VerificarAtualizacao())
                {
                    Console.WriteLine(Utils.Tradutor.TraduzPalavra("Baixando atualização"));
                    // The download ends on this thread's message loop, where the service starts
                    // the updater and closes the application.
                    SynchronizationContext.SetSynchronizationContext(new WindowsFormsSynchronizationContext());
                    atualizacao.Progresso += e => Console.WriteLine(e.ProgressPercentage + "%");
                    atualizacao.BaixarAtualizacao();
                    // Blocks on the message loop until the updater closes the application. The
                    // return only runs if the loop ends.
                    Application.Run();
                    return 0;
                }
            }
            catch (Exception ex)
            {
                // A failed update check is logged and shown, and the export still goes ahead.
                Utils.GravarErro(ex);
                Console.WriteLine(Utils.Tradutor.TraduzPalavra("Não foi possível verificar a atualização") + ": " + ex.Message);
            }

            // Set by ExportacaoFinalizada. Main waits on it so the process stays alive while
            // Exportar runs on a pool thread.
            var finalizada = new ManualResetEventSlim();
            var exportacao = new ExportacaoBancoDeDados();
            exportacao.Preparacao += mensagem => Console.WriteLine(Utils.Tradutor.TraduzPalavra(mensagem));
            exportacao.Progresso += (mensagem, passo, total) => Console.WriteLine($"{mensagem} {passo}/{total}");
            exportacao.ErroEvent += (erro, exportador) =>
            {
                Console.WriteLine(erro);
                Console.WriteLine(Utils.Tradutor.TraduzPalavra("Repetir") + " (R), " + Utils.Tradutor.TraduzPalavra("Ignorar") + " (I), "
                    + Utils.Tradutor.TraduzPalavra("Ignorar Todos") + " (T), " + Utils.Tradutor.TraduzPalavra("Cancelar") + " (C)?");
                switch ((Console.ReadLine() ?? "C").Trim().ToUpperInvariant())
                {
                    case "R": exportador.RetomarExportacao(ExportacaoBancoDeDados.OpcoesFluxo.Repetir); break;
                    case "I": exportador.RetomarExportacao(ExportacaoBancoDeDados.OpcoesFluxo.Ignorar); break;
                    case "T": exportador.RetomarExportacao(ExportacaoBancoDeDados.OpcoesFluxo.IgnorarTodos); break;
                    default: exportador.RetomarExportacao(ExportacaoBancoDeDados.OpcoesFluxo.Cancelar); break;
                }
            };
            exportacao.AvisoEmpresasExistentes += (empresas, empresasBanco) =>
            {
                Console.WriteLine(Utils.Tradutor.TraduzPalavra("Empresas já cadastradas") + ": " + string.Join(", ", empresas.Select(e => e.Nome + " (" + e.Documento + ")")));
                Console.WriteLine(Utils.Tradutor.TraduzPalavra("Empresas do banco de dados") + ": " + string.Join(", ", empresasBanco.Rows.Cast<DataRow>().Select(r => r["nome"] + " (" + r["cnpj"] + ")")));
                Console.WriteLine(Utils.Tradutor.TraduzPalavra("Deseja sobrescrever as informações?") + " (S/N)");
                // Only "S" (any case) allows overwriting. Anything else, including end of input,
                // declines.
                return (Console.ReadLine() ?? "").Trim().ToUpperInvariant() == "S";
            };
            exportacao.ErrosIgnoradosEvent += erros =>
            {
                foreach (var erro in erros)
                    Console.WriteLine(erro.Tabela + " " + erro.LinhaErro + ": " + string.Join("; ", erro.Erros) + " " + string.Join(", ", erro.Informacoes));
            };
            exportacao.ExportacaoFinalizada += () => finalizada.Set();

            DataTable bancos;
            try
            {
                // The sign-in runs synchronously. A RequisicaoException ends the run with code 1,
                // and a null table is reported as every database having expired.
                bancos = exportacao.CarregarDadosRequisicao(posicionais[0], posicionais[1]).GetAwaiter().GetResult();
            }
            catch (RequisicaoException ex)
            {
                Console.WriteLine(Utils.Tradutor.TraduzPalavra(ex.Message));
                return 1;
            }
            if (bancos == null)
            {
                Console.WriteLine(Utils.Tradutor.TraduzPalavra("Todos os bancos estão com a validade expirada. Entre em contato com seu revendedor."));
                return 1;
            }
            foreach (DataRow banco in bancos.Rows)
                Console.WriteLine(banco["Identificador"] + " - " + banco["Nome"]);
            // The third positional argument names the database. Without it, the first row's
            // Identificador is used, and an empty list gives null and exit code 1.
            var escolhido = posicionais.Count > 2 ? posicionais[2] : bancos.Rows.Cast<DataRow>().Select(r => r["Identificador"].ToString()).FirstOrDefault();
            if (escolhido == null)
                return 1;

            exportacao.PrepararExportacao(escolhido);
            try
            {
                exportacao.CarregarBancoDeDadosParaExportacao();
            }
            catch (Exception ex)
            {
                Utils.GravarErro(ex);
                Console.WriteLine(ex.Message);
                return 1;
            }
            // No --batidas gives Todas and "nenhuma" gives Nenhuma, both with DateTime.MinValue.
            // Any other value gives Personalizado, with the date read by DateTime.Parse under the
            // current culture.
            exportacao.ExportacaoFiltros = new ExportacaoFiltros
            {
                ExportarFuncionariosDemitidos = args.Contains("--demitidos"),
                FiltroExportacaoBatidas = batidas == null ? TipoFiltroExportacaoBatidas.Todas
                    : batidas == "nenhuma" ? TipoFiltroExportacaoBatidas.Nenhuma : TipoFiltroExportacaoBatidas.Personalizado,
                DataInicial = batidas == null || batidas == "nenhuma" ? DateTime.MinValue : DateTime.Parse(batidas)
            };

            // Main returns 0 once the finalized event fires, whatever the outcome of the export.
            Task.Run(() => exportacao.Exportar());
            finalizada.Wait();
            return 0;
        }
    }
}
