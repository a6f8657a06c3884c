/*
 * Holds a fixed catalogue of device models, with brand and model names, and answers capability
 * questions about them by device code. Each catalogue entry is itself an EquipamentoModelo whose
 * flags and lists describe one model. The private per-brand builders create fresh entries on every
 * call, and some of them add models or channels only when given TipoSistema.Pontoweb.
 * ListarEquipamentos and ListarEquipamentosGateway concatenate those builders. Every public query
 * rebuilds the Pontoweb catalogue through ListarEquipamentos and filters it by Id, so no query
 * ever sees the Gateway variant. Nothing is kept between calls except the two readonly Comunicacao
 * fields, which the builders place into the lists they create.
 */
using System.Collections.Generic;
using System.Linq;

namespace Galnelia.Comunicacao
{
    public class EquipamentoModelo
    {
        /// <summary>
        /// Values are stored as a byte in Comunicacao.Id, so the channel queries cast the enum to
        /// byte before comparing; PushControliD, for example, is compared as 9. Only TcpIp, Nenhum,
        /// iDCloud, Kairos and PushControliD appear in the catalogue below, so the other members
        /// never match a catalogue entry.
        /// </summary>
        public enum TipoComunicacao : byte
        {
            Serial = 0,
            TcpIp = 1,
            Modem = 2,
            Usb = 3,
            Nenhum = 4,
            Paralela = 5,
            Gprs = 6,
            iDCloud = 7,
            Kairos = 8,
            PushControliD = 9
        }

        /// <summary>
        /// Catalogue entries are keyed by these values, and every public query compares against
        /// them. ControlID_iDFace_Max and ControlIDPortal have no entry in either catalogue, so
        /// BuscarDadosEquipamento returns null for them and every flag query returns false.
        /// </summary>
        public enum TipoEquipamento
        {
            GarvedexPrimmeAcesso = 0,
            GarvedexPrisma = 1,
            GarvedexPrimmePonto = 2,
            GarvedexPrismaSF = 3,
            GarvedexHexa = 4,
            ControlIdRepIdx = 5,
            ControlIdIdClass = 6,
            ControlIdiDAccess = 7,
            TopdataInnerAcesso = 8,
            TopdataInnerRep = 9,
            TopdataInnerRepPlus = 10,
            BrarerixBrinorix373II = 11,
            RWiPointLine = 12,
            GarvedexPrimmePontoSF = 13,
            BrarerixBrinorixRep3 = 14,
            MadisMDRep = 15,
            MadisMDRepEvo = 16,
            MadisMD0705Rep = 17,
            DimepPrintPointII = 18,
            DimepPrintPointIII = 19,
            DimepMiniPrint = 20,
            GarvedexHexaAdvanced = 21,
            GarvedexPrismaSFAdvanced = 22,
            GarvedexPontoE = 23,
            TrixXrep520 = 24,
            ZPMR100 = 25,
            ZPMR110 = 26,
            RepGenerico = 27,
            Checkin = 28,
            SmartPrint = 29,
            SmartPoint = 30,
            MadisMdRepEvoII = 31,
            MadisMd0706 = 32,
            ZKSpeedFace = 33,
            BrarerixBrinorixRep2 = 34,
            ControlIdIdFlex = 35,
            ControlIdIdFace = 36,
            GarvedexPrismaSFAdvanced671 = 37,
            ControlIdIdClass671 = 38,
            Evo50 = 39,
            GarvedexHexaAdvanced671 = 40,
            TopdataInnerPonto4 = 41,
            GarvedexPrimmePontoSF671 = 42,
            RWBlue671 = 43,
            ControlID_iDFace_Max = 44,
            ControlIDPortal = 45,
            /// <summary>
            /// The last four names are aliases that share a number with an earlier member, e.g. REP
            /// is 9 like TopdataInnerRep, so passing an alias finds the same catalogue entry.
            /// Because the values are equal, Enum.ToString may give either name for such a value.
            /// </summary>
            REP = TopdataInnerRep,
            ControlID_iDFace = ControlIdIdFace,
            ControlID_iDFlex = ControlIdIdFlex,
            Control_iClass = ControlIdIdClass
        }

        /// <summary>
        /// Selects which catalogue variant the brand builders produce: Pontoweb adds models and
        /// channels that Gateway leaves out, and the builders compare only against Pontoweb, so any
        /// other value gets the Gateway variant.
        /// </summary>
        public enum TipoSistema : byte
        {
            Gateway,
            Pontoweb
        }

        /// <summary>
        /// One communication channel of a model. Id holds a TipoComunicacao value as a byte and
        /// Descricao holds the label stored with it; lookups compare only Id, so two channels with
        /// the same Id and different labels count as the same channel.
        /// </summary>
        public class Comunicacao
        {
            public byte Id { get; set; }
            public string Descricao { get; set; }
        }

