/*
 * Runs the push-device jobs through GerenciamentoComunicacao. Management opens a listening server,
 * a device object is switched on with the fixed serial and connects to it, and once the connect
 * event arrives the job runs on the instance, normally with communication paused. Device state
 * such as options and tables lives under the folder named by ZKPUSH_DIR, and each Aparelho
 * property access builds a fresh view of it from the serial. Connect and disconnect events pass
 * through a blocking collection to the test thread, and messages are collected as formatted
 * strings. Dispose switches the device off, then stops management, then removes the folder.
 */
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using Galnelia.Comunicacao.Classes.Equipamentos.ZK;
using Xunit;
using Aparelho = ZKPush.Dispositivo;

namespace Galnelia.Comunicacao.Tests
{
    /// <summary>
    /// The ZK push jobs as the service runs them: GerenciamentoComunicacao starts the push server (port 8083) with the first ZK device,
    /// the device stand-in (stubs/ZKPush) dials it on 127.0.0.1 and polls for commands; jobs run on the paused instance.
    /// </summary>
    public class ZKPushTests : IDisposable
    {
        /// <summary>
        /// The same serial goes into the configuration and into the device that connects, and the
        /// tests rely on the two matching.
        /// </summary>
        const string SERIAL = "CGXH201960001";

        readonly string m_pasta = Path.Combine(Path.GetTempPath(), "zkpush-" + Guid.NewGuid().ToString("N"));
        readonly GerenciamentoComunicacao m_gerenciamento = new GerenciamentoComunicacao();
        readonly BlockingCollection<bool> m_estados = new BlockingCollection<bool>();
        readonly List<string> m_mensagens = new List<string>();
        readonly DadosEquipamento m_dados;
        /// <summary>
        /// Null until a test switches a device on; Dispose uses ?. for that reason.
        /// </summary>
        Aparelho m_aparelho;

        public ZKPushTests()
        {
            Environment.SetEnvironmentVariable("ZKPUSH_DIR", m_pasta);
            GerenciamentoComunicacao.PermitirIniciarComunicacaoEquipamento = true;
            m_dados = new DadosEquipamento { Id = 60, Ip = "127.0.0.1", Tipo = EquipamentoModelo.TipoEquipamento.ZKSpeedFace };
            m_dados.Configuracao = ZKPushConfiguracao.ConverterConfiguracao(new ZKPushConfiguracao { NumeroSerial = SERIAL });
        }

        public void Dispose()
        {
            m_aparelho?.Desligar();
            m_gerenciamento.PararGerenciamento();
            if (Directory.Exists(m_pasta)) Directory.Delete(m_pasta, true);
        }

        /// <summary>
        /// A new object is built on each access from the serial alone and is used to read or edit
        /// the device's stored data; it is separate from m_aparelho, the one that is switched on.
        /// </summary>
        Aparelho Aparelho => new Aparelho(SERIAL);

        /// <summary>
        /// Parses m_dados.Configuracao on each access, so it reflects whatever the last receive
        /// wrote there.
        /// </summary>
        ZKPushConfiguracao Configuracao => ZKPushConfiguracao.ConverterConfiguracao(m_dados.Configuracao);

        /// <summary>
        /// Writes one option line per argument into the device's folder; tests call it before
        /// Iniciar so the device connects with those options.
        /// </summary>
        void Opcoes(params string[] opcoes) => File.WriteAllLines(Path.Combine(Aparelho.Pasta, "opcoes.txt"), opcoes);

        /// <summary>As the service does: the device is managed (the push server listens), the device dials in, the job runs paused.</summary>
        IEquipamentoBiometrico Iniciar(bool pausar = true)
        {
            // The handler is attached before management starts so that the connect event cannot be
            // missed.
            m_gerenciamento.EstadoConexao += (id, conectado) => m_estados.Add(conectado);
            m_gerenciamento.IniciarGerenciamento(m_dados);
            m_aparelho = Aparelho.Ligar(SERIAL);
            // Waits up to 10 seconds for the first event and requires it to be a connect.
            Assert.True(m_estados.TryTake(out bool conectado, 10000) && conectado);
            // Jobs run on the paused instance; the connection test passes false so the connection
            // stays under normal management.
            if (pausar) m_gerenciamento.PausarComunicacao(m_dados.Id);
            var equipamento = m_gerenciamento.BuscarInstanciaEquipamentoBiometrico(m_dados);
            equipamento.Mensagem += (id, mensagem, args) => m_mensagens.Add(args?.Length > 0 ? string.Format(mensagem.Mensagem, args) : mensagem.Mensagem);
            return equipamento;
        }

