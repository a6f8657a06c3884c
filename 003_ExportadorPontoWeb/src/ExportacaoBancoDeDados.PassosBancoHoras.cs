/*
 * Adds export steps to the partial ExportacaoBancoDeDados class. Each step reads rows from the
 * local database through _conexao, builds DTOs from them, and posts them through
 * _requisicaoIntegracaoExterna to a named endpoint, usually one request per row. Every step first
 * sets the shared fields _passoExportacao and _mensagemProgresso, and the progress and error calls
 * inside the step read them. The row loops start at the index returned by
 * RetornarIndicePrimeiraLinhaExportacao and check _cancelar on each row. A failed post is passed
 * to LancarErro with the step, the position and identifying details. The steps for sobre aviso,
 * bank-hours calculations and event entries return without querying when
 * ExportacaoFiltros.ExportarNenhumaBatida() is true.
 */
using ExportadorPontoWeb.DTOs;
using ExportadorPontoWeb.Exportacao;
using Galnelia.DBA;
using Galnelia.Traducao;
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;

namespace ExportadorPontoWeb
{
    public partial class ExportacaoBancoDeDados
    {
        /// <summary>
        /// Exports sobre aviso records. It queries sobre_aviso joined to funcionarios, adds
        /// optional filters for dismissed or hidden employees and for a start date, and posts one
        /// SobreAvisoDTO per row to the "SobreAviso" endpoint.
        /// </summary>
        private void ExportarSobreAviso()
        {
            // The step and message are set before the filter check, so they are already current
            // even when the step ends without exporting anything.
            _passoExportacao = PassosExportacao.SobreAviso;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("Sobre Aviso").ToLower();

            // When the filters ask for no punches, the step ends here, before any query runs.
            if (ExportacaoFiltros.ExportarNenhumaBatida())
            {
                return;
            }

            string comandoSQL = "SELECT s.id, f.n_pis, s.data, s.inicio, s.fim FROM sobre_aviso s " +
                "INNER JOIN funcionarios f ON s.funcionario_id = f.id";
            // Records whether a WHERE clause already exists, so the date filter knows whether to
            // open one or append with AND. With both filters on, the query ends "WHERE f.demissao
            // IS NULL AND f.invisivel = … AND s.data >= …". With only the date filter, it ends
            // "WHERE s.data >= …".
            int condicao = 0;

            //Filtra os funcionários demitidos
            if (!ExportacaoFiltros.ExportarFuncionariosDemitidos)
            {
                // The false literal is produced by the connection's BooleanSQL rather than written
                // inline.
                comandoSQL += " WHERE f.demissao IS NULL AND f.invisivel = " + _conexao.BooleanSQL(false);
                condicao = 1;
            }

            //Filtra a data inicial
            if (ExportacaoFiltros.ExportarPeriodoPersonalizadoBatida())
            {
                comandoSQL += condicao == 0 ? " WHERE " : " AND ";
                // Only a lower bound is applied. Records after any end date are still exported.
                comandoSQL += "s.data >= " + _conexao.DataSQL(ExportacaoFiltros.DataInicial);
            }
            using (DataTable tabelaBruta = _conexao.RetornaTabela(comandoSQL, 0))
            {
                // The loop can begin past zero. Progress shows i + 1, so row index 4 of 10 is
                // reported as 5 of 10.
                int primeiroLancamento = RetornarIndicePrimeiraLinhaExportacao();
                for (int i = primeiroLancamento; i <= tabelaBruta.Rows.Count - 1; i++)
                {
                    // Called on every row with the full row count, not only once per step.
                    AtualizarUltimoPassoExportacao(tabelaBruta.Rows.Count);
                    Progresso(_mensagemProgresso, i + 1, tabelaBruta.Rows.Count);

                    System.Data.DataRow dr = tabelaBruta.Rows[i];

                    // Cancellation is checked after progress is reported but before the DTO is
                    // built. Rows from here on are not posted.
                    if (_cancelar)
                        return;

                    SobreAvisoDTO sa = new SobreAvisoDTO();
                    // When n_pis is null, FuncionarioPis keeps its default. Otherwise the value
                    // goes through OnlyNumbers before it is sent.
                    if (dr["n_pis"] != DBNull.Value)
                    {
                        sa.FuncionarioPis = dr["n_pis"].ToString().OnlyNumbers();
                    }
                    // Only the date is converted. The start and end times are sent as the string
                    // forms of their columns, with no parsing.
                    sa.Data = Convert.ToDateTime(dr["data"]);
                    sa.HoraInicio = dr["inicio"].ToString();
                    sa.HoraFim = dr["fim"].ToString();

                    // This overload takes a third argument, passed as null here. The bank-hours
                    // steps below use the two-argument form.
                    RequisicaoHttpResultado resultadoReq = _requisicaoIntegracaoExterna.Post("SobreAviso", sa, null);

                    if (resultadoReq.Erro)
                    {
                        // The source row id, PIS and date are collected so the failing record can
                        // be found. The loop index i is passed as the position.
                        List<string> informacoes = new List<string>
                        {
                            "Id" + ": " + dr["id"],
                            _traducao.TraduzPalavra("Funcionário Nº PIS") + ": " + sa.FuncionarioPis,
                            _traducao.TraduzPalavra("Data") + ": " + sa.Data.Date
                        };

                        LancarErro(resultadoReq, _passoExportacao, i, informacoes);
                    }
                }
            }
        }
        /// <summary>
        /// Exports the print layouts for calculations. Each selecao_impressao row becomes a
        /// LayoutImpressaoCalculoDTO, its column name is resolved through nomes_colunas, rows are
        /// grouped by Lista, and each group is posted as one request to "LayoutImpressaoCalculo".
        /// </summary>
        private void ExportarLayoutImpressaoCalculo()
        {
            _passoExportacao = PassosExportacao.LayoutImpressaoCalculo;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("Layout de Impressão de Cálculos").ToLower();

            // Both tables are read whole with no filter. Unlike the other steps, this one checks
            // neither ExportarNenhumaBatida nor _cancelar.
            using (DataTable tabelaLayoutBruta = _conexao.RetornaTabela("SELECT id, coluna, tipo, lista FROM selecao_impressao", 0))
            using (DataTable tabelaColunasRenomeadas = _conexao.RetornaTabela("SELECT nome_coluna, novo_nome FROM nomes_colunas", 0))
            {
                var layoutAgrupado = tabelaLayoutBruta.AsEnumerable()
                    .Select(x =>
                    {
                        // The stored column name is converted first. The converted name is then
                        // matched against novo_nome, so a renamed column is sent under its
                        // nome_coluna.
                        string colunaConvertida = ConverterNomeColuna(x.Field<string>("coluna"));
                        // For example, if the conversion gives "X" and nomes_colunas holds
                        // (nome_coluna "A", novo_nome "X"), Coluna becomes "A". When no row
                        // matches, dr is null, the whole ?. chain yields null, and the converted
                        // name is kept.
                        System.Data.DataRow dr = tabelaColunasRenomeadas.Select("novo_nome = '" + colunaConvertida + "'").FirstOrDefault();

                        LayoutImpressaoCalculoDTO layoutCalculo = new LayoutImpressaoCalculoDTO
                        {
                            Lista = x.Field<string>("lista") ?? "",
                            Coluna = dr?["nome_coluna"].ToString() ?? colunaConvertida
                        };

                        // Field<T> needs the exact stored type. Oracle returns these numeric
                        // columns as decimal, while the other path reads id as int and tipo as
                        // byte.
                        if (TipoBancoExportado == DadosBanco.TipoBanco.Oracle)
                        {
                            // The table id becomes the DTO's Ordem. A null tipo is sent as 0 on
                            // both paths.
                            layoutCalculo.Ordem = x.Field<decimal>("id").SafeInt();
                            layoutCalculo.Tipo = x.Field<decimal?>("tipo") == null ? 0 : x.Field<decimal>("tipo").SafeInt();
                        }
                        else
                        {
                            layoutCalculo.Ordem = x.Field<int>("id").SafeInt();
                            layoutCalculo.Tipo = x.Field<byte?>("tipo") == null ? 0 : x.Field<byte>("tipo").SafeInt();
                        }

                        return layoutCalculo;
                    })
                    .GroupBy(x => x.Lista)
                .ToList();

                // Called once before the loop with the number of groups, not per row as in the
                // other steps. Progress and the starting index here count groups, not layout rows.
                AtualizarUltimoPassoExportacao(layoutAgrupado.Count);
                for (int i = RetornarIndicePrimeiraLinhaExportacao(); i <= layoutAgrupado.Count - 1; i++)
                {
                    Progresso(_mensagemProgresso, i + 1, layoutAgrupado.Count);

                    // The group is materialised once, then used both as the request body and for
                    // the error details.
                    var layout = layoutAgrupado[i].ToList();

                    // The whole group is sent as a single list body, so one request carries every
                    // column of one list.
                    RequisicaoHttpResultado resultadoReq = _requisicaoIntegracaoExterna.Post("LayoutImpressaoCalculo", layout, null);

                    if (resultadoReq.Erro)
                    {
                        // For a group "L1" holding Ordem 3 and 7, the details read "Lista: L1",
                        // "Ids:3, 7", then the column names in the same order.
                        List<string> informacoes = new List<string>
                        {
                            _traducao.TraduzPalavra("Lista") + ": " + layoutAgrupado[i].Key,
                            "Ids:" + string.Join(", ", layout.Select(x => x.Ordem).ToArray()),
                            _traducao.TraduzPalavra("Campos") + ": " + string.Join(", ", layout.Select(x => x.Coluna).ToArray())
                        };

                        LancarErro(resultadoReq, _passoExportacao, i, informacoes);
                    }
                }
            }
        }
        /// <summary>
        /// Exports one bank-hours configuration per employee row from
        /// RetornarConsultaSqlFuncionariosBancoHoras. For each row it runs follow-up queries keyed
        /// by the employee's schedule number against horarios, the ignore-days query and, in one
        /// case, valores. It then posts the assembled BancoHorasDTO to "BancoHoras".
        /// </summary>
        private void ExportarBancoHoras()
        {
            _passoExportacao = PassosExportacao.BancoHoras;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("Banco de Horas").ToLower();

            // This step has no ExportarNenhumaBatida check and exports every row the query
            // returns.
            var comandoSql = RetornarConsultaSqlFuncionariosBancoHoras();
            using (DataTable tabelaBruta = _conexao.RetornaTabela(comandoSql, 0))
            {
                int primeiroLancamento = RetornarIndicePrimeiraLinhaExportacao();
                for (int i = primeiroLancamento; i <= tabelaBruta.Rows.Count - 1; i++)
                {
                    AtualizarUltimoPassoExportacao(tabelaBruta.Rows.Count);
                    Progresso(_mensagemProgresso, i + 1, tabelaBruta.Rows.Count);

                    System.Data.DataRow dr = tabelaBruta.Rows[i];

                    if (_cancelar)
                        return;

                    // The name is built from the PIS, so PIS 12345 yields "Funcionário PIS 12345".
                    BancoHorasDTO bhDTO = new BancoHorasDTO()
                    {
                        Nome = string.Format("Funcionário PIS {0}", dr["n_pis"])
                    };

                    // The schedule number links this row to the follow-up queries on horarios, the
                    // ignore-days query and valores.
                    int numHorario = dr["horario_num"].SafeInt();
                    //Controle das horas extras
                    if (dr["bh_primeira_faixa"].SafeBool())
                    {
                        bhDTO.ControleExtras = BancoHorasDTO.TipoControleExtras.SomentePrimeiraFaixa;
                    }
                    else if (dr["bh_ultima_faixa"].SafeBool())
                    {
                        bhDTO.ControleExtras = BancoHorasDTO.TipoControleExtras.SomenteUltimaFaixa;
                    }
                    else if (dr["bh_variavel"].SafeBool())
                    {
                        bhDTO.ControleExtras = BancoHorasDTO.TipoControleExtras.ConfiguracaoEspecial;
                        // Special extra settings are generated only for ConfiguracaoEspecial. The
                        // other modes leave ExtrasEspeciais at its default.
                        bhDTO.ExtrasEspeciais = GerarBancoHorasExtrasEspeciais(numHorario);
                    }
                    else
                    {
                        bhDTO.ControleExtras = BancoHorasDTO.TipoControleExtras.TodasHorasExtras;
                    }

                    //Lançar horas extras faltas atrasos em banco de horas
                    string comandoSqlSeparar = string.Format("SELECT separar_banco_horas FROM horarios WHERE numero = {0}", numHorario);
                    // Runs once per employee and reads the first row returned for that schedule
                    // number.
                    using (DataTable tabelaLancarBH = _conexao.RetornaTabela(comandoSqlSeparar, 0))
                    {
                        bhDTO.SepararHorasExtrasFaltasAtrasosBancoHoras = tabelaLancarBH.Rows[0]["separar_banco_horas"].SafeBool();
                    }

                    //Controle das regras a nível de dia da semana
                    string comandoSqlIgnorarDias = RetornarConsultaSqlBancoHorasIgnorarDias(numHorario);
                    // Each returned row sets one weekday flag. Codes 0 to 5 map to working days,
                    // Saturdays, Sundays, holidays, special day and day off. Any other code is
                    // ignored. If a code appears twice, the later row overwrites the earlier one,
                    // and days without a row keep the DTO default.
                    using (DataTable tabelaIgnorarDias = _conexao.RetornaTabela(comandoSqlIgnorarDias, 0))
                    {
                        foreach (DataRow drIgnorarDia in tabelaIgnorarDias.Rows)
                        {
                            bool ignorarFaixaParaDia = drIgnorarDia["ignorar_faixa_banco_horas"].SafeBool();
                            switch (drIgnorarDia["dia_semana"].SafeInt())
                            {
                                case 0: // Úteis                            
                                    bhDTO.IgnorarExtrasUteis = ignorarFaixaParaDia;
                                    break;
                                case 1: // Sábados                            
                                    bhDTO.IgnorarExtrasSabados = ignorarFaixaParaDia;
                                    break;
                                case 2: // Domingos                          
                                    bhDTO.IgnorarExtrasDomingos = ignorarFaixaParaDia;
                                    break;
                                case 3: // Feriados                            
                                    bhDTO.IgnorarExtrasFeriados = ignorarFaixaParaDia;
                                    break;
                                case 4: // Dia Especial                            
                                    bhDTO.IgnorarExtrasDiaEspecial = ignorarFaixaParaDia;
                                    break;
                                case 5: // Folga                            
                                    bhDTO.IgnorarExtrasFolga = ignorarFaixaParaDia;
                                    break;
                            }
                        }
                    }

                    //Controle das horas faltas
                    bhDTO.ControleFaltas = (BancoHorasDTO.TipoControleFaltas)dr["bh_faltas"].SafeInt();
                    bhDTO.EmPercentual = dr["bh_faltas_percentual"].SafeBool();

                    // A limit is sent only for absence modes other than NaoLancar and
                    // NenhumaHoraFalta. A null stored limit is sent as "00:00".
                    if (bhDTO.ControleFaltas != BancoHorasDTO.TipoControleFaltas.NaoLancar
                        && bhDTO.ControleFaltas != BancoHorasDTO.TipoControleFaltas.NenhumaHoraFalta)
                    {
                        bhDTO.LimiteMaximoFaltas = dr["bh_faltas_limite"] == DBNull.Value ? "00:00" : dr["bh_faltas_limite"].ToString();
                    }

                    // The DSR setting is read from valores only in NaoLancar mode. Other modes
                    // leave the property at its default, and a null column gives false.
                    if (bhDTO.ControleFaltas == BancoHorasDTO.TipoControleFaltas.NaoLancar)
                    {
                        using (DataTable tabelaDescontarDsr = _conexao.RetornaTabela(string.Format("SELECT bh_n_desc_dsr_faltas FROM valores WHERE horario_num = {0}", numHorario), 0))
                        {
                            bhDTO.NaoDescontarDSRFaltasUtilizadasBancoHoras = tabelaDescontarDsr.Rows[0]["bh_n_desc_dsr_faltas"] != DBNull.Value && tabelaDescontarDsr.Rows[0]["bh_n_desc_dsr_faltas"].SafeBool();
                        }
                    }

                    //Controle das horas atraso
                    bhDTO.ControleAtrasos = (BancoHorasDTO.TipoControleAtrasos)dr["bh_atrasos"].SafeInt();

                    // Exactly one period is added, whichever branch below runs.
                    bhDTO.Periodos = new List<BancoHorasPeriodoDTO>();

                    //Período do banco de horas
                    if (dr["bh_inicio"] == DBNull.Value)
                    {
                        bhDTO.Periodos.Add(
                            new BancoHorasPeriodoDTO()
                            {
                                DataInicio = Convert.ToDateTime(dr["admissao"]).Date,
                                DataFim = DateTime.Now.AddMonths(3).Date
                            }
                        );
                    }
                    else
                    {
                        bhDTO.Periodos.Add(
                            new BancoHorasPeriodoDTO()
                            {
                                DataInicio = Convert.ToDateTime(dr["bh_inicio"]).Date,
                                DataFim = DateTime.Now.AddMonths(3).Date
                            }
                        );
                    }

                    // One employee is linked, identified by the raw n_pis text. Unlike the sobre
                    // aviso step, it does not go through OnlyNumbers.
                    bhDTO.Funcionarios = new List<BancoHorasFuncionarioDTO>
                    {
                        new BancoHorasFuncionarioDTO
                        {
                             NumeroPis = dr["n_pis"].ToString()
                        }
                    };

                    RequisicaoHttpResultado resultadoReq = _requisicaoIntegracaoExterna.Post("BancoHoras", bhDTO);

                    if (resultadoReq.Erro)
                    {
                        // Only the generated name is reported. It already carries the PIS.
                        List<string> informacoes = new List<string>
                        {
                            _traducao.TraduzPalavra("Nome") + ": " + bhDTO.Nome
                        };

                        LancarErro(resultadoReq, _passoExportacao, i, informacoes);
                    }
                }
            }
        }
        /// <summary>
        /// Exports the daily bank-hours calculations returned by
        /// RetornarConsultaSqlBancoHorasCalculos, posting one BancoHorasCalculoDTO per row to
        /// "BancoHorasCalculo". It is skipped when the filters ask for no punches.
        /// </summary>
        private void ExportarBancoHorasCalculo()
        {
            _passoExportacao = PassosExportacao.BancoHorasCalculo;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("Banco de Horas Cálculo").ToLower();

            if (ExportacaoFiltros.ExportarNenhumaBatida())
            {
                return;
            }

            var comandoSql = RetornarConsultaSqlBancoHorasCalculos();
            using (DataTable tabelaBruta = _conexao.RetornaTabela(comandoSql, 0))
            {
                int primeiroLancamento = RetornarIndicePrimeiraLinhaExportacao();
                for (int i = primeiroLancamento; i <= tabelaBruta.Rows.Count - 1; i++)
                {
                    AtualizarUltimoPassoExportacao(tabelaBruta.Rows.Count);
                    Progresso(_mensagemProgresso, i + 1, tabelaBruta.Rows.Count);

                    System.Data.DataRow dr = tabelaBruta.Rows[i];

                    if (_cancelar)
                        return;

                    // BancoTotal is sent as the raw integer from btotal. The adjustment and the
                    // withdrawn extras are minute counts passed through
                    // Utils.TransformarMinutosParaHora, with true for the adjustment and false for
                    // the withdrawn extras.
                    BancoHorasCalculoDTO bhCalculo = new BancoHorasCalculoDTO
                    {
                        Data = Convert.ToDateTime(dr["data"]).Date,
                        NumeroPis = dr["n_pis"].ToString(),
                        BancoTotal = dr["btotal"].SafeInt(),
                        BancoAjusteObs = dr["bajuste_obs"].ToString(),
                        BancoAjuste = Utils.TransformarMinutosParaHora(dr["bajuste"].SafeInt(), true),
                        //As horas extras de um dia anterior podem ser retiradas do banco quando o dia em questão tiver extras
                        BancoHorasRetirarExtra = Utils.TransformarMinutosParaHora(dr["extras_banco"].SafeInt(), false)
                    };

                    RequisicaoHttpResultado resultadoReq = _requisicaoIntegracaoExterna.Post("BancoHorasCalculo", bhCalculo);

                    if (resultadoReq.Erro)
                    {
                        // The date and PIS identify the failed calculation. The row index i is the
                        // position reported.
                        List<string> informacoes = new List<string>
                        {
                            _traducao.TraduzPalavra("Data") + ": " + bhCalculo.Data,
                            _traducao.TraduzPalavra("PIS") + ": " + bhCalculo.NumeroPis
                        };

                        LancarErro(resultadoReq, _passoExportacao, i, informacoes);
                    }
                }
            }
        }
        /// <summary>
        /// Exports organisational structures. The hierarchy is encoded in cod_estrutura, where a
        /// parent's code is the child's code minus its last three characters. Each structure is
        /// posted with its parent's description, its responsible people and its linked employees.
        /// </summary>
        private void ExportarEstruturas()
        {
            _passoExportacao = PassosExportacao.Estruturas;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("Estruturas").ToLower();

            var comandoSql = RetornarConsultaSqlEstruturas();
            using (DataTable tabelaBruta = _conexao.RetornaTabela(comandoSql, 0))
            {
                //Criando dicionário de códigos para agilizar a consulta das estruturas pais
                var dicCodigosEstrutura = new Dictionary<string, string>();
                // All codes are indexed before the loop, so a parent is found even when it comes
                // later in the table or falls before the resume index. A duplicated cod_estrutura
                // would make Add throw.
                foreach (System.Data.DataRow dr in tabelaBruta.Rows)
                    dicCodigosEstrutura.Add(dr["cod_estrutura"].ToString(), dr["descricao"].ToString());

                int primeiroRegistro = RetornarIndicePrimeiraLinhaExportacao();
                for (int i = primeiroRegistro; i <= tabelaBruta.Rows.Count - 1; i++)
                {
                    AtualizarUltimoPassoExportacao(tabelaBruta.Rows.Count);
                    Progresso(_mensagemProgresso, i + 1, tabelaBruta.Rows.Count);

                    System.Data.DataRow dr = tabelaBruta.Rows[i];

                    if (_cancelar)
                        return;

                    EstruturaDTO estrutura = new EstruturaDTO
                    {
                        Descricao = dr["descricao"].ToString(),
                        Responsaveis = new List<EstruturaDTO.EstruturaFuncionarioDTO>(),
                        FuncionariosVinculados = new List<EstruturaDTO.EstruturaFuncionarioDTO>()
                    };

                    // For example, code "001002" has length 6, so its parent is "001". A code of
                    // three characters or fewer is treated as top level and gets no parent
                    // description.
                    int tamanhoCodigo = dr["cod_estrutura"].ToString().Length;
                    if (tamanhoCodigo > 3)
                    {
                        string codigoEstruturaPai = dr["cod_estrutura"].ToString().Substring(0, tamanhoCodigo - 3);
                        // The lookup uses First, so the parent code must be among the rows this
                        // query returned.
                        estrutura.EstruturaPaiDescricao = dicCodigosEstrutura.Where(x => x.Key == codigoEstruturaPai).First().Value;
                    }

                    //Incluir o Responsável da Tabela Principal
                    // n_pis is null when the join found no exported responsible person.
                    if (dr["n_pis"] != DBNull.Value)
                    {
                        // The responsible person from the main table comes first in the list,
                        // followed by any returned from estruturas_responsaveis.
                        estrutura.Responsaveis.Add(new EstruturaDTO.EstruturaFuncionarioDTO
                        {
                            NumeroPis = dr["n_pis"].ToString()
                        });
                    }

                    // The structure id is formatted straight into the SQL text. Every matching
                    // responsible person is added in the order the query returns them.
                    var comandoSqlResponsaveis = string.Format("select f.n_pis from (funcionarios f inner join estruturas_responsaveis er on f.id = er.responsavel_id) where er.estrutura_id = {0}", dr["id"].ToString());
                    using (DataTable tabelaResponsaveis = _conexao.RetornaTabela(comandoSqlResponsaveis, 0))
                    {
                        foreach (DataRow listaResponsaveis in tabelaResponsaveis.Rows)
                        {
                            estrutura.Responsaveis.Add(new EstruturaDTO.EstruturaFuncionarioDTO
                            {
                                NumeroPis = listaResponsaveis["n_pis"].ToString()
                            });
                        }
                    }

                    // Linked employees are the ones whose estrutura_id points at this structure.
                    // Their PIS is sent as stored.
                    var comandoSqlFuncionariosVinculados = string.Format("select n_pis from funcionarios where estrutura_id = {0}", dr["id"].ToString());
                    using (DataTable tabelaVinculados = _conexao.RetornaTabela(comandoSqlFuncionariosVinculados, 0))
                    {
                        foreach (DataRow listaVinculados in tabelaVinculados.Rows)
                        {
                            estrutura.FuncionariosVinculados.Add(new EstruturaDTO.EstruturaFuncionarioDTO
                            {
                                NumeroPis = listaVinculados["n_pis"].ToString()
                            });
                        }
                    }

                    RequisicaoHttpResultado resultadoReq = _requisicaoIntegracaoExterna.Post("Estruturas", estrutura);

                    if (resultadoReq.Erro)
                    {
                        List<string> informacoes = new List<string>
                        {
                            _traducao.TraduzPalavra("Descrição") + ": " + estrutura.Descricao
                        };

                        LancarErro(resultadoReq, _passoExportacao, i, informacoes);
                    }
                }
            }
        }
        /// <summary>
        /// Turns the first row of ultimo_acesso into key and value configuration entries. General
        /// settings go to "Configuracoes" and print and display options go to "OpcoesCartaoPonto",
        /// one request per entry.
        /// </summary>
        private void ExportarUltimoAcesso()
        {
            // There is no loop position here, so errors are reported with a fixed position of 1.
            void ValidarResposta(RequisicaoHttpResultado respostaRequisicao, ConfiguracaoDTO config)
            {
                if (respostaRequisicao.Erro)
                {
                    List<string> informacoes = new List<string>
                    {
                        _traducao.TraduzPalavra("Chave") + ": " + config.Chave,
                        _traducao.TraduzPalavra("Valor") + ": " + config.Valor
                    };

                    LancarErro(respostaRequisicao, _passoExportacao, 1, informacoes);
                }
            }

            _passoExportacao = PassosExportacao.UltimoAcesso;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("último acesso").ToLower();

            using (DataTable tabelaBruta = _conexao.RetornaTabela("select * from ultimo_acesso", 0))
            {
                // With no row, nothing is posted and the step does not record a last step or
                // report progress.
                if (tabelaBruta.Rows.Count == 0)
                    return;

                AtualizarUltimoPassoExportacao(tabelaBruta.Rows.Count);
                Progresso(_mensagemProgresso, 1, tabelaBruta.Rows.Count);

                // Only the first row is used. Progress reports 1 of the row count.
                System.Data.DataRow dr = tabelaBruta.Rows[0];

                if (_cancelar)
                    return;

                // The dates are read as text and parsed below. An empty or unparseable value
                // leaves that key out instead of failing the step.
                string dataInicioCalculos = dr["calculos_data_ini"].ToString();
                string dataFimCalculos = dr["calculos_data_fim"].ToString();
                string dataPontoDiario = dr["diario_data"].ToString();

                bool exibirDecimais = dr["calculos_decimais"].SafeBool();
                var configuracoes = new List<ConfiguracaoDTO>();

                // The decimal setting is sent only when true. A false value sends no entry, unlike
                // the display options, which are always sent.
                if (exibirDecimais)
                {
                    configuracoes.Add(
                        new ConfiguracaoDTO
                        {
                            Chave = "ExibirHorasTotaisEmDecimal",
                            Valor = "1"
                        }
                    );
                }

                // DateTime.TryParse uses the current culture. The parsed value is re-sent as
                // yyyy-MM-dd whatever format it was stored in.
                if (DateTime.TryParse(dataInicioCalculos, out DateTime dataDe))
                {
                    configuracoes.Add(
                        new ConfiguracaoDTO
                        {
                            Chave = "DataInicioCartaoPonto",
                            Valor = dataDe.ToString("yyyy-MM-dd")
                        }
                    );
                }

                if (DateTime.TryParse(dataFimCalculos, out DateTime dataAte))
                {
                    configuracoes.Add(
                        new ConfiguracaoDTO
                        {
                            Chave = "DataFimCartaoPonto",
                            Valor = dataAte.ToString("yyyy-MM-dd")
                        }
                    );
                }

                if (DateTime.TryParse(dataPontoDiario, out DateTime dataPontoDia))
                {
                    configuracoes.Add(
                        new ConfiguracaoDTO
                        {
                            Chave = "DataPontoDiario",
                            Valor = dataPontoDia.ToString("yyyy-MM-dd")
                        }
                    );
                }

                bool exibirCalculosPaisagem = dr["relatorio_paisagem"].SafeBool();
                bool miniaturaBatidas = dr["miniatura"].SafeBool();
                bool mostrarTermosMTB = dr["incluir_mtb"].SafeBool();
                bool mostrarEventos = dr["incluir_eventos"].SafeBool();

                // These four display options are always sent, each with its value converted by
                // ToConfigBool.
                var configuracoesTela = new List<ConfiguracaoDTO>
                {
                    new ConfiguracaoDTO
                    {
                        Chave = "ModoPaisagem",
                        Valor = exibirCalculosPaisagem.ToConfigBool()
                    },
                    new ConfiguracaoDTO
                    {
                        Chave = "ExibirMiniaturaDoHorario",
                        Valor = miniaturaBatidas.ToConfigBool()
                    },
                    new ConfiguracaoDTO
                    {
                        Chave = "ExibirTermosMTB",
                        Valor = mostrarTermosMTB.ToConfigBool()
                    },
                    new ConfiguracaoDTO
                    {
                        Chave = "ExibirEventos",
                        Valor = mostrarEventos.ToConfigBool()
                    }
                };

                // The footer-totals option is added only when the configs table has a TotaisRodape
                // entry. Otherwise the key is not sent.
                using (DataTable configs = _conexao.RetornaTabela("SELECT valor FROM configs WHERE nome = 'TotaisRodape'", 0))
                {
                    if (configs.Rows.Count > 0)
                    {
                        configuracoesTela.Add(
                            new ConfiguracaoDTO
                            {
                                Chave = "ExibirTotaisNoRodape",
                                Valor = configs.Rows[0]["valor"].SafeBool().ToConfigBool()
                            }
                        );
                    }
                }

                // General settings go to the Configuracoes endpoint first, then card display
                // options go to OpcoesCartaoPonto. A failed post stops the step (LancarErro).
                foreach (var config in configuracoes)
                {
                    RequisicaoHttpResultado respostaRequisicao = _requisicaoIntegracaoExterna.Post("Configuracoes", config);
                    ValidarResposta(respostaRequisicao, config);
                }

                foreach (var config in configuracoesTela)
                {
                    RequisicaoHttpResultado respostaRequisicao = _requisicaoIntegracaoExterna.Post("OpcoesCartaoPonto", config);
                    ValidarResposta(respostaRequisicao, config);
                }
            }
        }
        /// <summary>
        /// Exports every row of eventos as an EventoDTO with its code and description, one request
        /// per row to "Eventos".
        /// </summary>
        private void ExportarEventos()
        {
            _passoExportacao = PassosExportacao.Eventos;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("eventos").ToLower();

            // No filter is applied and ExportarNenhumaBatida is not checked, so the whole event
            // catalogue is sent.
            var comandoSql = "select * from eventos";
            using (DataTable tabelaBruta = _conexao.RetornaTabela(comandoSql, 0))
            {
                int primeiroLancamento = RetornarIndicePrimeiraLinhaExportacao();
                for (int i = primeiroLancamento; i <= tabelaBruta.Rows.Count - 1; i++)
                {
                    AtualizarUltimoPassoExportacao(tabelaBruta.Rows.Count);
                    Progresso(_mensagemProgresso, i + 1, tabelaBruta.Rows.Count);

                    System.Data.DataRow dr = tabelaBruta.Rows[i];

                    if (_cancelar)
                        return;

                    EventoDTO evento = new EventoDTO
                    {
                        Codigo = dr["codigo"].ToString(),
                        Descricao = dr["descricao"].ToString()
                    };

                    RequisicaoHttpResultado resultadoReq = _requisicaoIntegracaoExterna.Post("Eventos", evento);

                    if (resultadoReq.Erro)
                    {
                        List<string> informacoes = new List<string>
                        {
                            "Id" + ": " + dr["id"],
                            _traducao.TraduzPalavra("Descrição") + ": " + evento.Descricao,
                            _traducao.TraduzPalavra("Código") + ": " + evento.Codigo
                        };

                        LancarErro(resultadoReq, _passoExportacao, i, informacoes);
                    }
                }
            }
        }
        /// <summary>
        /// Exports event entries from RetornarConsultaSqlEventoRegistro, one EventoLancamentoDTO
        /// per row posted to "EventoLancamentos". It is skipped when the filters ask for no
        /// punches.
        /// </summary>
        private void ExportarEventoLancamentos()
        {
            _passoExportacao = PassosExportacao.EventoLancamentos;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("lançamentos de eventos").ToLower();

            if (ExportacaoFiltros.ExportarNenhumaBatida())
            {
                return;
            }

            var comandoSql = RetornarConsultaSqlEventoRegistro();
            using (DataTable tabelaBruta = _conexao.RetornaTabela(comandoSql, 0))
            {
                int primeiroLancamento = RetornarIndicePrimeiraLinhaExportacao();
                for (int i = primeiroLancamento; i <= tabelaBruta.Rows.Count - 1; i++)
                {
                    AtualizarUltimoPassoExportacao(tabelaBruta.Rows.Count);
                    Progresso(_mensagemProgresso, i + 1, tabelaBruta.Rows.Count);

                    System.Data.DataRow dr = tabelaBruta.Rows[i];

                    if (_cancelar)
                        return;

                    // The date and decimals are parsed back from each column's string form with
                    // the current culture. A null column becomes an empty string, which
                    // DateTime.Parse and decimal.Parse reject. The PIS goes through OnlyNumbers,
                    // as in the sobre aviso step.
                    EventoLancamentoDTO evento = new EventoLancamentoDTO
                    {
                        FuncionarioNPis = dr["FuncionarioNPis"].ToString().OnlyNumbers(),
                        EventoDescricao = dr["EventoDescricao"].ToString(),
                        Data = DateTime.Parse(dr["data"].ToString()),
                        Observacao = dr["obs"].ToString(),
                        Quantidade = decimal.Parse(dr["quantidade"].ToString()),
                        ValorUnitario = decimal.Parse(dr["unidade"].ToString()),
                        ValorTotal = decimal.Parse(dr["total"].ToString()),
                    };

                    RequisicaoHttpResultado resultadoReq = _requisicaoIntegracaoExterna.Post("EventoLancamentos", evento);

                    if (resultadoReq.Erro)
                    {
                        // Every sent value is listed together with the source row id, so the
                        // rejected entry can be matched to its row.
                        List<string> informacoes = new List<string>
                        {
                            "Id" + ": " + dr["id"],
                            _traducao.TraduzPalavra("FuncionarioNPis") + ": " + evento.FuncionarioNPis,
                            _traducao.TraduzPalavra("EventoDescricao") + ": " + evento.EventoDescricao,
                            _traducao.TraduzPalavra("Data") + ": " + evento.Data,
                            _traducao.TraduzPalavra("Quantidade") + ": " + evento.Quantidade,
                            _traducao.TraduzPalavra("ValorUnitario") + ": " + evento.ValorUnitario,
                            _traducao.TraduzPalavra("ValorTotal") + ": " + evento.ValorTotal
                        };

                        LancarErro(resultadoReq, _passoExportacao, i, informacoes);
                    }
                }
            }
        }

        /// <summary>
        /// Runs the calculation export in two steps, the layout first and then its columns, always
        /// in that order.
        /// </summary>
        private void ExportarExportacaoCalculos()
        {
            ExportarLayoutExportacaoCalculos();
            ExportarColunasExportacaoCalculos();
        }
    }
}
