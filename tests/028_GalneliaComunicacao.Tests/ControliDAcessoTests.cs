/*
 * Runs the Control iD access jobs the way the service does and checks the results in the stub
 * device's own tables, read through a direct ControliD client. The stub HTTP server starts once
 * per class on a random port and keeps each test's state in a new folder named by CONTROLID_DIR.
 * Each test begins with Iniciar: the manager starts managing the device, the test waits for a
 * connected report, pauses communication and takes the biometric instance, whose messages are
 * collected as formatted text. Values the service writes back, such as received settings or the
 * last record index, are read from m_dados.Configuracao through Configuracao. The tests cover
 * clock, network settings, people with rules, cards and schedules, access records, fingerprints,
 * faces, automatic sends, a wrong password and cancelling.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using System.Threading;
using ControliD;
using Newtonsoft.Json.Linq;
using Xunit;

namespace Galnelia.Comunicacao.Tests
{
    /// <summary>
    /// The Control iD access jobs as the service runs them: managed by GerenciamentoComunicacao (which logs in), paused, then called on
    /// the instance it gives, against the Control iD stand-in (stubs/ControliD) serving its HTTP API on 127.0.0.1, state in a folder of this test.
    /// </summary>
    public class ControliDAcessoTests : IDisposable
    {
        /// <summary>
        /// Next's upper bound is exclusive, so the port is between 48000 and 49999.
        /// </summary>
        static readonly int s_porta = new Random().Next(48000, 50000);

        static ControliDAcessoTests()
        {
            // A static constructor, so the server starts once for all tests of the class.
            Servidor.Ouvir(s_porta);
        }

        readonly string m_pasta = Path.Combine(Path.GetTempPath(), "controlid-" + Guid.NewGuid().ToString("N"));
        readonly GerenciamentoComunicacao m_gerenciamento = new GerenciamentoComunicacao();
        readonly List<string> m_mensagens = new List<string>();
        readonly ControliDAcessoConfiguracao m_configuracao;
        readonly DadosEquipamento m_dados;

        public ControliDAcessoTests()
        {
            // Each test gets an empty device state.
            Environment.SetEnvironmentVariable("CONTROLID_DIR", m_pasta);
            GerenciamentoComunicacao.PermitirIniciarComunicacaoEquipamento = true;

            // An empty string gives the default configuration. Here the port lives in the
            // configuration, and Ip is a bare address.
            m_configuracao = new ControliDAcessoConfiguracao().ConverterConfiguracao("");
            m_configuracao.PortaTcp = s_porta;
            m_dados = new DadosEquipamento { Id = 50, Ip = "127.0.0.1", Tipo = EquipamentoModelo.TipoEquipamento.ControlIdiDAccess };
            // Serialized into m_dados, so later edits to m_configuracao take effect only after
            // converting again, as some tests do.
            m_dados.Configuracao = m_configuracao.ConverterConfiguracao(m_configuracao);
        }

        public void Dispose()
        {
            m_gerenciamento.PararGerenciamento();
            if (Directory.Exists(m_pasta)) Directory.Delete(m_pasta, true);
        }

        /// <summary>
        /// A new client each time, talking straight to the stub so tests can seed and inspect its
        /// state without the service.
        /// </summary>
        Dispositivo Dispositivo => new Dispositivo("127.0.0.1", s_porta);

        /// <summary>
        /// Deserialized on every access, so it shows whatever the last job wrote into
        /// m_dados.Configuracao.
        /// </summary>
        ControliDAcessoConfiguracao Configuracao => new ControliDAcessoConfiguracao().ConverterConfiguracao(m_dados.Configuracao);

        /// <summary>As the service does: the device is managed (a session is opened), then paused while a job runs.</summary>
        IEquipamentoBiometrico Iniciar()
        {
            var conectado = new ManualResetEventSlim();
            // Only a true state releases the wait; a false report is ignored.
            m_gerenciamento.EstadoConexao += (id, estado) => { if (estado) conectado.Set(); };
            m_gerenciamento.IniciarGerenciamento(m_dados);
            Assert.True(conectado.Wait(10000));
            // Communication is paused only after a connection has been reported.
            m_gerenciamento.PausarComunicacao(m_dados.Id);
            var equipamento = m_gerenciamento.BuscarInstanciaEquipamentoBiometrico(m_dados);
            // Messages with arguments are formatted: a template with {0} and the argument 1 gives
            // the "1 pessoa(s) apagada(s)." text checked below. Messages without arguments keep
            // their template text.
            equipamento.Mensagem += (id, mensagem, args) => m_mensagens.Add(args?.Length > 0 ? string.Format(mensagem.Mensagem, args) : mensagem.Mensagem);
            return equipamento;
        }

        /// <summary>
        /// Every person gets the same password, 4321, and an empty biometric list that tests can
        /// add to.
        /// </summary>
        static DadosPessoa Pessoa(string numero, string nome, DadosPessoa.EstadoPessoa estado = DadosPessoa.EstadoPessoa.Livre, int? horario = null) =>
            new DadosPessoa { NumeroIdentificador = numero, Nome = nome, Estado = estado, HorarioId = horario, Senha = 4321, Biometrias = new List<DadosPessoaBiometria>() };

        /// <summary>
        /// Sends a single schedule, Id 5 "Comercial", for Monday and Friday from 08:00 to 18:00,
        /// and no levels.
        /// </summary>
        DadosEnvioPessoas Envio(params DadosPessoa[] pessoas) => new DadosEnvioPessoas
        {
            dadosEquipamento = m_dados,
            listaPessoas = pessoas.ToList(),
            listaHorarios = new List<DadosHorario>
            {
                new DadosHorario { Id = 5, Descricao = "Comercial", Itens = new List<DadosHorarioItem> { new DadosHorarioItem { Seg = true, Sex = true, HoraInicio = "08:00", HoraFim = "18:00" } } }
            },
            listaNiveis = new List<DadosNiveis>(),
            tarefa = TipoTarefa.EnviarListaPessoas
        };

        /// <summary>
        /// Produces one string per row, with the named fields joined by spaces in the order given
        /// and rows in table order.
        /// </summary>
        IEnumerable<string> Linhas(string tabela, params string[] campos) => Dispositivo.Tabela(tabela).Select(l => string.Join(" ", campos.Select(c => (string)l[c])));

        [Fact]
        public void Gerenciamento_AbreSessaoEDesligaPushEModoOnline()
        {
            Iniciar();

            var configuracao = Dispositivo.Ler("sistema")["configuration"];
            // Managing the device leaves its push address empty and its online setting at "0".
            Assert.Equal("", (string)configuracao["push_server"]["push_remote_address"]);
            Assert.Equal("0", (string)configuracao["general"]["online"]);
            Assert.True(m_gerenciamento.ConsultarStatus(m_dados.Id));
        }

        [Fact]
        public void EnviarDataHora_AcertaORelogio()
        {
            var equipamento = Iniciar();
            // Writes 7200 into the stub's clock adjustment, so the call must bring it back to
            // within 5 of 0.
            Dispositivo.Gravar("sistema", new JObject { ["ajuste"] = 7200 });

            equipamento.EnviarDataHora(m_dados);

            Assert.InRange((double)Dispositivo.Ler("sistema")["ajuste"], -5, 5);
        }

        [Fact]
        public void Configuracoes_RedeEnviadaEInformacoesDoAparelhoVoltam()
        {
            var equipamento = Iniciar();
            m_configuracao.MascaraSubRede = "255.255.255.0";
            m_configuracao.Gateway = "127.0.0.1";
            m_dados.Configuracao = m_configuracao.ConverterConfiguracao(m_configuracao);
            equipamento.EnviarConfiguracoes(m_dados);
            var sistema = Dispositivo.Ler("sistema");
            // The serial is set on the device directly, so it can reach the configuration only
            // through ReceberConfiguracoes.
            sistema["serial"] = "0M0100/000123";
            Dispositivo.Gravar("sistema", sistema);

            equipamento.ReceberConfiguracoes(m_dados);

            // Serial, mask, gateway and port all come back into m_dados from the device.
            Assert.Equal("0M0100/000123 255.255.255.0 127.0.0.1 " + s_porta, $"{Configuracao.NumeroSerial} {Configuracao.MascaraSubRede} {Configuracao.Gateway} {Configuracao.PortaTcp}");
        }

        [Fact]
        public void EnviarPessoasHorarios_GravaPessoasRegrasCartoesEHorariosETiraQuemSaiu()
        {
            var equipamento = Iniciar();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("101", "Ana"), Pessoa("102", "Bruno", DadosPessoa.EstadoPessoa.PorHorario, 5)));
            // The second send lists only 102, under a new name, so 101 is removed from the device
            // and 102 is updated.
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("102", "Bruno Lima", DadosPessoa.EstadoPessoa.PorHorario, 5)));

            // The device's user id and registration both equal the person's number.
            Assert.Equal(new[] { "102 Bruno Lima 102" }, Linhas("users", "id", "name", "registration"));
            // The 4321 given to every person leaves a non-empty password field.
            Assert.NotEmpty((string)Dispositivo.Tabela("users")[0]["password"]);
            // The card value is the person's number, linked to the user with the same id.
            Assert.Equal(new[] { "102 102" }, Linhas("cards", "value", "user_id"));
            // Schedule Id 5 is stored as time zone 6.
            Assert.Equal(new[] { "6 Comercial" }, Linhas("time_zones", "id", "name"));
            // Times are seconds since midnight: 08:00 is 8 × 3600 = 28800 and 18:00 is 64800. mon
            // is 1 and tue is 0 because only Seg and Sex were set.
            Assert.Equal(new[] { "6 28800 64800 1 0" }, Linhas("time_spans", "time_zone_id", "start", "end", "mon", "tue"));
            // This is the message for removing 101 in the second send.
            Assert.Contains("1 pessoa(s) apagada(s).", m_mensagens);
        }

        [Fact]
        public void ListarPessoas_LeEstadoEHorarioPelasRegrasDeAcesso()
        {
            var equipamento = Iniciar();
            var ana = Pessoa("101", "Ana");
            ana.Master = true;
            // One person in each state: a free master, one by schedule, and one blocked.
            equipamento.EnviarPessoasHorarios(Envio(ana, Pessoa("102", "Bruno", DadosPessoa.EstadoPessoa.PorHorario, 5), Pessoa("103", "Caio", DadosPessoa.EstadoPessoa.Bloqueado)));

            var pessoas = equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas);

            // State, master flag and schedule name are read back from the device's access rules.
            // People without a schedule get an empty description.
            Assert.Equal(new[] { "101 Ana Livre True ", "102 Bruno PorHorario False Comercial", "103 Caio Bloqueado False " },
                         pessoas.Select(p => $"{p.NumeroIdentificador} {p.Nome} {p.Estado} {p.Master} {p.HorarioDescricao}"));
            // The single schedule sent comes back with its times and days.
            var horario = Assert.Single(equipamento.ReceberDadosHorarios());
            Assert.Equal("Comercial 08:00 18:00 True False", $"{horario.Descricao} {horario.Itens[0].HoraInicio} {horario.Itens[0].HoraFim} {horario.Itens[0].Seg} {horario.Itens[0].Ter}");
        }

        [Fact]
        public void ApagarPessoas_TiraAPessoaESuaRegra()
        {
            var equipamento = Iniciar();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("101", "Ana"), Pessoa("102", "Bruno")));

            equipamento.ApagarPessoas(m_dados, new List<string> { "101" }, TipoTarefa.ApagarPessoas);

            Assert.Equal(new[] { "102" }, Linhas("users", "id"));
            // 102's rule stays, while 101's rule is removed along with its user.
            Assert.Equal(new[] { "Regra acesso pessoa 102" }, Linhas("access_rules", "name"));
        }

        [Fact]
        public void ReceberRegistros_TrazOsAcessosDepoisDoUltimoEGuardaOIndice()
        {
            var equipamento = Iniciar();
            Dispositivo.Acesso(101);
            // The second access is recorded with an extra argument, and it comes back below as
            // Negado.
            Dispositivo.Acesso(102, 6);

            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            // Records are numbered 1 and 2 in the order they happened.
            Assert.Equal(new[] { "1 101 Liberado", "2 102 Negado" }, equipamento.BuscarListaRegistros().Select(r => $"{r.Nsr} {r.Matricula} {r.Tipo}"));
            // The last index read is saved into the configuration for the next read.
            Assert.Equal(2, Configuracao.UltimoRegistroLido);

            // Empties the instance's list so only newly read records show up.
            equipamento.LimparListaRegistrosOffline();
            Dispositivo.Acesso(103);
            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            // Only the access after index 2 comes back, as NSR 3.
            Assert.Equal(3, Assert.Single(equipamento.BuscarListaRegistros()).Nsr);
        }

        [Fact]
        public void Digitais_EnviadasVoltamNoRecebimentoEApagadasSomem()
        {
            var equipamento = Iniciar();
            var ana = Pessoa("101", "Ana");
            // The PessoaId of the returned template comes from this Id.
            ana.Id = 7;
            var bruta = Enumerable.Range(0, 300).Select(i => (byte)i).ToArray();
            // The template is sent as the ASCII text of a Base64 string holding 300 raw bytes.
            ana.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.Futronic, Template = Encoding.ASCII.GetBytes(Convert.ToBase64String(bruta)) });
            equipamento.EnviarPessoasHorarios(Envio(ana));

            equipamento.EnviarDigitais(m_dados, new List<DadosPessoa> { ana }, TipoTarefa.EnviarListaPessoas);
            var pessoas = new List<DadosPessoa> { ana };
            var recebida = Assert.Single(equipamento.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais));

            Assert.Equal("7 1-0", $"{recebida.PessoaId} {recebida.TemplateCodigo}");
            // The 300 raw bytes come back decoded from Base64, with code "1-0" and person Id 7.
            Assert.Equal(bruta, recebida.Template);

            // Templates are removed by the person's number, "101", not by Id.
            equipamento.ApagarDigitais(m_dados, new List<string> { "101" }, TipoTarefa.ApagarPessoas);
            Assert.Empty(equipamento.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais));
        }

        [Fact]
        public void Faces_DoIdFaceEnviadasVoltamNoRecebimentoEApagadasSomem()
        {
            // Set before Iniciar, so management starts with the iDFace type.
            m_dados.Tipo = EquipamentoModelo.TipoEquipamento.ControlIdIdFace;
            var equipamento = Iniciar();
            var ana = Pessoa("101", "Ana");
            ana.Id = 7;
            // 500 bytes, where byte i is i × 3 cut to 8 bits. It is sent as raw bytes, unlike the
            // Base64 fingerprint above.
            var foto = Enumerable.Range(0, 500).Select(i => (byte)(i * 3)).ToArray();
            ana.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.ControlIDFacial, Template = foto, TemplateCodigo = "101-1700000000" });
            var pessoas = new List<DadosPessoa> { ana };

            equipamento.EnviarDigitais(m_dados, pessoas, TipoTarefa.EnviarListaPessoas);
            // Captured before the deletion, although the asserts on it run afterwards.
            var recebida = Assert.Single(equipamento.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais));
            equipamento.ApagarDigitais(m_dados, new List<string> { "101" }, TipoTarefa.ApagarPessoas);

            Assert.Equal(foto, recebida.Template);
            Assert.Equal(TipoBiometria.ControlIDFacial, recebida.Tipo);
            Assert.Empty(equipamento.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais));
        }

        [Fact]
        public void EnvioAutomatico_IncluiAPessoaNovaETiraAExcluida()
        {
            var equipamento = Iniciar();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("101", "Ana"), Pessoa("102", "Bruno")));

            // The first entry deletes the person whose previous key is "0|102". The second adds
            // 103, who has no previous key, with a user and a card.
            equipamento.ProcessarListaEnvioAutomatico(new DadosEnvioAutomaticoGeral
            {
                dadosEquipamento = m_dados,
                listaHorarios = new List<DadosHorario>(),
                listaNiveis = new List<DadosNiveis>(),
                listaEnvios = new List<DadosEnvioAutomatico>
                {
                    new DadosEnvioAutomatico { Tipo = DadosEnvioAutomatico.TipoTarefa.Pessoa, Excluido = true, ChaveAnterior = "0|102" },
                    new DadosEnvioAutomatico { Tipo = DadosEnvioAutomatico.TipoTarefa.Pessoa, Pessoa = Pessoa("103", "Caio") }
                }
            });

            Assert.Equal(new[] { "101 Ana", "103 Caio" }, Linhas("users", "id", "name"));
            Assert.Contains("103 103", Linhas("cards", "value", "user_id"));
        }

        [Fact]
        public void EnvioAutomatico_PessoaComAMesmaChaveEAlteradaSemSerApagada()
        {
            var equipamento = Iniciar();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("101", "Ana")));
            // Clears the messages from the first send so the check below sees only the automatic
            // send.
            m_mensagens.Clear();

            // The entry's previous key "0|101" matches the person already on the device, so the
            // name changes in place.
            equipamento.ProcessarListaEnvioAutomatico(new DadosEnvioAutomaticoGeral
            {
                dadosEquipamento = m_dados,
                listaHorarios = new List<DadosHorario>(),
                listaNiveis = new List<DadosNiveis>(),
                listaEnvios = new List<DadosEnvioAutomatico>
                {
                    new DadosEnvioAutomatico { Tipo = DadosEnvioAutomatico.TipoTarefa.Pessoa, ChaveAnterior = "0|101", Pessoa = Pessoa("101", "Ana Maria") }
                }
            });

            Assert.Equal(new[] { "101 Ana Maria" }, Linhas("users", "id", "name"));
            // There is still exactly one personal rule for 101, so the person was not deleted and
            // created again.
            Assert.Equal(new[] { "Regra acesso pessoa 101" }, Linhas("access_rules", "name").Where(n => n.StartsWith("Regra acesso pessoa")));
            Assert.DoesNotContain("1 pessoa(s) apagada(s).", m_mensagens);
        }

        [Fact]
        public void EnvioAutomatico_HorarioAlteradoFicaComTodosOsPeriodos()
        {
            var equipamento = Iniciar();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("101", "Ana")));
            var comercial = new DadosHorario
            {
                Id = 5,
                Descricao = "Comercial",
                Itens = new List<DadosHorarioItem>
                {
                    new DadosHorarioItem { Seg = true, HoraInicio = "08:00", HoraFim = "12:00" },
                    new DadosHorarioItem { Seg = true, HoraInicio = "13:00", HoraFim = "18:00" }
                }
            };

            // The schedule entry rewrites time zone 6 with the two periods of the changed
            // schedule.
            equipamento.ProcessarListaEnvioAutomatico(new DadosEnvioAutomaticoGeral
            {
                dadosEquipamento = m_dados,
                listaHorarios = new List<DadosHorario> { comercial },
                listaNiveis = new List<DadosNiveis>(),
                listaEnvios = new List<DadosEnvioAutomatico> { new DadosEnvioAutomatico { Tipo = DadosEnvioAutomatico.TipoTarefa.Horario, Horario = comercial } }
            });

            Assert.Equal(new[] { "6 Comercial" }, Linhas("time_zones", "id", "name"));
            // Both periods are kept: 08:00–12:00 is 28800–43200 seconds and 13:00–18:00 is
            // 46800–64800 seconds.
            Assert.Equal(new[] { "6 28800 43200 1", "6 46800 64800 1" }, Linhas("time_spans", "time_zone_id", "start", "end", "mon"));
        }

        [Fact]
        public void SenhaErrada_ORecusoDoAparelhoChegaComoErro()
        {
            var equipamento = Iniciar();
            // The session was opened with the old password, and the new one reaches the job only
            // through m_dados.
            m_configuracao.Senha = "errada";
            m_dados.Configuracao = m_configuracao.ConverterConfiguracao(m_configuracao);

            // The device refuses, and its message arrives as the exception text.
            var erro = Assert.Throws<ComunicacaoException>(() => equipamento.EnviarConfiguracoes(m_dados));

            Assert.Equal("Usuário ou Senha incorretos.", erro.Message);
        }

        [Fact]
        public void Cancelar_NoMeioDaExclusaoInterrompe()
        {
            var equipamento = Iniciar();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("101", "Ana"), Pessoa("102", "Bruno")));
            // Compares the unformatted template, so the handler fires on the deleting message
            // whatever the count. It then cancels through the general instance for the same
            // device.
            equipamento.Mensagem += (id, mensagem, args) => { if (mensagem.Mensagem == "Apagando {0} pessoa(s)...") m_gerenciamento.BuscarInstanciaEquipamento(m_dados).Cancelar(); };

            var erro = Assert.Throws<ComunicacaoException>(() => equipamento.ApagarPessoas(m_dados, new List<string> { "101", "102" }, TipoTarefa.ApagarPessoas));

            Assert.Equal("Comunicação cancelada pelo usuário.", erro.Message);
            // Both users remain, so the cancel took effect before any deletion.
            Assert.Equal(new[] { "101", "102" }, Linhas("users", "id"));
        }
    }
}