        /// <summary>
        /// Every person gets Senha 4321 and an empty biometric list, and is marked master only when
        /// asked.
        /// </summary>
        static DadosPessoa Pessoa(string numero, string nome, bool master = false) =>
            new DadosPessoa { NumeroIdentificador = numero, Nome = nome, Master = master, Senha = 4321, Estado = DadosPessoa.EstadoPessoa.Livre, Biometrias = new List<DadosPessoaBiometria>() };

        DadosEnvioPessoas Envio(params DadosPessoa[] pessoas) =>
            new DadosEnvioPessoas { dadosEquipamento = m_dados, listaPessoas = pessoas.ToList(), listaHorarios = new List<DadosHorario>(), listaNiveis = new List<DadosNiveis>(), tarefa = TipoTarefa.EnviarListaPessoas };

        /// <summary>
        /// Gives each user as pin and name, in the order of the device's user table.
        /// </summary>
        IEnumerable<string> Usuarios => Aparelho.Tabela("user").Select(u => u["pin"] + " " + u["name"]);

        [Fact]
        public void Gerenciamento_ConectaQuandoOAparelhoChamaEDesconectaQuandoEleCala()
        {
            Iniciar(pausar: false);
            Assert.True(m_gerenciamento.ConsultarStatus(m_dados.Id));

            // Switching the device off must produce a disconnect event within 10 seconds and a
            // false status.
            m_aparelho.Desligar();

            Assert.True(m_estados.TryTake(out bool conectado, 10000));
            Assert.False(conectado);
            Assert.False(m_gerenciamento.ConsultarStatus(m_dados.Id));
        }

        [Fact]
        public void Gerenciamento_UmPedidoSemNumeroSerialNaoParaOServidor()
        {
            m_gerenciamento.EstadoConexao += (id, conectado) => m_estados.Add(conectado);
            m_gerenciamento.IniciarGerenciamento(m_dados);
            // Polls up to 50 times until the server accepts connections, retrying only on a
            // connect failure with a 100 ms pause; any other web error, such as an error status
            // returned for this request without a serial, means the server is up.
            for (int tentativa = 0; tentativa < 50; tentativa++)
            {
                var pedido = System.Net.WebRequest.Create("http://127.0.0.1:8083/iclock/ping");
                pedido.Timeout = 2000;
                try { pedido.GetResponse().Close(); break; }
                catch (System.Net.WebException e) when (e.Status == System.Net.WebExceptionStatus.ConnectFailure) { System.Threading.Thread.Sleep(100); }
                catch (System.Net.WebException) { break; }
            }

            // The device connects after that request, which shows the server kept running.
            m_aparelho = Aparelho.Ligar(SERIAL);

            Assert.True(m_estados.TryTake(out bool conectado, 10000) && conectado);
        }

        [Fact]
        public void EnviarDataHora_AcertaORelogio()
        {
            // The device gets an Ajuste option before it connects; after the job, its clock must
            // be within 5 seconds of UTC.
            Opcoes("Ajuste=7200");

            Iniciar().EnviarDataHora(m_dados);

            Assert.InRange((Aparelho.Agora - DateTime.UtcNow).TotalSeconds, -5, 5);
        }

        [Fact]
        public void Configuracoes_FusoEnviadoEDadosDoAparelhoRecebidos()
        {
            Opcoes("DeviceName=SpeedFace-V5L", "FirmVer=ZAM180-NF", "IPAddress=127.0.0.1", "NetMask=255.255.255.0", "GATEIPAddress=127.0.0.1");
            var equipamento = Iniciar();

            // Sending the configuration turns on the MachineTZFunOn option, and receiving fills
            // the configuration from the options seeded above.
            equipamento.EnviarConfiguracoes(m_dados);
            equipamento.ReceberConfiguracoes(m_dados);

            Assert.Equal("1", Aparelho.Opcoes()["MachineTZFunOn"]);
            Assert.Equal(SERIAL + " SpeedFace-V5L ZAM180-NF 127.0.0.1 255.255.255.0 127.0.0.1",
                         $"{Configuracao.NumeroSerial} {Configuracao.NomeEquipamento} {Configuracao.VersaoFirmware} {Configuracao.EnderecoIP} {Configuracao.MascaraRede} {Configuracao.Gateway}");
        }

