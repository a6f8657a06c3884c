/*
 * Exports one kind of local database record per method to an external integration service, and
 * every step follows the same loop. The step first sets the shared _passoExportacao and
 * _mensagemProgresso fields and loads a table through _conexao. It then walks the rows from the
 * index given by RetornarIndicePrimeiraLinhaExportacao, calling AtualizarUltimoPassoExportacao and
 * Progresso and checking _cancelar on each one. Each row becomes a DTO or an anonymous object,
 * which is sent with _requisicaoIntegracaoExterna.Post to a named resource. When the result
 * reports Erro, LancarErro receives the step, the row index and identifying text. Several steps
 * run further queries per row to resolve related records into descriptions, and the equipment step
 * also fills the shared _configuracoesEquipamento and _configuracoesExportaveis fields before
 * posting device settings as a second request.
 */
using Galnelia.DBA;
using Galnelia.Traducao;
using ExportadorPontoWeb.DTOs;
using ExportadorPontoWeb.Exportacao;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.OleDb;
using System.Linq;

namespace ExportadorPontoWeb
{
    public partial class ExportacaoBancoDeDados
    {
        /// <summary>
        /// Sends each dismissal reason as an object that carries only its Descricao. The id column
        /// is read only to describe a failed row in the error details.
        /// </summary>
        private void ExportarMotivosDemissao()
        {
            // Every step method writes to these shared fields on entry. That is why this
            // assignment must come before the loop: the value set here is the one LancarErro
            // receives for this step, not whatever the previous step left behind.
            _passoExportacao = PassosExportacao.MotivosDemissao;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("Motivos de demissão").ToLower();

            // select * loads every column of motivos_demissao, but only id and descricao are read
            // below.
            using (var tabela = _conexao.RetornaTabela("select * from motivos_demissao"))
            {
                // The loop starts at the index returned by RetornarIndicePrimeiraLinhaExportacao
                // rather than at zero, so this step can begin partway through the table. Every
                // other step in this class uses the same loop shape.
                for (int i = RetornarIndicePrimeiraLinhaExportacao(); i <= tabela.Rows.Count - 1; i++)
                {
                    // This is called on every row, before the cancel check, with the total row
                    // count of the current table.
                    AtualizarUltimoPassoExportacao(tabela.Rows.Count);

                    // Progress is reported 1-based, so the first row shows as 1 of Rows.Count.
                    Progresso(_mensagemProgresso, i + 1, tabela.Rows.Count);
                    var row = tabela.Rows[i];

                    // Cancelling is checked after the progress report and before anything is
                    // posted, so the row at index i is never sent once a cancel is seen.
                    if (_cancelar) return;

                    // The payload is an anonymous type, so its serialized property name is exactly
                    // Descricao, and no DTO class sits between the row and the request.
                    var motivoDemissao = new
                    {
                        Descricao = row["descricao"].ToString()
                    };

                    // Post's first argument names the target resource. Only the Erro flag of the
                    // result is inspected afterwards, and a successful post has no further effect
                    // here.
                    var retorno = _requisicaoIntegracaoExterna.Post("MotivosDemissao", motivoDemissao);

                    if (retorno.Erro)
                    {
                        // These values identify the failed row in the recorded error, together
                        // with the step and the index.
                        var chaveValor = new List<string>
                        {
                            "Id: " + row["id"].ToString(),
                            _traducao.TraduzPalavra("Descrição") + ": " + motivoDemissao.Descricao
                        };

                        // The failing row's index and its identifying values are passed to
                        // LancarErro, which stops the step there; repeating or skipping resumes
                        // from that index.
                        LancarErro(retorno, _passoExportacao, i, chaveValor, true);
                    }
                }
            }
        }

