using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Threading;
using System.Threading.Tasks;
using ExportadorPontoWeb.DTOs;
using ExportadorPontoWeb.Exportacao;
using ExportadorPontoWeb.Services;
using Newtonsoft.Json.Linq;
using Xunit;
using Opcao = ExportadorPontoWeb.ExportacaoBancoDeDados.OpcoesFluxo;

namespace ExportadorPontoWeb.Tests
{
    /// <summary>
    /// Drives ExportacaoBancoDeDados as its start does (login, database, filters, Exportar on a
    /// worker thread, the events answered) against the stand-ins, and checks what the web service
    /// received.
    /// </summary>
    [Collection("servidores")]
    public class ExportacaoTests
    {
        /// <summary>
        /// The fixture holds the database, the service state and its log.
        /// </summary>
        private readonly Servidores _s;

        public ExportacaoTests(Servidores s)
        {
            _s = s;
        }

        /// <summary>
        /// Collects what the events reported during one export so the test can assert on it after
        /// the worker thread finishes.
        /// </summary>
        private class Execucao
        {
            /// <summary>
            /// The error texts in the order the ErroEvent raised them.
            /// </summary>
            public readonly List<string> Erros = new List<string>();
            public List<ExportacaoBancoDeDados.InformacoesErroExportacao> Ignorados;
            public List<EmpresaDTO> EmpresasAvisadas;
            public DataTable EmpresasBanco;
        }

        /// <summary>
        /// One export: each ErroEvent takes the next answer (after antesDeResponder), the warning
        /// about companies already on the service is answered with sobrescrever.
        /// </summary>
        private Execucao Exportar(Opcao[] respostas = null, bool sobrescrever = true, Action<int> antesDeResponder = null, ExportacaoFiltros filtros = null)
        {
            // Every export gets fresh objects, so no state carries over between exports in one
            // test.
            var execucao = new Execucao();
            var fim = new ManualResetEventSlim();
            // Errors after the queue runs out are answered with Cancelar.
            var fila = new Queue<Opcao>(respostas ?? new Opcao[0]);
            var exportador = new ExportacaoBancoDeDados();
            exportador.Preparacao += m => { };
            exportador.Progresso += (m, p, t) => { };
            // antesDeResponder sees the error count (1 for the first), so a test can change the
            // database or service before the export resumes.
            exportador.ErroEvent += (erro, e) =>
            {
                execucao.Erros.Add(erro);
                antesDeResponder?.Invoke(execucao.Erros.Count);
                e.RetomarExportacao(fila.Count > 0 ? fila.Dequeue() : Opcao.Cancelar);
            };
            // The handler's return value decides whether the export goes ahead over the companies
            // already on the service.
            exportador.AvisoEmpresasExistentes += (empresas, tabela) =>
            {
                execucao.EmpresasAvisadas = empresas;
                execucao.EmpresasBanco = tabela;
                return sobrescrever;
            };
            exportador.ErrosIgnoradosEvent += erros => execucao.Ignorados = erros.ToList();
            // The only signal that the worker thread is done; the wait below depends on it.
            exportador.ExportacaoFinalizada += () => fim.Set();

            // .Result blocks until the login finishes and rethrows a failure wrapped in an
            // AggregateException.
            var bancos = exportador.CarregarDadosRequisicao(Servidores.Usuario, Servidores.Senha).Result;
            // The first row of the returned table must name the fixture's database.
            Assert.Equal(Servidores.Banco, bancos.Rows[0]["Identificador"]);
            exportador.PrepararExportacao(Servidores.Banco);
            exportador.CarregarBancoDeDadosParaExportacao();
            // The default filter sends all punch records; tests that need dismissed employees pass
            // their own filters.
            exportador.ExportacaoFiltros = filtros ?? new ExportacaoFiltros { FiltroExportacaoBatidas = TipoFiltroExportacaoBatidas.Todas };
            // Exportar runs off the test thread because it blocks in ErroEvent until
            // RetomarExportacao is called.
            Task.Run(() => exportador.Exportar());
            // A two-minute limit keeps a stuck export from hanging the run.
            Assert.True(fim.Wait(120000), "the export did not finish");
            return execucao;
        }