        [Fact]
        public void EnviarPessoasHorarios_GravaPessoasEAutorizacaoETiraAsExcluidas()
        {
            var equipamento = Iniciar();
            // The first send puts two people on the device; the second updates a name, adds a
            // master and marks one person as excluded.
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("101", "Ana"), Pessoa("103", "Caio")));
            var caio = Pessoa("103", "Caio");
            caio.Excluido = true;

            equipamento.EnviarPessoasHorarios(Envio(Pessoa("101", "Ana Maria"), Pessoa("102", "Bruno", true), caio));

            // The excluded person is gone from the user table and the renamed person keeps the
            // same pin.
            Assert.Equal(new[] { "101 Ana Maria", "102 Bruno" }, Usuarios);
            // Each remaining user gets an authorization row with time zone 1 and door value 15.
            Assert.Equal(new[] { "101 1 15", "102 1 15" }, Aparelho.Tabela("userauthorize").Select(a => $"{a["pin"]} {a["authorizetimezoneid"]} {a["authorizedoorid"]}"));
            // Checks a progress message in the "{0} de {1}" form.
            Assert.Contains("2 de 2", m_mensagens);
        }

        [Fact]
        public void ListarPessoas_TrazAsPessoasDoAparelho()
        {
            var equipamento = Iniciar();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("101", "Ana"), Pessoa("102", "Bruno", true)));

            var pessoas = equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas);

            // Senha and the master flag both come back unchanged from the device.
            Assert.Equal(new[] { "101 Ana 4321 False", "102 Bruno 4321 True" }, pessoas.Select(p => $"{p.NumeroIdentificador} {p.Nome} {p.Senha} {p.Master}"));
        }

        [Fact]
        public void ApagarPessoas_TiraAPessoaESeusDados()
        {
            var equipamento = Iniciar();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("101", "Ana"), Pessoa("102", "Bruno")));

            equipamento.ApagarPessoas(m_dados, new List<string> { "101" }, TipoTarefa.ApagarPessoas);

            // The deletion removes the person from both the user table and the authorization
            // table.
            Assert.Equal(new[] { "102 Bruno" }, Usuarios);
            Assert.Equal(new[] { "102" }, Aparelho.Tabela("userauthorize").Select(a => a["pin"]));
        }

        [Fact]
        public void ReceberRegistros_TrazOsDepoisDoUltimoIndiceEGuardaOIndice()
        {
            // Cast to IEquipamentoAcesso for the access-record jobs.
            var equipamento = (IEquipamentoAcesso)Iniciar();
            Aparelho.Marcar("101");
            // The second mark passes two extra values and must come back as a denied exit; the
            // first uses the defaults and comes back as a granted entry.
            Aparelho.Marcar("102", 27, 1);

            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            Assert.Equal(new[] { "1 101 Entrada Liberado", "2 102 Saida Negado" }, equipamento.BuscarListaRegistros().Select(r => $"{r.Nsr} {r.Matricula} {r.Sentido} {r.Tipo}"));
            // The last received index, 2, is kept so that the next receive continues from it.
            Assert.Equal(2, equipamento.BuscarUltimoRegistroRecebido(m_dados));

            equipamento.LimparListaRegistrosOffline();
            Aparelho.Marcar("101");
            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            // Only the new mark comes back, with NSR 3.
            Assert.Equal(3, Assert.Single(equipamento.BuscarListaRegistros()).Nsr);
        }

        [Fact]
        public void Digitais_EnviadasVoltamNoRecebimentoEApagadasSomem()
        {
            var equipamento = Iniciar();
            var ana = Pessoa("101", "Ana");
            ana.Id = 7;
            equipamento.EnviarPessoasHorarios(Envio(ana));
            // The bytes 0 to 99 are base64-encoded and then taken as ASCII bytes, so the template
            // sent is text.
            var template = Encoding.ASCII.GetBytes(Convert.ToBase64String(Enumerable.Range(0, 100).Select(i => (byte)i).ToArray()));
            ana.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.ZK, Dedo = TipoDedo.IndicadorDireito, Template = template });
            var pessoas = new List<DadosPessoa> { ana };

            equipamento.EnviarDigitais(m_dados, pessoas, TipoTarefa.EnviarListaPessoas);
            // A second person on the same identifier: the templates still come back once, to the first.
            var outra = Pessoa("101", "Outra");
            outra.Id = 8;
            pessoas.Add(outra);
            // Assert.Single shows that the second person on the same identifier does not get a
            // second copy of the template.
            var recebida = Assert.Single(equipamento.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais));
            equipamento.ApagarDigitais(m_dados, new List<string> { "101" }, TipoTarefa.ApagarPessoas);

            // TemplateCodigo is the identifier and the finger number joined by '-', here 6 for
            // IndicadorDireito, and the template goes to Id 7, the first person.
            Assert.Equal("7 101-6 IndicadorDireito", $"{recebida.PessoaId} {recebida.TemplateCodigo} {recebida.Dedo}");
            Assert.Equal(template, recebida.Template);
            // Deleting by identifier leaves the device's template table empty.
            Assert.Empty(Aparelho.Tabela("templatev10"));
        }

        [Fact]
        public void ConfiguracoesAdicionais_StatusDoAparelho()
        {
            // Each option seeded here maps to one status entry, and the expected list fixes their
            // order with the serial first.
            Opcoes("LockCount=1", "ReaderCount=2", "AuxInCount=1", "AuxOutCount=1");

            var status = Iniciar().EnviarReceberConfiguracoesAdicionais(m_dados, new DadosConfiguracoesAdicionais { Operacao = DadosConfiguracoesAdicionais.OperacaoAdicional.ReceberStatusEquipamento });

            Assert.Equal(new[] { "Número Serial=" + SERIAL, "Número de Portas=1", "Número de Leitoras=2", "Número de Entradas Digitais=1", "Número de Saídas Digitais=1" },
                         status.Select(s => s.Key + "=" + s.Value));
        }

        [Fact]
        public void EnvioAutomatico_IncluiAPessoaNovaETiraAExcluida()
        {
            var equipamento = Iniciar();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("101", "Ana"), Pessoa("102", "Bruno")));

            equipamento.ProcessarListaEnvioAutomatico(new DadosEnvioAutomaticoGeral
            {
                dadosEquipamento = m_dados,
                listaHorarios = new List<DadosHorario>(),
                listaNiveis = new List<DadosNiveis>(),
                listaEnvios = new List<DadosEnvioAutomatico>
                {
                    new DadosEnvioAutomatico { Tipo = DadosEnvioAutomatico.TipoTarefa.Pessoa, Excluido = true, ChaveAnterior = "0|102" },
                    new DadosEnvioAutomatico { Tipo = DadosEnvioAutomatico.TipoTarefa.Pessoa, ChaveAnterior = "", Pessoa = Pessoa("103", "Caio") }
                }
            });

            // The person added by the automatic send joins those left from the earlier send.
            Assert.Equal(new[] { "101 Ana", "103 Caio" }, Usuarios);
        }

        [Fact]
        public void DigitalSemPessoa_ORecusoDoAparelhoChegaComoErro()
        {
            var equipamento = Iniciar();
            // This person was never sent, so the device refuses the template and the refusal
            // reaches the caller with its text.
            var zeca = Pessoa("999", "Zeca");
            zeca.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.ZK, Dedo = TipoDedo.PolegarDireito, Template = Encoding.ASCII.GetBytes("QUJD") });

            var erro = Assert.Throws<ComunicacaoException>(() => equipamento.EnviarDigitais(m_dados, new List<DadosPessoa> { zeca }, TipoTarefa.EnviarListaPessoas));

            Assert.Equal("Digital sem PIN", erro.Message);
        }

        [Fact]
        public void Cancelar_EntreOsPacotesDeExclusaoInterrompe()
        {
            var equipamento = Iniciar();
            // Cancels through the general instance for the same device when the progress message
            // reports 25.
            equipamento.Mensagem += (id, mensagem, args) => { if (mensagem.Mensagem == "{0} de {1}" && (int)args[0] == 25) m_gerenciamento.BuscarInstanciaEquipamento(m_dados).Cancelar(); };

            // Twenty-six identifiers are deleted, so the progress runs past 25 and cancelling must
            // stop the job before it reports 26.
            var erro = Assert.Throws<ComunicacaoException>(() => equipamento.ApagarPessoas(m_dados, Enumerable.Range(1, 26).Select(i => i.ToString()).ToList(), TipoTarefa.ApagarPessoas));

            Assert.Equal("Comunicação cancelada pelo usuário.", erro.Message);
            // The final progress step never shows, so the job stopped before its last step.
            Assert.DoesNotContain("26 de 26", m_mensagens);
        }
    }
}