        /// <summary>
        /// Key of the entry. Within each catalogue every Id appears once, so FirstOrDefault and Any
        /// by Id each match at most one entry; a duplicate added later would make
        /// BuscarDadosEquipamento return only the first one while the flag queries could match
        /// either.
        /// </summary>
        public TipoEquipamento Id { get; set; }
        public string Marca { get; set; }
        public string Modelo { get; set; }
        /// <summary>
        /// Every entry the builders create sets this list. The channel queries call Any on it for
        /// each entry before they compare Id, so a single entry with a null list would make
        /// PermiteComunicacaoApiRest and PermiteComunicacaoPush throw for every code, not just its
        /// own.
        /// </summary>
        public IEnumerable<Comunicacao> TipoDeComunicacao { get; set; }
        /// <summary>
        /// No query in this class reads ObrigaPis; callers see it only through
        /// BuscarDadosEquipamento or the lists. It is unset on every code that EhEquipamentoUsaCPF
        /// lists, while most other REP entries set it.
        /// </summary>
        public bool ObrigaPis { get; set; }
        public bool EhREP { get; set; }
        /// <summary>
        /// TemManutencaoPessoas and NumeroIdentificadorSomenteNumeros are likewise not read by any
        /// query here and reach callers only through the returned entries.
        /// </summary>
        public bool TemManutencaoPessoas { get; set; }
        public bool NumeroIdentificadorSomenteNumeros { get; set; }
        /// <summary>
        /// May be null, because several builders leave it unset. BuscarTipoBiometriasSuportadas
        /// skips null lists, so a model without biometrics reads the same as one with an empty
        /// list.
        /// </summary>
        public IEnumerable<TipoBiometria> TipoBiometria { get; set; }
        public bool DeveApagarDigitais { get; set; }
        public bool TemEnvioAutomatico { get; set; }
        public bool EnvioDePessoasComEmpregador { get; set; }
        public bool EnvioAutomaticoComListaPessoas { get; set; }
        public bool DeveGuardarIdentificadorParaExclusao { get; set; }

        /// <summary>
        /// These instance fields are shared by reference: the builders put this same object into
        /// the channel list of many entries of one catalogue, so changing its Descricao through one
        /// entry changes it for all of them. Id 1 matches TipoComunicacao.TcpIp.
        /// </summary>
        readonly Comunicacao ComunicacaoTcpIp = new Comunicacao { Id = 1, Descricao = "TCP/IP" };
        /// <summary>
        /// Id 9 matches TipoComunicacao.PushControliD, which PermiteComunicacaoPush looks for. Only
        /// the Control iD builder uses this object, and only for Pontoweb.
        /// </summary>
        readonly Comunicacao ComunicacaoPush = new Comunicacao { Id = 9, Descricao = "Push" };

        /// <summary>
        /// Builds a new Pontoweb catalogue from the twelve brand builders on each call and caches
        /// nothing. Entries from different calls are separate objects, so edits to one returned
        /// list are not seen by later queries. The result has 44 entries: 12 Garvedex, 6 Control
        /// iD, 4 Topdata, 3 Brarerix, 5 Madis, 5 Dimep, 2 ZPM, 1 Trix, 2 RW, 2 Checkin/RepGenerico,
        /// 1 ZK and 1 Evo.
        /// </summary>
        public List<EquipamentoModelo> ListarEquipamentos()
        {
            var modelos = new List<EquipamentoModelo>();
            // The call order only sets the order of the list. Since no Id repeats, it does not
            // change which entry any query finds.
            modelos.AddRange(BuscarEquipamentosGarvedex(TipoSistema.Pontoweb));
            modelos.AddRange(BuscarEquipamentosControlId(TipoSistema.Pontoweb));
            modelos.AddRange(BuscarEquipamentosTopdata(TipoSistema.Pontoweb));
            modelos.AddRange(BuscarEquipamentosBrarerix(TipoSistema.Pontoweb));
            modelos.AddRange(BuscarEquipamentosMadis());
            modelos.AddRange(BuscarEquipamentosDimep(TipoSistema.Pontoweb));
            modelos.AddRange(BuscarEquipamentosZpm());
            modelos.AddRange(BuscarEquipamentosTrix());
            modelos.AddRange(BuscarEquipamentosRw(TipoSistema.Pontoweb));
            modelos.AddRange(BuscarEquipamentosGalnelia());
            modelos.AddRange(BuscarEquipamentosZK());
            modelos.AddRange(BuscarEquipamentosEvo());

            return modelos;
        }

        /// <summary>
        /// Gateway subset. It has no ZPM, Trix, Galnelia, ZK or Evo models, and it uses the Gateway
        /// variants, which drop the Pontoweb-only models and the Push and API Rest channels.
        /// </summary>
        public List<EquipamentoModelo> ListarEquipamentosGateway()
        {
            // The result has 32 entries: 11 Garvedex, 5 Control iD, 3 Topdata, 2 Brarerix, 5
            // Madis, 5 Dimep and 1 RW.
            var modelos = new List<EquipamentoModelo>();
            modelos.AddRange(BuscarEquipamentosGarvedex(TipoSistema.Gateway));
            modelos.AddRange(BuscarEquipamentosControlId(TipoSistema.Gateway));
            modelos.AddRange(BuscarEquipamentosTopdata(TipoSistema.Gateway));
            modelos.AddRange(BuscarEquipamentosBrarerix(TipoSistema.Gateway));
            // BuscarEquipamentosMadis takes no TipoSistema, so Gateway gets the same five Madis
            // entries as Pontoweb.
            modelos.AddRange(BuscarEquipamentosMadis());
            modelos.AddRange(BuscarEquipamentosDimep(TipoSistema.Gateway));
            modelos.AddRange(BuscarEquipamentosRw(TipoSistema.Gateway));

            return modelos;
        }

        /// <summary>
        /// Returns the catalogue entry for the code, or null when the code has none, such as
        /// ControlIDPortal. The lookup always runs against the Pontoweb catalogue, so a code that
        /// is missing from the Gateway list, such as RWBlue671, is still found here.
        /// </summary>
        public EquipamentoModelo BuscarDadosEquipamento(TipoEquipamento codigo)
        {
            // Each call rebuilds all 44 entries before searching. The entry returned is a fresh
            // object, so changing it does not affect later lookups.
            var modelos = ListarEquipamentos();
            var dados = modelos.FirstOrDefault(x => x.Id == codigo);
            return dados;
        }