        /// <summary>
        /// Reads one field from every record the service holds in a collection, "nome" by default.
        /// </summary>
        private IEnumerable<string> Nomes(string colecao, string campo = "nome") => _s.Colecao(colecao).Select(x => (string)x[campo]);

        [Fact]
        public void ExportacaoCompletaChegaAoServico()
        {
            _s.NovoBanco();
            var execucao = Exportar();

            Assert.Empty(execucao.Erros);
            Assert.Contains("Processo concluído", _s.Log);
            // Company 1 is the program's own entry; a dismissed employee stays out by default.
            Assert.Equal(new[] { "Matriz Ltda", "Filial Ltda" }, Nomes("Empresas"));
            Assert.Equal(new[] { "Ana Souza", "Bruno Lima" }, Nomes("Funcionarios").OrderBy(x => x));
            // Each of these collections must hold exactly 2 records; the message names the
            // collection and its count when one differs.
            foreach (var rota in new[] { "Departamentos", "Funcoes", "Filtros1", "Filtros2", "MotivosDemissao", "Cidades", "Feriados", "CentroDeCustos",
                "Equipamentos", "AgendamentosComunicacao", "PerguntasAdicionais", "Justificativas", "AjustesParciais", "BancoHoras", "BancoHorasCalculo",
                "Batidas", "Observacoes", "ColunasMix", "Afastamentos", "ColunasRenomeadas", "SobreAviso", "LayoutImpressaoCalculo", "Estruturas",
                "Eventos", "EventoLancamentos", "ExportacaoCalculosLayout", "ListaCamposExportacaoCalculo", "ExtrasEspecificas" })
                Assert.True(_s.Colecao(rota).Count == 2, rota + ": " + _s.Colecao(rota).Count);
            // The weekly schedules, the monthly-rotation copy of the one Bruno works on, and the
            // two rotating shifts numbered after the highest schedule.
            Assert.Equal(new[] { "1 0 Comercial", "2 0 Noturno", "2 2 Noturno - Escala Mensal", "3 1 12x36", "4 1 Revezamento" },
                _s.Colecao("Horarios").Select(h => $"{h["numero"]} {h["tipo"]} {h["descricao"]}"));
            // The punch with an impossible hour and the one before the closing date stay out.
            Assert.Equal(new[] { "08:01", "12:02", "22:00" }, _s.Colecao("FonteDados").Select(f => (string)f["hora"]));
            // One backup log entry and no backup, since the service held no companies.
            Assert.Single(_s.Colecao("GravarLogsIniciarBkp"));
            Assert.Empty(_s.Colecao("Backups"));
        }