        /// <summary>
        /// Builds one FuncionarioDTO per row of the RetornarConsultaSqlFuncionarios query by
        /// copying each column that is not null. It then resolves the schedule, the cost centers
        /// and the answers to additional questions through extra queries made for that employee,
        /// and finally posts the finished DTO.
        /// </summary>
        private void ExportarFuncionarios()
        {
            _passoExportacao = PassosExportacao.Funcionarios;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("funcionários").ToLower();

            // The configuration table is queried once before the loop. Every employee in this run
            // therefore shares the same modweb_remoto decision, even when the step resumes partway
            // through the table.
            using (DataTable dataTableRegistroSistemaConfig = _conexao.RetornaTabela("SELECT modweb_remoto FROM registro_sistema_config"))
            using (DataTable tabela = _conexao.RetornaTabela(RetornarConsultaSqlFuncionarios()))
            {
                // This reads the first row of registro_sistema_config without checking for one, so
                // the export fails if that table is empty.
                var contemCamposModWeb = Convert.ToBoolean(dataTableRegistroSistemaConfig.Rows[0]["modweb_remoto"]);

                // A resumed run still loads the whole employee query. Only the first index of the
                // loop changes, so the positions of the rows must match those of the earlier run.
                for (int i = RetornarIndicePrimeiraLinhaExportacao(); i <= tabela.Rows.Count - 1; i++)
                {
                    AtualizarUltimoPassoExportacao(tabela.Rows.Count);

                    Progresso(_mensagemProgresso, i + 1, tabela.Rows.Count);
                    var row = tabela.Rows[i];

                    if (_cancelar) return;

                    // A fresh DTO is created for every row, so any property the checks below do
                    // not set keeps its default value. Nothing carries over from the previous
                    // employee.
                    var funcionario = new FuncionarioDTO();

                    // Only the digits of the PIS are kept.
                    if (row["n_pis"] != DBNull.Value) funcionario.NumeroPis = row["n_pis"].ToString().OnlyNumbers();

                    // Each nullable text column is copied only when it is not DBNull. Without the
                    // check, DBNull.ToString() would yield an empty string and overwrite the
                    // default with "".
                    if (row["rg"] != DBNull.Value) funcionario.Rg = row["rg"].ToString();

                    if (row["uf"] != DBNull.Value) funcionario.Uf = row["uf"].ToString();

                    if (row["ssp"] != DBNull.Value) funcionario.Ssp = row["ssp"].ToString();

                    if (row["cpf"] != DBNull.Value) funcionario.Cpf = row["cpf"].ToString();

                    if (row["mae"] != DBNull.Value) funcionario.Mae = row["mae"].ToString();

                    if (row["pai"] != DBNull.Value) funcionario.Pai = row["pai"].ToString();

                    if (row["cep"] != DBNull.Value) funcionario.Cep = row["cep"].ToString();

                    if (row["nome"] != DBNull.Value) funcionario.Nome = row["nome"].ToString();

                    if (row["email"] != DBNull.Value) funcionario.Email = row["email"].ToString();

                    if (row["obs"] != DBNull.Value) funcionario.Observacao = row["obs"].ToString();

                    if (row["cidade"] != DBNull.Value) funcionario.Cidade = row["cidade"].ToString();

                    if (row["bairro"] != DBNull.Value) funcionario.Bairro = row["bairro"].ToString();

                    if (row["celular"] != DBNull.Value) funcionario.Celular = row["celular"].ToString();

                    if (row["endereco"] != DBNull.Value) funcionario.Endereco = row["endereco"].ToString();

                    if (row["telefone"] != DBNull.Value) funcionario.Telefone = row["telefone"].ToString();

                    if (row["carteira"] != DBNull.Value) funcionario.Carteira = row["carteira"].ToString();

                    // The sheet number is passed through RemoverSugestaoMultiEmpresaNFolha
                    // together with the row's empresa_id before it is sent.
                    if (row["n_folha"] != DBNull.Value) funcionario.NumeroFolha = RemoverSugestaoMultiEmpresaNFolha(row["n_folha"].ToString(), row["empresa_id"].ToString());

                    // Convert.ToBoolean accepts a bool cell or a numeric cell, where any nonzero
                    // value is true. It throws on text other than "True" or "False".
                    if (row["master"] != DBNull.Value) funcionario.Master = Convert.ToBoolean(row["master"]);

                    if (row["cnpj_cpf"] != DBNull.Value) funcionario.EmpresaCnpjCpf = row["cnpj_cpf"].ToString();

                    if (row["invisivel"] != DBNull.Value) funcionario.Invisivel = Convert.ToBoolean(row["invisivel"]);

                    // This depends on Invisivel being read on the previous line. A hidden employee
                    // with no dismissal date is sent with today's date at midnight as Demissao,
                    // while a stored demissao always takes precedence.
                    if (row["demissao"] != DBNull.Value) funcionario.Demissao = Convert.ToDateTime(row["demissao"]);
                    else if (funcionario.Invisivel) funcionario.Demissao = DateTime.Now.Date;

                    if (row["admissao"] != DBNull.Value) funcionario.Admissao = Convert.ToDateTime(row["admissao"]);

                    if (row["naturalidade"] != DBNull.Value) funcionario.Naturalidade = row["naturalidade"].ToString();

                    if (row["expedicao"] != DBNull.Value) funcionario.ExpedicaoRg = Convert.ToDateTime(row["expedicao"]);

                    if (row["nacionalidade"] != DBNull.Value) funcionario.Nacionalidade = row["nacionalidade"].ToString();

                    if (row["nascimento"] != DBNull.Value) funcionario.Nascimento = Convert.ToDateTime(row["nascimento"]);

                    if (row["n_provisorio"] != DBNull.Value) funcionario.NumeroProvisorio = row["n_provisorio"].ToString();

                    // Only the main schedule and alternatives 2 to 4 are read. Convert.ToInt32
                    // throws if a cell holds something that cannot convert, such as non-numeric
                    // text.
                    if (row["horario_num"] != DBNull.Value) funcionario.HorarioNumero = Convert.ToInt32(row["horario_num"]);
                    if (row["alt2_horario_num"] != DBNull.Value) funcionario.HorarioAlternativo2Numero = Convert.ToInt32(row["alt2_horario_num"]);
                    if (row["alt3_horario_num"] != DBNull.Value) funcionario.HorarioAlternativo3Numero = Convert.ToInt32(row["alt3_horario_num"]);
                    if (row["alt4_horario_num"] != DBNull.Value) funcionario.HorarioAlternativo4Numero = Convert.ToInt32(row["alt4_horario_num"]);

                    if (row["sexo_masculino"] != DBNull.Value) funcionario.Masculino = Convert.ToBoolean(row["sexo_masculino"]);

                    if (row["funcao_descricao"] != DBNull.Value) funcionario.FuncaoDescricao = row["funcao_descricao"].ToString();

                    if (row["n_identificador"] != DBNull.Value) funcionario.NumeroIdentificador = row["n_identificador"].ToString();

                    if (row["nao_digital"] != DBNull.Value) funcionario.NaoVerificarDigital = Convert.ToBoolean(row["nao_digital"]);

                    // The department, the two filters and the dismissal reason are sent as
                    // description text, not as ids.
                    if (row["departamento_descricao"] != DBNull.Value) funcionario.DepartamentoDescricao = row["departamento_descricao"].ToString();
                    if (row["filtro1_descricao"] != DBNull.Value) funcionario.Filtro1Descricao = row["filtro1_descricao"].ToString();
                    if (row["filtro2_descricao"] != DBNull.Value) funcionario.Filtro2Descricao = row["filtro2_descricao"].ToString();
                    if (row["motivo_demissao_descricao"] != DBNull.Value) funcionario.MotivoDemissaoDescricao = row["motivo_demissao_descricao"].ToString();

                    // The web password and permission columns are read only when
                    // registro_sistema_config marks modweb_remoto. Otherwise these DTO fields keep
                    // their defaults.
                    if (contemCamposModWeb)
                    {
                        // A null web_senha leaves SenhaApp at its default. The flag and level
                        // below are always assigned inside this block, whether or not their
                        // columns hold values.
                        if (row["web_senha"] != DBNull.Value) funcionario.SenhaApp = row["web_senha"].ToString();
                        // The local flag is negative, so it is inverted here. A true
                        // web_nao_incluir_manual sends PermiteInclusaoPontoManual as false.
                        funcionario.PermiteInclusaoPontoManual = row["web_nao_incluir_manual"].SafeBool() == false;

                        // The order of these checks matters. If web_nao_altera is set, the level
                        // is 1 even when web_bloqueado is also set. web_bloqueado alone gives 2,
                        // and neither flag gives 0.
                        if (row["web_nao_altera"].SafeBool() == true)
                            funcionario.NivelPermissaoId = 1;
                        else if (row["web_bloqueado"].SafeBool() == true)
                            funcionario.NivelPermissaoId = 2;
                        else
                            funcionario.NivelPermissaoId = 0;
                    }

                    // This check sits outside the modweb_remoto block, so the closing date is
                    // exported for every employee that has one, whatever the configuration says.
                    if (row["web_data_fechamento"] != DBNull.Value)
                        funcionario.PeriodoEncerrado = Convert.ToDateTime(row["web_data_fechamento"]);

                    if (row["escala_id"] != DBNull.Value)
                    {
                        // SafeInt produces an int, so only a number is formatted into this query
                        // text. The lookup returns at most the description column.
                        using (var rowEscalaId = _conexao.RetornaTabela(string.Format("select descricao from escalas where id = {0}", row["escala_id"].SafeInt())))
                        {
                            // If no schedule matches escala_id, DescricaoEscala stays unset,
                            // unless the monthly schedule branch below fills it.
                            if (rowEscalaId.Rows.Count > 0)
                            {
                                // Only the first matching schedule row is used, and any others are
                                // ignored.
                                funcionario.DescricaoEscala = rowEscalaId.Rows[0]["descricao"].ToString();
                            }
                        }
                    }

                    if (row["centro_custos"] != DBNull.Value)
                    {
                        var listaCentroCusto = new List<CentroDeCustosDTO>();
                        // centro_custos holds ids separated by "|". For example, "3||7|" gives "3"
                        // and "7" because empty entries are dropped.
                        var centroCustoIds = row["centro_custos"].ToString().Split(new string[] { "|" }, StringSplitOptions.RemoveEmptyEntries);
                        // Each id runs its own query, so an employee with three cost centers
                        // triggers three lookups.
                        foreach (var centroCustoId in centroCustoIds)
                        {
                            int idCentroCusto;
                            // An id that does not parse as an int is skipped without any error. An
                            // id with no matching row is also left out at the check below.
                            if (!int.TryParse(centroCustoId, out idCentroCusto)) continue;

                            // The parsed int is concatenated into the SQL, not the raw text from
                            // the split.
                            var rowCentroCusto = _conexao.RetornaTabela("select * from centro_custos where id=" + idCentroCusto);

                            if (rowCentroCusto.Rows.Count > 0)
                            {
                                // Only Descricao is filled in. Codigo is left unset, unlike
                                // ExportacaoCentroDeCustos, which sends both fields.
                                listaCentroCusto.Add(new CentroDeCustosDTO
                                {
                                    Descricao = rowCentroCusto.Rows[0]["descricao"].ToString()
                                });
                            }
                        }

                        // When centro_custos is not null, the list is always assigned, even if it
                        // ends up empty.
                        funcionario.ListaCentroDeCustos = listaCentroCusto;
                    }

                    // For a monthly schedule, this overwrites the DescricaoEscala that may already
                    // have been taken from escala_id above.
                    if (row["escala_mensal"] != DBNull.Value && Convert.ToBoolean(row["escala_mensal"]))
                    {
                        // A DBNull horario_descricao reaches RetornarNomeHorarioEscalaMensal as an
                        // empty string, because ToString is applied first.
                        funcionario.DescricaoEscala = RetornarNomeHorarioEscalaMensal(row["horario_descricao"].ToString());
                    }

                    // The employee id is concatenated into the query. The inner join keeps only
                    // answers whose pergunta_id matches an existing question, so answers to
                    // deleted questions are not exported.
                    using (DataTable dtPerguntasFuncionario = _conexao.RetornaTabela(@"select fr.resposta, pa.descricao, pa.grupo from
                                                                        funcionarios_respostas fr inner join perguntas_adicionais pa on
                                                                        fr.pergunta_id = pa.id where funcionario_id = " + row["id"].ToString()))
                    {
                        // RespostasPerguntasAdicionais is created only when the employee has at
                        // least one answer. With no answers, the property is not assigned at all.
                        if (dtPerguntasFuncionario.Rows.Count > 0)
                        {
                            funcionario.RespostasPerguntasAdicionais = new List<RespostaPerguntaAdicionalDTO>();
                            foreach (DataRow rowRespPergunta in dtPerguntasFuncionario.Rows)
                            {
                                // The question is identified by its description and group text,
                                // not by its id, and the answer is sent as stored.
                                funcionario.RespostasPerguntasAdicionais.Add(new RespostaPerguntaAdicionalDTO()
                                {
                                    PerguntaDescricao = rowRespPergunta["descricao"].ToString(),
                                    PerguntaGrupo = rowRespPergunta["grupo"].ToString(),
                                    Resposta = rowRespPergunta["resposta"].ToString()
                                });
                            }
                        }
                    }

                    // The query string asks the service to accept employees without a CPF and to
                    // check dismissed employees.
                    var retorno = _requisicaoIntegracaoExterna.Post("Funcionarios", funcionario, "ignorarObrigatoriedadeCpf=true&consistirDemitidos=true");

                    if (retorno.Erro)
                    {
                        var chaveValor = new List<string>
                        {
                            "Id: " + row["id"].ToString(),
                            _traducao.TraduzPalavra("Nº PIS") + ": " + funcionario.NumeroPis,
                            _traducao.TraduzPalavra("Nome") + ": " + funcionario.Nome,
                            _traducao.TraduzPalavra("Nº Folha") + ": " + funcionario.NumeroFolha
                        };

                        LancarErro(retorno, _passoExportacao, i, chaveValor, true);
                    }
                }
            }
        }
        /// <summary>
        /// Sends each holiday with its date and description, together with the companies,
        /// departments and cities it is linked to. Those lists come from three relation queries
        /// made for the holiday.
        /// </summary>
        private void ExportarFeriados()
        {
            _passoExportacao = PassosExportacao.Feriados;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("feriados").ToLower();

            using (DataTable tabela = _conexao.RetornaTabela("select * from feriados"))
            {
                for (int i = RetornarIndicePrimeiraLinhaExportacao(); i <= tabela.Rows.Count - 1; i++)
                {
                    AtualizarUltimoPassoExportacao(tabela.Rows.Count);

                    Progresso(_mensagemProgresso, i + 1, tabela.Rows.Count);
                    var row = tabela.Rows[i];

                    if (_cancelar) return;

                    // The id is read once through SafeInt and feeds all three relation queries.
                    int idFeriado = row["id"].SafeInt();
                    // The three relation tables exist only for the current holiday, and the using
                    // blocks dispose them after the post and any error handling.
                    using (DataTable rowFeriadoEmpresa = _conexao.RetornaTabela(RetornarConsultaSqlFeriadosEmpresas(idFeriado)))
                    using (DataTable rowFeriadoDepartamento = _conexao.RetornaTabela(RetornarConsultaSqlFeriadosDepartamentos(idFeriado)))
                    using (DataTable rowFeriadoCidade = _conexao.RetornaTabela(RetornarConsultaSqlFeriadosCidades(idFeriado)))
                    {
                        // data is converted without a null check, so a holiday row with no date
                        // makes Convert.ToDateTime throw.
                        var data = Convert.ToDateTime(row["data"]);
                        var descricao = row["descricao"].ToString();

                        // The Preencher helpers turn each relation table into the list that is
                        // placed in the payload.
                        var listaEmpresasFeriado = PreencherEmpresasFeriado(rowFeriadoEmpresa);
                        var listaDepartamentosFeriado = PreencherDepartamentosFeriado(rowFeriadoDepartamento);
                        var listaCidadesFeriado = PreencherCidadesFeriado(rowFeriadoCidade);
                        
                        // Tipo depends only on whether cities are linked: a holiday with two city
                        // rows sends Tipo 0, and one with no city rows sends null. Company and
                        // department links have no effect on it.
                        var feriado = new
                        {
                            Data = data,
                            Descricao = descricao,
                            Empresas = listaEmpresasFeriado,
                            Departamentos = listaDepartamentosFeriado,
                            Cidades = listaCidadesFeriado,
                            Tipo = rowFeriadoCidade.Rows.Count > 0 ? 0 : (int?)null
                        };

                        var retorno = _requisicaoIntegracaoExterna.Post("Feriados", feriado);

                        if (retorno.Erro)
                        {
                            var chaveValor = new List<string>
                            {
                                "Id: " + row["id"].ToString(),
                                _traducao.TraduzPalavra("Nome") + ": " + feriado.Descricao
                            };

                            LancarErro(retorno, _passoExportacao, i, chaveValor, true);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Sends each additional question with its group, description and size. These questions are
        /// the ones that employee answers later refer to by description and group.
        /// </summary>
        private void ExportarPerguntasAdicionais()
        {
            _passoExportacao = PassosExportacao.PerguntasAdicionais;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("perguntas adicionais").ToLower();

            // Questions are posted in their ordem sequence, so the service receives them in that
            // order.
            using (var tabela = _conexao.RetornaTabela("select * from perguntas_adicionais order by ordem"))
            {
                for (int i = RetornarIndicePrimeiraLinhaExportacao(); i <= tabela.Rows.Count - 1; i++)
                {
                    AtualizarUltimoPassoExportacao(tabela.Rows.Count);

                    Progresso(_mensagemProgresso, i + 1, tabela.Rows.Count);
                    var row = tabela.Rows[i];

                    if (_cancelar) return;

                    // Grupo and Descricao are sent as text, and they are the same two values that
                    // ExportarFuncionarios attaches to each answer.
                    var perguntaAdicional = new
                    {
                        Grupo = row["grupo"].ToString(),
                        Descricao = row["descricao"].ToString(),
                        Tamanho = row["tamanho"].SafeInt()
                    };

                    var retorno = _requisicaoIntegracaoExterna.Post("PerguntasAdicionais", perguntaAdicional);

                    if (retorno.Erro)
                    {
                        var chaveValor = new List<string>
                        {
                            "Id: " + row["id"].ToString(),
                            _traducao.TraduzPalavra("Descrição") + ": " + perguntaAdicional.Descricao
                        };

                        LancarErro(retorno, _passoExportacao, i, chaveValor, true);
                    }
                }
            }
        }
        /// <summary>
        /// Sends each renamed grid column as three values: its screen number, its original column
        /// name and the name that replaces it.
        /// </summary>
        private void ExportarColunasRenomeadas()
        {
            _passoExportacao = PassosExportacao.ColunasRenomeadas;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("colunas renomeadas").ToLower();

            using (var tabela = _conexao.RetornaTabela("select * from nomes_colunas"))
            {
                for (int i = RetornarIndicePrimeiraLinhaExportacao(); i <= tabela.Rows.Count - 1; i++)
                {
                    AtualizarUltimoPassoExportacao(tabela.Rows.Count);

                    Progresso(_mensagemProgresso, i + 1, tabela.Rows.Count);
                    var row = tabela.Rows[i];

                    if (_cancelar) return;

                    // Tela comes from SafeInt, while both names are sent exactly as stored, with
                    // no translation.
                    var colunaRenomeada = new
                    {
                        Tela = row["tela"].SafeInt(),
                        NomeOriginal = row["nome_coluna"].ToString(),
                        NomeNovo = row["novo_nome"].ToString()
                    };

                    var retorno = _requisicaoIntegracaoExterna.Post("ColunasRenomeadas", colunaRenomeada);

                    if (retorno.Erro)
                    {
                        // Only the original name identifies a failed row here. Unlike the other
                        // steps in this class, the error details contain no Id entry.
                        var chaveValor = new List<string>
                        {
                            _traducao.TraduzPalavra("Nome Original") + ": " + colunaRenomeada.NomeOriginal
                        };

                        LancarErro(retorno, _passoExportacao, i, chaveValor, true);
                    }
                }
            }
        }

        /// <summary>
        /// Converts communication schedules into AgendamentoComunicacaoDTO. The numeric tarefa code
        /// is mapped to a frequency, and the descriptions of linked equipment are attached before
        /// the post.
        /// </summary>
        private void ExportarAgendamentosComunicacao()
        {
            _passoExportacao = PassosExportacao.AgendamentosComunicacao;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("agendamentos de comunicação").ToLower();

            // The order by clause gives the rows fixed positions, so the index from
            // RetornarIndicePrimeiraLinhaExportacao points to the same schedule from one run to
            // the next.
            using (var tabela = _conexao.RetornaTabela("select * from agenda_comunicacao order by descricao"))
            {
                for (int i = RetornarIndicePrimeiraLinhaExportacao(); i <= tabela.Rows.Count - 1; i++)
                {
                    AtualizarUltimoPassoExportacao(tabela.Rows.Count);

                    Progresso(_mensagemProgresso, i + 1, tabela.Rows.Count);
                    var row = tabela.Rows[i];

                    if (_cancelar) return;

                    // DataInicio is converted without a null check, so a schedule with no data
                    // throws here. Hora is sent as text, and the three send/receive flags go
                    // through SafeBool.
                    var agendamento = new AgendamentoComunicacaoDTO()
                    {
                        Descricao = row["descricao"].ToString(),
                        DataInicio = Convert.ToDateTime(row["data"]),
                        Hora = row["hora"].ToString(),
                        Repetir = row["repeticao_minutos"].SafeInt(),
                        EnviarDataHora = row["enviar_data"].SafeBool(),
                        EnviarListaFuncionarios = row["enviar_funcionarios"].SafeBool(),
                        ReceberRegistros = row["receber_registros"].SafeBool()
                    };

                    // The code is read only after progress has been reported. For example, tarefa
                    // 2 gives Mensalmente, while 3 or 4 reach the default branch, so a skipped row
                    // still advances the progress count.
                    int tarefa = row["tarefa"].SafeInt();

                    switch (tarefa)
                    {
                        case 0:
                            agendamento.Frequencia = AgendamentoComunicacaoDTO.TipoFrequencia.Diariamente;
                            break;
                        case 1:
                            agendamento.Frequencia = AgendamentoComunicacaoDTO.TipoFrequencia.Semanalmente;
                            break;
                        case 2:
                            agendamento.Frequencia = AgendamentoComunicacaoDTO.TipoFrequencia.Mensalmente;
                            break;
                        case 5:
                            agendamento.Frequencia = AgendamentoComunicacaoDTO.TipoFrequencia.Repetidamente;
                            break;
                        default:
                            // An unmapped tarefa code skips the row: nothing is posted and no
                            // error is recorded. Only 0, 1, 2 and 5 are exported.
                            continue;
                    }

                    // A null ultima_execucao turns into an empty string through ToString, which
                    // leaves UltimaExecucao unset.
                    if (!string.IsNullOrEmpty(row["ultima_execucao"].ToString()))
                        agendamento.UltimaExecucao = Convert.ToDateTime(row["ultima_execucao"]);

                    // The implicit join matches equipamento_id to the equipment id, and the
                    // schedule id is concatenated into the query. A schedule may list several
                    // devices.
                    using (DataTable rowEquip = _conexao.RetornaTabela("select descricao from agenda_comunicacao_equips, equipamentos where equipamento_id = id and agenda_id = " + row["id"].ToString()))
                    {
                        if (rowEquip.Rows.Count > 0)
                        {
                            // EquipamentosDescricoes is assigned only when the schedule has linked
                            // equipment.
                            var listaEquipamentos = new List<String>();
                            foreach (DataRow rowEq in rowEquip.Rows)
                            {
                                listaEquipamentos.Add(rowEq["descricao"].ToString());
                            }

                            agendamento.EquipamentosDescricoes = listaEquipamentos;
                        }
                    }

                    var retorno = _requisicaoIntegracaoExterna.Post("AgendamentosComunicacao", agendamento);

                    if (retorno.Erro)
                    {
                        var chaveValor = new List<string>
                        {
                            "Id: " + row["id"].ToString(),
                            _traducao.TraduzPalavra("Descrição") + ": " + agendamento.Descricao
                        };

                        LancarErro(retorno, _passoExportacao, i, chaveValor, true);
                    }
                }
            }
        }

        /// <summary>
        /// Sends each justification with an abbreviated name, its daily value as text and its set
        /// of boolean flags.
        /// </summary>
        private void ExportarJustificativas()
        {
            _passoExportacao = PassosExportacao.Justificativas;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("justificativas").ToLower();

            using (var tabela = _conexao.RetornaTabela("select * from justificativas"))
            {
                for (int i = RetornarIndicePrimeiraLinhaExportacao(); i <= tabela.Rows.Count - 1; i++)
                {
                    AtualizarUltimoPassoExportacao(tabela.Rows.Count);

                    Progresso(_mensagemProgresso, i + 1, tabela.Rows.Count);
                    var row = tabela.Rows[i];

                    if (_cancelar) return;

                    // NomeAbreviado is nome passed through SafeSubstring(0, 7), the same call
                    // ExportarAjustesParciais applies to justificativa_nome. DescontarDsr and
                    // DescontarDsrFaltas are both read from descontar_dsr, so they always carry
                    // the same value.
                    var justificativa = new
                    {
                        NomeAbreviado = row["nome"].ToString().SafeSubstring(0, 7),
                        Descricao = row["descricao"].ToString(),
                        Valor = row["valor_dia"].ToString(),
                        Ajuste = row["ajuste"].SafeBool(),
                        IgnorarAbono2 = row["abono2"].SafeBool(),
                        IgnorarAbono3 = row["abono3"].SafeBool(),
                        IgnorarAbono4 = row["abono4"].SafeBool(),
                        DescontarDsr = row["descontar_dsr"].SafeBool(),
                        DescontarDsrFaltas = row["descontar_dsr"].SafeBool(),
                        NaoSomarDsr = row["nao_dsr"].SafeBool(),
                        LancarFaltaAutomaticamente = row["lancar_falta"].SafeBool(),
                        NaoAbonarNot = row["nao_abonar_not"].SafeBool(),
                        DescontarBancoDeHoras = row["descontar_banco_horas"].SafeBool()
                    };

                    var retorno = _requisicaoIntegracaoExterna.Post("Justificativas", justificativa);

                    if (retorno.Erro)
                    {
                        // The error shows the abbreviated name under the Nome label, not the full
                        // nome column.
                        var chaveValor = new List<string>
                        {
                            "Id: " + row["id"].ToString(),
                            _traducao.TraduzPalavra("Nome") + ": " + justificativa.NomeAbreviado
                        };

                        LancarErro(retorno, _passoExportacao, i, chaveValor, true);
                    }
                }
            }
        }
        /// <summary>
        /// Sends partial-day adjustments from RetornarConsultaSqlAjustesParciais. Each adjustment
        /// names its justification by abbreviated name and its employee by the digits of the PIS.
        /// </summary>
        private void ExportarAjustesParciais()
        {
            _passoExportacao = PassosExportacao.AjustesParciais;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("ajustes parciais").ToLower();

            // When the filter selects no clockings, this step exits before running its query. The
            // progress message above has already been set by then.
            if (ExportacaoFiltros.ExportarNenhumaBatida())
                return;

            using (var tabela = _conexao.RetornaTabela(RetornarConsultaSqlAjustesParciais()))
            {
                for (int i = RetornarIndicePrimeiraLinhaExportacao(); i <= tabela.Rows.Count - 1; i++)
                {
                    AtualizarUltimoPassoExportacao(tabela.Rows.Count);

                    Progresso(_mensagemProgresso, i + 1, tabela.Rows.Count);
                    var row = tabela.Rows[i];

                    if (_cancelar) return;

                    // For Tipo, a true tipo gives Trabalhadas, and any false result from SafeBool
                    // gives SomenteHoras. The data column is converted without a null check.
                    var ajusteParcial = new AjusteParcialDTO()
                    {
                        Data = Convert.ToDateTime(row["data"]),
                        HoraInicio = row["hora_inicio"].ToString(),
                        HoraFim = row["hora_fim"].ToString(),
                        JustificativaNome = row["justificativa_nome"].ToString().SafeSubstring(0, 7),
                        NaoAlterarAjuste = row["nao_alterar_ajuste"].SafeBool(),
                        Tipo = row["tipo"].SafeBool() ? AjusteParcialDTO.TipoAjuste.Trabalhadas : AjusteParcialDTO.TipoAjuste.SomenteHoras
                    };

                    // The PIS is sent only when present, and with its digits kept only.
                    if (row["funcionario_n_pis"] != DBNull.Value)
                        ajusteParcial.FuncionarioNPis = row["funcionario_n_pis"].ToString().OnlyNumbers();

                    var retorno = _requisicaoIntegracaoExterna.Post("AjustesParciais", ajusteParcial);

                    if (retorno.Erro)
                    {
                        // The label reads Nome, but the value shown is the abbreviated
                        // justification name, not an employee name.
                        var chaveValor = new List<string>
                        {
                            "Id: " + row["id"].ToString(),
                            _traducao.TraduzPalavra("Nome") + ": " + ajusteParcial.JustificativaNome
                        };

                        LancarErro(retorno, _passoExportacao, i, chaveValor, true);
                    }
                }
            }
        }
        /// <summary>
        /// Builds one EquipamentoDTO per row, with related companies, IP, company CNPJ and cost
        /// center, and posts it. For types that VerificarEnvioConfiguracoes accepts, it also loads
        /// the device settings and posts them in a second request.
        /// </summary>
        private void ExportarEquipamentos()
        {
            _passoExportacao = PassosExportacao.Equipamentos;
            _mensagemProgresso = _traducao.TraduzPalavra("Exportando") + " " + _traducao.TraduzPalavra("equipamentos").ToLower();

            using (var tabela = _conexao.RetornaTabela(RetornarConsultaSqlEquipamentos()))
            {
                // The main company's CNPJ is looked up once for the whole table and used for
                // equipment rows that have no cnpj_cpf of their own.
                var cnpjEmpresaPrincipal = BuscarCnpjEmpresaPrincipal();

                for (int i = RetornarIndicePrimeiraLinhaExportacao(); i <= tabela.Rows.Count - 1; i++)
                {
                    AtualizarUltimoPassoExportacao(tabela.Rows.Count);

                    Progresso(_mensagemProgresso, i + 1, tabela.Rows.Count);
                    var row = tabela.Rows[i];

                    if (_cancelar) return;

                    // Related companies are looked up only by the equipment's description, so two
                    // devices with the same description receive the same company list.
                    var equipamentos = _conexao.RetornaTabela(RetornarConsultaSqlEquipamentoEmpresas(row["descricao"].ToString()));

                    // Every CNPJ returned for this equipment's description is sent as a related
                    // company.
                    var empresasRelacionadasCnpjCpf = equipamentos.AsEnumerable().Select(r => r.Field<String>("CNPJ")).ToList();

                    // Tipo and Comunicacao are mapped from the integer columns by the Retornar
                    // helpers. The Tipo set here is the one that the settings check below reads.
                    var equipamento = new DTOs.EquipamentoDTO()
                    {
                        Descricao = row["descricao"].ToString(),
                        Tipo = RetornarTipoEquipamento(row["tipo"].SafeInt()),
                        Comunicacao = RetornarTipoComunicacao(row["tipo_com"].SafeInt()),
                        EmpresasRelacionadasCnpjCpf = empresasRelacionadasCnpjCpf
                    };

                    if (row["ip"] != DBNull.Value)
                    {
                        equipamento.EnderecoIP = row["ip"].ToString();
                    }
                    else
                    {
                        // Equipment with no stored IP gets a translated "(Unknown)" label in
                        // parentheses. A non-empty IP from the device settings below replaces it.
                        equipamento.EnderecoIP = "(" + _traducao.TraduzPalavra("Desconhecido") + ")";
                    }

                    if (row["cnpj_cpf"] != DBNull.Value)
                    {
                        equipamento.EmpresaCnpjCpf = row["cnpj_cpf"].ToString();
                    }
                    else
                    {
                        equipamento.EmpresaCnpjCpf = cnpjEmpresaPrincipal;
                    }

                    if (row["centro_custo_id"] != DBNull.Value)
                    {
                        // Only the first matching cost center supplies the description. An id with
                        // no matching row leaves CentroDeCustos unset.
                        var centroCustoId = row["centro_custo_id"].SafeInt();
                        var rowCentroCusto = _conexao.RetornaTabela("select * from centro_custos where id=" + centroCustoId);
                        if (rowCentroCusto.Rows.Count > 0)
                        {
                            equipamento.CentroDeCustos = rowCentroCusto.Rows[0]["descricao"].ToString();
                        }
                    }

                    if (row["enviar_somente_cc"] != DBNull.Value)
                    {
                        // A null enviar_somente_cc leaves EnviarSomenteCentroDeCustos at its
                        // default.
                        equipamento.EnviarSomenteCentroDeCustos = Convert.ToBoolean(row["enviar_somente_cc"]);
                    }

                    // The settings object is always built, but it is filled and posted only when
                    // VerificarEnvioConfiguracoes allows it for this equipment type.
                    var configuracoesEquipamento = new ConfiguracoesEquipamentoDTO()
                    {
                        EquipamentoDescricao = row["descricao"].ToString()
                    };
                    // Whether settings are sent depends on the type taken from the row, before any
                    // change from TIPOCOMUNICACAO.
                    var enviarConfiguracoes = VerificarEnvioConfiguracoes(equipamento.Tipo);
                    if (enviarConfiguracoes)
                    {
                        // Both settings fields are reassigned for each equipment, before the
                        // lookups below, so each device replaces the values left by the previous
                        // one.
                        _configuracoesEquipamento = CarregarConfiguracoes(equipamento.Tipo, row["codigo"].SafeInt(), row["config"].ToString());
                        _configuracoesExportaveis = CarregarConfiguracoesExportaveis(equipamento.Tipo);

                        // A null or empty result keeps the IP already chosen, which is either the
                        // ip column or the "(Unknown)" label.
                        var ip = RetornarConfiguracaoEquipamento("IP");
                        if (!string.IsNullOrEmpty(ip))
                        {
                            equipamento.EnderecoIP = ip;
                        }

                        int index;
                        // The exported position of TIPOCOMUNICACAO is looked up first.
                        // ElementAtOrDefault keeps an index past the end of the loaded settings
                        // from throwing, so the type then stays as read from the row.
                        if (_configuracoesExportaveis.TryGetValue("TIPOCOMUNICACAO", out index))
                        {
                            if (_configuracoesEquipamento.ElementAtOrDefault(index) != null)
                            {
                                // The equipment type may change here, after
                                // VerificarEnvioConfiguracoes and the two Carregar calls already
                                // used the type from the row.
                                equipamento.Tipo = RetornarTipoEquipamentoConfigEquipamento(equipamento.Tipo, _configuracoesEquipamento[index]);
                            }
                        }

                        // When settings are not sent, Configuracoes keeps its default and the
                        // object is never posted.
                        configuracoesEquipamento.Configuracoes = CriarListaConfiguracoesEquipamento(row);
                    }

                    // The service is told to skip its validations for this equipment type.
                    var retorno = _requisicaoIntegracaoExterna.Post("Equipamentos", equipamento, "ignorarValidacoesTipoRep=true");

                    if (retorno.Erro)
                    {
                        var chaveValor = new List<string>
                        {
                            "Id: " + row["id"].ToString(),
                            _traducao.TraduzPalavra("Descrição") + ": " + equipamento.Descricao
                        };

                        LancarErro(retorno, _passoExportacao, i, chaveValor, true);
                    }

                    // The settings follow the equipment post; a failure of either stops the step
                    // at the same row index.
                    if (enviarConfiguracoes)
                    {
                        // The settings payload carries only EquipamentoDescricao and
                        // Configuracoes, so these settings are tied to the equipment by its
                        // description.
                        retorno = _requisicaoIntegracaoExterna.Post("ConfiguracaoEquipamento", configuracoesEquipamento);

                        if (retorno.Erro)
                        {
                            // The identifying values match those of the equipment error, so a
                            // settings failure looks the same in the recorded error except for the
                            // response it carries.
                            var chaveValor = new List<string>
                            {
                                "Id: " + row["id"].ToString(),
                                _traducao.TraduzPalavra("Descrição") + ": " + equipamento.Descricao
                            };

                            LancarErro(retorno, _passoExportacao, i, chaveValor, true);
                        }
                    }
                }
            }
        }
    }
}
