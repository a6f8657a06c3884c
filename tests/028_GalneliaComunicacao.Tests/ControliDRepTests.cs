using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using Galnelia.Comunicacao.Classes.Equipamentos.ControliD;
using RepCid;
using Xunit;

namespace Galnelia.Comunicacao.Tests
{
    /// <summary>
    /// The Control iD REP iDX jobs as the service runs them: GerenciamentoComunicacao gives ControliDRepComunicacao,
    /// which drives the maker's REP SDK stand-in (stubs/RepCid); the clock's state lives in a folder of this test.
    /// </summary>
    public class ControliDRepTests : IDisposable
    {
        const string PIS_A = "12345678900", PIS_B = "23456789013";
        static int s_proximo;

        readonly string m_pasta = Path.Combine(Path.GetTempPath(), "repcid-" + Guid.NewGuid().ToString("N"));
        readonly GerenciamentoComunicacao m_gerenciamento = new GerenciamentoComunicacao();
        readonly ControliDRepConfiguracao m_configuracao;
        readonly DadosEquipamento m_dados;

        public ControliDRepTests()
        {
            Environment.SetEnvironmentVariable("REPCID_DIR", m_pasta);
            GerenciamentoComunicacao.PermitirIniciarComunicacaoEquipamento = true;
            m_dados = new DadosEquipamento { Id = 300 + ++s_proximo, Ip = "127.0.2." + s_proximo, Tipo = EquipamentoModelo.TipoEquipamento.ControlIdRepIdx };
            // iDX defaults, converted into the form m_dados carries; the other tests change the
            // object and convert it again.
            m_configuracao = new ControliDRepConfiguracao().ConverterConfiguracao("", m_dados.Tipo);
            m_dados.Configuracao = m_configuracao.ConverterConfiguracao(m_configuracao);
        }

        public void Dispose()
        {
            m_gerenciamento.PararGerenciamento();
            if (Directory.Exists(m_pasta)) Directory.Delete(m_pasta, true);
        }

        /// <summary>
        /// A new Relogio on each access, so every assertion reads the clock as the driver left it.
        /// </summary>
        Relogio Relogio => Relogio.Abrir(m_dados.Ip);

        IEquipamentoRep Equipamento() => m_gerenciamento.BuscarInstanciaEquipamentoRep(m_dados);

        static DadosPessoa Pessoa(string nome, string pis, string codigo) =>
            new DadosPessoa { Nome = nome, Pis = pis, NumeroIdentificador = codigo, Senha = 12, Biometrias = new List<DadosPessoaBiometria>() };

        DadosEnvioPessoas Envio(params DadosPessoa[] pessoas) =>
            new DadosEnvioPessoas { dadosEquipamento = m_dados, listaPessoas = pessoas.ToList(), tarefa = TipoTarefa.EnviarListaPessoas };

        [Fact]
        public void Gerenciamento_AvisaConexaoEBobina()
        {
            // The handlers may run on another thread; TryTake with a timeout waits for each event
            // in turn.
            var estados = new BlockingCollection<string>();
            m_gerenciamento.EstadoConexao += (id, conectado) => estados.Add("conectado " + conectado);
            m_gerenciamento.EstadoBobina += (id, bobina) => estados.Add(bobina);
            // The paper state is set before management starts, so the paper warning is the first
            // event reported.
            Relogio.DefinirPapel(m_dados.Ip, false);

            m_gerenciamento.IniciarGerenciamento(m_dados);

            // Waits up to 10 seconds for the paper event, then up to 5 more for the connection
            // event, which must come second.
            Assert.True(estados.TryTake(out var bobina, 10000));
            Assert.Equal("Sem papel.", bobina);
            Assert.True(estados.TryTake(out var conexao, 5000));
            Assert.Equal("conectado True", conexao);
        }

        [Fact]
        public void Conexao_ChaveOuPortaErradaChegaAoServico()
        {
            // A wrong communication key is refused with this message.
            m_configuracao.ChaveComunicacao = "1234";
            m_dados.Configuracao = m_configuracao.ConverterConfiguracao(m_configuracao);
            Assert.Equal("Chave de comunicação incorreta.", Assert.Throws<ComunicacaoException>(() => Equipamento().EnviarDataHora(m_dados)).Message);

            // With the key back at 0 but another port, the connection itself fails.
            m_configuracao.ChaveComunicacao = "0";
            m_configuracao.PortaTcp = 1819;
            m_dados.Configuracao = m_configuracao.ConverterConfiguracao(m_configuracao);
            Assert.Equal("Não foi possível conectar com o equipamento.", Assert.Throws<ComunicacaoException>(() => Equipamento().EnviarDataHora(m_dados)).Message);
        }