        [Fact]
        public void MapeamentoDasLinhas()
        {
            _s.NovoBanco();
            Exportar();

            // The service keeps records in the order they were sent.
            var matriz = _s.Colecao("Empresas")[0];
            var filial = _s.Colecao("Empresas")[1];
            Assert.Equal("INCLUIR", (string)matriz["configEspecificaInclusaoManualPonto"]);
            // The filial has no specific manual-entry setting, so the field comes out null.
            Assert.Null((string)filial["configEspecificaInclusaoManualPonto"]);
            Assert.Equal("Brasil", (string)matriz["pais"]);
            Assert.Equal("Portugal", (string)filial["pais"]);

            var ana = _s.Colecao("Funcionarios").First(f => (string)f["nome"] == "Ana Souza");
            var bruno = _s.Colecao("Funcionarios").First(f => (string)f["nome"] == "Bruno Lima");
            Assert.Equal("12345678919", (string)ana["numeroPis"]);
            Assert.Equal("0001", (string)ana["numeroFolha"]);
            Assert.Equal(2, (int)ana["nivelPermissaoId"]);
            Assert.Equal(new[] { "Fabrica", "Escritorio" }, ana["listaCentroDeCustos"].Select(c => (string)c["descricao"]));
            Assert.Equal("12x36", (string)ana["descricaoEscala"]);
            Assert.Equal("Noturno - Escala Mensal", (string)bruno["descricaoEscala"]);
            Assert.Equal(new[] { "M", "O+" }, ana["respostasPerguntasAdicionais"].Select(r => (string)r["resposta"]));

            var comercial = _s.Colecao("Horarios")[0];
            // dias[1] is the second day entry of the schedule.
            var segunda = comercial["dias"][1];
            Assert.Equal("00:00", (string)segunda["saida2"]);
            // On the third day there is no first entry time and the day type is 2.
            Assert.Null((string)comercial["dias"][2]["entrada1"]);
            Assert.Equal(2, (int)comercial["dias"][2]["tipoDia"]);
            Assert.Equal(5, (int)_s.Colecao("Horarios")[1]["dias"][0]["toleranciaExtra"]);
            Assert.Equal((int)HorarioDescansoDTO.TipoInclusaoFeriado.DominicalSemanal, (int)comercial["descanso"]["incluirFeriado"]);

            var batidas = _s.Colecao("Batidas");
            Assert.Equal("17:00", (string)batidas[0]["saida2"]);
            Assert.Equal("06:00", (string)batidas[1]["saida1"]);
            // Authorised overtime is sent as a duration text in hh:mm form.
            Assert.Equal("01:30", (string)batidas[0]["quantidadeExtrasAutorizadas"]);

            var portaria = _s.Colecao("Equipamentos")[0];
            // The first equipment must go out with type 37.
            Assert.Equal(37, (int)portaria["tipo"]);
            // Equipment without a company goes out under the first company, not the program's own entry (id 1).
            Assert.Equal("11222333000181", (string)_s.Colecao("Equipamentos")[1]["empresaCnpjCpf"]);
            Assert.Equal(new[] { "11222333000181", "44555666000172" }, portaria["empresasRelacionadasCnpjCpf"].Select(x => (string)x));
            // Equipment settings go out as KEY=value strings in a fixed order.
            Assert.Equal(new[] { "NUMEROSERIAL=00014003500001", "TIPOCOMUNICACAO=5", "IP=127.0.0.1", "PORTA=3000" },
                _s.Colecao("ConfiguracaoEquipamento")[0]["configuracoes"].Select(x => (string)x));

            // Only the first two settings are checked here, in order; the daily columns are joined
            // with '|'.
            Assert.Equal(new[] { "ExtrasNoturnasAteUltimaBatida=1", "ColunasPontoDiario=Entrada 1|Saída 1|Entrada 2|Saída 2" },
                _s.Colecao("Configuracoes").Take(2).Select(c => $"{c["chave"]}={c["valor"]}"));
            Assert.Equal("1", (string)_s.Colecao("Configuracoes").Single(c => (string)c["chave"] == "ExibirHorasTotaisEmDecimal")["valor"]);
            // Mix column formulas are sent as text.
            Assert.Equal(new[] { "{3}-{5}", "{7}" }, _s.Colecao("ColunasMix").Select(c => (string)c["formula"]));
            Assert.Equal(new[] { 3, 2 }, _s.Colecao("LayoutImportacaoFuncionario")[0]["itens"].Select(x => (int)x["tipoCampo"]));
            Assert.Equal(new[] { 1, 3 }, _s.Colecao("ExtrasEspecificas")[0]["extra"].Select(x => (int)x["numero"]));
        }

        [Fact]
        public void ColunasPontoDiarioForaDeOrdemOuSemValor()
        {
            // The first daily column's row comes last in the table and the fourth has no value:
            // the three with a value still go out, once and in their order.
            _s.NovoBanco("DELETE FROM configs WHERE nome = 'DiarioColuna1'", "INSERT INTO configs (nome, valor) VALUES ('DiarioColuna1', '0')",
                "UPDATE configs SET valor = '' WHERE nome = 'DiarioColuna4'");
            Exportar();

            Assert.Contains("Processo concluído", _s.Log);
            // The empty fourth column is left out and the rest keep their order.
            Assert.Equal("Entrada 1|Saída 1|Entrada 2", (string)_s.Colecao("Configuracoes").Single(c => (string)c["chave"] == "ColunasPontoDiario")["valor"]);
        }

