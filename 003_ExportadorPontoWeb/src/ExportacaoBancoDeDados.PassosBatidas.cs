/*
 * Exports records from the local database to an external integration service, one step per method,
 * posting converted rows through _requisicaoIntegracaoExterna.Post to a named route. Each method
 * first sets _passoExportacao and _mensagemProgresso, reads its tables through _conexao and
 * reports progress, and every one checks _cancelar inside its loop and returns without posting
 * what is still pending. The FonteDados and Batidas steps page by record id after the last id sent
 * and post in batches of TAMANHO_LOTE. The other steps walk a query result by index and post per
 * row or per group, or gather a layout list and post it once. A failed post goes to LancarErro
 * with the step, a position and optional translated detail lines.
 */
using ExportadorPontoWeb.DTOs;
using ExportadorPontoWeb.Exportacao;
using Galnelia.DBA;
using Galnelia.Traducao;
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;

namespace ExportadorPontoWeb {
    public partial class ExportacaoBancoDeDados {
        /// <summary>
        /// Exports FonteDados rows in id order from the resume id. Equipamentos, funcionarios and
        /// all FonteDados rows are read up front and passed to GerarFonteDados for every row. The
        /// method then repeatedly fetches ids above ultimoIdEnviado, slices them into batches of
        /// TAMANHO_LOTE, loads each batch's full rows and posts them together to
        /// "FonteDados/Varias".
        /// </summary>
        private void ExportarFonteDeDados() {
            this._passoExportacao = PassosExportacao.FonteDados;
            this._mensagemProgresso = _traducao.TraduzPalavra("Exportando", false) + " " + _traducao.TraduzPalavra("fonte de dados", false).ToLower();

            // Returns before any query when the filters export no batidas, so
            // AtualizarUltimoPassoExportacao is never called for this step.
            if (this.ExportacaoFiltros.ExportarNenhumaBatida()) {
                return;
            }

            // For this step the resume position is a record id, not a row index: the id queries
            // take only ids above it and the second count takes ids up to it.
            int ultimoIdEnviado = this.RetornarIndicePrimeiraLinhaExportacao();
            DateTime? dataEncerramentoCalculos = this.BuscarDataEncerramentoCalculos();
            string sqlCount = this.RetornarConsultaSqlFonteDeDadosCount(dataEncerramentoCalculos);
            string sqlFuncionarios = "SELECT id, n_pis FROM funcionarios";

            if (!this.ExportacaoFiltros.ExportarFuncionariosDemitidos) {
                // tabelaFuncs then holds only employees with no demissao and invisivel false.
                sqlFuncionarios += " WHERE demissao IS NULL AND invisivel = " + this._conexao.BooleanSQL(false);
            }

            using (DataTable tabelaEquips = this._conexao.RetornaTabela($"SELECT id, descricao FROM equipamentos")) {
                using (DataTable tabelaFuncs = this._conexao.RetornaTabela(sqlFuncionarios)) {
                    using (DataTable tabelaMaxId = this._conexao.RetornaTabela(sqlCount)) {
                        using (DataTable tabelaFonteDeDados = this._conexao.RetornaTabela(this.RetornarConsultaSqlBatidasFonteDeDados(dataEncerramentoCalculos))) {
                            // The count query narrowed with "AND id <= ultimoIdEnviado" gives the
                            // starting progress value, so a resumed run continues its bar instead
                            // of restarting at zero; appending " AND" this way needs sqlCount to
                            // end inside a WHERE clause.
                            using (DataTable tabelaMinId = this._conexao.RetornaTabela($"{sqlCount} AND id <= {ultimoIdEnviado}")) {
                                // Both values are the first cell of the first row; idMaximo is the
                                // progress total and idMinimo is raised by one for every processed
                                // row.
                                int idMaximo = Convert.ToInt32(tabelaMaxId.Rows[0][0]);
                                int idMinimo = Convert.ToInt32(tabelaMinId.Rows[0][0]);
                                this.AtualizarUltimoPassoExportacao(idMaximo);

                                // Built once from the full table, not per batch; grouping on the
                                // data column gives every row of the same day under one key.
                                var batidasPorData = tabelaFonteDeDados.AsEnumerable()
                                    .GroupBy(x => Convert.ToDateTime(x["data"]))
                                    .ToDictionary(x => x.Key, x => x.ToList());

                                // The loop ends when the progress counter reaches the total, or
                                // through the break below when no ids remain after
                                // ultimoIdEnviado, which keeps it from repeating the same empty
                                // query if the counts and the id query disagree.
                                while (idMinimo < idMaximo) {
                                    // Rebuilt on every pass because ultimoIdEnviado advances
                                    // inside the inner loop, so each pass starts right after the
                                    // last row handled.
                                    string sqlIdsOrdenados = this.RetornarConsultaSqlFonteDeDadosIdsOrdenados(dataEncerramentoCalculos, ultimoIdEnviado);

                                    using (DataTable tabelaIdsOrdenados = this._conexao.RetornaTabela(sqlIdsOrdenados, 100000)) {
                                        if (tabelaIdsOrdenados.Rows.Count == 0) {
                                            break;
                                        }

                                        // Slices the fetched ids into batches: with a TAMANHO_LOTE
                                        // of 100, 250 ids give slices starting at 0, 100 and 200
                                        // holding 100, 100 and 50 ids.
                                        for (int i = 0; i < tabelaIdsOrdenados.Rows.Count; i += TAMANHO_LOTE) {
                                            int[] ids = tabelaIdsOrdenados.AsEnumerable().Skip(i).Take(TAMANHO_LOTE).Select(x => Extensions.SafeInt(x["id"])).ToArray();
                                            List<FonteDadosDTO> listaFonteDados = new List<FonteDadosDTO>();

                                            string sqlCompleto = this.RetornarConsultaSqlFonteDeDadosCompletaOrdenada(dataEncerramentoCalculos, ids);

                                            using (DataTable tabelaFonteDadosCompleta = this._conexao.RetornaTabela(sqlCompleto)) {
                                                for (int k = 0; k < tabelaFonteDadosCompleta.Rows.Count; k++) {
                                                    DataRow row = tabelaFonteDadosCompleta.Rows[k];
                                                    // Tracks the last id read; it feeds the next id
                                                    // query and is the position reported when a batch
                                                    // fails.
                                                    ultimoIdEnviado = Convert.ToInt32(row["id"]);

                                                    // Cancelling returns at once, dropping the rows
                                                    // already gathered in listaFonteDados for this batch
                                                    // without posting them.
                                                    if (this._cancelar) {
                                                        return;
                                                    }

                                                    var fonteDados = this.GerarFonteDados(row, tabelaEquips, tabelaFuncs, batidasPorData, dataEncerramentoCalculos);

                                                    // Rows for which GerarFonteDados returns null are
                                                    // left out of the batch but still advance the
                                                    // progress counter.
                                                    if (fonteDados != null)
                                                        listaFonteDados.Add(fonteDados);

                                                    // The pre-increment moves the counter before it is
                                                    // shown, and the while condition above reads the
                                                    // same counter.
                                                    this.Progresso(_mensagemProgresso, ++idMinimo, idMaximo);
                                                }

                                                // One request per batch, sent even when
                                                // listaFonteDados is empty.
                                                var resultado = this._requisicaoIntegracaoExterna.Post("FonteDados/Varias", listaFonteDados);

                                                if (resultado.Erro) {
                                                    // The position given is the last id of the batch;
                                                    // this call passes false as its last argument where
                                                    // the other steps pass true.
                                                    LancarErro(resultado, _passoExportacao, ultimoIdEnviado, null, false);
                                                }
                                            }
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Exports batida rows in id order from the resume id, fetching pages of rows after
        /// ultimoIdEnviado and posting to "Batidas/Varias" whenever TAMANHO_LOTE DTOs have built up
        /// or the page ends. Equipamentos, funcionarios and the extras autorizadas are read once
        /// and handed to GerarBatida for every row.
        /// </summary>
        private void ExportarBatidas() {
            // Declared before the loops and cleared after each post, so it only holds rows of the
            // current page not yet sent.
            List<BatidasDTO> listaBatidas = new List<BatidasDTO>();
            this._passoExportacao = PassosExportacao.Batidas;
            this._mensagemProgresso = _traducao.TraduzPalavra("Exportando", false) + " " + _traducao.TraduzPalavra("batidas", false).ToLower();

            if (this.ExportacaoFiltros.ExportarNenhumaBatida()) {
                return;
            }

            int ultimoIdEnviado = this.RetornarIndicePrimeiraLinhaExportacao();
            DateTime? dataEncerramentoCalculos = this.BuscarDataEncerramentoCalculos();
            string sqlCount = this.RetornarConsultaSqlBatidasCount(dataEncerramentoCalculos);
            // The same count limited to ids up to the resume id, used as the starting progress
            // value.
            string sqlCount2 = this.RetornarConsultaSqlBatidasCount(dataEncerramentoCalculos, ultimoIdEnviado);
            // cpf is loaded here in addition to n_pis, unlike the FonteDados step.
            string sqlFuncionarios = "SELECT id, n_pis, cpf FROM funcionarios";

            if (!this.ExportacaoFiltros.ExportarFuncionariosDemitidos) {
                sqlFuncionarios += " WHERE demissao IS NULL AND invisivel = " + this._conexao.BooleanSQL(false);
            }

            using (DataTable tabelaEquips = this._conexao.RetornaTabela($"SELECT id, descricao FROM equipamentos")) {
                using (DataTable tabelaFuncs = this._conexao.RetornaTabela(sqlFuncionarios)) {
                    using (DataTable tabelaExtrasAutorizadas = this._conexao.RetornaTabela(this.RetornarConsultaSqlExtrasAutorizadas())) {
                        using (DataTable tabelaMaxId = this._conexao.RetornaTabela(sqlCount)) {
                            using (DataTable tabelaMinId = this._conexao.RetornaTabela(sqlCount2)) {
                                // Each row becomes an ExtrasAutorizadasAuxiliar with its date,
                                // funcionario_id and extras_autorizadas; Convert.ToDateTime on the
                                // text of data throws if that text is not a date.
                                List<ExtrasAutorizadasAuxiliar> extrasAutorizadas = tabelaExtrasAutorizadas.AsEnumerable().Select(x => new ExtrasAutorizadasAuxiliar() {
                                    DataBatida = Convert.ToDateTime(x["data"].ToString()),
                                    FuncionarioId = Extensions.SafeInt(x["funcionario_id"]),
                                    HorasAutorizadasEspecificas = Extensions.SafeInt(x["extras_autorizadas"])
                                }).ToList();
                                int idMaximo = Convert.ToInt32(tabelaMaxId.Rows[0][0]);
                                int idMinimo = Convert.ToInt32(tabelaMinId.Rows[0][0]);
                                this.AtualizarUltimoPassoExportacao(idMaximo);

                                // i only counts passes; the page itself is chosen by
                                // ultimoIdEnviado. With idMinimo 0, idMaximo 250 and TAMANHO_LOTE
                                // 100, i takes 0, 100 and 200, giving three queries. A page that
                                // comes back empty posts nothing and the loop moves to the next
                                // value of i.
                                for (int i = idMinimo; i <= idMaximo; i += TAMANHO_LOTE) {
                                    string sqlConsulta = this.RetornarConsultaSqlBatidas(dataEncerramentoCalculos, ultimoIdEnviado);
                                    // TAMANHO_LOTE is passed as the second argument, the same size
                                    // used below to decide when to post.
                                    using (DataTable tabelaBatidas = this._conexao.RetornaTabela(sqlConsulta, TAMANHO_LOTE)) {
                                        for (int j = 0; j <= tabelaBatidas.Rows.Count - 1; j++) {
                                            DataRow row = tabelaBatidas.Rows[j];
                                            ultimoIdEnviado = Convert.ToInt32(row["id"]);

                                            if (this._cancelar) {
                                                return;
                                            }

                                            BatidasDTO b = this.GerarBatida(row, tabelaEquips, tabelaFuncs, extrasAutorizadas);
                                            listaBatidas.Add(b);
                                            this.Progresso(this._mensagemProgresso, ++idMinimo, idMaximo);

                                            // Posting at the last row of the page as well as on a
                                            // full list means no rows carry over between pages.
                                            if (listaBatidas.Count == TAMANHO_LOTE || j == tabelaBatidas.Rows.Count - 1) {
                                                var resultado = this._requisicaoIntegracaoExterna.Post("Batidas/Varias", listaBatidas);

                                                if (resultado.Erro) {
                                                    // The position given is the id of the last batida in
                                                    // the failed batch.
                                                    this.LancarErro(resultado, this._passoExportacao, ultimoIdEnviado, null, true);
                                                }

                                                listaBatidas.Clear();
                                            }
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Posts each row of the Observacoes query to "Observacoes", one request per row, starting
        /// from the resume position.
        /// </summary>
        private void ExportarObservacoes() {
            this._passoExportacao = PassosExportacao.Observacoes;
            this._mensagemProgresso = _traducao.TraduzPalavra("Exportando", false) + " " + _traducao.TraduzPalavra("observações", false).ToLower();

            if (this.ExportacaoFiltros.ExportarNenhumaBatida()) {
                return;
            }

            using (DataTable tabelaOriginalBatidas = this._conexao.RetornaTabela(this.RetornarConsultaSqlObservacoes())) {
                // Here the resume position is a row index into the query result, so resuming
                // relies on the query returning rows in the same order each run. With a resume
                // index of 3 and 10 rows, rows 3 to 9 are posted and progress runs from 4/10 to
                // 10/10.
                for (int i = this.RetornarIndicePrimeiraLinhaExportacao(); i <= tabelaOriginalBatidas.Rows.Count - 1; i++) {
                    // Called on every row with the total row count.
                    this.AtualizarUltimoPassoExportacao(tabelaOriginalBatidas.Rows.Count);
                    this.Progresso(this._mensagemProgresso, i + 1, tabelaOriginalBatidas.Rows.Count);

                    DataRow row = tabelaOriginalBatidas.Rows[i];

                    if (this._cancelar) {
                        return;
                    }

                    // A null funcionario_n_pis is sent as an empty string; otherwise only its
                    // digits are kept through OnlyNumbers.
                    string nPis = string.Empty;

                    if (row["funcionario_n_pis"] != DBNull.Value) {
                        nPis = row["funcionario_n_pis"].ToString().OnlyNumbers();
                    }

                    var observacao = new { FuncionarioNPis = nPis, Data = Convert.ToDateTime(row["data"]), Obs = row["obs"].ToString() };
                    var resultado = this._requisicaoIntegracaoExterna.Post("Observacoes", observacao);
                    if (resultado.Erro) {
                        // The detail lines repeat the posted values under translated labels so the
                        // error shows which observation failed.
                        List<string> dados = new List<string>() {
                            this._traducao.TraduzPalavra("Nº PIS", false) + ": " + observacao.FuncionarioNPis,
                            this._traducao.TraduzPalavra("Data", false) + ": " + observacao.Data,
                            this._traducao.TraduzPalavra("Observação", false) + ": " + observacao.Obs
                        };

                        // The row index is passed, the same kind of position this step reads back
                        // at its start.
                        this.LancarErro(resultado, this._passoExportacao, i, dados, true);
                    }
                }
            }
        }

        /// <summary>
        /// Posts configs rows whose Nome matches a key of RetornarMapeamentoConfiguracoes to
        /// "Configuracoes", as the mapped key with a value that may be reformatted. Unlike the
        /// batida steps it does not check ExportarNenhumaBatida, and it resumes from a row index.
        /// </summary>
        private void ExportarConfiguracoes() {
            this._passoExportacao = PassosExportacao.Configuracao;
            this._mensagemProgresso = _traducao.TraduzPalavra("Exportando", false) + " " + _traducao.TraduzPalavra("configurações", false).ToLower();

            using (DataTable tabelaConfigs = this._conexao.RetornaTabela("select * from configs")) {
                // Declared outside the row loop so the gathered DiarioColuna names stay available
                // for the single post of that group.
                List<string> cartaoPontoColunas = new List<string>();

                for (int i = this.RetornarIndicePrimeiraLinhaExportacao(); i <= tabelaConfigs.Rows.Count - 1; i++) {
                    this.AtualizarUltimoPassoExportacao(tabelaConfigs.Rows.Count);
                    this.Progresso(this._mensagemProgresso, i + 1, tabelaConfigs.Rows.Count);

                    DataRow row = tabelaConfigs.Rows[i];

                    if (this._cancelar) {
                        return;
                    }

                    // The mapping is fetched again for every row.
                    var mapeamentoConfiguracoes = this.RetornarMapeamentoConfiguracoes();

                    foreach (var mapa in mapeamentoConfiguracoes) {
                        // Rows whose Nome has no mapping entry, or whose valor is empty, post
                        // nothing.
                        if (mapa.Key != row["Nome"].ToString() || string.IsNullOrEmpty(row["valor"].ToString())) {
                            continue;
                        }

                        string valor = "";

                        // Daily time-card column settings are gathered into one value, posted once
                        // at the first of their rows in the table: every such setting that has a
                        // value, joined in mapping order whatever the row order. For example,
                        // columns named A and B are sent as "A|B".
                        if (mapa.Key.Contains("DiarioColuna")) {
                            // For each DiarioColuna key in mapping order, takes the first row with
                            // that Nome and a non-empty valor; keys with no such row are removed
                            // by the null filter.
                            var linhasColunas = mapeamentoConfiguracoes.Keys.Where(k => k.Contains("DiarioColuna"))
                                .Select(k => tabelaConfigs.AsEnumerable().FirstOrDefault(r => r["Nome"].ToString() == k && !string.IsNullOrEmpty(r["valor"].ToString())))
                                .Where(r => r != null).ToList();

                            // IndexOf gives each gathered row's position in the table; on a run
                            // resumed past the first of them, every later one is skipped here too.
                            if (linhasColunas.Any(r => tabelaConfigs.Rows.IndexOf(r) < i)) {
                                continue;
                            }

                            // Each valor must be an integer, since Convert.ToInt32 throws on other
                            // text; RetornarNomeColunaPontoDiario turns it into the column name.
                            cartaoPontoColunas.AddRange(linhasColunas.Select(r => RetornarNomeColunaPontoDiario(Convert.ToInt32(r["valor"].ToString()))));
                            valor = string.Join("|", cartaoPontoColunas);
                        } else if (mapa.Key == "ExNOT_ATE_ULTIMA") {
                            // "true" in any letter case becomes "1"; any other text, such as
                            // "False" or "yes", becomes "0".
                            valor = row["valor"].ToString().ToUpper().Equals("TRUE") ? "1" : "0";
                        } else {
                            valor = row["valor"].ToString();
                        }

                        // Chave is the mapping's value, not the Nome read from the row.
                        var configuracao = new { Chave = mapa.Value, Valor = valor };
                        var resultado = this._requisicaoIntegracaoExterna.Post("Configuracoes", configuracao);

                        if (resultado.Erro) {
                            List<string> dados = new List<string>() {
                                this._traducao.TraduzPalavra("Chave", false) + ": " + configuracao.Chave,
                                this._traducao.TraduzPalavra("Valor", false) + ": " + configuracao.Valor
                            };

                            this.LancarErro(resultado, this._passoExportacao, i, dados, true);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Posts each row of the Afastamentos query as an AfastamentoDTO to "Afastamentos", one
        /// request per row, resuming from a row index. A null column leaves the matching DTO
        /// property unset.
        /// </summary>
        private void ExportarAfastamentos() {
            this._passoExportacao = PassosExportacao.Afastamentos;
            this._mensagemProgresso = _traducao.TraduzPalavra("Exportando", false) + " " + _traducao.TraduzPalavra("afastamentos", false).ToLower();

            if (this.ExportacaoFiltros.ExportarNenhumaBatida()) {
                return;
            }

            using (DataTable tabelaOriginalBatidas = this._conexao.RetornaTabela(this.RetornarConsultaSqlAfastamentos())) {
                for (int i = this.RetornarIndicePrimeiraLinhaExportacao(); i <= tabelaOriginalBatidas.Rows.Count - 1; i++) {
                    this.AtualizarUltimoPassoExportacao(tabelaOriginalBatidas.Rows.Count);
                    this.Progresso(this._mensagemProgresso, i + 1, tabelaOriginalBatidas.Rows.Count);

                    DataRow row = tabelaOriginalBatidas.Rows[i];

                    if (this._cancelar) {
                        return;
                    }

                    AfastamentoDTO afastamento = new AfastamentoDTO();

                    if (row["n_pis"] != DBNull.Value) {
                        afastamento.NumeroPis = row["n_pis"].ToString().OnlyNumbers();
                    }

                    if (row["data_inicio"] != DBNull.Value) {
                        DateTime dataInicio = Convert.ToDateTime(row["data_inicio"].ToString());

                        // With a custom period filter, a start before DataInicial is moved up to
                        // it: an absence beginning five days before DataInicial is sent as
                        // beginning on DataInicial. Fim is never adjusted.
                        if (this.ExportacaoFiltros.ExportarPeriodoPersonalizadoBatida() && this.ExportacaoFiltros.DataInicial > dataInicio) {
                            dataInicio = this.ExportacaoFiltros.DataInicial;
                        }

                        afastamento.Inicio = dataInicio;
                    }

                    if (row["data_fim"] != DBNull.Value) {
                        afastamento.Fim = Convert.ToDateTime(row["data_fim"].ToString());
                    }

                    if (row["alt_data"] != DBNull.Value) {
                        // alt_data is sent as DataInclusao.
                        afastamento.DataInclusao = Convert.ToDateTime(row["alt_data"].ToString());
                    }

                    if (row["obs"] != DBNull.Value) {
                        afastamento.Motivo = row["obs"].ToString();
                    }

                    if (row["justificativa_nome"] != DBNull.Value) {
                        afastamento.JustificativaNome = row["justificativa_nome"].ToString();
                    }

                    var resultado = this._requisicaoIntegracaoExterna.Post("Afastamentos", afastamento);

                    if (resultado.Erro) {
                        List<string> dados = new List<string>() {
                            "Id: " + row["id"]?.ToString(),
                            this._traducao.TraduzPalavra("Nº PIS", false) + ": " + afastamento.NumeroPis,
                            this._traducao.TraduzPalavra("Motivo", false) + ": " + afastamento.Motivo
                        };

                        this.LancarErro(resultado, this._passoExportacao, i, dados, true);
                    }
                }
            }
        }

        /// <summary>
        /// Rebuilds each colunas_mix formula from its rows and posts one request per formula to
        /// "ColunasMix". Rows are grouped by numero, groups keep the order in which each numero
        /// first appears, and the resume position indexes groups, not table rows.
        /// </summary>
        private void ExportarColunasMix() {
            this._passoExportacao = PassosExportacao.ColunasMix;
            this._mensagemProgresso = _traducao.TraduzPalavra("Exportando", false) + " " + _traducao.TraduzPalavra("Colunas Mix", false).ToLower();


            using (DataTable tabelaOriginal = this._conexao.RetornaTabela("select * from colunas_mix")) {
                // Every group has at least one row, so rows[0] below is always present.
                var linhasAgrupadas = tabelaOriginal.Rows.Cast<DataRow>().GroupBy(x => x.Field<object>("numero")).Select(x => x.Select(y => y).ToList()).ToList();

                for (int linhaAgrupada = this.RetornarIndicePrimeiraLinhaExportacao(); linhaAgrupada <= linhasAgrupadas.Count - 1; linhaAgrupada++) {
                    this.AtualizarUltimoPassoExportacao(tabelaOriginal.Rows.Count);
                    this.Progresso(this._mensagemProgresso, linhaAgrupada + 1, linhasAgrupadas.Count);

                    var rows = linhasAgrupadas[linhaAgrupada];

                    if (this._cancelar) {
                        return;
                    }

                    StringBuilder sb = new StringBuilder();

                    foreach (DataRow row in rows) {
                        // A null operacao adds the column and any other value subtracts it; the
                        // escaped format wraps the column in braces.
                        sb.Append(row["operacao"] == DBNull.Value ? "+" : "-");
                        sb.AppendFormat("{{{0}}}", row["coluna"]);
                    }

                    String formula = sb.ToString();

                    // A leading plus is dropped so the formula starts with its first column: rows
                    // (operacao null, coluna 3) and (operacao set, coluna 5) build "+{3}-{5}",
                    // sent as "{3}-{5}". A leading minus is kept.
                    if (formula.StartsWith("+")) {
                        formula = formula.Substring(1);
                    }

                    // Nome and tipo_formato come from the group's first row; TipoFormato is 0 only
                    // when SafeBool gives false, and 1 otherwise.
                    var colunaMix = new { Nome = rows[0]["nome"].ToString(), Formula = formula, TipoFormato = Extensions.SafeBool(rows[0]["tipo_formato"]) != false ? 1 : 0 };
                    var resultado = this._requisicaoIntegracaoExterna.Post("ColunasMix", colunaMix);

                    if (resultado.Erro) {
                        List<string> dados = new List<string>() { this._traducao.TraduzPalavra("Nome", false) + ": " + colunaMix.Nome };
                        this.LancarErro(resultado, this._passoExportacao, linhaAgrupada, dados, true);
                    }
                }
            }
        }

        /// <summary>
        /// Posts the cartao_rodape of each ultimo_acesso row to "RodapeCartaoPonto", one request
        /// per row and resuming from a row index; a null column is sent as a null Texto.
        /// </summary>
        private void ExportarRodapeCartaoPonto() {
            this._passoExportacao = PassosExportacao.RodapeCartaoPonto;
            this._mensagemProgresso = _traducao.TraduzPalavra("Exportando", false) + " " + _traducao.TraduzPalavra("Rodapé do Cartão Ponto", false).ToLower();

            using (DataTable tabelaOriginal = this._conexao.RetornaTabela("select cartao_rodape from ultimo_acesso")) {
                for (int i = this.RetornarIndicePrimeiraLinhaExportacao(); i <= tabelaOriginal.Rows.Count - 1; i++) {
                    this.AtualizarUltimoPassoExportacao(tabelaOriginal.Rows.Count);
                    this.Progresso(this._mensagemProgresso, i + 1, tabelaOriginal.Rows.Count);

                    DataRow row = tabelaOriginal.Rows[i];

                    if (this._cancelar) {
                        return;
                    }

                    var rodapeCartaoPonto = new { Texto = row["cartao_rodape"] == DBNull.Value ? null : row["cartao_rodape"].ToString() };
                    var resultado = this._requisicaoIntegracaoExterna.Post("RodapeCartaoPonto", rodapeCartaoPonto);

                    if (resultado.Erro) {
                        List<string> dados = new List<string>() { this._traducao.TraduzPalavra("Texto", false) + ": " + rodapeCartaoPonto.Texto };
                        this.LancarErro(resultado, this._passoExportacao, i, dados, true);
                    }
                }
            }
        }

        /// <summary>
        /// Collects every layout_exp_batidas row into one list and posts it once to
        /// "ExportacaoBatidasLayout". It always starts at row 0 instead of the resume position.
        /// </summary>
        private void ExportarLayoutExportacaoBatidas() {
            this._passoExportacao = PassosExportacao.LayoutExportacaoBatidas;
            this._mensagemProgresso = _traducao.TraduzPalavra("Exportando", false) + " " + _traducao.TraduzPalavra("Layout de Exportação de Batidas", false).ToLower();

            using (DataTable tabelaOriginal = this._conexao.RetornaTabela("select * from layout_exp_batidas")) {
                List<object> layouts = new List<object>();

                for (int linha = 0; linha <= tabelaOriginal.Rows.Count - 1; linha++) {
                    DataRow row = tabelaOriginal.Rows[linha];

                    if (this._cancelar) {
                        return;
                    }

                    string tipo = row["campo"].ToString();
                    string formato = row["formato"].ToString();
                    // int.TryParse leaves tipoLayout at 0 when campo is not a whole number, so
                    // such a row is treated as type 0.
                    int.TryParse(tipo, out int tipoLayout);

                    // Every lowercase "m" in a type-0 format becomes "M", so "dd/mm/yyyy" becomes
                    // "dd/MM/yyyy"; type 5 does the same for "h" to "H".
                    if (tipoLayout == 0) {
                        formato = Regex.Replace(formato, "m", "M");
                    }

                    if (tipoLayout == 5) {
                        formato = Regex.Replace(formato, "h", "H");
                    }

                    // Ordem is the row's index in the table, counting every row.
                    var layout = new { Ordem = linha, TipoCampo = tipoLayout, FormatoCampo = formato };
                    layouts.Add(layout);
                }

                // With an empty table nothing is posted and the step's progress is never updated.
                if (layouts.Count == 0) {
                    return;
                }

                // Progress is set once, to 1 of 1, since the whole step is a single request.
                this.AtualizarUltimoPassoExportacao(1);
                this.Progresso(this._mensagemProgresso, 1, 1);

                var resultado = this._requisicaoIntegracaoExterna.Post("ExportacaoBatidasLayout", layouts);
                if (resultado.Erro) {
                    List<string> dados = new List<string>() { this._traducao.TraduzPalavra("Layout inválido", false) };
                    this.LancarErro(resultado, this._passoExportacao, 1, dados, true);
                }
            }
        }

        /// <summary>
        /// Turns layout_exportacao_func rows into LayoutExportacaoFuncionariosDTO values and posts
        /// the whole list once to "ExportacaoFuncionariosLayout", starting at row 0.
        /// </summary>
        private void ExportarLayoutExportacaoFuncionarios() {
            this._passoExportacao = PassosExportacao.LayoutExportacaoFuncionarios;
            this._mensagemProgresso = _traducao.TraduzPalavra("Exportando", false) + " " + _traducao.TraduzPalavra("Layout de Exportação de Funcionários", false).ToLower();

            using (DataTable tabelaOriginal = this._conexao.RetornaTabela("select * from layout_exportacao_func")) {
                List<LayoutExportacaoFuncionariosDTO> layouts = new List<LayoutExportacaoFuncionariosDTO>();
                // Kept apart from i so Ordem numbers only the kept rows, without gaps.
                int ordem = 0;

                for (int i = 0; i < tabelaOriginal.Rows.Count; i++) {
                    if (this._cancelar) {
                        return;
                    }

                    DataRow row = tabelaOriginal.Rows[i];

                    LayoutExportacaoFuncionariosDTO layout = new LayoutExportacaoFuncionariosDTO();

                    // int.Parse throws when campo is not a whole number. Codes with no case, such
                    // as 5, 7 or 10, reach default, where continue moves to the next row of the
                    // for loop before the row gets an Ordem: campos 0, 5, 1 give Ordem 0 and 1 to
                    // codes 0 and 1.
                    switch (int.Parse(row["campo"].ToString())) {
                        case 0: layout.TipoCampo = LayoutExportacaoFuncionariosDTO.TCampo.NumeroFolha; break;
                        case 1: layout.TipoCampo = LayoutExportacaoFuncionariosDTO.TCampo.Nome; break;
                        case 2: layout.TipoCampo = LayoutExportacaoFuncionariosDTO.TCampo.NumeroIdentificador; break;
                        case 3: layout.TipoCampo = LayoutExportacaoFuncionariosDTO.TCampo.Carteira; break;
                        case 4: layout.TipoCampo = LayoutExportacaoFuncionariosDTO.TCampo.EmpresaDocumento; break;
                        case 6: layout.TipoCampo = LayoutExportacaoFuncionariosDTO.TCampo.HorarioNumero; break;
                        case 8: layout.TipoCampo = LayoutExportacaoFuncionariosDTO.TCampo.Funcao; break;
                        case 9: layout.TipoCampo = LayoutExportacaoFuncionariosDTO.TCampo.Departamento; break;
                        case 11: layout.TipoCampo = LayoutExportacaoFuncionariosDTO.TCampo.Admissao; break;
                        case 12: layout.TipoCampo = LayoutExportacaoFuncionariosDTO.TCampo.Demissao; break;
                        case 13: layout.TipoCampo = LayoutExportacaoFuncionariosDTO.TCampo.Observacao; break;
                        case 17: layout.TipoCampo = LayoutExportacaoFuncionariosDTO.TCampo.TextoFixo; break;
                        case 18: layout.TipoCampo = LayoutExportacaoFuncionariosDTO.TCampo.Espacos; break;
                        case 19: layout.TipoCampo = LayoutExportacaoFuncionariosDTO.TCampo.NumeroPisPasep; break;
                        default: continue;
                    }

                    layout.Ordem = ordem++;
                    layout.FormatoCampo = row["formato"].ToString();
                    layouts.Add(layout);
                }

                // Nothing is posted when no row maps to a known code.
                if (layouts.Count == 0) {
                    return;
                }

                this.AtualizarUltimoPassoExportacao(1);
                this.Progresso(this._mensagemProgresso, 1, 1);

                var resultado = this._requisicaoIntegracaoExterna.Post("ExportacaoFuncionariosLayout", layouts);
                if (resultado.Erro) {
                    List<string> dados = new List<string>() { this._traducao.TraduzPalavra("Layout inválido", false) };
                    this.LancarErro(resultado, this._passoExportacao, 1, dados, true);
                }
            }
        }

        /// <summary>
        /// Turns layout_importacao_func rows into LayoutImportacaoFuncionario values with field
        /// type, start position and length, and posts them once to "LayoutImportacaoFuncionario",
        /// starting at row 0.
        /// </summary>
        private void ExportarLayoutImportacaoFuncionarios() {
            this._passoExportacao = PassosExportacao.LayoutImportacaoFuncionarios;
            this._mensagemProgresso = this._traducao.TraduzPalavra("Importação", false) + " " + _traducao.TraduzPalavra("Layout de Importação de Funcionários", false).ToLower();

            using (DataTable tabelaOriginal = this._conexao.RetornaTabela("select * from layout_importacao_func")) {
                List<object> layouts = new List<object>();

                for (int linha = 0; linha <= tabelaOriginal.Rows.Count - 1; linha++) {
                    DataRow row = tabelaOriginal.Rows[linha];

                    if (this._cancelar) {
                        return;
                    }

                    string campo = row["campo"].ToString();
                    string posicao = row["posicao"].ToString();
                    string tamanho = row["tamanho"].ToString();
                    int.TryParse(campo, out int tipoLayout);

                    // campo, posicao and tamanho must all be whole numbers, since int.Parse throws
                    // on any other text, an empty one included.
                    LayoutImportacaoFuncionario layout = new LayoutImportacaoFuncionario() { TipoCampo = int.Parse(campo), Inicio = int.Parse(posicao), Tamanho = int.Parse(tamanho) };
                    // The table's code is replaced by MapearTipoCampoParaPontoWeb's result; a
                    // result of -1 drops the row, and kept rows stay in table order.
                    layout.TipoCampo = this.MapearTipoCampoParaPontoWeb(layout.TipoCampo);

                    if (layout.TipoCampo != -1) {
                        layouts.Add(layout);
                    }
                }

                // Nothing is posted and progress is left untouched when no row survives the
                // mapping.
                if (layouts.Count == 0) {
                    return;
                }

                this.AtualizarUltimoPassoExportacao(1);
                this.Progresso(this._mensagemProgresso, 1, 1);

                var resultado = this._requisicaoIntegracaoExterna.Post("LayoutImportacaoFuncionario", layouts);
                if (resultado.Erro) {
                    List<string> dados = new List<string>() { this._traducao.TraduzPalavra("Layout inválido", false) };
                    this.LancarErro(resultado, this._passoExportacao, 1, dados, true);
                }
            }
        }
    }
}