        /// <summary>
        /// Returns the biometric types of the code's entry as a new list, empty rather than null
        /// when there are none.
        /// </summary>
        public List<TipoBiometria> BuscarTipoBiometriasSuportadas(TipoEquipamento codigo)
        {
            // Entries with a null TipoBiometria are filtered out before SelectMany, which would
            // otherwise throw on them. For ZPMR100 the result is ZPM1 to ZPM5. For TrixXrep520,
            // which sets no list, for Evo50, whose list is empty, and for unknown codes the result
            // is an empty list.
            var biometria = ListarEquipamentos().Where(x => x.TipoBiometria != null && x.Id == codigo).SelectMany(x => x.TipoBiometria);
            return biometria.ToList();
        }

        /// <summary>
        /// True only when the code has an entry with EhREP set. Unknown codes and entries such as
        /// Checkin, ZKSpeedFace or Evo50 give false; RepGenerico gives true even though it has no
        /// real channel.
        /// </summary>
        public bool EhEquipamentoREP(TipoEquipamento codigo)
        {
            return ListarEquipamentos().Any(x => x.EhREP && x.Id == codigo);
        }

        /// <summary>
        /// Uses its own fixed list of six codes rather than the catalogue, so a new model that
        /// should count here has to be added to this list as well. Every listed code is catalogued
        /// without ObrigaPis, but the reverse does not hold: GarvedexPrimmeAcesso lacks ObrigaPis
        /// and still returns false.
        /// </summary>
        public bool EhEquipamentoUsaCPF(TipoEquipamento tipoEquipamento)
        {
            var equipamentosUsamCPF = new List<TipoEquipamento>() { TipoEquipamento.GarvedexPrismaSFAdvanced671, TipoEquipamento.GarvedexPrimmePontoSF671, TipoEquipamento.GarvedexHexaAdvanced671, TipoEquipamento.ControlIdIdClass671, TipoEquipamento.TopdataInnerPonto4, TipoEquipamento.RWBlue671 };
            return equipamentosUsamCPF.Any(x => x == tipoEquipamento);
        }

        /// <summary>
        /// Looks for a channel whose Id equals Kairos, 8, which the catalogue labels API Rest. Only
        /// the Dimep builder adds it, and only to models other than DimepPrintPointII, so
        /// SmartPrint gives true and DimepPrintPointII gives false.
        /// </summary>
        public bool PermiteComunicacaoApiRest(TipoEquipamento codigo)
        {
            return ListarEquipamentos().Any(x => x.TipoDeComunicacao.Any(c => c.Id == (byte)TipoComunicacao.Kairos) && x.Id == codigo);
        }

        /// <summary>
        /// True for codes whose channel list holds Id 9. In the Pontoweb catalogue these are
        /// ControlIdiDAccess, ControlIdIdFlex and ControlIdIdFace, which share one list containing
        /// ComunicacaoPush.
        /// </summary>
        public bool PermiteComunicacaoPush(TipoEquipamento codigo)
        {
            return ListarEquipamentos().Any(x => x.TipoDeComunicacao.Any(c => c.Id == (byte)TipoComunicacao.PushControliD) && x.Id == codigo);
        }

        /// <summary>
        /// Reads DeveApagarDigitais from the code's entry. Like the other flag queries below, it
        /// returns false both when the flag is unset and when the code has no entry, so callers
        /// cannot tell those two cases apart from the result.
        /// </summary>
        public bool DeveApagarDigitaisReceber(TipoEquipamento codigo)
        {
            return ListarEquipamentos().Any(x => x.DeveApagarDigitais && x.Id == codigo);
        }

        /// <summary>
        /// The Madis, Dimep, Brarerix, ZPM and most Garvedex and Control iD entries set
        /// TemEnvioAutomatico. RWiPointLine, TopdataInnerAcesso, TopdataInnerRep, Checkin and
        /// RepGenerico do not, so they give false.
        /// </summary>
        public bool SuportaEnvioAutomatico(TipoEquipamento codigo)
        {
            return ListarEquipamentos().Any(x => x.TemEnvioAutomatico && x.Id == codigo);
        }

        /// <summary>
        /// EnvioDePessoasComEmpregador is set only on TopdataInnerRep and the three Brarerix
        /// models, so exactly those four codes return true; Evo50 sets it explicitly to false.
        /// </summary>
        public bool EnviaPessoasComEmpregador(TipoEquipamento codigo)
        {
            return ListarEquipamentos().Any(x => x.EnvioDePessoasComEmpregador && x.Id == codigo);
        }

        /// <summary>
        /// EnvioAutomaticoComListaPessoas is set only on the three Brarerix models, which also set
        /// TemEnvioAutomatico, so a true result here always comes with a true
        /// SuportaEnvioAutomatico.
        /// </summary>
        public bool EnvioAutomaticoComLista(TipoEquipamento codigo)
        {
            return ListarEquipamentos().Any(x => x.EnvioAutomaticoComListaPessoas && x.Id == codigo);
        }

        /// <summary>
        /// Among others, GarvedexPrimmeAcesso, GarvedexPrimmePontoSF671, the Madis, Dimep and RW
        /// models, iDAccess, iDFlex, iDFace, Checkin, ZKSpeedFace and Evo50 set this flag. The
        /// remaining Garvedex REP models and the Topdata models do not.
        /// </summary>
        public bool GuardaIdentificadorParaExclusao(TipoEquipamento codigo)
        {
            return ListarEquipamentos().Any(x => x.DeveGuardarIdentificadorParaExclusao && x.Id == codigo);
        }