        [Fact]
        public void ErroRespondidoComRepetirIgnorarECancelar()
        {
            // Dora's company (id 1) is never exported, so the service refuses her; her punch
            // source row is then refused in its batch.
            _s.NovoBanco("INSERT INTO funcionarios (nome, n_pis, n_folha, empresa_id, departamento_id, funcao_id, horario_num, admissao, invisivel) VALUES ('Dora Reis', '22222222222', '0004', 1, 1, 1, 1, '2022-01-01', 0)",
                "INSERT INTO fonte_dados (funcionario_id, equipamento_id, data, hora, tipo_registro) VALUES (4, 1, '2024-03-05', '09:00', 0)");
            // First error: Repetir raises it again; second: Ignorar goes on; third, the refused
            // batch: Cancelar stops the export.
            var execucao = Exportar(new[] { Opcao.Repetir, Opcao.Ignorar, Opcao.Cancelar });

            Assert.Equal(3, execucao.Erros.Count);
            Assert.Contains("Empresa 00000000000000 não cadastrada.", execucao.Erros[0]);
            Assert.Contains("Dora Reis", execucao.Erros[0]);
            // Repeating without changing the database gives the same error text.
            Assert.Equal(execucao.Erros[0], execucao.Erros[1]);
            // The refused batch names its row by Id, with the row's data from the service.
            Assert.Contains("Id: 4", execucao.Erros[2]);
            Assert.Contains("Funcionário com PIS 22222222222 não cadastrado.", execucao.Erros[2]);
            Assert.Equal(new[] { "Ana Souza", "Bruno Lima" }, Nomes("Funcionarios").OrderBy(x => x));
            // Cancelled at the batch, so no punch source rows reach the service.
            Assert.Empty(_s.Colecao("FonteDados"));
            Assert.Empty(_s.Colecao("Batidas"));
            // The Ignorar answer leaves one entry in the ignored list.
            Assert.Single(execucao.Ignorados);
            Assert.Contains("Cancelado pelo usuário", _s.Log);
        }

        [Fact]
        public void RetomaNoPassoENaLinhaDoErro()
        {
            _s.NovoBanco("INSERT INTO funcionarios (nome, n_pis, n_folha, empresa_id, departamento_id, funcao_id, horario_num, admissao, invisivel) VALUES ('Dora Reis', '22222222222', '0004', 1, 1, 1, 1, '2022-01-01', 0)");
            List<string> antes = null;
            // A single Repetir: the export must resume at the failing row and not start over.
            var execucao = Exportar(new[] { Opcao.Repetir }, antesDeResponder: n =>
            {
                // What was sent before the error is marked on the service (a second post of a
                // record replaces it, mark and all), the earlier steps' records are taken off, and
                // the row is mended.
                antes = Nomes("Funcionarios").ToList();
                // The state is read, changed and written back as a whole object.
                var estado = _s.Estado;
                foreach (JObject f in estado["Funcionarios"]) f["enviadoAntes"] = true;
                estado.Remove("Departamentos");
                _s.Estado = estado;
                // Moves Dora to company 2 so the repeated row is accepted.
                _s.Executar("UPDATE funcionarios SET empresa_id = 2 WHERE nome = 'Dora Reis'");
            });

            Assert.Single(execucao.Erros);
            // Only the two employees before Dora were on the service when the error came.
            Assert.Equal(new[] { "Ana Souza", "Bruno Lima" }, antes);
            // Ana and Bruno keep the mark, so they were not posted again; Dora is new and has
            // none.
            Assert.Equal(new[] { "Ana Souza:True", "Bruno Lima:True", "Dora Reis:" }, _s.Colecao("Funcionarios").Select(f => $"{f["nome"]}:{f["enviadoAntes"]}"));
            // Departamentos stays empty, so the earlier steps did not run again.
            Assert.Empty(_s.Colecao("Departamentos"));
            Assert.Equal(2, _s.Colecao("Batidas").Count);
        }

