/*
 * Tests rules that need no device: a long message over the named pipe, the model-to-class mapping
 * of GerenciamentoComunicacao, the flag that lets a process start communication, and the
 * EquipamentoModelo catalog. They also check each model's configuration string, both its round
 * trip with field checks and its dates under a culture with another date separator. Loop tests put
 * the case name on both sides of Assert.Equal, so a failure shows which case broke.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Threading;
using System.Threading.Tasks;
using Galnelia.Comunicacao.Pipes;
using Xunit;
using T = Galnelia.Comunicacao.EquipamentoModelo.TipoEquipamento;

namespace Galnelia.Comunicacao.Tests
{
    public class RegrasTests
    {
        [Fact]
        public void Pipe_MensagemMaiorQueUmaLeituraChegaInteira()
        {
            // A unique pipe name per run keeps this test from meeting any other pipe.
            var nome = "teste-" + Guid.NewGuid().ToString("N");
            // 300000 characters plus "fim" make 300003, so with PackageSize 1000 on both ends the
            // message needs many reads. The tail shows that nothing was cut.
            var texto = new string('x', 300000) + "fim";
            using (var cancelamento = new CancellationTokenSource())
            {
                var servidor = new PipeServer(nome, cancelamento.Token) { PackageSize = 1000 };
                // The client runs on another task: it connects, sends, waits for the reply and
                // closes, then returns the reply's Texto.
                var cliente = Task.Run(() =>
                {
                    var pipe = new PipeClient(nome) { PackageSize = 1000 };
                    pipe.Connect();
                    pipe.SendMessage(new { Type = "TESTE", Texto = texto });
                    var resposta = pipe.ReadMessage();
                    pipe.Close();
                    return resposta.Value<string>("Texto");
                });
                servidor.Start();

                var recebida = servidor.ReadMessage();
                // Replies with the received length as text, "300003", which the client returns.
                servidor.SendMessage(new { Texto = recebida.Value<string>("Texto").Length.ToString() });

                Assert.Equal(texto, recebida.Value<string>("Texto"));
                Assert.Equal("300003", cliente.Result);
                // After the client has closed the pipe, another read yields null.
                Assert.Null(servidor.ReadMessage());
            }
        }

        [Fact]
        public void Fabrica_CriaAClasseDeCadaModelo()
        {
            // Keys are the expected class names, and every model in a row must produce that class.
            var esperado = new Dictionary<string, T[]>
            {
                ["GarvedexPrimmeAcessoComunicacao"] = new[] { T.GarvedexPrimmeAcesso },
                ["GarvedexRepComunicacao"] = new[] { T.GarvedexPrisma, T.GarvedexPrimmePonto, T.GarvedexPrismaSF, T.GarvedexHexa, T.GarvedexPrimmePontoSF, T.GarvedexHexaAdvanced, T.GarvedexPrismaSFAdvanced, T.GarvedexPontoE, T.GarvedexPrismaSFAdvanced671, T.GarvedexHexaAdvanced671, T.GarvedexPrimmePontoSF671 },
                ["ControliDRepComunicacao"] = new[] { T.ControlIdRepIdx },
                ["ControliDRepComunicacaoNativa"] = new[] { T.ControlIdIdClass, T.ControlIdIdClass671 },
                ["ControliDAcessoComunicacao"] = new[] { T.ControlIdiDAccess, T.ControlIdIdFlex, T.ControlIdIdFace },
                ["InnerAcessoComunicacao"] = new[] { T.TopdataInnerAcesso },
                ["InnerRepPipe"] = new[] { T.TopdataInnerRep },
                ["InnerRepPlusNativoComunicacao"] = new[] { T.TopdataInnerRepPlus, T.TopdataInnerPonto4 },
                ["BrarerixRepComunicacao"] = new[] { T.BrarerixBrinorix373II, T.BrarerixBrinorixRep3, T.BrarerixBrinorixRep2 },
                ["RWiComunicacao"] = new[] { T.RWiPointLine, T.RWBlue671 },
                ["TrixComunicacao"] = new[] { T.TrixXrep520 },
                ["ZPMComunicacao"] = new[] { T.ZPMR100, T.ZPMR110 },
                ["RepGenericoComunicacao"] = new[] { T.RepGenerico },
                ["WatchCommPipe"] = new[] { T.MadisMDRep, T.MadisMDRepEvo, T.MadisMD0705Rep, T.DimepPrintPointII, T.DimepPrintPointIII, T.DimepMiniPrint, T.SmartPrint, T.SmartPoint, T.MadisMdRepEvoII, T.MadisMd0706 },
                ["ZKPushComunicacao"] = new[] { T.ZKSpeedFace },
            };
            var gerenciamento = new GerenciamentoComunicacao();

            foreach (var item in esperado)
                foreach (var tipo in item.Value)
                    Assert.Equal(item.Key + " " + tipo, gerenciamento.CriarInstanciaComunicacaoEquipamento(tipo).GetType().Name + " " + tipo);
            // Models the factory has no class for must be refused with ArgumentException.
            foreach (var tipo in new[] { T.Checkin, T.Evo50 })
                Assert.Throws<ArgumentException>(() => gerenciamento.CriarInstanciaComunicacaoEquipamento(tipo));
        }

        [Fact]
        public void Gerenciamento_SoIniciaNoProcessoQueOPermite()
        {
            // The flag is static, so it is turned off only inside try and turned back on in
            // finally, because the RWi tests need it on.
            GerenciamentoComunicacao.PermitirIniciarComunicacaoEquipamento = false;
            try
            {
                var erro = Assert.Throws<InvalidOperationException>(() => new GerenciamentoComunicacao().IniciarGerenciamento(new DadosEquipamento { Id = 99, Tipo = T.RepGenerico }));
                Assert.Equal("Não é permitido iniciar comunicação com o equipamento neste processo.", erro.Message);
            }
            finally
            {
                GerenciamentoComunicacao.PermitirIniciarComunicacaoEquipamento = true;
            }
        }

        [Fact]
        public void Catalogo_Responde()
        {
            var modelo = new EquipamentoModelo();

            // Exact counts of both catalog lists, so adding a model to the catalog changes them.
            Assert.Equal(44, modelo.ListarEquipamentos().Count);
            Assert.Equal(32, modelo.ListarEquipamentosGateway().Count);
            Assert.True(modelo.EhEquipamentoREP(T.TopdataInnerRep));
            Assert.False(modelo.EhEquipamentoREP(T.TopdataInnerAcesso));
            Assert.True(modelo.EhEquipamentoUsaCPF(T.RWBlue671));
            Assert.True(modelo.PermiteComunicacaoPush(T.ControlIdIdFace));
            // List equality is ordered, so the supported biometrics must come back in this order.
            Assert.Equal(new List<TipoBiometria> { TipoBiometria.ZPMFingerprint, TipoBiometria.ZPMSuprema, TipoBiometria.ZPMNitgen, TipoBiometria.ZPMCAMA, TipoBiometria.ZPMSagem },
                         modelo.BuscarTipoBiometriasSuportadas(T.ZPMR100));
            // A value outside the catalog gives null rather than an exception.
            Assert.Null(modelo.BuscarDadosEquipamento((T)200));
        }

        /// <summary>Each configuration string: the defaults written and read back give the same string, and ConsistirDados names the fields a new device still lacks.</summary>
        [Fact]
        public void Configuracoes_VoltamIguaisEApontamOsCamposQueFaltam()
        {
            // Each case holds a name, a function that parses a string and writes it back, and a
            // function that parses a string and returns ConsistirDados' Erro items. It also holds
            // the expected property names joined by spaces, empty when none are expected.
            // Converters that take a model get a fixed one, and Evo50 and InnerRepPlusNativo are
            // used through static methods.
            var casos = new List<(string, Func<string, string>, Func<string, IEnumerable<Erro>>, string)>
            {
                ("BrarerixRep", s => { var c = new BrarerixRepConfiguracao(); return c.ConverterConfiguracao(c.ConverterConfiguracao(s, T.BrarerixBrinorixRep3)); }, s => { var c = new BrarerixRepConfiguracao(); return c.ConsistirDados(c.ConverterConfiguracao(s, T.BrarerixBrinorixRep3)); }, "numeroSerial cPF"),
                ("ControliDAcesso", s => { var c = new ControliDAcessoConfiguracao(); return c.ConverterConfiguracao(c.ConverterConfiguracao(s)); }, s => { var c = new ControliDAcessoConfiguracao(); return c.ConsistirDados(c.ConverterConfiguracao(s), (int)EquipamentoModelo.TipoComunicacao.PushControliD); }, "numeroSerial"),
                ("ControliDRep", s => { var c = new ControliDRepConfiguracao(); return c.ConverterConfiguracao(c.ConverterConfiguracao(s, T.ControlIdIdClass)); }, s => { var c = new ControliDRepConfiguracao(); return c.ConsistirDados(c.ConverterConfiguracao(s, T.ControlIdIdClass)); }, "cpf"),
                ("Evo50", s => Evo50Configuracao.ConverterConfiguracao(Evo50Configuracao.ConverterConfiguracao(s)), s => Evo50Configuracao.ConsistirDados(Evo50Configuracao.ConverterConfiguracao(s)), "numeroSerial"),
                ("GarvedexPrimmeAcesso", s => { var c = new GarvedexPrimmeAcessoConfiguracao(); return c.ConverterConfiguracao(c.ConverterConfiguracao(s)); }, s => { var c = new GarvedexPrimmeAcessoConfiguracao(); return c.ConsistirDados(c.ConverterConfiguracao(s)); }, ""),
                ("GarvedexRep", s => { var c = new GarvedexRepConfiguracao(); return c.ConverterConfiguracao(c.ConverterConfiguracao(s, T.GarvedexPrisma)); }, s => { var c = new GarvedexRepConfiguracao(); return c.ConsistirDados(c.ConverterConfiguracao(s, T.GarvedexPrisma)); }, ""),
                ("InnerAcesso", s => { var c = new InnerAcessoConfiguracao(); return c.ConverterConfiguracao(c.ConverterConfiguracao(s)); }, s => { var c = new InnerAcessoConfiguracao(); return c.ConsistirDados(c.ConverterConfiguracao(s)); }, ""),
                ("InnerRep", s => { var c = new InnerRepConfiguracao(); return c.ConverterConfiguracao(c.ConverterConfiguracao(s, T.TopdataInnerRep)); }, s => { var c = new InnerRepConfiguracao(); var d = c.ConverterConfiguracao(s, T.TopdataInnerRep); d.SenhaPadrao = false; d.Senha = "123"; return c.ConsistirDados(d); }, "senha"),
                ("InnerRepPlusNativo", s => InnerRepPlusNativoConfiguracao.ConverterConfiguracao(InnerRepPlusNativoConfiguracao.ConverterConfiguracao(s)), s => InnerRepPlusNativoConfiguracao.ConsistirDados(InnerRepPlusNativoConfiguracao.ConverterConfiguracao(s)), "cpfResponsavel"),
                ("RWi", s => { var c = new RWiConfiguracao(); return c.ConverterConfiguracao(c.ConverterConfiguracao(s)); }, s => { var c = new RWiConfiguracao(); return c.ConsistirDados(c.ConverterConfiguracao(s)); }, "numeroSerial chaveComunicacao cpf"),
                ("RepGenerico", s => { var c = new RepGenericoConfiguracao(); return c.ConverterConfiguracao(c.ConverterConfiguracao(s)); }, s => { var c = new RepGenericoConfiguracao(); return c.ConsistirDados(c.ConverterConfiguracao(s)); }, "numeroSerial"),
                ("Trix", s => { var c = new TrixConfiguracao(); return c.ConverterConfiguracao(c.ConverterConfiguracao(s)); }, s => { var c = new TrixConfiguracao(); return c.ConsistirDados(c.ConverterConfiguracao(s)); }, "numeroSerial"),
                ("WatchComm", s => { var c = new WatchCommConfiguracao(); return c.ConverterConfiguracao(c.ConverterConfiguracao(s, T.DimepPrintPointIII)); }, s => { var c = new WatchCommConfiguracao(); return c.ConsistirDados(c.ConverterConfiguracao(s, T.DimepPrintPointIII)); }, "rsaChave rsaExpoente usuario senha versaoFirmware"),
                ("ZPM", s => { var c = new ZPMConfiguracao(); return c.ConverterConfiguracao(c.ConverterConfiguracao(s)); }, s => { var c = new ZPMConfiguracao(); return c.ConsistirDados(c.ConverterConfiguracao(s)); }, ""),
            };

            foreach (var (nome, converter, consistir, erros) in casos)
            {
                // padrao is the string written from what an empty string parses to. Converting it
                // again must give it back unchanged, so one round trip is stable.
                var padrao = converter("");
                Assert.Equal(nome + " " + padrao, nome + " " + converter(padrao));
                // Property names are compared in order, joined by spaces.
                Assert.Equal(nome + " " + erros, nome + " " + string.Join(" ", consistir(padrao).Select(x => x.Propriedade)));
            }
        }

        /// <summary>Each configuration string with daylight saving on, written on a machine whose date separator is not '/' (de-DE: 18.10.2026), reads back with its dates.</summary>
        [Fact]
        public void Configuracoes_GravadasNumaCulturaComOutroSeparadorDeDataVoltam()
        {
            DateTime inicio = new DateTime(2026, 10, 18), fim = new DateTime(2027, 2, 21);
            // Each case turns daylight saving on where it has a flag and sets the start date;
            // InnerRepPlusNativo also sets the end date. It then writes the string, parses it back
            // and returns the start date read.
            var casos = new List<(string, Func<DateTime?>)>
            {
                ("BrarerixRep", () => { var c = new BrarerixRepConfiguracao(); var d = c.ConverterConfiguracao("", T.BrarerixBrinorixRep3); d.HabilitarHorarioVerao = true; d.VeraoPeriodoInicial = inicio; return c.ConverterConfiguracao(c.ConverterConfiguracao(d), T.BrarerixBrinorixRep3).VeraoPeriodoInicial; }),
                ("ControliDRep", () => { var c = new ControliDRepConfiguracao(); var d = c.ConverterConfiguracao("", T.ControlIdIdClass); d.HabilitarHorarioVerao = true; d.VeraoInicio = inicio; return c.ConverterConfiguracao(c.ConverterConfiguracao(d), T.ControlIdIdClass).VeraoInicio; }),
                ("GarvedexPrimmeAcesso", () => { var c = new GarvedexPrimmeAcessoConfiguracao(); var d = c.ConverterConfiguracao(""); d.HabilitarHorarioVerao = true; d.VeraoInicio = inicio; return c.ConverterConfiguracao(c.ConverterConfiguracao(d)).VeraoInicio; }),
                ("GarvedexRep", () => { var c = new GarvedexRepConfiguracao(); var d = c.ConverterConfiguracao("", T.GarvedexPrisma); d.HabilitarHorarioVerao = true; d.VeraoInicio = inicio; return c.ConverterConfiguracao(c.ConverterConfiguracao(d), T.GarvedexPrisma).VeraoInicio; }),
                ("InnerRep", () => { var c = new InnerRepConfiguracao(); var d = c.ConverterConfiguracao("", T.TopdataInnerRep); d.UsaHorarioVerao = true; d.VeraoDataInicio = inicio; return c.ConverterConfiguracao(c.ConverterConfiguracao(d), T.TopdataInnerRep).VeraoDataInicio; }),
                ("InnerRepPlusNativo", () => { var d = InnerRepPlusNativoConfiguracao.ConverterConfiguracao(""); d.HabilitarHorarioVerao = true; d.VeraoDataInicio = inicio; d.VeraoDataFim = fim; return InnerRepPlusNativoConfiguracao.ConverterConfiguracao(InnerRepPlusNativoConfiguracao.ConverterConfiguracao(d)).VeraoDataInicio; }),
                ("RWi", () => { var c = new RWiConfiguracao(); var d = c.ConverterConfiguracao(""); d.HabilitarHorarioVerao = true; d.VeraoInicio = inicio; return c.ConverterConfiguracao(c.ConverterConfiguracao(d)).VeraoInicio; }),
                ("WatchComm", () => { var c = new WatchCommConfiguracao(); var d = c.ConverterConfiguracao("", T.DimepPrintPointIII); d.HabilitarHorarioVerao = true; d.VeraoInicio = inicio; return c.ConverterConfiguracao(c.ConverterConfiguracao(d), T.DimepPrintPointIII).VeraoInicio; }),
                ("ZPM", () => { var c = new ZPMConfiguracao(); var d = c.ConverterConfiguracao(""); d.VeraoInicio = inicio; return c.ConverterConfiguracao(c.ConverterConfiguracao(d)).VeraoInicio; }),
            };
            // The thread culture is saved, set to de-DE for the cases and restored in finally, so
            // later tests run under the old culture.
            var cultura = Thread.CurrentThread.CurrentCulture;
            Thread.CurrentThread.CurrentCulture = new CultureInfo("de-DE");
            try
            {
                foreach (var (nome, lida) in casos)
                    Assert.Equal(nome + " " + inicio.ToString("d", CultureInfo.InvariantCulture), nome + " " + lida()?.ToString("d", CultureInfo.InvariantCulture));
            }
            finally
            {
                Thread.CurrentThread.CurrentCulture = cultura;
            }
        }
    }
}