        public bool EhEquipamentoBrarerix(TipoEquipamento tipoEquipamento)
        {
            // Decided by enum value, not by the catalogue. Brinorix Rep 2 counts as Brarerix even in
            // Gateway, where it is not listed.
            switch (tipoEquipamento)
            {
                // A new Brarerix code has to be added both here and in BuscarEquipamentosBrarerix,
                // because this switch does not read the catalogue.
                case TipoEquipamento.BrarerixBrinorixRep2:
                case TipoEquipamento.BrarerixBrinorix373II:
                case TipoEquipamento.BrarerixBrinorixRep3:
                    return true;
                default:
                    return false;
            }
        }

        /// <summary>
        /// Builds the Garvedex entries. Each entry gets its own channel list holding the shared
        /// ComunicacaoTcpIp. The first eleven entries are the same in both systems, and Pontoweb
        /// appends PrimmePontoSF671 as a twelfth.
        /// </summary>
        private IEnumerable<EquipamentoModelo> BuscarEquipamentosGarvedex(TipoSistema sistema)
        {
            var modelos = new List<EquipamentoModelo>()
            {
                    new EquipamentoModelo()
                    {
                        // PrimmeAcesso is the only Garvedex entry without EhREP and the only one
                        // with two biometric types, Garvedex and GarvedexManual. It is also the
                        // only one of the first eleven that sets
                        // DeveGuardarIdentificadorParaExclusao.
                        Id = TipoEquipamento.GarvedexPrimmeAcesso,
                        Marca = "Garvedex",
                        Modelo = "Primme Acesso / Argos / Primme SF",
                        TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                        TemManutencaoPessoas = true,
                        NumeroIdentificadorSomenteNumeros = true,
                        TipoBiometria = new List<TipoBiometria>() {Galnelia.Comunicacao.TipoBiometria.Garvedex, Galnelia.Comunicacao.TipoBiometria.GarvedexManual },
                        DeveApagarDigitais = true,
                        TemEnvioAutomatico = true,
                        DeveGuardarIdentificadorParaExclusao = true
                    },

                    new EquipamentoModelo()
                    {
                        Id = TipoEquipamento.GarvedexPrimmePonto,
                        Marca = "Garvedex",
                        Modelo = "Primme Ponto",
                        TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                        ObrigaPis = true,
                        TemManutencaoPessoas = true,
                        EhREP = true,
                        NumeroIdentificadorSomenteNumeros = true,
                        TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.Garvedex },
                        DeveApagarDigitais = true,
                        TemEnvioAutomatico = true                        
                    },

                    new EquipamentoModelo()
                    {
                        Id = TipoEquipamento.GarvedexPrimmePontoSF,
                        Marca = "Garvedex",
                        Modelo = "Primme Ponto Super Fácil",
                        TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                        ObrigaPis = true,
                        TemManutencaoPessoas = true,
                        EhREP = true,
                        NumeroIdentificadorSomenteNumeros = true,
                        TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.Garvedex },
                        DeveApagarDigitais = true,
                        TemEnvioAutomatico = true
                    },

                    new EquipamentoModelo()
                    {
                        Id = TipoEquipamento.GarvedexPrisma,
                        Marca = "Garvedex",
                        Modelo = "Rep Prisma",
                        TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                        ObrigaPis = true,
                        TemManutencaoPessoas = true,
                        EhREP = true,
                        NumeroIdentificadorSomenteNumeros = true,
                        TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.Garvedex },
                        DeveApagarDigitais = true,
                        TemEnvioAutomatico = true
                    },