        [Fact]
        public void RetomaHorariosComAsCopiasDeEscalaMensal()
        {
            // Schedule 3 has no name, so the service refuses it after 1 and 2 went out; the copy
            // of schedule 2 (Bruno's monthly rotation) is due at the end of the step.
            _s.NovoBanco("INSERT INTO horarios (numero, nome, dia_semana, entrada1, saida1, carga) VALUES (3, NULL, 1, '08:00', '17:00', 480)");
            // One Repetir after the missing name is filled in.
            var execucao = Exportar(new[] { Opcao.Repetir }, antesDeResponder: n =>
            {
                var estado = _s.Estado;
                foreach (JObject h in estado["Horarios"]) h["enviadoAntes"] = true;
                _s.Estado = estado;
                _s.Executar("UPDATE horarios SET nome = 'Extra' WHERE numero = 3");
            });

            Assert.Single(execucao.Erros);
            // After 3 is resent, the monthly copy of 2 goes out at the end of the step, and the
            // rotating shifts become 4 and 5, one above the new highest schedule 3 (in the full
            // export they are 3 and 4).
            Assert.Equal(new[] { "1 0 Comercial:True", "2 0 Noturno:True", "3 0 Extra:", "2 2 Noturno - Escala Mensal:", "4 1 12x36:", "5 1 Revezamento:" },
                _s.Colecao("Horarios").Select(h => $"{h["numero"]} {h["tipo"]} {h["descricao"]}:{h["enviadoAntes"]}"));
        }

        [Fact]
        public void LotesDeDuzentasBatidas()
        {
            // 201 punch-card days of Ana after the two of the small database; the last one is of
            // an employee the service does not know, so the second batch (one row) is refused.
            var comandos = Enumerable.Range(0, 200).Select(i => $"INSERT INTO batidas (funcionario_id, data, entrada1) VALUES (1, '{new DateTime(2024, 4, 1).AddDays(i):yyyy-MM-dd}', '08:00')")
                .Concat(new[] { "INSERT INTO batidas (funcionario_id, data, entrada1) VALUES (99, '2024-03-06', '08:00')" }).ToArray();
            _s.NovoBanco(comandos);
            // IgnorarTodos answers the single error and lets the export finish; dismissed
            // employees are included in this run.
            var execucao = Exportar(new[] { Opcao.IgnorarTodos }, filtros: new ExportacaoFiltros { ExportarFuncionariosDemitidos = true });

            Assert.Single(execucao.Erros);
            // The error names the refused row by its line in the batch.
            Assert.Contains("Linha: 3", execucao.Erros[0]);
            // 200 punch-card days reach the service.
            Assert.Equal(200, _s.Colecao("Batidas").Count);
            Assert.Contains("Processo concluído", _s.Log);
        }

        [Fact]
        public void EstruturasSemResponsavelExportado()
        {
            // Comercial has no responsible person and Logistica's (Caio) is dismissed; Vendas hangs under Comercial.
            _s.NovoBanco("INSERT INTO estruturas (descricao, cod_estrutura, pessoa_responsavel_id) VALUES ('Comercial', '002', NULL)",
                "INSERT INTO estruturas (descricao, cod_estrutura, pessoa_responsavel_id) VALUES ('Logistica', '003', 3)",
                "INSERT INTO estruturas (descricao, cod_estrutura, pessoa_responsavel_id) VALUES ('Vendas', '002001', 1)");
            Exportar();

            Assert.Contains("Processo concluído", _s.Log);
            // Each string is description:parent:count of responsible people, sorted; Comercial and
            // Logistica have none, Logistica's only candidate being dismissed.
            Assert.Equal(new[] { "Comercial::0", "Diretoria::1", "Fabrica:Diretoria:2", "Logistica::0", "Vendas:Comercial:1" },
                _s.Colecao("Estruturas").Select(e => $"{e["descricao"]}:{e["estruturaPaiDescricao"]}:{e["responsaveis"].Count()}").OrderBy(x => x));
        }

        [Fact]
        public void BancoSemEmpresasAlemDaDoSistema()
        {
            // Only the program's own company, id 1, is left.
            _s.NovoBanco("DELETE FROM empresas WHERE id > 1");
            // IgnorarTodos answers any errors from records that have no other company, so the
            // export still finishes.
            Exportar(new[] { Opcao.IgnorarTodos });

            Assert.Contains("Processo concluído", _s.Log);
            // Both equipments are still sent.
            Assert.Equal(2, _s.Colecao("Equipamentos").Count);
        }

