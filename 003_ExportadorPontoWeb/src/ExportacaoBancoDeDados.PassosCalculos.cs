/*
 * Reads lookup and calculation tables from the local database through `_conexao.RetornaTabela`,
 * turns each row or group of rows into a DTO or anonymous object, and posts it through
 * `_requisicaoIntegracaoExterna.Post` to a named endpoint. Each exporter first sets
 * `_passoExportacao` and `_mensagemProgresso`, then starts at the index from
 * `RetornarIndicePrimeiraLinhaExportacao` so an interrupted step can resume. Per row it calls
 * `AtualizarUltimoPassoExportacao` and `Progresso`, and a failed response goes to `LancarErro`
 * with the row index and some identifying text. The file also holds helpers: a cancellation poll,
 * a column-label rewriter, and `GerarFonteDados`, which builds a punch record or returns null when
 * the row must be skipped.
 */
using Galnelia.DBA;
using Galnelia.Traducao;
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Threading;
using ExportadorPontoWeb.DTOs;

namespace ExportadorPontoWeb
{
    public partial class ExportacaoBancoDeDados
    {
        /// <summary>
        /// Sends one `LayoutExportacaoCalculosDTO` per distinct layout name. The outer index `i`
        /// runs over names and is the resume and error position. The inner loop loads that name's
        /// items ordered by `ordem` and fills the DTO.
        /// </summary>
        private void ExportarLayoutExportacaoCalculos()
        {
            _passoExportacao = PassosExportacao.ExportacaoCalculos;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("Layout de Exportação de Cálculos").ToLower();
            using (var layoutExportacaoPonto = _conexao.RetornaTabela("select distinct nome from layouts"))
            {

                for (int i = RetornarIndicePrimeiraLinhaExportacao(); i < layoutExportacaoPonto.Rows.Count; i++)
                {
                    var nome = layoutExportacaoPonto.Rows[i]["nome"];
                    // Doubles single quotes so a name with an apostrophe stays inside the SQL
                    // literal, e.g. O'Neil becomes O''Neil.
                    var nomeSql = nome?.ToString().Replace("'", "''");
                    var layoutExportacaoCalculosLayoutDTO = new LayoutExportacaoCalculosDTO();
                    using (var layoutExportacaoPontoItens = _conexao.RetornaTabela($"select nome, comando, valor, ordem, orientacao_layout from layouts where nome='{nomeSql}' order by ordem "))
                    {

                        for (int j = 0; j < layoutExportacaoPontoItens.Rows.Count; j++)
                        {
                            // This step passes 1, while the other exporters here pass their
                            // table's row count.
                            AtualizarUltimoPassoExportacao(1);
                            // Progress counts items within the current layout, so the bar restarts
                            // at 1 for every layout.
                            Progresso.Invoke(_mensagemProgresso, j + 1, layoutExportacaoPontoItens.Rows.Count);
                            if (_cancelar)
                            {
                                // Returning here leaves the partly built DTO unposted, so a
                                // cancelled layout is never sent half-filled.
                                return;
                            }

                            var item = layoutExportacaoPontoItens.Rows[j];

                            // The header fields come from the lowest-`ordem` item. `Enum.Parse`
                            // throws if `orientacao_layout` holds text that is neither a
                            // `TipoLayout` name nor a number.
                            if (j == 0)
                            {
                                layoutExportacaoCalculosLayoutDTO.Descricao = item["nome"].ToString();
                                layoutExportacaoCalculosLayoutDTO.TipoOrientacaoLayout = (LayoutExportacaoCalculosDTO.TipoLayout)Enum.Parse(typeof(LayoutExportacaoCalculosDTO.TipoLayout), item["orientacao_layout"].ToString());
                                layoutExportacaoCalculosLayoutDTO.Itens = new List<LayoutExportacaoCalculoItemDTO>();
                            }
                            LayoutExportacaoCalculoItemDTO layoutExportacaoCalculoItemDTO = new LayoutExportacaoCalculoItemDTO()
                            {
                                Configuracao = item["valor"].ToString(),
                                Ordem = int.Parse(item["ordem"].ToString())
                            };

                            // `comando` must parse as `TipoCampoPonto4` or `Enum.Parse` throws.
                            // The listed members map to the same-named `TipoCampo` member. Any
                            // other `TipoCampoPonto4` value reaches `default`, where the same text
                            // must also parse as `TipoCampo`.
                            switch ((LayoutExportacaoCalculoItemDTO.TipoCampoPonto4)Enum.Parse(typeof(LayoutExportacaoCalculoItemDTO.TipoCampoPonto4), item["comando"].ToString()))
                            {
                                case LayoutExportacaoCalculoItemDTO.TipoCampoPonto4.DataInicio:
                                    layoutExportacaoCalculoItemDTO.Campo = LayoutExportacaoCalculoItemDTO.TipoCampo.DataInicio;
                                    break;
                                case LayoutExportacaoCalculoItemDTO.TipoCampoPonto4.DataFim:
                                    layoutExportacaoCalculoItemDTO.Campo = LayoutExportacaoCalculoItemDTO.TipoCampo.DataFim;
                                    break;
                                case LayoutExportacaoCalculoItemDTO.TipoCampoPonto4.HorasInteiro:
                                    layoutExportacaoCalculoItemDTO.Campo = LayoutExportacaoCalculoItemDTO.TipoCampo.HorasInteiro;
                                    break;
                                case LayoutExportacaoCalculoItemDTO.TipoCampoPonto4.HorasDecimal:
                                    layoutExportacaoCalculoItemDTO.Campo = LayoutExportacaoCalculoItemDTO.TipoCampo.HorasDecimal;
                                    break;
                                case LayoutExportacaoCalculoItemDTO.TipoCampoPonto4.ValorInteiro:
                                    layoutExportacaoCalculoItemDTO.Campo = LayoutExportacaoCalculoItemDTO.TipoCampo.ValorInteiro;
                                    break;
                                case LayoutExportacaoCalculoItemDTO.TipoCampoPonto4.ValorDecimal:
                                    layoutExportacaoCalculoItemDTO.Campo = LayoutExportacaoCalculoItemDTO.TipoCampo.ValorDecimal;
                                    break;
                                case LayoutExportacaoCalculoItemDTO.TipoCampoPonto4.ValorHorasInteiro:
                                    layoutExportacaoCalculoItemDTO.Campo = LayoutExportacaoCalculoItemDTO.TipoCampo.ValorHorasInteiro;
                                    break;
                                case LayoutExportacaoCalculoItemDTO.TipoCampoPonto4.ValorHorasDecimal:
                                    layoutExportacaoCalculoItemDTO.Campo = LayoutExportacaoCalculoItemDTO.TipoCampo.ValorHorasDecimal;
                                    break;
                                case LayoutExportacaoCalculoItemDTO.TipoCampoPonto4.NomeFuncionario:
                                    layoutExportacaoCalculoItemDTO.Campo = LayoutExportacaoCalculoItemDTO.TipoCampo.NomeFuncionario;
                                    break;
                                case LayoutExportacaoCalculoItemDTO.TipoCampoPonto4.DepartamentoFuncionario:
                                    layoutExportacaoCalculoItemDTO.Campo = LayoutExportacaoCalculoItemDTO.TipoCampo.DepartamentoFuncionario;
                                    break;
                                case LayoutExportacaoCalculoItemDTO.TipoCampoPonto4.FuncaoFuncionario:
                                    layoutExportacaoCalculoItemDTO.Campo = LayoutExportacaoCalculoItemDTO.TipoCampo.FuncaoFuncionario;
                                    break;
                                default:
                                    layoutExportacaoCalculoItemDTO.Campo = (LayoutExportacaoCalculoItemDTO.TipoCampo)Enum.Parse(typeof(LayoutExportacaoCalculoItemDTO.TipoCampo), item["comando"].ToString());
                                    break;
                            }
                            layoutExportacaoCalculosLayoutDTO.Itens.Add(layoutExportacaoCalculoItemDTO);
                        }
                        // Posted once per layout, after every item has been added, so the endpoint
                        // receives the complete item list in `ordem` order.
                        var resposta = _requisicaoIntegracaoExterna.Post("ExportacaoCalculosLayout", layoutExportacaoCalculosLayoutDTO);
                        if (resposta.Erro)
                        {
                            List<string> dadosExtra = new List<string>()
                            {
                                $"{_traducao.TraduzPalavra("Nome")}:{layoutExportacaoCalculosLayoutDTO.Descricao}",
                                $"{_traducao.TraduzPalavra("Orientação Layout")}:{layoutExportacaoCalculosLayoutDTO.TipoOrientacaoLayout.ToString()}",
                            };
                            LancarErro(resposta, _passoExportacao, i, dadosExtra);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Groups `selecao_arquivo` rows by `lista` and posts one DTO per group. `Configuracao`
        /// joins `coluna=evento` pairs with "|". For example, rows (A,E1,L) and (B,E2,L) become
        /// NomeLista L with Configuracao "A=E1|B=E2".
        /// </summary>
        private void ExportarColunasExportacaoCalculos()
        {
            _passoExportacao = PassosExportacao.ExportacaoCalculos;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("Colunas de Exportação de Cálculos").ToLower();

            using (var listaCamposExportacaoCalculo = _conexao.RetornaTabela("SELECT * FROM selecao_arquivo"))
            {
                // `GroupBy` keeps groups in order of first appearance, which is what lets a group
                // index serve as a resume position. Rows with a null `lista` form one group with a
                // null key.
                var ltListaCamposExportacaoCalculo = listaCamposExportacaoCalculo.Rows.Cast<DataRow>().Select(x => new { Coluna = x.Field<string>("coluna"), Evento = x.Field<string>("evento"), NomeLista = x.Field<string>("lista") }).GroupBy(x => x.NomeLista).ToList();
                // This step posts the layouts first, so its resume row counts them before the lists.
                int totalLayouts;
                using (var layouts = _conexao.RetornaTabela("select distinct nome from layouts"))
                    totalLayouts = layouts.Rows.Count;
                // Converts the shared resume counter back to a group index. With 3 layouts and a
                // resume value of 5, the loop starts at group 2. A resume value of 2, still inside
                // the layouts, gives Math.Max(0, -1) = 0.
                for (int i = Math.Max(0, RetornarIndicePrimeiraLinhaExportacao() - totalLayouts); i < ltListaCamposExportacaoCalculo.Count; i++)
                {
                    // Passes the raw row count of `selecao_arquivo`, not the number of groups.
                    AtualizarUltimoPassoExportacao(listaCamposExportacaoCalculo.Rows.Count);
                    var item = ltListaCamposExportacaoCalculo[i];
                    Progresso.Invoke(_mensagemProgresso, i + 1, ltListaCamposExportacaoCalculo.Count);
                    // A group is never empty, so `FirstOrDefault` always yields a row here.
                    var listaCamposExportacaoCalculoDto = new ListaCamposExportacaoCalculoDTO()
                    {
                        NomeLista = item.FirstOrDefault().NomeLista,
                        Configuracao = string.Join("|", item.Select(x => $"{x.Coluna}={x.Evento}"))
                    };
                    var resposta = _requisicaoIntegracaoExterna.Post("ListaCamposExportacaoCalculo", listaCamposExportacaoCalculoDto);

                    if (resposta.Erro)
                    {
                        List<string> dadosExtra = new List<string>() {
                        $"{_traducao.TraduzPalavra("Nome")}: {listaCamposExportacaoCalculoDto.NomeLista}",
                        };
                        LancarErro(resposta, _passoExportacao, totalLayouts + i, dadosExtra);
                    }
                }
            }
        }

        /// <summary>
        /// Posts each row of `cidades` with only its description. `id` is read only for the error
        /// details.
        /// </summary>
        private void ExportarCidades()
        {
            _passoExportacao = PassosExportacao.Cidades;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("cidades").ToLower();

            using (var cidades = _conexao.RetornaTabela("select * from cidades"))
            {
                // `<= Count - 1` is the same bound as `< Count`. An empty table, or a resume index
                // past the end, posts nothing.
                for (int i = RetornarIndicePrimeiraLinhaExportacao(); i <= cidades.Rows.Count - 1; i++)
                {
                    AtualizarUltimoPassoExportacao(cidades.Rows.Count);
                    Progresso.Invoke(_mensagemProgresso, i + 1, cidades.Rows.Count);
                    var drCidades = cidades.Rows[i];
                    if (_cancelar)
                    {
                        return;
                    }
                    CidadeDTO itemPOST = new CidadeDTO()
                    {
                        Descricao = drCidades["descricao"].ToString(),
                    };
                    var resposta = _requisicaoIntegracaoExterna.Post("Cidades", itemPOST);
                    if (resposta.Erro)
                    {
                        List<string> dadosExtra = new List<string>() {
                        $"Id: {drCidades["id"]?.ToString()}",
                        $"{_traducao.TraduzPalavra("Nome")}: {itemPOST.Descricao}",
                        };
                        LancarErro(resposta, _passoExportacao, i, dadosExtra);
                    }
                }
            }
        }

        /// <summary>
        /// Same per-row pattern as the cities export. Each `centro_custos` row sends `descricao`
        /// and `codigo`, and `id` appears only in error details.
        /// </summary>
        private void ExportacaoCentroDeCustos()
        {
            _passoExportacao = PassosExportacao.ExportacaoCentroDeCustos;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("Centro de Custos").ToLower();

            using (var centroDeCusto = _conexao.RetornaTabela("SELECT * FROM centro_custos"))
            {
                for (int i = RetornarIndicePrimeiraLinhaExportacao(); i <= centroDeCusto.Rows.Count - 1; i++)
                {
                    AtualizarUltimoPassoExportacao(centroDeCusto.Rows.Count);
                    Progresso.Invoke(_mensagemProgresso, i + 1, centroDeCusto.Rows.Count);
                    var drCentroDeCusto = centroDeCusto.Rows[i];
                    if (_cancelar)
                    {
                        return;
                    }
                    CentroDeCustosDTO itemPOST = new CentroDeCustosDTO()
                    {
                        Descricao = drCentroDeCusto["descricao"].ToString(),
                        Codigo = drCentroDeCusto["codigo"].ToString(),
                    };
                    var resposta = _requisicaoIntegracaoExterna.Post("CentroDeCustos", itemPOST);
                    if (resposta.Erro)
                    {
                        List<string> dadosExtra = new List<string>() {
                        $"Id: {drCentroDeCusto["id"]?.ToString()}",
                        $"{_traducao.TraduzPalavra("Nome")}: {itemPOST.Descricao}",
                        };
                        LancarErro(resposta, _passoExportacao, i, dadosExtra);
                    }
                }
            }
        }

        /// <summary>
        /// Posts one anonymous payload per row of the special-overtime query, each with its list of
        /// bands.
        /// </summary>
        private void ExportarExtrasEspecificas()
        {
            _passoExportacao = PassosExportacao.ExtrasEspecificas;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("extras específicas").ToLower();

            // The step and message are already set when this returns, so the filter skips the step
            // without leaving the previous step's state.
            if (ExportacaoFiltros.ExportarNenhumaBatida())
            {
                return;
            }
            using (var extrasEspecificas = _conexao.RetornaTabela(RetornarConsultaSqlExtrasEspeciais()))
            {
                
                for (int i = RetornarIndicePrimeiraLinhaExportacao(); i <= extrasEspecificas.Rows.Count - 1; i++)
                {
                    AtualizarUltimoPassoExportacao(extrasEspecificas.Rows.Count);
                    Progresso.Invoke(_mensagemProgresso, i + 1, extrasEspecificas.Rows.Count);
                    var dr = extrasEspecificas.Rows[i];
                    if (_cancelar)
                    {
                        return;
                    }
                    var faixasExtrasEspecificas = new List<object>();
                    // Reads `n_faixa` bands from columns v0, per0, v1, per1 and so on. A band with
                    // a null `v` is left out but `Numero` keeps j + 1. For example, `n_faixa` 3
                    // with v1 null sends Numero 1 and 3.
                    for (int j = 0; j < dr["n_faixa"].SafeInt(); j++)
                    {
                        if(dr[$"v{j}"] != DBNull.Value)
                        {
                            faixasExtrasEspecificas.Add(new
                            {
                                Valor = dr[$"v{j}"].SafeFloat(),
                                Percentual = dr[$"per{j}"].SafeFloat(),
                                Numero = j + 1
                            });
                        }
                    }
                    // An anonymous type here: its property names are the payload's field names, so
                    // renaming them changes what the endpoint receives.
                    var extraEspecificaDto = new
                    {
                        Descricao = dr["descricao"].ToString(),
                        Data = Convert.ToDateTime(dr["data"]),
                        FuncionarioId = dr["funcionario_id"].SafeInt(),
                        Extra = faixasExtrasEspecificas
                    };
                    var resposta = _requisicaoIntegracaoExterna.Post("ExtrasEspecificas", extraEspecificaDto);
                    if (resposta.Erro)
                    {
                        List<string> dadosExtra = new List<string>() {
                        $"Id: {dr["id"]?.ToString()}",
                        $"{_traducao.TraduzPalavra("Descrição")}: {extraEspecificaDto.Descricao}",
                        };
                        LancarErro(resposta, _passoExportacao, i, dadosExtra);
                    }
                }
            }
        }

        /// <summary>
        /// Sleeps in 100 ms slices until `timeout` ms have passed, throwing
        /// `ExportacaoCanceladaException` as soon as `_cancelar` is set. The default 5000 gives 50
        /// checks. A timeout of 250 checks at 0, 100 and 200 ms and returns after about 300 ms. A
        /// timeout of zero or less returns at once without checking.
        /// </summary>
        private void VerificarCancelamento(int timeout = 5000)
        {
            int tempoDecorrido = 0;
            while (tempoDecorrido < timeout)
            {
                if (_cancelar)
                {
                    throw new ExportacaoCanceladaException();
                }
                tempoDecorrido += 100;
                Thread.Sleep(100);
            }
        }

        /// <summary>
        /// Labels starting with the translated "Ent." or "Saí." prefix are rewritten with fixed
        /// Portuguese words, keeping the text from the last digit 1–5 to the end, e.g. "Ent. 3"
        /// becomes "Entrada 3". If such a label has no digit 1–5, `LastIndexOfAny` returns -1 and
        /// `Substring` throws `ArgumentOutOfRangeException`. Other labels come back unchanged.
        /// </summary>
        private string ConverterNomeColuna(string nome)
        {
            if (nome.StartsWith(_traducao.TraduzPalavra("Ent.")))
            {
                var numeroEntrada = nome.Substring(nome.LastIndexOfAny(new char[] { '1', '2', '3', '4', '5' }));
                return $"Entrada {numeroEntrada}";
            }
            else if (nome.StartsWith(_traducao.TraduzPalavra("Saí.")))
            {
                var numeroSaida = nome.Substring(nome.LastIndexOfAny(new char[] { '1', '2', '3', '4', '5' }));
                return $"Saída {numeroSaida}";
            }
            else
            {
                return nome;
            }
        }

        /// <summary>
        /// Builds a `FonteDadosDTO` from one punch row, or returns null when the caller should skip
        /// the row. That happens when `data` does not parse, `hora` fails `_regexHora`, the punch
        /// already belongs to the previous day's records, a date fails `IsSmallDateTime`, or
        /// `funcionario_id` matches no employee. A missing equipment match is tolerated and leaves
        /// `EquipamentoDescricao` unset.
        /// </summary>
        private FonteDadosDTO GerarFonteDados(DataRow linhaFonteDados, DataTable tabelaEquipamentos, DataTable tabelaFuncionarios, Dictionary<DateTime, List<DataRow>> batidasAgrupadasPorData, DateTime? dataEncerramento)
        {
            // Checked only when a closing date is given or the custom-period filter is active. It
            // reports whether any punch grouped under the previous day references this row's id in
            // one of its ten entry/exit columns, meaning the row was already counted as part of
            // that day.
            bool VerificarBatidasFechamentoComDataExportacao()
            {
                if (!dataEncerramento.HasValue && !ExportacaoFiltros.ExportarPeriodoPersonalizadoBatida())
                    return false;

                var colunasEntradaSaida = new[]
                {
                    "fdados_entrada1",
                    "fdados_saida1",
                    "fdados_entrada2",
                    "fdados_saida2",
                    "fdados_entrada3",
                    "fdados_saida3",
                    "fdados_entrada4",
                    "fdados_saida4",
                    "fdados_entrada5",
                    "fdados_saida5"
                };

                // `AddDays` keeps the time part, so the dictionary lookup matches only keys built
                // with the same time of day.
                var dataSemFechamento = Convert.ToDateTime(linhaFonteDados["data"]).AddDays(-1);
                var fonteDadosId = linhaFonteDados["id"].SafeInt();

                return batidasAgrupadasPorData.TryGetValue(dataSemFechamento, out var batidas) && batidas.Any(row => colunasEntradaSaida.Any(col => row[col].Equals(fonteDadosId)));
            }

            // Checks the text form first so that the later `Convert.ToDateTime` on the same value
            // does not throw.
            if (!DateTime.TryParse(linhaFonteDados["data"].ToString(), out var dataBatida))
            {
                return null;
            }

            // A null `hora` is allowed; only a present value has to match the pattern.
            if (linhaFonteDados["hora"] != DBNull.Value && !_regexHora.IsMatch(linhaFonteDados["hora"].ToString()))
            {
                return null;
            }

            if (VerificarBatidasFechamentoComDataExportacao())
            {
                return null;
            }

            // Set on every call so that `Rows.Find` works. Setting a primary key throws if `id`
            // holds duplicates or nulls.
            tabelaEquipamentos.PrimaryKey = new[] { tabelaEquipamentos.Columns["id"] };
            tabelaFuncionarios.PrimaryKey = new[] { tabelaFuncionarios.Columns["id"] };

            var fonte = new FonteDadosDTO()
            {
                Data = Convert.ToDateTime(linhaFonteDados["data"]),
                Hora = linhaFonteDados["hora"].ToString(),
                Tipo = linhaFonteDados["tipo_registro"].SafeInt(),
                DataInclusao = Convert.ToDateTime(linhaFonteDados["data_inclusao"] != DBNull.Value ? linhaFonteDados["data_inclusao"] : DateTime.Now)
            };

            // A failing `Data` drops the whole row, while a failing `DataInclusao` is only
            // replaced by the current time.
            if (!fonte.Data.IsSmallDateTime())
            {
                return null;                   
            }
            if (linhaFonteDados["equipamento_id"] != DBNull.Value)
            {
                var drEquipamentos = tabelaEquipamentos.Rows.Find(linhaFonteDados["equipamento_id"].ToString());
                if (drEquipamentos != null)
                {
                    fonte.EquipamentoDescricao = drEquipamentos["descricao"].ToString();
                }
            }
            if (linhaFonteDados["funcionario_id"] != DBNull.Value)
            {
                // Unlike the equipment lookup, an unknown employee makes the row be skipped, since
                // the record needs the employee's `n_pis`.
                var drFuncionarios = tabelaFuncionarios.Rows.Find(linhaFonteDados["funcionario_id"].ToString());
                if (drFuncionarios == null)
                {
                    return null;
                }
                fonte.FuncionarioPis = drFuncionarios["n_pis"].ToString().OnlyNumbers();
            }
            if (linhaFonteDados["motivo"] != DBNull.Value)
            {
                fonte.Motivo = linhaFonteDados["motivo"].ToString();
            }
            if (linhaFonteDados["nsr"] != DBNull.Value)
            {
                fonte.Nsr = linhaFonteDados["nsr"].ToString();
            }
            if(!fonte.DataInclusao.IsSmallDateTime())
            {
                fonte.DataInclusao = DateTime.Now;
            }
            return fonte;
        }
    }
}