                    new EquipamentoModelo()
                    {
                        Id = TipoEquipamento.GarvedexPrismaSF,
                        Marca = "Garvedex",
                        Modelo = "Rep Prisma Super Fácil",
                        TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                        ObrigaPis = true,
                        TemManutencaoPessoas = true,
                        EhREP = true,
                        NumeroIdentificadorSomenteNumeros = true,
                        TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.Garvedex },
                        DeveApagarDigitais = true,
                        TemEnvioAutomatico = true
                    },

                    new EquipamentoModelo()
                    {
                        Id = TipoEquipamento.GarvedexHexa,
                        Marca = "Garvedex",
                        Modelo = "Rep Hexa",
                        TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                        ObrigaPis = true,
                        TemManutencaoPessoas = true,
                        EhREP = true,
                        NumeroIdentificadorSomenteNumeros = true,
                        TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.Garvedex },
                        DeveApagarDigitais = true,
                        TemEnvioAutomatico = true
                    },

                    new EquipamentoModelo()
                    {
                        Id = TipoEquipamento.GarvedexHexaAdvanced,
                        Marca = "Garvedex",
                        Modelo = "Rep Hexa Advanced",
                        TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                        ObrigaPis = true,
                        TemManutencaoPessoas = true,
                        EhREP = true,
                        NumeroIdentificadorSomenteNumeros = true,
                        TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.Garvedex },
                        DeveApagarDigitais = true,
                        TemEnvioAutomatico = true
                    },

                    new EquipamentoModelo()
                    {
                        Id = TipoEquipamento.GarvedexPrismaSFAdvanced,
                        Marca = "Garvedex",
                        Modelo = "Rep Prisma Super Fácil Advanced",
                        TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                        ObrigaPis = true,
                        TemManutencaoPessoas = true,
                        EhREP = true,
                        NumeroIdentificadorSomenteNumeros = true,
                        TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.Garvedex },
                        DeveApagarDigitais = true,
                        TemEnvioAutomatico = true
                    },

                    new EquipamentoModelo()
                    {
                        Id = TipoEquipamento.GarvedexPontoE,
                        Marca = "Garvedex",
                        Modelo = "Rep Ponto E Advanced",
                        TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                        ObrigaPis = true,
                        TemManutencaoPessoas = true,
                        EhREP = true,
                        NumeroIdentificadorSomenteNumeros = true,
                        TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.Garvedex },
                        DeveApagarDigitais = true,
                        TemEnvioAutomatico = true
                    },

                    new EquipamentoModelo()
                    {
                        Id = TipoEquipamento.GarvedexPrismaSFAdvanced671,
                        Marca = "Garvedex",
                        Modelo = "Rep Prisma Super Fácil Advanced 671",
                        TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                        TemManutencaoPessoas = true,
                        EhREP = true,
                        NumeroIdentificadorSomenteNumeros = true,
                        TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.Garvedex },
                        DeveApagarDigitais = true,
                        TemEnvioAutomatico = true
                    },

                    new EquipamentoModelo()
                    {
                        Id = TipoEquipamento.GarvedexHexaAdvanced671,
                        Marca = "Garvedex",
                        Modelo = "Rep Hexa Advanced 671",
                        TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                        TemManutencaoPessoas = true,
                        EhREP = true,
                        NumeroIdentificadorSomenteNumeros = true,
                        TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.Garvedex },
                        DeveApagarDigitais = true,
                        TemEnvioAutomatico = true
                    }
            };

            // Added after the shared entries, so in Pontoweb it is the last Garvedex entry;
            // Gateway never lists it. Unlike the other 671 entries, it sets
            // DeveGuardarIdentificadorParaExclusao.
            if (sistema == TipoSistema.Pontoweb)
            {
                modelos.Add(
                    new EquipamentoModelo()
                    {
                        Id = TipoEquipamento.GarvedexPrimmePontoSF671,
                        Marca = "Garvedex",
                        Modelo = "Primme Ponto Super Fácil 671",
                        TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                        TemManutencaoPessoas = true,
                        EhREP = true,
                        NumeroIdentificadorSomenteNumeros = true,
                        DeveGuardarIdentificadorParaExclusao = true,
                        TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.Garvedex },
                        DeveApagarDigitais = true,
                        TemEnvioAutomatico = true
                    }
                );
            }

            return modelos;
        }

        /// <summary>
        /// Builds the Control iD entries. The two iDClass models carry an extra iD Cloud channel,
        /// created separately for each entry, while iDX has TCP/IP only; every Control iD entry
        /// except iDFace lists both the ControlId and ControlIdFace biometric types.
        /// </summary>
        private IEnumerable<EquipamentoModelo> BuscarEquipamentosControlId(TipoSistema sistema)
        {
            // This list is built once per call and handed to iDAccess, iDFlex and, in Pontoweb,
            // iDFace as the same List instance, so all three always report the same channels. Push
            // is added only for Pontoweb, so in Gateway they have TCP/IP only.
            var comunicacoes = new List<Comunicacao>() { ComunicacaoTcpIp };
            if (sistema == TipoSistema.Pontoweb)
            {
                comunicacoes.Add(ComunicacaoPush);
            }

            var modelos = new List<EquipamentoModelo>()
            {
                new EquipamentoModelo()
                {
                    // iDClass and iDClass671 differ only in Modelo and in ObrigaPis, which
                    // iDClass671 leaves unset; iDClass671 is also one of the codes
                    // EhEquipamentoUsaCPF lists.
                    Id = TipoEquipamento.ControlIdIdClass,
                    Marca = "Control iD",
                    Modelo = "Rep iDClass",
                    TipoDeComunicacao = new List<Comunicacao>() {
                        ComunicacaoTcpIp,
                        new Comunicacao() { Id = (byte) TipoComunicacao.iDCloud, Descricao = "iD Cloud" }
                    },
                    ObrigaPis = true,
                    TemManutencaoPessoas = true,
                    EhREP = true,
                    NumeroIdentificadorSomenteNumeros = true,
                    TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.ControlId, Galnelia.Comunicacao.TipoBiometria.ControlIdFace },
                    DeveApagarDigitais = true,
                    TemEnvioAutomatico = true
                },

                new EquipamentoModelo()
                {
                    Id = TipoEquipamento.ControlIdIdClass671,
                    Marca = "Control iD",
                    Modelo = "Rep iDClass 671",
                    TipoDeComunicacao = new List<Comunicacao>() {
                        ComunicacaoTcpIp,
                        new Comunicacao() { Id = (byte) TipoComunicacao.iDCloud, Descricao = "iD Cloud" }
                    },
                    TemManutencaoPessoas = true,
                    EhREP = true,
                    NumeroIdentificadorSomenteNumeros = true,
                    TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.ControlId, Galnelia.Comunicacao.TipoBiometria.ControlIdFace },
                    DeveApagarDigitais = true,
                    TemEnvioAutomatico = true
                },

                new EquipamentoModelo()
                {
                    Id = TipoEquipamento.ControlIdRepIdx,
                    Marca = "Control iD",
                    Modelo = "Rep iDX",
                    TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                    ObrigaPis = true,
                    TemManutencaoPessoas = true,
                    EhREP = true,
                    NumeroIdentificadorSomenteNumeros = true,
                    TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.ControlId, Galnelia.Comunicacao.TipoBiometria.ControlIdFace },
                    DeveApagarDigitais = true,
                    TemEnvioAutomatico = true
                },

                new EquipamentoModelo()
                {
                    Id = TipoEquipamento.ControlIdiDAccess,
                    Marca = "Control iD",
                    Modelo = "iDAccess",
                    TipoDeComunicacao = comunicacoes,
                    TemManutencaoPessoas = true,
                    NumeroIdentificadorSomenteNumeros = true,
                    TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.ControlId, Galnelia.Comunicacao.TipoBiometria.ControlIdFace },
                    DeveApagarDigitais = true,
                    TemEnvioAutomatico = true,
                    DeveGuardarIdentificadorParaExclusao = true
                },
                new EquipamentoModelo()
                {
                    Id = TipoEquipamento.ControlIdIdFlex,
                    Marca = "Control iD",
                    Modelo = "iDFlex",
                    TipoDeComunicacao = comunicacoes,
                    TemManutencaoPessoas = true,
                    NumeroIdentificadorSomenteNumeros = true,
                    TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.ControlId, Galnelia.Comunicacao.TipoBiometria.ControlIdFace },
                    DeveApagarDigitais = true,
                    TemEnvioAutomatico = true,
                    DeveGuardarIdentificadorParaExclusao = true
                }
            };

            // iDFace is Pontoweb-only, and unlike the other Control iD models it lists the single
            // ControlIdIdFace biometric type.
            if (sistema == TipoSistema.Pontoweb)
            {
                modelos.Add(
                    new EquipamentoModelo()
                    {
                        Id = TipoEquipamento.ControlIdIdFace,
                        Marca = "Control iD",
                        Modelo = "iDFace",
                        TipoDeComunicacao = comunicacoes,
                        TemManutencaoPessoas = true,
                        NumeroIdentificadorSomenteNumeros = true,
                        TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.ControlIdIdFace }, 
                        DeveApagarDigitais = true,
                        TemEnvioAutomatico = true,
                        DeveGuardarIdentificadorParaExclusao = true
                    }
                );
            }

            return modelos;
        }

        /// <summary>
        /// Builds the Topdata entries. Inner Acesso sets only its channel and
        /// NumeroIdentificadorSomenteNumeros, so every flag query returns false for it and it has
        /// no biometrics. Inner Rep sets neither TemEnvioAutomatico nor DeveApagarDigitais, while
        /// Inner Rep Plus sets both.
        /// </summary>
        private IEnumerable<EquipamentoModelo> BuscarEquipamentosTopdata(TipoSistema sistema)
        {
            var modelos = new List<EquipamentoModelo>()
            {
                new EquipamentoModelo()
                {
                    Id = TipoEquipamento.TopdataInnerAcesso,
                    Marca = "Topdata",
                    Modelo = "Inner Acesso",
                    TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                    NumeroIdentificadorSomenteNumeros = true
                },

                new EquipamentoModelo()
                {
                    Id = TipoEquipamento.TopdataInnerRep,
                    Marca = "Topdata",
                    Modelo = "Inner Rep",
                    TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                    ObrigaPis = true,
                    EhREP = true,
                    NumeroIdentificadorSomenteNumeros = true,
                    EnvioDePessoasComEmpregador = true,
                    TemManutencaoPessoas = true,
                    TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.Topdata2 },
                },

                new EquipamentoModelo()
                {
                    Id = TipoEquipamento.TopdataInnerRepPlus,
                    Marca = "Topdata",
                    Modelo = "Inner Rep Plus",
                    TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                    ObrigaPis = true,
                    EhREP = true,
                    TemManutencaoPessoas = true,
                    NumeroIdentificadorSomenteNumeros = true,
                    TemEnvioAutomatico = true,
                    DeveApagarDigitais = true,
                    TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.Topdata2, Galnelia.Comunicacao.TipoBiometria.Topdata },
                }
            };

            // Inner Ponto 4 is Pontoweb-only. It matches Inner Rep Plus except that ObrigaPis is
            // unset.
            if (sistema == TipoSistema.Pontoweb)
            {
                modelos.Add(
                    new EquipamentoModelo()
                    {
                        Id = TipoEquipamento.TopdataInnerPonto4,
                        Marca = "Topdata",
                        Modelo = "Inner Ponto 4",
                        TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                        EhREP = true,
                        TemManutencaoPessoas = true,
                        NumeroIdentificadorSomenteNumeros = true,
                        TemEnvioAutomatico = true,
                        DeveApagarDigitais = true,
                        TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.Topdata2, Galnelia.Comunicacao.TipoBiometria.Topdata }
                    }
                );
            }

            return modelos;
        }

        /// <summary>
        /// Builds the Brarerix entries. None of them sets TipoBiometria, TemManutencaoPessoas or
        /// DeveApagarDigitais, so BuscarTipoBiometriasSuportadas returns an empty list for them and
        /// DeveApagarDigitaisReceber returns false.
        /// </summary>
        private IEnumerable<EquipamentoModelo> BuscarEquipamentosBrarerix(TipoSistema sistema)
        {
            var modelos = new List<EquipamentoModelo>() {
                new EquipamentoModelo()
                {
                    Id = TipoEquipamento.BrarerixBrinorix373II,
                    Marca = "Brarerix",
                    Modelo = "Brinorix 373 II",
                    ObrigaPis = true,
                    TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                    NumeroIdentificadorSomenteNumeros = true,
                    EnvioAutomaticoComListaPessoas = true,
                    EnvioDePessoasComEmpregador = true,
                    TemEnvioAutomatico = true,
                    EhREP = true
                },

                new EquipamentoModelo()
                {
                    Id = TipoEquipamento.BrarerixBrinorixRep3,
                    Marca = "Brarerix",
                    Modelo = "Brinorix Rep 3",
                    TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                    NumeroIdentificadorSomenteNumeros = true,
                    EnvioAutomaticoComListaPessoas = true,
                    EnvioDePessoasComEmpregador = true,
                    TemEnvioAutomatico = true,
                    ObrigaPis = true,
                    EhREP = true
                }
            };

            // Brinorix Rep 2 is offered only for Pontoweb.
            if (sistema == TipoSistema.Pontoweb)
            {
                modelos.Add(
                    new EquipamentoModelo()
                    {
                        Id = TipoEquipamento.BrarerixBrinorixRep2,
                        Marca = "Brarerix",
                        Modelo = "Brinorix Rep 2",
                        TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                        NumeroIdentificadorSomenteNumeros = true,
                        EnvioAutomaticoComListaPessoas = true,
                        EnvioDePessoasComEmpregador = true,
                        TemEnvioAutomatico = true,
                        ObrigaPis = true,
                        EhREP = true
                    }
                );
            }

            return modelos;
        }

        private IEnumerable<EquipamentoModelo> BuscarEquipamentosMadis()
        {
            var modelos = new List<EquipamentoModelo>();

            // Madis entries differ only in Id and Modelo, so they are generated from this
            // code-to-name map. Dictionary.Add throws on a repeated key, so each code can appear
            // only once.
            var outros = new Dictionary<TipoEquipamento, string>();
            outros.Add(TipoEquipamento.MadisMDRep, "MD Rep");
            outros.Add(TipoEquipamento.MadisMDRepEvo, "MD Rep Evo");
            outros.Add(TipoEquipamento.MadisMD0705Rep, "MD 0705 Rep");
            outros.Add(TipoEquipamento.MadisMdRepEvoII, "MD Rep Evo II");
            outros.Add(TipoEquipamento.MadisMd0706, "MD 0706 Rep");

            // The loop order only sets the order of entries in the list. Each iteration creates
            // its own channel and biometric lists, so the five entries share no list, only
            // ComunicacaoTcpIp.
            foreach (var item in outros)
            {
                modelos.Add(
                    new EquipamentoModelo()
                    {
                        Id = item.Key,
                        Marca = "Madis Rodbel",
                        Modelo = item.Value,
                        TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                        ObrigaPis = true,
                        TemManutencaoPessoas = true,
                        TemEnvioAutomatico = true,
                        EhREP = true,
                        NumeroIdentificadorSomenteNumeros = true,
                        DeveGuardarIdentificadorParaExclusao = true,
                        TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.MadisMDL, Galnelia.Comunicacao.TipoBiometria.Garvedex }
                    }
                );
            }

            return modelos;
        }

        /// <summary>
        /// Builds the RW entries. iPointLine is in both systems and Blue671 only in Pontoweb.
        /// Blue671 differs from iPointLine only in Modelo and in the unset ObrigaPis.
        /// </summary>
        private IEnumerable<EquipamentoModelo> BuscarEquipamentosRw(TipoSistema sistema)
        {
            var modelos = new List<EquipamentoModelo>()
            {
                new EquipamentoModelo()
                {
                    Id = TipoEquipamento.RWiPointLine,
                    Marca = "RW",
                    Modelo = "Rep iPointLine",
                    TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                    ObrigaPis = true,
                    TemManutencaoPessoas = true,
                    EhREP = true,
                    NumeroIdentificadorSomenteNumeros = true,
                    DeveGuardarIdentificadorParaExclusao = true,
                    TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.Rw }
                }
            };

            if (sistema == TipoSistema.Pontoweb)
            {
                modelos.Add(
                    new EquipamentoModelo()
                    {
                        Id = TipoEquipamento.RWBlue671,
                        Marca = "RW",
                        Modelo = "Rep Blue 671",
                        TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                        TemManutencaoPessoas = true,
                        EhREP = true,
                        NumeroIdentificadorSomenteNumeros = true,
                        DeveGuardarIdentificadorParaExclusao = true,
                        TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.Rw }
                    }
                );
            }

            return modelos;
        }

        /// <summary>
        /// Builds five Dimep entries from a code-to-name map, as the Madis builder does, with the
        /// same flags and biometric types as the Madis entries. SmartPoint and SmartPrint carry no
        /// Dimep prefix in their codes but get Marca Dimep here.
        /// </summary>
        private IEnumerable<EquipamentoModelo> BuscarEquipamentosDimep(TipoSistema sistema)
        {
            var modelos = new List<EquipamentoModelo>();

            var dimep = new Dictionary<TipoEquipamento, string>();
            dimep.Add(TipoEquipamento.DimepPrintPointII, "Rep PrintPoint II");
            dimep.Add(TipoEquipamento.DimepPrintPointIII, "Rep PrintPoint III");
            dimep.Add(TipoEquipamento.DimepMiniPrint, "Rep MiniPrint");
            dimep.Add(TipoEquipamento.SmartPoint, "Rep SmartPoint");
            dimep.Add(TipoEquipamento.SmartPrint, "Rep SmartPrint");

            foreach (var item in dimep)
            {
                // A fresh list for each model, so the API Rest channel added below affects only
                // the current entry.
                var comunicao = new List<Comunicacao>() { ComunicacaoTcpIp };

                // For Pontoweb, every Dimep model except PrintPoint II gets the Kairos channel;
                // MiniPrint, for example, ends with TCP/IP and API Rest. In Gateway all five have
                // TCP/IP only.
                if (item.Key != TipoEquipamento.DimepPrintPointII)
                {
                    if (sistema == TipoSistema.Pontoweb)
                    {
                        comunicao.Add(new Comunicacao()
                        {
                            Id = (byte)TipoComunicacao.Kairos,
                            Descricao = "API Rest"
                        });
                    }
                }

                modelos.Add(
                    new EquipamentoModelo()
                    {
                        Id = item.Key,
                        Marca = "Dimep",
                        Modelo = item.Value,
                        TipoDeComunicacao = comunicao,
                        ObrigaPis = true,
                        TemManutencaoPessoas = true,
                        TemEnvioAutomatico = true,
                        EhREP = true,
                        NumeroIdentificadorSomenteNumeros = true,
                        DeveGuardarIdentificadorParaExclusao = true,
                        TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.MadisMDL, Galnelia.Comunicacao.TipoBiometria.Garvedex }
                    }
                );
            }

            return modelos;
        }

        /// <summary>
        /// Single Trix entry with no TemManutencaoPessoas and no biometric list, so
        /// BuscarTipoBiometriasSuportadas returns an empty list for it.
        /// </summary>
        private IEnumerable<EquipamentoModelo> BuscarEquipamentosTrix()
        {
            var modelos = new List<EquipamentoModelo>()
            {
                new EquipamentoModelo()
                {
                    Id = TipoEquipamento.TrixXrep520,
                    Marca = "Trix",
                    Modelo = "XRep-520",
                    TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                    ObrigaPis = true,
                    TemEnvioAutomatico = true,
                    EhREP = true,
                    NumeroIdentificadorSomenteNumeros = true
                }
            };

            return modelos;
        }

        private IEnumerable<EquipamentoModelo> BuscarEquipamentosGalnelia()
        {
            // RepGenerico's only channel is Nenhum, 4, so both channel queries return false for
            // it, while EhEquipamentoREP returns true. Neither entry sets TipoBiometria.
            var modelos = new List<EquipamentoModelo>() {
                new EquipamentoModelo()
                {
                    // Checkin has no EhREP, no biometric list and TCP/IP only. Among the flag
                    // queries, only GuardaIdentificadorParaExclusao returns true for it.
                    Id = TipoEquipamento.Checkin,
                    Marca = "Galnelia",
                    Modelo = "Checkin",
                    DeveGuardarIdentificadorParaExclusao = true,
                    TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp }
                },
                new EquipamentoModelo()
                {
                    Id = TipoEquipamento.RepGenerico,
                    Marca = "Galnelia",
                    Modelo = "Rep Genérico",
                    EhREP = true,
                    ObrigaPis = true,
                    TipoDeComunicacao = new List<Comunicacao>() {
                        new Comunicacao() { Id = (byte) TipoComunicacao.Nenhum, Descricao = "Modelo sem comunicação" }
                    }
                }
            };

            return modelos;
        }

        /// <summary>
        /// Builds the two ZPM entries. Each Modelo text names several device models that share one
        /// code, so the queries cannot tell those models apart.
        /// </summary>
        private IEnumerable<EquipamentoModelo> BuscarEquipamentosZpm()
        {
            var modelos = new List<EquipamentoModelo>() {
                new EquipamentoModelo()
                {
                    // ZPMR100 lists five biometric types and sets DeveApagarDigitais, while
                    // ZPMR110 sets neither. BuscarTipoBiometriasSuportadas therefore returns five
                    // items and zero items for them.
                    Id = TipoEquipamento.ZPMR100,
                    Marca = "ZPM",
                    Modelo = "Rep R100 / R130 / R200 / R300 / R310 / R410",
                    TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                    ObrigaPis = true,
                    TemManutencaoPessoas = true,
                    TemEnvioAutomatico = true,
                    EhREP = true,
                    NumeroIdentificadorSomenteNumeros = true,
                    DeveApagarDigitais = true,
                    TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.ZPM1, Galnelia.Comunicacao.TipoBiometria.ZPM2, Galnelia.Comunicacao.TipoBiometria.ZPM3, Galnelia.Comunicacao.TipoBiometria.ZPM4, Galnelia.Comunicacao.TipoBiometria.ZPM5 }
                },
                new EquipamentoModelo()
                {
                    Id = TipoEquipamento.ZPMR110,
                    Marca = "ZPM",
                    Modelo = "Rep R110 / R150 / R160 / R210 / R330 / R430",
                    TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                    ObrigaPis = true,
                    TemManutencaoPessoas = true,
                    TemEnvioAutomatico = true,
                    EhREP = true,
                    NumeroIdentificadorSomenteNumeros = true
                }
            };

            return modelos;
        }

        private IEnumerable<EquipamentoModelo> BuscarEquipamentosZK()
        {
            var modelos = new List<EquipamentoModelo>() {
                new EquipamentoModelo()
                {
                    // Single ZK entry with TCP/IP and the ZK biometric type. It is not a REP and
                    // is listed only in the Pontoweb catalogue.
                    Id = TipoEquipamento.ZKSpeedFace,
                    Marca = "ZK",
                    Modelo = "SpeedFace",                    
                    TemEnvioAutomatico = true,
                    TemManutencaoPessoas = true,
                    NumeroIdentificadorSomenteNumeros = true,
                    DeveGuardarIdentificadorParaExclusao = true,
                    TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                    TipoBiometria = new List<TipoBiometria>() { Galnelia.Comunicacao.TipoBiometria.ZK }
                }
            };

            return modelos;
        }

        private IEnumerable<EquipamentoModelo> BuscarEquipamentosEvo()
        {
            var modelos = new List<EquipamentoModelo>() {
                new EquipamentoModelo()
                {
                    // Evo50 sets its false flags explicitly, and those values equal the bool
                    // defaults. Its biometric list is empty rather than null. Both give the same
                    // query results as leaving the values unset.
                    Id = TipoEquipamento.Evo50,
                    Marca = "Evo",
                    Modelo = "50",
                    TipoDeComunicacao = new List<Comunicacao>() { ComunicacaoTcpIp },
                    TipoBiometria = new List<TipoBiometria>(),
                    EhREP = false,
                    ObrigaPis = false,
                    NumeroIdentificadorSomenteNumeros = true,
                    DeveGuardarIdentificadorParaExclusao = true,
                    TemEnvioAutomatico = true,
                    TemManutencaoPessoas = true,
                    EnvioAutomaticoComListaPessoas = false,
                    EnvioDePessoasComEmpregador = false,
                    DeveApagarDigitais = false
                }
            };

            return modelos;
        }
    }
}