        [Fact]
        public void EnviarDataHora_AcertaORelogio()
        {
            var relogio = Relogio;
            // Puts the clock off by DiferencaSegundos and saves it, so the check below only passes
            // if the driver sets the time.
            relogio.DiferencaSegundos = 7200;
            relogio.Salvar();

            Equipamento().EnviarDataHora(m_dados);

            // After the send the clock reads within the five seconds before now.
            Assert.InRange(Relogio.Agora(), DateTime.Now.AddSeconds(-5), DateTime.Now);
            // Setting the time also appends a clock record, checked at its tenth character.
            Assert.Equal('4', Relogio.Registros.Last()[9]);
        }

        [Fact]
        public void Configuracoes_HorarioDeVeraoVaiESerialVolta()
        {
            var equipamento = Equipamento();
            m_configuracao.HabilitarHorarioVerao = true;
            m_configuracao.VeraoInicio = new DateTime(2031, 10, 5);
            m_configuracao.VeraoFim = new DateTime(2032, 2, 15);
            m_dados.Configuracao = m_configuracao.ConverterConfiguracao(m_configuracao);

            equipamento.EnviarConfiguracoes(m_dados);
            equipamento.ReceberConfiguracoes(m_dados);

            // The clock holds both DST dates exactly as sent.
            Assert.Equal(new[] { m_configuracao.VeraoInicio, m_configuracao.VeraoFim }, Relogio.HorarioVerao);
            Assert.Equal(Relogio.NumeroSerial, equipamento.BuscarNumeroSerial(m_dados));
        }

        [Fact]
        public void Empregador_EnviadoVoltaDoRelogio()
        {
            var equipamento = Equipamento();
            // The CPF goes out with punctuation and comes back as 52998224725, its digits only.
            equipamento.EnviarEmpregador(m_dados, new DadosEmpregador { TipoDeDocumento = DadosEmpregador.TipoDocumento.CPF, Documento = "529.982.247-25", Cei = "", RazaoSocial = "Joao da Silva", Local = "Sitio" });

            var empregador = equipamento.ReceberEmpregador(m_dados);

            Assert.Equal("Joao da Silva 52998224725 CPF Sitio", $"{empregador.RazaoSocial} {empregador.Documento} {empregador.TipoDeDocumento} {empregador.Local}");
        }

        [Fact]
        public void Pessoas_EnviadasSaoListadasEApagadasSaem()
        {
            var equipamento = Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101"), Pessoa("Bruno", PIS_B, "102")));

            // Sorted so the listing order does not matter; the password 12 comes from Pessoa.
            Assert.Equal(new[] { PIS_A + " 101 Ana 12", PIS_B + " 102 Bruno 12" },
                         equipamento.ListarPessoas(m_dados, TipoTarefa.ListarPessoas).Select(x => $"{x.Pis} {x.NumeroIdentificador} {x.Nome} {x.Senha}").OrderBy(x => x));

            equipamento.ApagarPessoas(m_dados, new List<string> { PIS_B }, TipoTarefa.ApagarPessoas);

            // Deleting by PIS leaves only Ana among the clock's users.
            Assert.Equal(new[] { "Ana" }, Relogio.Usuarios.Select(x => x.Nome));
        }

        [Fact]
        public void EnviarPessoas_IdentificadorMaiorQueOCodigoDeBarrasNaoChegaAoRelogio()
        {
            // The 11-digit identifier is refused per person as a PessoasException naming Carla,
            // and no user is written.
            var erro = Assert.Throws<PessoasException>(() => Equipamento().EnviarPessoasHorarios(Envio(Pessoa("Carla", PIS_A, "12345678901"))));

            Assert.Contains("Carla", erro.Message);
            Assert.Empty(Relogio.Usuarios);
        }