        [Fact]
        public void AvisoDeEmpresasJaCadastradas()
        {
            _s.NovoBanco();
            // The service already holds one company, so the export must warn about it.
            _s.Estado = new JObject { ["Empresas"] = new JArray(new JObject { ["nome"] = "Antiga SA", ["documento"] = "99888777000166" }) };

            // Refusing the warning stops the export before any backup or send.
            var recusada = Exportar(sobrescrever: false);
            Assert.Equal("Antiga SA", recusada.EmpresasAvisadas.Single().Nome);
            Assert.Equal(new[] { "Matriz Ltda", "Filial Ltda" }, recusada.EmpresasBanco.Rows.Cast<DataRow>().Select(r => r["nome"].ToString()));
            Assert.Empty(_s.Colecao("Backups"));
            Assert.Empty(_s.Colecao("GravarLogsIniciarBkp"));
            // The single company is still the old one.
            Assert.Single(_s.Colecao("Empresas"));

            Exportar(sobrescrever: true);
            var backup = _s.Colecao("Backups").Single();
            // Accepting makes one backup with Status 1.
            Assert.Equal(1, (int)backup["Status"]);
            // The restore point, a JSON file under pw named after the database, holds the
            // companies that were on the service before.
            var pontoRestauracao = JObject.Parse(File.ReadAllText(Path.Combine(_s.Pasta, "pw", Servidores.Banco + ".backup1.json")));
            Assert.Equal("Antiga SA", (string)pontoRestauracao["Empresas"].Single()["nome"]);
            // 3 companies: the old one plus the two sent.
            Assert.Equal(3, _s.Colecao("Empresas").Count);
        }

        [Fact]
        public void LoginComValidadeExpirada()
        {
            var exportador = new ExportacaoBancoDeDados();
            exportador.Preparacao += m => { };
            // Expired access yields null instead of an exception.
            Assert.Null(exportador.CarregarDadosRequisicao("velho@teste.local", "senha2").Result);

            // A wrong password fails the task; .Result wraps the failure, so the message is read
            // from InnerException.
            var senhaErrada = Assert.Throws<AggregateException>(() => exportador.CarregarDadosRequisicao(Servidores.Usuario, "errada").Result);
            Assert.Equal("O e-mail ou a senha estão incorretos.", senhaErrada.InnerException.Message);
        }

        [Fact]
        public void VerificacaoDeVersaoEBaixaDoAtualizador()
        {
            var pasta = Path.Combine(_s.Pasta, "pw");
            var atualizador = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ExportadorPontoWeb.exe");
            File.Copy(atualizador, Path.Combine(pasta, "downloads", "at-exportador.exe"), true);
            var versao = new JObject { ["versaoExportador"] = "1.0.0.0", ["caminhoDownloadExportador"] = "http://127.0.0.1:28093/download/at-exportador.exe" };
            File.WriteAllText(Path.Combine(pasta, "versao.json"), versao.ToString());
            var servico = new AtualizacaoService();
            Assert.False(servico.VerificarAtualizacao());

            versao["versaoExportador"] = "1.0.0.1";
            File.WriteAllText(Path.Combine(pasta, "versao.json"), versao.ToString());
            Assert.True(servico.VerificarAtualizacao());

            var baixado = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "atualizador", "at-exportador.exe");
            var progresso = 0;
            servico.Progresso += e => progresso = e.ProgressPercentage;
            servico.BaixarAtualizacao();
            // Polls at most 100 times 100 ms (10 seconds) until the download has the source file's
            // size, since BaixarAtualizacao returns before it finishes.
            for (int i = 0; i < 100 && !(File.Exists(baixado) && new FileInfo(baixado).Length == new FileInfo(atualizador).Length); i++) Thread.Sleep(100);
            Assert.Equal(File.ReadAllBytes(atualizador), File.ReadAllBytes(baixado));
            // The last progress event must report 100 percent.
            Assert.Equal(100, progresso);
        }
    }
}