        [Fact]
        public void EnviarPessoas_NumeroProvisorioVaiComoRfidOuBarrasConformeAConfiguracao()
        {
            var ana = Pessoa("Ana", PIS_A, "101");
            var bruno = Pessoa("Bruno", PIS_B, "102");
            // The text 12,345 becomes one RFID value: 12 in the upper 16 bits plus 345, so 12 ×
            // 65536 + 345 = 786777.
            ana.NumeroProvisorio = "12,345";
            bruno.NumeroProvisorio = "555";
            // ComoRfid with Simples sends Ana's provisional number as her RFID and keeps 101 as
            // her code.
            m_configuracao.NumeroProvisorio = ControliDRepConfiguracao.TipoNumeroProvisorio.ComoRfid;
            m_configuracao.EnvioRfid = ControliDRepConfiguracao.TipoEnvioRfid.Simples;
            m_dados.Configuracao = m_configuracao.ConverterConfiguracao(m_configuracao);
            Equipamento().EnviarPessoasHorarios(Envio(ana));
            // ComoBarras sends Bruno's provisional number 555 as his code and leaves his RFID at
            // 0.
            m_configuracao.NumeroProvisorio = ControliDRepConfiguracao.TipoNumeroProvisorio.ComoBarras;
            m_dados.Configuracao = m_configuracao.ConverterConfiguracao(m_configuracao);
            Equipamento().EnviarPessoasHorarios(Envio(bruno));

            Assert.Equal(new[] { $"Ana 101 {(12 << 16) + 345}", "Bruno 555 0" }, Relogio.Usuarios.Select(x => $"{x.Nome} {x.Codigo} {x.Rfid}"));
        }

        [Fact]
        public void Digitais_EnviadasVoltamEApagadasSomem()
        {
            var ana = Pessoa("Ana", PIS_A, "101");
            ana.Id = 9;
            ana.Biometrias.Add(new DadosPessoaBiometria { Tipo = TipoBiometria.ControlId, Template = Encoding.ASCII.GetBytes("T1") });
            Equipamento().EnviarPessoasHorarios(Envio(ana));
            var biometrico = m_gerenciamento.BuscarInstanciaEquipamentoBiometrico(m_dados);
            var pessoas = new List<DadosPessoa> { ana };

            biometrico.EnviarDigitais(m_dados, pessoas, TipoTarefa.EnviarListaPessoas);
            // TemplateCodigo is the PIS plus the template index; PessoaId 9 comes from ana.Id
            // through the pessoas list.
            Assert.Equal(new[] { $"9 {PIS_A}-0 T1" }, biometrico.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais).Select(x => $"{x.PessoaId} {x.TemplateCodigo} {Encoding.ASCII.GetString(x.Template)}"));

            // Deleting by PIS leaves no fingerprints to read back.
            biometrico.ApagarDigitais(m_dados, new List<string> { PIS_A }, TipoTarefa.ApagarPessoas);
            Assert.Empty(biometrico.ReceberDigitais(m_dados, ref pessoas, TipoTarefa.ReceberDigitais));
        }

        [Fact]
        public void ReceberRegistros_ContinuaDoUltimoNsrEGuardaONsrNaConfiguracao()
        {
            var equipamento = Equipamento();
            equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101")));
            // Each Marcar adds a punch for code 101 on the clock at this IP.
            Relogio.Marcar(m_dados.Ip, 101);
            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);
            equipamento.LimparListaRegistrosOffline();
            Relogio.Marcar(m_dados.Ip, 101);

            // Continues after the NSR stored by the first call, so only the second punch comes
            // back, as NSR 3, and 3 is the value kept in the configuration.
            equipamento.ReceberRegistros(m_dados, TipoTarefa.ReceberRegistros);

            var registro = Assert.Single(equipamento.BuscarListaRegistros());
            Assert.Equal($"{PIS_A} 3", $"{registro.PIS} {registro.Nsr}");
            Assert.Equal(3, equipamento.BuscarUltimoRegistroRecebido(m_dados));
        }

        [Fact]
        public void Cancelar_InterrompeOEnvioDePessoas()
        {
            var equipamento = Equipamento();
            // The first progress message cancels the job from inside the running send.
            equipamento.Mensagem += (id, mensagem, args) => equipamento.Cancelar();

            var erro = Assert.Throws<ComunicacaoException>(() => equipamento.EnviarPessoasHorarios(Envio(Pessoa("Ana", PIS_A, "101"))));

            Assert.Equal("Comunicação cancelada pelo usuário.", erro.Message);
            // The cancel lands before any user is written to the clock.
            Assert.Empty(Relogio.Usuarios);
        }
    }
}
