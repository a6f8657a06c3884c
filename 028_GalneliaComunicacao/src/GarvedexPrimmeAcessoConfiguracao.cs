/*
 * Converts a device configuration with readers, a keypad, a biometric module, relays and sensors
 * between an object and one text of backslash-separated positional fields, supplies starting
 * values, and validates setting combinations. The text writer emits 68 fields, and each sub-object
 * contributes its own field through ToString as a letter code, a '}' and a suffix. The text reader
 * splits the fields back out and hands those fields to the matching Parse methods. Reader, keypad
 * and biometric codes depend on the model, so those sub-objects get the model through
 * InformarModeloEquipamento before ToString or Parse. Shorter texts that stop after field 27, 28
 * or 44 are accepted, and the missing fields keep the values from BuscarConfiguracaoPadrao.
 */
using System;
using System.ComponentModel;
using System.Collections.Generic;
using System.Globalization;
using System.Text;

namespace Galnelia.Comunicacao
{
    /// <summary>
    /// Holds one configuration and also acts as its converter and validator. Its methods take the
    /// configuration to work on as an argument or build a new instance, so the instance they are
    /// called on contributes no state. The nested configuration types create a throwaway instance
    /// only to reach the private direction helpers.
    /// </summary>
    public class GarvedexPrimmeAcessoConfiguracao : Garvedex8xConfiguracaoBase
    {
        #region Atributos

        /// <summary>
        /// Written as its byte value in field 0 and read back with Convert.ToByte and a cast, so
        /// any byte is accepted even without a named member. It picks the letter codes for reader
        /// directions and Mifare readers, and it decides which model-specific checks ConsistirDados
        /// runs.
        /// </summary>
        public TipoModelo Modelo { get; set; }

        /// <summary>
        /// VersaoProduto and VersaoProtocolo are fields 26 and 27. BuscarConfiguracaoPadrao does
        /// not assign them, so they stay null there. A null is written as an empty field and reads
        /// back as an empty string.
        /// </summary>
        public string VersaoProduto { get; set; }

        public string VersaoProtocolo { get; set; }

        /// <summary>
        /// Field 3. ConsistirDados reads its Length with no null check, so it must be set before
        /// validation, and more than 16 characters is reported.
        /// </summary>
        public string MensagemDisplay { get; set; }

        public bool LeitorasVerificamDigital { get; set; }

        public bool HabilitarCadastroAutomatico { get; set; }

        /// <summary>
        /// Only the ARGOS password check in ConsistirDados looks at this flag. The PRIMMESF
        /// six-character check applies whether the flag is on or off.
        /// </summary>
        public bool HabilitarSenhaAcesso { get; set; }

        /// <summary>
        /// Field 19, stored as plain text. ConsistirDados reads its Length directly: on ARGOS with
        /// the password enabled it must have at least 9 characters, and on PRIMMESF exactly 6, so
        /// the default empty string fails on PRIMMESF.
        /// </summary>
        public string SenhaAcesso { get; set; }

        /// <summary>
        /// Field 14, written as True or False.
        /// </summary>
        public bool UtilizandoDHCP { get; set; }        

        /// <summary>
        /// Field 28. The writer always emits it, but the reader only takes it when the text has
        /// more than 28 fields; otherwise it keeps the long default 0.
        /// </summary>
        public long UltimoIndiceBatidas { get; set; }
        
        /// <summary>
        /// Readers are fields 20, 21, 23 and 24 for Leitor1, Leitor2, LeitorExterno and Leitor5,
        /// with ModuloBiometrico at 22 between them and Teclado at 25. The writer calls
        /// InformarModeloEquipamento and ToString on each, so none may be null when the
        /// configuration is serialized.
        /// </summary>
        public ConfiguracaoLeitor Leitor1 { get; set; }

        public ConfiguracaoLeitor Leitor2 { get; set; }

        /// <summary>
        /// When BiometriaOnline is set, ConsistirDados looks at this module's Direcao, not its
        /// Ativado flag.
        /// </summary>
        public ConfiguracaoModuloBiometrico ModuloBiometrico { get; set; }

        public ConfiguracaoLeitor LeitorExterno { get; set; }

        public ConfiguracaoLeitor Leitor5 { get; set; }

        public ConfiguracaoTeclado Teclado { get; set; }
                
        /// <summary>
        /// Relays are fields 29 to 31. ConsistirDados skips a null relay, while the writer needs
        /// all three to be set.
        /// </summary>
        public ConfiguracaoRele Rele1 { get; set; }

        public ConfiguracaoRele Rele2 { get; set; }

        public ConfiguracaoRele Rele3 { get; set; }

        /// <summary>
        /// Sensors are fields 32 to 35, each holding a type letter followed by the digits of the
        /// relays it drives.
        /// </summary>
        public ConfiguracaoSensor Sensor1 { get; set; }

        public ConfiguracaoSensor Sensor2 { get; set; }

        public ConfiguracaoSensor Sensor3 { get; set; }

        public ConfiguracaoSensor Sensor4 { get; set; }

        /// <summary>
        /// Field 36, written as its byte value. Desativado, value 0, is what it holds when no value
        /// is assigned.
        /// </summary>
        public TipoTamper Tamper { get; set; }

        /// <summary>
        /// Field 56. BuscarConfiguracaoPadrao starts it at LivreTodos.
        /// </summary>
        public TipoGerenciamentoAcesso GerenciamentoAcesso { get; set; }

        public bool AtivarMaster { get; set; }

        public bool ControlarValidade { get; set; }

        public bool ControlarHorarios { get; set; }

        /// <summary>
        /// Field 60. ConsistirDados rejects BiometriaOnline when this is Offline or ModoAcessoProx,
        /// and Smartx1 shares the value of ModoAcessoProx.
        /// </summary>
        public TipoModoComunicacao ModoComunicacao { get; set; }

        public TipoGravacaoRegistros GravacaoRegistros { get; set; }

        public bool ValidacaoOff { get; set; }

        /// <summary>
        /// TimeoutOnline is field 63 and LatenciaOffline is field 64. They start at 10000 and 60 in
        /// BuscarConfiguracaoPadrao.
        /// </summary>
        public int TimeoutOnline { get; set; }

        public int LatenciaOffline { get; set; }

        public bool HabilitarPassback { get; set; }

        /// <summary>
        /// Field 66, read with Convert.ToUInt32, so negative or non-numeric text throws while
        /// parsing.
        /// </summary>
        public uint TempoPassback { get; set; }

        public bool DirecaoPassback { get; set; }

        public TipoMensagensPadrao MensagemEntradaLinha1 { get; set; }

        public string MensagemEntradaLinha1Personalizada { get; set; }

        public TipoMensagensPadrao MensagemEntradaLinha2 { get; set; }

        public string MensagemEntradaLinha2Personalizada { get; set; }

        public TipoMensagensPadrao MensagemSaidaLinha1 { get; set; }

        public string MensagemSaidaLinha1Personalizada { get; set; }

        public TipoMensagensPadrao MensagemSaidaLinha2 { get; set; }

        public string MensagemSaidaLinha2Personalizada { get; set; }

        #endregion

        #region Enumerados

        /// <summary>
        /// Byte-backed, so the model round-trips as a small number. PRIMMESF, ARGOS and
        /// PRIMMEACESSO write Mifare readers as F instead of M. PRIMMEACESSO alone uses different
        /// direction letters for Ambos and Pergunta.
        /// </summary>
        public enum TipoModelo : byte
        {
            PRIMMEACESSO = 0,
            PRIMME = 1,
            PRIMME2 = 2,
            ARGOS = 3,
            PRISMA2 = 4,
            PRIMMESF = 5
        }

        /// <summary>
        /// Each member carries a Description attribute with its label. ModoAcessoProx and Smartx1
        /// share the value 3, so they compare equal, and Enum.ToString may return either name for
        /// that value.
        /// </summary>
        public enum TipoModoComunicacao : byte
        {
            /// <summary>
            /// Offline
            /// </summary>
            [Description("Offline")]
            Offline = 0,

            /// <summary>
            /// Online
            /// </summary>
            [Description("Online")]
            Online = 1,

            /// <summary>
            /// OnOff
            /// </summary>
            [Description("OnOff")]
            OnOff = 2,

            /// <summary>
            /// ModoAcessoProx
            /// </summary>
            [Description("Smart Acesso")]
            ModoAcessoProx = 3,
            /// <summary>
            /// An alias with the same value as ModoAcessoProx, so every comparison against
            /// ModoAcessoProx also matches Smartx1.
            /// </summary>
            [Description("Smart Acesso")]
            Smartx1 = ModoAcessoProx
        }

        public enum TipoGravacaoRegistros : byte
        {
            /// <summary>
            /// Todos
            /// </summary>
            [Description("Todos")]
            Todos = 0,

            /// <summary>
            /// Nenhum
            /// </summary>
            [Description("Nenhum")]
            Nenhum = 1,

            /// <summary>
            /// Negados
            /// </summary>
            [Description("Negados")]
            Negados = 2,

            /// <summary>
            /// Liberados
            /// </summary>
            [Description("Liberados")]
            Liberados = 3
        }

        /// <summary>
        /// Stored as its byte value in field 56. No other code here branches on it.
        /// </summary>
        public enum TipoGerenciamentoAcesso : byte
        {
            /// <summary>
            /// Bloquear não cadastrados
            /// </summary>
            [Description("Bloquear não cadastrados")]
            BloquearNaoCadastrados = 0,

            /// <summary>
            /// LivreNaoCadastrados
            /// </summary>
            [Description("Liberar não cadastrados")]
            LivreNaoCadastrados = 1,

            /// <summary>
            /// LivreTodos
            /// </summary>
            [Description("Livre para todos")]
            LivreTodos = 2,
        }

        /// <summary>
        /// Values 0 to 8 each have their own letter in ConfiguracaoLeitor.ToString. The four
        /// aliases at the end share values with earlier members, so they serialize and validate
        /// exactly like the member they point at.
        /// </summary>
        public enum TipoLeitora : byte
        {
            Nenhum = 0,
            CodigoDeBarras = 1,
            Wiegand = 2,
            AbatrackII = 3,
            ProximidadeEBarras = 4,
            Mifare = 5,
            BarrasWiegandEMifare = 6,
            BarrasMifare = 7,
            WiegandMifare = 8,
            Barras = CodigoDeBarras,
            BarrasProximidade = ProximidadeEBarras,
            WiegandeMifare = WiegandMifare,
            Abatrack2 = AbatrackII
        }

        /// <summary>
        /// BuscarSentidoLeitor writes each value as one letter and BuscarSentidoRespostaEquipamento
        /// reads it back. Bloqueado, value 0, is also what an unrecognised letter turns into.
        /// </summary>
        public enum TipoSentido : byte
        {
            /// <summary>
            /// Bloqueado
            /// </summary>
            [Description("Bloqueado")]
            Bloqueado = 0,

            /// <summary>
            /// Ambos
            /// </summary>
            [Description("Ambos os lados")]
            Ambos = 1,

            /// <summary>
            /// Entrada
            /// </summary>
            [Description("Entrada")]
            Entrada = 2,

            /// <summary>
            /// Saida
            /// </summary>
            [Description("Saída")]
            Saida = 3,

            /// <summary>
            /// Automatico
            /// </summary>
            [Description("Automático")]
            Automatico = 4,

            /// <summary>
            /// Pergunta
            /// </summary>
            [Description("Pergunta E/S")]
            Pergunta = 5
        }

        /// <summary>
        /// Has the same names and numbers 0 to 8 as ConfiguracaoRele.ConfiguracaoAcionamento, which
        /// is the type ConfiguracaoRele stores.
        /// </summary>
        public enum TipoRele : byte
        {
            /// <summary>
            /// Desativado
            /// </summary>
            [Description("Desativado")]
            Desativado = 0,

            /// <summary>
            /// SomenteEntrada
            /// </summary>
            [Description("Somente entrada")]
            SomenteEntrada = 1,

            /// <summary>
            /// SomenteSaida
            /// </summary>
            [Description("Somente saída")]
            SomenteSaida = 2,

            /// <summary>
            /// AmbosOsLados
            /// </summary>
            [Description("Ambos os lados")]
            AmbosOsLados = 3,

            /// <summary>
            /// ConformeLista
            /// </summary>
            [Description("Conforme lista")]
            ConformeLista = 4,

            /// <summary>
            /// Revista
            /// </summary>
            [Description("Revista")]
            Revista = 5,

            /// <summary>
            /// Emergencia
            /// </summary>
            [Description("Emergência")]
            Emergencia = 6,

            /// <summary>
            /// Cofre
            /// </summary>
            [Description("Cofre")]
            Cofre = 7,

            /// <summary>
            /// AntiPanico
            /// </summary>
            [Description("Anti-pânico")]
            AntiPanico = 8
        }

        /// <summary>
        /// Has the same names and numbers as ConfiguracaoSensor.ConfiguracaoTipoSensor, which is
        /// the type ConfiguracaoSensor stores.
        /// </summary>
        public enum TipoSensor : byte
        {
            /// <summary>
            /// Desativado
            /// </summary>
            [Description("Desativado")]
            Desativado = 0,

            /// <summary>
            /// Botão
            /// </summary>
            [Description("Botão")]
            Botao = 1,

            /// <summary>
            /// Porta
            /// </summary>
            [Description("Porta")]
            Porta = 2,

            /// <summary>
            /// Alarme
            /// </summary>
            [Description("Alarme")]
            Alarme = 3
        }

        /// <summary>
        /// Written and read as its byte value in field 36.
        /// </summary>
        public enum TipoTamper : byte
        {
            /// <summary>
            /// Desativado
            /// </summary>
            [Description("Desativado")]
            Desativado = 0,

            /// <summary>
            /// Alerta
            /// </summary>
            [Description("Alerta")]
            Alerta = 1,

            /// <summary>
            /// Bloqueio
            /// </summary>
            [Description("Bloqueio")]
            Bloqueio = 2,

            /// <summary>
            /// AlertaMaisBloqueio
            /// </summary>
            [Description("Alerta e Bloqueio")]
            AlertaMaisBloqueio = 3
        }
        
        /// <summary>
        /// The type of the four message-line settings. Each is written as a byte followed by its
        /// custom text.
        /// </summary>
        public enum TipoMensagensPadrao : byte
        {
            /// <summary>
            /// Desativada
            /// </summary>
            [Description("Desativada")]
            Desativada = 0,

            /// <summary>
            /// Matrícula
            /// </summary>
            [Description("Matrícula")]
            Matricula = 1,

            /// <summary>
            /// Personalizada
            /// </summary>
            [Description("Personalizada")]
            Personalizada = 2,

            /// <summary>
            /// Saudacao
            /// </summary>
            [Description("Saudação")]
            Saudacao = 3,

            /// <summary>
            /// Data e Hora
            /// </summary>
            [Description("Data e Hora")]
            DataHora = 4,

            /// <summary>
            /// Nome do Empregado
            /// </summary>
            [Description("Nome do Empregado")]
            NomeDoEmpregado = 5,
        }
        #endregion

        #region Support Types

        /// <summary>
        /// One reader, encoded as a type letter, '}' and a direction letter; a Wiegand reader set
        /// to Entrada becomes "W}E". Both letter tables depend on m_modelo, so callers set the
        /// model first through InformarModeloEquipamento. Parse runs on a template instance and
        /// returns a new reader that inherits the template's model.
        /// </summary>
        public class ConfiguracaoLeitor
        {
            /// <summary>
            /// Never serialized. It stays PRIMMEACESSO, the enum value 0, until
            /// InformarModeloEquipamento is called.
            /// </summary>
            private TipoModelo m_modelo;

            public TipoLeitora Leitora { get; set; }

            public TipoSentido Direcao { get; set; }
          
            /// <summary>
            /// Call this before ToString or Parse. The writer calls it on every reader so that a
            /// changed Modelo shows up in the letter codes.
            /// </summary>
            public void InformarModeloEquipamento(TipoModelo modelo)
            {
                this.m_modelo = modelo;
            }

            /// <summary>
            /// Appends the type letter with its '}' and then the direction letter. Mifare is the
            /// only reader type whose letter depends on the model.
            /// </summary>
            public override string ToString()
            {
                // Created only to call the private BuscarSentidoLeitor, which a nested class may
                // reach on an instance of its enclosing type.
                GarvedexPrimmeAcessoConfiguracao consultor = new GarvedexPrimmeAcessoConfiguracao();
                string configuracaoLeitor = string.Empty;

                switch (this.Leitora)
                {
                    case TipoLeitora.Nenhum: configuracaoLeitor += "N}"; break;
                    case TipoLeitora.CodigoDeBarras: configuracaoLeitor += "B}"; break;
                    case TipoLeitora.Wiegand: configuracaoLeitor += "W}"; break;
                    case TipoLeitora.AbatrackII: configuracaoLeitor += "A}"; break;
                    case TipoLeitora.ProximidadeEBarras: configuracaoLeitor += "H}"; break;
                    case TipoLeitora.BarrasWiegandEMifare: configuracaoLeitor += "P}"; break;
                    case TipoLeitora.BarrasMifare: configuracaoLeitor += "R}"; break;
                    case TipoLeitora.WiegandMifare: configuracaoLeitor += "I}"; break;
                    // A Mifare reader is written as F on PRIMMESF, ARGOS and PRIMMEACESSO and as M
                    // on every other model. Parse turns both letters back into Mifare, so the
                    // round trip holds for each model.
                    case TipoLeitora.Mifare:
                        if (this.m_modelo == TipoModelo.PRIMMESF || this.m_modelo == TipoModelo.ARGOS || this.m_modelo == TipoModelo.PRIMMEACESSO)
                            configuracaoLeitor += "F}";
                        else
                            configuracaoLeitor += "M}";
                        break;
                }

                // The direction letter follows the '}' directly, so it forms the whole second part
                // of the code.
                configuracaoLeitor += consultor.BuscarSentidoLeitor(this.Direcao, this.m_modelo);

                return configuracaoLeitor;
            }

            /// <summary>
            /// Splits on '}' and needs at least one separator. Text such as "N", with no '}',
            /// returns a reader left at Nenhum and Bloqueado; BuscarConfiguracaoPadrao relies on
            /// this to build its empty readers.
            /// </summary>
            public ConfiguracaoLeitor Parse(string configuracao)
            {
                GarvedexPrimmeAcessoConfiguracao consultor = new GarvedexPrimmeAcessoConfiguracao();
                ConfiguracaoLeitor configuracaoLeitor = new ConfiguracaoLeitor();
                // Copies this template's model into the result, so the result's later ToString
                // uses the same letter tables.
                configuracaoLeitor.InformarModeloEquipamento(this.m_modelo);

                string[] dadosLeitor = configuracao.Split('}');

                if (dadosLeitor.Length > 1)
                {
                    switch (dadosLeitor[0])
                    {
                        // N and D both read as Nenhum. An unlisted letter also leaves Nenhum, the
                        // default of a new reader, but its direction is still decoded.
                        case "N":
                        case "D":
                            configuracaoLeitor.Leitora = TipoLeitora.Nenhum;
                            break;
                        case "B":
                            configuracaoLeitor.Leitora = TipoLeitora.CodigoDeBarras;
                            break;
                        case "W":
                            configuracaoLeitor.Leitora = TipoLeitora.Wiegand;
                            break;
                        case "A":
                            configuracaoLeitor.Leitora = TipoLeitora.AbatrackII;
                            break;
                        case "H":
                            configuracaoLeitor.Leitora = TipoLeitora.ProximidadeEBarras;
                            break;
                        case "M":
                            configuracaoLeitor.Leitora = TipoLeitora.Mifare;
                            break;
                        case "P":
                            configuracaoLeitor.Leitora = TipoLeitora.BarrasWiegandEMifare;
                            break;
                        case "R":
                            configuracaoLeitor.Leitora = TipoLeitora.BarrasMifare;
                            break;
                        case "I":
                            configuracaoLeitor.Leitora = TipoLeitora.WiegandMifare;
                            break;
                        case "F":
                            configuracaoLeitor.Leitora = TipoLeitora.Mifare;
                            break;
                    }

                    // Only the part right after the first '}' is used. For "W}E", dadosLeitor is
                    // ["W", "E"] and the direction becomes Entrada.
                    configuracaoLeitor.Direcao = consultor.BuscarSentidoRespostaEquipamento(dadosLeitor[1], this.m_modelo);
                }

                return configuracaoLeitor;
            }
        }

        /// <summary>
        /// A keypad, encoded as "K}" plus a direction letter when active and as "D}" when not.
        /// Ativado and Direcao are public fields, not properties.
        /// </summary>
        public class ConfiguracaoTeclado
        {
            private TipoModelo m_modelo;

            public bool Ativado;
            public TipoSentido Direcao;

            public void InformarModeloEquipamento(TipoModelo modelo)
            {
                this.m_modelo = modelo;
            }

            /// <summary>
            /// A disabled keypad drops its direction, so Direcao survives a round trip only while
            /// Ativado is set.
            /// </summary>
            public override string ToString()
            {
                if (this.Ativado)
                {
                    GarvedexPrimmeAcessoConfiguracao consultor = new GarvedexPrimmeAcessoConfiguracao();
                    return "K}" + consultor.BuscarSentidoLeitor(this.Direcao, this.m_modelo);
                }
                else
                    return "D}";
            }

            /// <summary>
            /// Returns an inactive keypad for "D", "D}" or an empty first part, without reading a
            /// direction.
            /// </summary>
            public ConfiguracaoTeclado Parse(string configuracao)
            {
                GarvedexPrimmeAcessoConfiguracao consultor = new GarvedexPrimmeAcessoConfiguracao();
                ConfiguracaoTeclado configuracaoTeclado = new ConfiguracaoTeclado();
                configuracaoTeclado.InformarModeloEquipamento(this.m_modelo);

                string[] dadosModuloBiometrico = configuracao.Split('}');

                // Any other first part must be followed by '}' and a direction, because element
                // [1] is indexed directly.
                if (dadosModuloBiometrico[0] != "D" && dadosModuloBiometrico[0].Length > 0)
                {
                    // Only K counts as active. Another letter, such as X, still decodes its
                    // direction but leaves Ativado false.
                    configuracaoTeclado.Ativado = dadosModuloBiometrico[0] == "K";
                    configuracaoTeclado.Direcao = consultor.BuscarSentidoRespostaEquipamento(dadosModuloBiometrico[1], this.m_modelo);
                }

                return configuracaoTeclado;
            }
        }

        /// <summary>
        /// A biometric module, encoded as a sensor letter, '}' and a direction letter, or as "D}"
        /// when disabled. The letters M, L, B and G stand for the TipoBiometria members Suprema,
        /// Lumidigm, B1000 and F1000.
        /// </summary>
        public class ConfiguracaoModuloBiometrico
        {
            private TipoModelo m_modelo;

            public bool Ativado { get; set; }

            public TipoSentido Direcao { get; set; }
            
            public TipoBiometria TipoBiometria { get; set; }

            public void InformarModeloEquipamento(TipoModelo modelo)
            {
                this.m_modelo = modelo;
            }

            /// <summary>
            /// A disabled module writes "D}" and drops both TipoBiometria and Direcao. An active
            /// F1000 module set to Saida becomes "G}S".
            /// </summary>
            public override string ToString()
            {
                if (this.Ativado)
                {
                    GarvedexPrimmeAcessoConfiguracao consultor = new GarvedexPrimmeAcessoConfiguracao();
                    string configuracaoTeclado = "";
                    switch (this.TipoBiometria)
                    {
                        case TipoBiometria.Suprema:
                            configuracaoTeclado += "M}";
                            break;
                        case TipoBiometria.Lumidigm:
                            configuracaoTeclado += "L}";
                            break;
                        case TipoBiometria.B1000:
                            configuracaoTeclado += "B}";
                            break;
                        case TipoBiometria.F1000:
                            configuracaoTeclado += "G}";
                            break;
                    }

                    configuracaoTeclado += consultor.BuscarSentidoLeitor(this.Direcao, this.m_modelo);
                    return configuracaoTeclado;
                }
                else
                    return "D}";
            }

            public ConfiguracaoModuloBiometrico Parse(string configuracao)
            {
                ConfiguracaoModuloBiometrico moduloBiometrico = new ConfiguracaoModuloBiometrico();
                GarvedexPrimmeAcessoConfiguracao consultor = new GarvedexPrimmeAcessoConfiguracao();
                moduloBiometrico.InformarModeloEquipamento(this.m_modelo);

                string[] dadosModuloBiometrico = configuracao.Split('}');

                // Both N and D mark the module as disabled; every other first part counts as
                // active.
                moduloBiometrico.Ativado = dadosModuloBiometrico[0] != "N" && dadosModuloBiometrico[0] != "D";


                // The length test keeps an empty first part away from the switch and the [1]
                // index. A non-empty first part must include '}' and a direction.
                if (moduloBiometrico.Ativado && dadosModuloBiometrico[0].Length > 0)
                {
                    switch (dadosModuloBiometrico[0])
                    {
                        case "M":
                            moduloBiometrico.TipoBiometria = TipoBiometria.Suprema;
                            break;
                        case "L":
                            moduloBiometrico.TipoBiometria = TipoBiometria.Lumidigm;
                            break;
                        case "B":
                            moduloBiometrico.TipoBiometria = TipoBiometria.B1000;
                            break;
                        case "G":
                            moduloBiometrico.TipoBiometria = TipoBiometria.F1000;
                            break;
                    }

                    moduloBiometrico.Direcao = consultor.BuscarSentidoRespostaEquipamento(dadosModuloBiometrico[1], this.m_modelo);
                }

                return moduloBiometrico;
            }
        }

        /// <summary>
        /// A relay, written as a mode letter, '}' and Tempo when it has a mode and a non-zero time;
        /// SomenteEntrada with Tempo 5 becomes "E}5". Any other relay is written as "D}1".
        /// </summary>
        public class ConfiguracaoRele
        {
            /// <summary>
            /// Written as decimal text and read with byte.Parse, so it stays between 0 and 255. A
            /// value of 0 makes ToString write the relay as disabled.
            /// </summary>
            public byte Tempo;

            /// <summary>
            /// Has the same names and numbers as TipoRele. The serialized letters do not all follow
            /// the names: Emergencia is P and AntiPanico is B.
            /// </summary>
            public enum ConfiguracaoAcionamento : byte
            {
                Desativado = 0,
                SomenteEntrada = 1,
                SomenteSaida = 2,
                AmbosOsLados = 3,
                ConformeLista = 4,
                Revista = 5,
                Emergencia = 6,
                Cofre = 7,
                AntiPanico = 8
            }

            public ConfiguracaoAcionamento Acionamento { get; set; }

            public override string ToString()
            {

                string configuracaoRele = string.Empty;

                // Both conditions are needed for an active code. A mode with Tempo 0 is written as
                // "D}1", so it reads back as Desativado with Tempo 1.
                if (this.Acionamento > ConfiguracaoAcionamento.Desativado
                    && this.Tempo > 0)
                {
                    switch (this.Acionamento)
                    {
                        case ConfiguracaoAcionamento.SomenteEntrada: configuracaoRele += "E}"; break;
                        case ConfiguracaoAcionamento.SomenteSaida: configuracaoRele += "S}"; break;
                        case ConfiguracaoAcionamento.ConformeLista: configuracaoRele += "L}"; break;
                        case ConfiguracaoAcionamento.Revista: configuracaoRele += "R}"; break;
                        case ConfiguracaoAcionamento.AmbosOsLados: configuracaoRele += "A}"; break;
                        case ConfiguracaoAcionamento.Cofre: configuracaoRele += "C}"; break;
                        case ConfiguracaoAcionamento.Emergencia: configuracaoRele += "P}"; break;
                        case ConfiguracaoAcionamento.AntiPanico: configuracaoRele += "B}"; break;
                    }

                    configuracaoRele += this.Tempo.ToString();
                }
                else
                    configuracaoRele = "D}1";

                return configuracaoRele;
            }

            /// <summary>
            /// Starts from Desativado with Tempo 1, the same result that "D}1" gives. It changes
            /// only when the first part is something other than D.
            /// </summary>
            public ConfiguracaoRele Parse(string configuracao)
            {
                ConfiguracaoRele configuracaoRele = new ConfiguracaoRele();

                string[] dados = configuracao.Split('}');

                configuracaoRele.Acionamento = ConfiguracaoAcionamento.Desativado;
                configuracaoRele.Tempo = 1;

                // Empty text stays disabled. Any other first part needs '}' followed by a number
                // from 0 to 255; otherwise the index or byte.Parse throws.
                if (!string.IsNullOrEmpty(configuracao) && dados[0] != "D")
                {
                    // An unlisted letter keeps Desativado but still takes the Tempo that follows
                    // it.
                    switch (dados[0])
                    {
                        case "E": configuracaoRele.Acionamento = ConfiguracaoAcionamento.SomenteEntrada; break;
                        case "S": configuracaoRele.Acionamento = ConfiguracaoAcionamento.SomenteSaida; break;
                        case "L": configuracaoRele.Acionamento = ConfiguracaoAcionamento.ConformeLista; break;
                        case "R": configuracaoRele.Acionamento = ConfiguracaoAcionamento.Revista; break;
                        case "A": configuracaoRele.Acionamento = ConfiguracaoAcionamento.AmbosOsLados; break;
                        case "C": configuracaoRele.Acionamento = ConfiguracaoAcionamento.Cofre; break;
                        case "P": configuracaoRele.Acionamento = ConfiguracaoAcionamento.Emergencia; break;
                        case "B": configuracaoRele.Acionamento = ConfiguracaoAcionamento.AntiPanico; break;
                    }

                    configuracaoRele.Tempo = byte.Parse(dados[1]);
                }

                return configuracaoRele;
            }
        }

        /// <summary>
        /// A sensor, written as a type letter, '}' and the digits of the relays it is tied to.
        /// Porta with Rele1 and Rele3 becomes "P}13".
        /// </summary>
        public class ConfiguracaoSensor
        {            
            public enum ConfiguracaoTipoSensor : byte
            {
                Desativado = 0,
                Botao = 1,
                Porta = 2,
                Alarme = 3
            }

            public ConfiguracaoTipoSensor TipoSensor { get; set; }

            /// <summary>
            /// Rele1 to Rele3 flag which relays this sensor is tied to. At least one flag must be
            /// set for the sensor to be written as active.
            /// </summary>
            public bool Rele1;

            public bool Rele2;

            public bool Rele3;

            public override string ToString()
            {
                string configuracaoSensor = string.Empty;

                // A typed sensor with no relay flag is written as "D}" and reads back as
                // Desativado.
                if (this.TipoSensor > ConfiguracaoTipoSensor.Desativado && (this.Rele1 || this.Rele2 || this.Rele3))
                {
                    switch (this.TipoSensor)
                    {
                        case ConfiguracaoTipoSensor.Alarme: configuracaoSensor += "A}"; break;
                        case ConfiguracaoTipoSensor.Botao: configuracaoSensor += "B}"; break;
                        case ConfiguracaoTipoSensor.Porta: configuracaoSensor += "P}"; break;
                    }

                    // Digits are appended in the fixed order 1, 2, 3, so the same flags always
                    // give the same text.
                    if (this.Rele1) configuracaoSensor += "1";
                    if (this.Rele2) configuracaoSensor += "2";
                    if (this.Rele3) configuracaoSensor += "3";
                }
                else
                    configuracaoSensor = "D}";

                return configuracaoSensor;
            }

            /// <summary>
            /// An empty or D first part leaves a disabled sensor with no relays.
            /// </summary>
            public ConfiguracaoSensor Parse(string configuracao)
            {
                ConfiguracaoSensor configuracaoSensor = new ConfiguracaoSensor();

                string[] dados = configuracao.Split('}');
                configuracaoSensor.TipoSensor = ConfiguracaoTipoSensor.Desativado;

                // Any other first part must include '}'. The relay part after it may be empty, as
                // in "P}", which gives Porta with no relays.
                if (dados[0] != "" && dados[0] != "D")
                {
                    switch (dados[0])
                    {
                        case "A": configuracaoSensor.TipoSensor = ConfiguracaoTipoSensor.Alarme; break;
                        case "B": configuracaoSensor.TipoSensor = ConfiguracaoTipoSensor.Botao; break;
                        case "P": configuracaoSensor.TipoSensor = ConfiguracaoTipoSensor.Porta; break;
                    }

                    // Characters other than 1, 2 and 3 are skipped, and a repeated digit just sets
                    // the same flag again.
                    foreach (char rele in dados[1].ToCharArray())
                    {
                        if (rele == '1') configuracaoSensor.Rele1 = true;
                        if (rele == '2') configuracaoSensor.Rele2 = true;
                        if (rele == '3') configuracaoSensor.Rele3 = true;
                    }
                }

                return configuracaoSensor;
            }
        }
                
        #endregion

        #region Métodos

        /// <summary>
        /// Runs every check and collects all failures instead of stopping at the first; an empty
        /// list means the configuration passed. Each Erro pairs a field key with a message. A key
        /// can appear more than once, as ipServidor and veraoInicio can.
        /// </summary>
        public List<Erro> ConsistirDados(GarvedexPrimmeAcessoConfiguracao configuracao)
        {
            List<Erro> erros = new List<Erro>();

            // Rejects only passwords shorter than 9 characters, and only on ARGOS with the
            // password enabled.
            if (configuracao.Modelo == TipoModelo.ARGOS
                && configuracao.HabilitarSenhaAcesso
                && configuracao.SenhaAcesso.Length < 9)
                erros.Add(new Erro("senhaAcesso", "A Senha de Acesso deve ter 9 dígitos"));

            // The limit is 16 characters. The default " PRIMME ACESSO " has 15, so it passes.
            if (configuracao.MensagemDisplay.Length > 16)
                erros.Add(new Erro("mensagemDisplay", "A mensagem deve conter no máximo 16 caracteres"));

            // The PRIMMESF checks run whether or not HabilitarSenhaAcesso is set, and they
            // dereference SenhaAcesso and all four readers, so all of these must be non-null on
            // that model.
            if (configuracao.Modelo == TipoModelo.PRIMMESF)
            {
                if (configuracao.SenhaAcesso.Length != 6)
                    erros.Add(new Erro("senhaAcesso", "A Senha de Acesso deve ter 6 dígitos"));

                // On PRIMMESF, Leitor1 may only be a barcode reader or none. This is stricter than
                // the list that ConsistirLeitoraPrimmeSf allows for the other readers.
                if (configuracao.Leitor1.Leitora != TipoLeitora.CodigoDeBarras
                    && configuracao.Leitor1.Leitora != TipoLeitora.Nenhum)
                    erros.Add(new Erro("leitor1", "Tipo de leitora não suportada"));

                // ConsistirLeitoraPrimmeSf returns true for an unsupported type, so true here adds
                // an error.
                if (this.ConsistirLeitoraPrimmeSf(configuracao.Leitor2.Leitora))
                    erros.Add(new Erro("leitor2", "Tipo de leitora não suportada"));

                if (this.ConsistirLeitoraPrimmeSf(configuracao.LeitorExterno.Leitora))
                    erros.Add(new Erro("leitorExterno", "Tipo de leitora não suportada"));

                if (this.ConsistirLeitoraPrimmeSf(configuracao.Leitor5.Leitora))
                    erros.Add(new Erro("leitor5", "Tipo de leitora não suportada"));
            }

            // Valid ports run from 1 to 65535, so 0 and 65536 are both reported.
            if (configuracao.PortaTcp < 1 || configuracao.PortaTcp > 65535)
                erros.Add(new Erro("portaTcp", "Preencha a porta de comunicação corretamente"));
             
            // Online biometrics need a communication mode of Online or OnOff and a biometric
            // direction other than Bloqueado. Smartx1 equals ModoAcessoProx, so it is rejected as
            // well.
            if (configuracao.BiometriaOnline)
            {
                if (configuracao.ModoComunicacao == TipoModoComunicacao.Offline
                    || configuracao.ModoComunicacao == TipoModoComunicacao.ModoAcessoProx
                    || configuracao.ModuloBiometrico.Direcao == TipoSentido.Bloqueado)
                    erros.Add(new Erro("biometriaOnline", "Para utilizar Biometria Online deve-se ativar o Leitor Biométrico e utilizar modo de comunicação Online ou OnOff"));
            }

            // Client mode requires a server IP. When a secure connection is enabled, its IP must
            // match the server IP exactly, including case and spaces.
            if (configuracao.ModoTcp == Garvedex8xConfiguracaoBase.TipoModoTcp.Cliente)
            {
                if(string.IsNullOrWhiteSpace(configuracao.IpServidor))
                    erros.Add(new Erro("ipServidor", "Para utilizar comunicação em modo cliente é necessário informar o IP do servidor"));

                // This error uses the ipServidor key, the same key as the missing-IP error above.
                if(configuracao.HabilitarConexaoSegura && configuracao.IpConexaoSegura != configuracao.IpServidor)
                    erros.Add(new Erro("ipServidor", "Ao utilizar comunicação em modo cliente o IP da conexão segura deve ser o mesmo do servidor"));
            }

            // PRIMMEACESSO does not accept Cofre, Revista or Emergencia on any relay. Null relays
            // are skipped rather than reported.
            if (configuracao.Modelo == TipoModelo.PRIMMEACESSO)
            {                
                if (configuracao.Rele1 != null
                    && (configuracao.Rele1.Acionamento == ConfiguracaoRele.ConfiguracaoAcionamento.Cofre
                    || configuracao.Rele1.Acionamento == ConfiguracaoRele.ConfiguracaoAcionamento.Revista
                    || configuracao.Rele1.Acionamento == ConfiguracaoRele.ConfiguracaoAcionamento.Emergencia))
                {
                    erros.Add(new Erro("rele1", "Configuração de relé não suportada por este equipamento"));
                }

                if (configuracao.Rele2 != null
                    && (configuracao.Rele2.Acionamento == ConfiguracaoRele.ConfiguracaoAcionamento.Cofre
                    || configuracao.Rele2.Acionamento == ConfiguracaoRele.ConfiguracaoAcionamento.Revista
                    || configuracao.Rele2.Acionamento == ConfiguracaoRele.ConfiguracaoAcionamento.Emergencia))
                {
                    erros.Add(new Erro("rele2", "Configuração de relé não suportada por este equipamento"));
                }

                if (configuracao.Rele3 != null
                    && (configuracao.Rele3.Acionamento == ConfiguracaoRele.ConfiguracaoAcionamento.Cofre
                    || configuracao.Rele3.Acionamento == ConfiguracaoRele.ConfiguracaoAcionamento.Revista
                    || configuracao.Rele3.Acionamento == ConfiguracaoRele.ConfiguracaoAcionamento.Emergencia))
                {
                    erros.Add(new Erro("rele3", "Configuração de relé não suportada por este equipamento"));
                }
            }

            // Summer time needs both dates set and the start strictly before the end. If both
            // dates are left at DateTime.MinValue, all three errors are added: two for the missing
            // dates and one because equal dates fail the order test.
            if (configuracao.HabilitarHorarioVerao)
            {
                if (configuracao.VeraoInicio == DateTime.MinValue)
                    erros.Add(new Erro("veraoInicio", "Preencha o horário de verão corretamente"));

                if (configuracao.VeraoFim == DateTime.MinValue)
                    erros.Add(new Erro("veraoFim", "Preencha o horário de verão corretamente"));

                if (configuracao.VeraoInicio >= configuracao.VeraoFim)
                    erros.Add(new Erro("veraoInicio", "A data inicial não pode ser maior ou igual a data final"));
            }

            // This check applies in every TCP mode. In client mode, a blank secure IP next to a
            // non-blank server IP produces both this error and the ipServidor mismatch.
            if (configuracao.HabilitarConexaoSegura
                && string.IsNullOrWhiteSpace(configuracao.IpConexaoSegura))
                erros.Add(new Erro("ipConexaoSegura", "Para utilizar conexão segura é necessário informar o IP"));
            
            return erros;
        }

        /// <summary>
        /// Reads text built by the other ConverterConfiguracao overload. Null, empty or
        /// whitespace-only text returns the defaults. Parsing overwrites a BuscarConfiguracaoPadrao
        /// result, so fields past the end of a shorter text keep their default values. Malformed
        /// numbers, booleans or dates throw from the Convert, byte.Parse or ParseExact calls.
        /// </summary>
        public GarvedexPrimmeAcessoConfiguracao ConverterConfiguracao(string configuracaoEquipamento)
        {
            if (string.IsNullOrWhiteSpace(configuracaoEquipamento))
                return this.BuscarConfiguracaoPadrao();

            // These instances are templates whose Parse builds the actual sub-objects. The relay
            // and sensor templates carry no model.
            ConfiguracaoLeitor consultorLeitor = new ConfiguracaoLeitor();
            ConfiguracaoTeclado consultorTeclado = new ConfiguracaoTeclado();
            ConfiguracaoModuloBiometrico consultorModuloBiometrico = new ConfiguracaoModuloBiometrico();
            ConfiguracaoRele consultorRele = new ConfiguracaoRele();
            ConfiguracaoSensor consultorSensor = new ConfiguracaoSensor();
            // The last character of the input is dropped before splitting on '\\', because the
            // matching writer ends its text with a trailing separator. Field order is positional
            // and has to match ConverterConfiguracao(GarvedexPrimmeAcessoConfiguracao) exactly. For
            // example, "0\\7\\True\\" becomes "0\\7\\True", which splits into three fields.
            string[] configuracoes = configuracaoEquipamento.Substring(0, configuracaoEquipamento.Length - 1).Split('\\');
            GarvedexPrimmeAcessoConfiguracao configuracaoGarvedex = this.BuscarConfiguracaoPadrao();

            // The model is read first because the reader, keypad and biometric templates need it
            // before their Parse calls. If it were read later, directions would be decoded with
            // the PRIMMEACESSO table.
            configuracaoGarvedex.Modelo = (TipoModelo)Convert.ToByte(configuracoes[0]);

            consultorLeitor.InformarModeloEquipamento(configuracaoGarvedex.Modelo);
            consultorTeclado.InformarModeloEquipamento(configuracaoGarvedex.Modelo);
            consultorModuloBiometrico.InformarModeloEquipamento(configuracaoGarvedex.Modelo);

            configuracaoGarvedex.Volume = Convert.ToInt32(configuracoes[1]);

            // Booleans are stored as the True or False text that bool.ToString writes, and
            // Convert.ToBoolean accepts either letter case.
            configuracaoGarvedex.EmitirSom = Convert.ToBoolean(configuracoes[2]);

            configuracaoGarvedex.MensagemDisplay = Convert.ToString(configuracoes[3]);
            
            configuracaoGarvedex.LayoutTeclado = (Garvedex8xConfiguracaoBase.TipoLayoutTeclado)Convert.ToByte(configuracoes[4]);

            configuracaoGarvedex.LeitorasVerificamDigital = Convert.ToBoolean(configuracoes[5]);

            configuracaoGarvedex.HabilitarCadastroAutomatico = Convert.ToBoolean(configuracoes[6]);

            configuracaoGarvedex.ModoTcp = (Garvedex8xConfiguracaoBase.TipoModoTcp)Convert.ToByte(configuracoes[7]);

            configuracaoGarvedex.IpServidor = Convert.ToString(configuracoes[8]);

            configuracaoGarvedex.PortaTcp = Convert.ToInt32(configuracoes[9]);

            configuracaoGarvedex.MascaraSubRede = Convert.ToString(configuracoes[10]);

            configuracaoGarvedex.Gateway = Convert.ToString(configuracoes[11]);

            configuracaoGarvedex.DNS = Convert.ToString(configuracoes[12]);

            configuracaoGarvedex.MAC = Convert.ToString(configuracoes[13]);

            configuracaoGarvedex.UtilizandoDHCP = Convert.ToBoolean(configuracoes[14]);

            configuracaoGarvedex.DesativarICMP = Convert.ToBoolean(configuracoes[15]);

            configuracaoGarvedex.HabilitarConexaoSegura = Convert.ToBoolean(configuracoes[16]);

            configuracaoGarvedex.IpConexaoSegura = Convert.ToString(configuracoes[17]);

            configuracaoGarvedex.HabilitarSenhaAcesso = Convert.ToBoolean(configuracoes[18]);

            configuracaoGarvedex.SenhaAcesso = Convert.ToString(configuracoes[19]);

            // Fields 20 to 25 place the biometric module between Leitor2 and LeitorExterno,
            // matching the writer's order.
            configuracaoGarvedex.Leitor1 = consultorLeitor.Parse(configuracoes[20]);

            configuracaoGarvedex.Leitor2 = consultorLeitor.Parse(configuracoes[21]);

            configuracaoGarvedex.ModuloBiometrico = consultorModuloBiometrico.Parse(configuracoes[22]);

            configuracaoGarvedex.LeitorExterno = consultorLeitor.Parse(configuracoes[23]);

            configuracaoGarvedex.Leitor5 = consultorLeitor.Parse(configuracoes[24]);

            configuracaoGarvedex.Teclado = consultorTeclado.Parse(configuracoes[25]);

            configuracaoGarvedex.VersaoProduto = Convert.ToString(configuracoes[26]);

            configuracaoGarvedex.VersaoProtocolo = Convert.ToString(configuracoes[27]);

            // Field 28 is optional. A text that ends after field 27 keeps UltimoIndiceBatidas at
            // 0.
            if (configuracoes.Length > 28)
                configuracaoGarvedex.UltimoIndiceBatidas = Convert.ToInt64(configuracoes[28]);

            // Once field 29 exists, every field through 44 is read with no further length check,
            // so the text must contain all of them.
            if (configuracoes.Length > 29)
            {
                configuracaoGarvedex.Rele1 = consultorRele.Parse(configuracoes[29]);

                configuracaoGarvedex.Rele2 = consultorRele.Parse(configuracoes[30]);

                configuracaoGarvedex.Rele3 = consultorRele.Parse(configuracoes[31]);

                configuracaoGarvedex.Sensor1 = consultorSensor.Parse(configuracoes[32]);

                configuracaoGarvedex.Sensor2 = consultorSensor.Parse(configuracoes[33]);

                configuracaoGarvedex.Sensor3 = consultorSensor.Parse(configuracoes[34]);

                configuracaoGarvedex.Sensor4 = consultorSensor.Parse(configuracoes[35]);

                configuracaoGarvedex.Tamper = (TipoTamper)Convert.ToByte(configuracoes[36]);

                configuracaoGarvedex.Sensibilidade = Convert.ToByte(configuracoes[37]);

                configuracaoGarvedex.Seguranca = Convert.ToByte(configuracoes[38]);

                configuracaoGarvedex.QualidadeImagem = Convert.ToByte(configuracoes[39]);

                configuracaoGarvedex.QualidadeMinimaCadastro = Convert.ToByte(configuracoes[40]);

                configuracaoGarvedex.Luminosidade = (TipoLuminosidade)Convert.ToByte(configuracoes[41]);

                configuracaoGarvedex.AutoOn = Convert.ToBoolean(configuracoes[42]);

                configuracaoGarvedex.Bio1N = Convert.ToBoolean(configuracoes[43]);

                configuracaoGarvedex.BiometriaOnline = Convert.ToBoolean(configuracoes[44]);
            }

            // A text with more than 45 fields is read through field 67, the last one the writer
            // produces, for 68 fields in all.
            if (configuracoes.Length > 45)
            {
                configuracaoGarvedex.HabilitarHorarioVerao = Convert.ToBoolean(configuracoes[45]);

                // The two date fields are always present, because the writer formats the dates
                // even when summer time is off. They are parsed only when it is on; otherwise both
                // dates are reset to DateTime.MinValue.
                if (configuracaoGarvedex.HabilitarHorarioVerao)
                {
                    // ParseExact requires exactly a two-digit day, a two-digit month and a
                    // four-digit year separated by slashes, the format the writer uses.
                    configuracaoGarvedex.VeraoInicio = DateTime.ParseExact(configuracoes[46], "dd/MM/yyyy", CultureInfo.InvariantCulture);

                    configuracaoGarvedex.VeraoFim = DateTime.ParseExact(configuracoes[47], "dd/MM/yyyy", CultureInfo.InvariantCulture);

                }
                else
                {
                    configuracaoGarvedex.VeraoInicio = DateTime.MinValue;

                    configuracaoGarvedex.VeraoFim = DateTime.MinValue;
                }

                configuracaoGarvedex.MensagemEntradaLinha1 = (TipoMensagensPadrao)Convert.ToByte(configuracoes[48]);

                configuracaoGarvedex.MensagemEntradaLinha1Personalizada = Convert.ToString(configuracoes[49]);

                configuracaoGarvedex.MensagemEntradaLinha2 = (TipoMensagensPadrao)Convert.ToByte(configuracoes[50]);

                configuracaoGarvedex.MensagemEntradaLinha2Personalizada = Convert.ToString(configuracoes[51]);

                configuracaoGarvedex.MensagemSaidaLinha1 = (TipoMensagensPadrao)Convert.ToByte(configuracoes[52]);

                configuracaoGarvedex.MensagemSaidaLinha1Personalizada = Convert.ToString(configuracoes[53]);

                configuracaoGarvedex.MensagemSaidaLinha2 = (TipoMensagensPadrao)Convert.ToByte(configuracoes[54]);

                configuracaoGarvedex.MensagemSaidaLinha2Personalizada = Convert.ToString(configuracoes[55]);

                configuracaoGarvedex.GerenciamentoAcesso = (TipoGerenciamentoAcesso)Convert.ToByte(configuracoes[56]);

                configuracaoGarvedex.AtivarMaster = Convert.ToBoolean(configuracoes[57]);

                configuracaoGarvedex.ControlarValidade = Convert.ToBoolean(configuracoes[58]);

                configuracaoGarvedex.ControlarHorarios = Convert.ToBoolean(configuracoes[59]);

                // The cast has no range check, so an out-of-range byte becomes an unnamed enum
                // value instead of an error.
                configuracaoGarvedex.ModoComunicacao = (TipoModoComunicacao)Convert.ToByte(configuracoes[60]);

                configuracaoGarvedex.GravacaoRegistros = (TipoGravacaoRegistros)Convert.ToByte(configuracoes[61]);

                configuracaoGarvedex.ValidacaoOff = Convert.ToBoolean(configuracoes[62]);

                configuracaoGarvedex.TimeoutOnline = Convert.ToInt32(configuracoes[63]);

                configuracaoGarvedex.LatenciaOffline = Convert.ToInt32(configuracoes[64]);

                configuracaoGarvedex.HabilitarPassback = Convert.ToBoolean(configuracoes[65]);

                configuracaoGarvedex.TempoPassback = Convert.ToUInt32(configuracoes[66]);

                configuracaoGarvedex.DirecaoPassback = Convert.ToBoolean(configuracoes[67]);
            }

            return configuracaoGarvedex;
        }

        /// <summary>
        /// Writes one line per field with AppendLine and then replaces each Environment.NewLine
        /// with a backslash. A field whose text contains a backslash or a newline would shift every
        /// later position, so free-text fields must not contain either. A null string becomes an
        /// empty field.
        /// </summary>
        public string ConverterConfiguracao(GarvedexPrimmeAcessoConfiguracao configuracaoGarvedex)
        {
            StringBuilder configuracao = new StringBuilder();

            // Pushes the current Modelo into each model-dependent sub-object before its ToString
            // is called, so the letters follow the model even if Modelo changed after the
            // sub-objects were built. This modifies the sub-objects of the configuration that was
            // passed in.
            configuracaoGarvedex.Leitor1.InformarModeloEquipamento(configuracaoGarvedex.Modelo);
            configuracaoGarvedex.Leitor2.InformarModeloEquipamento(configuracaoGarvedex.Modelo);
            configuracaoGarvedex.LeitorExterno.InformarModeloEquipamento(configuracaoGarvedex.Modelo);
            configuracaoGarvedex.Leitor5.InformarModeloEquipamento(configuracaoGarvedex.Modelo);
            configuracaoGarvedex.Teclado.InformarModeloEquipamento(configuracaoGarvedex.Modelo);
            configuracaoGarvedex.ModuloBiometrico.InformarModeloEquipamento(configuracaoGarvedex.Modelo);

            // Enums are written as their numeric byte value rather than their name, which is what
            // the reader's Convert.ToByte expects.
            configuracao.AppendLine(((byte)configuracaoGarvedex.Modelo).ToString());
            configuracao.AppendLine(configuracaoGarvedex.Volume.ToString());
            configuracao.AppendLine(configuracaoGarvedex.EmitirSom.ToString());
            configuracao.AppendLine(configuracaoGarvedex.MensagemDisplay);
            configuracao.AppendLine(((byte)configuracaoGarvedex.LayoutTeclado).ToString());
            configuracao.AppendLine(configuracaoGarvedex.LeitorasVerificamDigital.ToString());
            configuracao.AppendLine(configuracaoGarvedex.HabilitarCadastroAutomatico.ToString());
            configuracao.AppendLine(((byte)configuracaoGarvedex.ModoTcp).ToString());
            configuracao.AppendLine(configuracaoGarvedex.IpServidor);
            configuracao.AppendLine(configuracaoGarvedex.PortaTcp.ToString());
            configuracao.AppendLine(configuracaoGarvedex.MascaraSubRede);
            configuracao.AppendLine(configuracaoGarvedex.Gateway);
            configuracao.AppendLine(configuracaoGarvedex.DNS);
            configuracao.AppendLine(configuracaoGarvedex.MAC);
            configuracao.AppendLine(configuracaoGarvedex.UtilizandoDHCP.ToString());
            configuracao.AppendLine(configuracaoGarvedex.DesativarICMP.ToString());
            configuracao.AppendLine(configuracaoGarvedex.HabilitarConexaoSegura.ToString());
            configuracao.AppendLine(configuracaoGarvedex.IpConexaoSegura);
            configuracao.AppendLine(configuracaoGarvedex.HabilitarSenhaAcesso.ToString());
            configuracao.AppendLine(configuracaoGarvedex.SenhaAcesso);
            configuracao.AppendLine(configuracaoGarvedex.Leitor1.ToString());
            configuracao.AppendLine(configuracaoGarvedex.Leitor2.ToString());
            configuracao.AppendLine(configuracaoGarvedex.ModuloBiometrico.ToString());
            configuracao.AppendLine(configuracaoGarvedex.LeitorExterno.ToString());
            configuracao.AppendLine(configuracaoGarvedex.Leitor5.ToString());
            configuracao.AppendLine(configuracaoGarvedex.Teclado.ToString());
            configuracao.AppendLine(configuracaoGarvedex.VersaoProduto);
            configuracao.AppendLine(configuracaoGarvedex.VersaoProtocolo);
            // This field and all the fields after it are always written, so text from this method
            // always has 68 fields and takes every optional branch of the reader.
            configuracao.AppendLine(configuracaoGarvedex.UltimoIndiceBatidas.ToString());
            configuracao.AppendLine(configuracaoGarvedex.Rele1.ToString());
            configuracao.AppendLine(configuracaoGarvedex.Rele2.ToString());
            configuracao.AppendLine(configuracaoGarvedex.Rele3.ToString());
            configuracao.AppendLine(configuracaoGarvedex.Sensor1.ToString());
            configuracao.AppendLine(configuracaoGarvedex.Sensor2.ToString());
            configuracao.AppendLine(configuracaoGarvedex.Sensor3.ToString());
            configuracao.AppendLine(configuracaoGarvedex.Sensor4.ToString());
            configuracao.AppendLine(((byte)configuracaoGarvedex.Tamper).ToString());
            configuracao.AppendLine(configuracaoGarvedex.Sensibilidade.ToString());
            configuracao.AppendLine(configuracaoGarvedex.Seguranca.ToString());
            configuracao.AppendLine(configuracaoGarvedex.QualidadeImagem.ToString());
            configuracao.AppendLine(configuracaoGarvedex.QualidadeMinimaCadastro.ToString());
            configuracao.AppendLine(((byte)configuracaoGarvedex.Luminosidade).ToString());
            configuracao.AppendLine(configuracaoGarvedex.AutoOn.ToString());
            configuracao.AppendLine(configuracaoGarvedex.Bio1N.ToString());
            configuracao.AppendLine(configuracaoGarvedex.BiometriaOnline.ToString());
            // The dates that follow are written even when the flag is off. The reader then skips
            // them, so unset DateTime.MinValue dates cause no parse error.
            configuracao.AppendLine(configuracaoGarvedex.HabilitarHorarioVerao.ToString());
            // The dates are formatted with InvariantCulture, as the reader uses. The "/" in the
            // format is culture-dependent, so the current culture would not always parse back.
            configuracao.AppendLine(configuracaoGarvedex.VeraoInicio.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture));
            configuracao.AppendLine(configuracaoGarvedex.VeraoFim.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture));
            configuracao.AppendLine(((byte)configuracaoGarvedex.MensagemEntradaLinha1).ToString());
            configuracao.AppendLine(configuracaoGarvedex.MensagemEntradaLinha1Personalizada);
            configuracao.AppendLine(((byte)configuracaoGarvedex.MensagemEntradaLinha2).ToString());
            configuracao.AppendLine(configuracaoGarvedex.MensagemEntradaLinha2Personalizada);
            configuracao.AppendLine(((byte)configuracaoGarvedex.MensagemSaidaLinha1).ToString());
            configuracao.AppendLine(configuracaoGarvedex.MensagemSaidaLinha1Personalizada);
            configuracao.AppendLine(((byte)configuracaoGarvedex.MensagemSaidaLinha2).ToString());
            configuracao.AppendLine(configuracaoGarvedex.MensagemSaidaLinha2Personalizada);
            configuracao.AppendLine(((byte)configuracaoGarvedex.GerenciamentoAcesso).ToString());
            configuracao.AppendLine(configuracaoGarvedex.AtivarMaster.ToString());
            configuracao.AppendLine(configuracaoGarvedex.ControlarValidade.ToString());
            configuracao.AppendLine(configuracaoGarvedex.ControlarHorarios.ToString());
            configuracao.AppendLine(((byte)configuracaoGarvedex.ModoComunicacao).ToString());
            configuracao.AppendLine(((byte)configuracaoGarvedex.GravacaoRegistros).ToString());
            configuracao.AppendLine(configuracaoGarvedex.ValidacaoOff.ToString());
            configuracao.AppendLine(configuracaoGarvedex.TimeoutOnline.ToString());
            configuracao.AppendLine(configuracaoGarvedex.LatenciaOffline.ToString());
            configuracao.AppendLine(configuracaoGarvedex.HabilitarPassback.ToString());
            configuracao.AppendLine(configuracaoGarvedex.TempoPassback.ToString());
            configuracao.AppendLine(configuracaoGarvedex.DirecaoPassback.ToString());

            // The Replace also turns the final line ending into a trailing backslash, which the
            // reader strips before splitting.
            return configuracao.ToString().Replace(Environment.NewLine, "\\");
        }
                
        /// <summary>
        /// Returns true when the reader type is not supported on PRIMMESF. Nenhum, CodigoDeBarras,
        /// Wiegand, AbatrackII and Mifare, plus their aliases, return false. Combination readers
        /// such as ProximidadeEBarras or WiegandMifare return true.
        /// </summary>
        private bool ConsistirLeitoraPrimmeSf(TipoLeitora tipo)
        {
            if (tipo == TipoLeitora.Nenhum
                || tipo == TipoLeitora.CodigoDeBarras
                || tipo == TipoLeitora.Wiegand
                || tipo == TipoLeitora.AbatrackII
                || tipo == TipoLeitora.Mifare)
                return false;
            else
                return true;
        }

        /// <summary>
        /// Builds a new configuration with fixed starting values. It is the result for empty input
        /// and also the base that the text reader overwrites field by field. Properties not
        /// assigned here keep their type defaults, such as 0 for UltimoIndiceBatidas and Desativado
        /// for Tamper.
        /// </summary>
        private GarvedexPrimmeAcessoConfiguracao BuscarConfiguracaoPadrao()
        {
            GarvedexPrimmeAcessoConfiguracao configuracaoGarvedex = new GarvedexPrimmeAcessoConfiguracao();
            ConfiguracaoLeitor consultorLeitor = new ConfiguracaoLeitor();
            ConfiguracaoTeclado consultorTeclado = new ConfiguracaoTeclado();
            ConfiguracaoModuloBiometrico consultorModuloBiometrico = new ConfiguracaoModuloBiometrico();
            ConfiguracaoRele consultorRele = new ConfiguracaoRele();
            ConfiguracaoSensor consultorSensor = new ConfiguracaoSensor();           

            configuracaoGarvedex.Modelo = TipoModelo.PRIMMEACESSO;
            configuracaoGarvedex.Volume = 7;
            configuracaoGarvedex.EmitirSom = true;
            configuracaoGarvedex.MensagemDisplay = " PRIMME ACESSO ";
            configuracaoGarvedex.LayoutTeclado = Garvedex8xConfiguracaoBase.TipoLayoutTeclado.ABNT2;
            configuracaoGarvedex.LeitorasVerificamDigital = false;
            configuracaoGarvedex.HabilitarCadastroAutomatico = false;
            configuracaoGarvedex.ModoTcp = Garvedex8xConfiguracaoBase.TipoModoTcp.Servidor;
            configuracaoGarvedex.IpConexaoSegura = string.Empty;
            configuracaoGarvedex.PortaTcp = 3000;
            configuracaoGarvedex.MascaraSubRede = "192.168.0.1";
            configuracaoGarvedex.Gateway = "192.168.0.1";
            configuracaoGarvedex.DNS = "192.168.0.1";
            configuracaoGarvedex.DesativarICMP = false;
            configuracaoGarvedex.UtilizandoDHCP = false;
            configuracaoGarvedex.HabilitarConexaoSegura = false;
            configuracaoGarvedex.IpConexaoSegura = string.Empty;
            configuracaoGarvedex.HabilitarSenhaAcesso = false;
            configuracaoGarvedex.SenhaAcesso = string.Empty;

            // The model is set before the Parse calls, so the empty readers, keypad and module
            // carry PRIMMEACESSO.
            consultorLeitor.InformarModeloEquipamento(configuracaoGarvedex.Modelo);
            consultorTeclado.InformarModeloEquipamento(configuracaoGarvedex.Modelo);
            consultorModuloBiometrico.InformarModeloEquipamento(configuracaoGarvedex.Modelo);

            // "N" has no '}', so Parse returns a reader with type Nenhum and direction Bloqueado.
            configuracaoGarvedex.Leitor1 = consultorLeitor.Parse("N");
            configuracaoGarvedex.Leitor2 = consultorLeitor.Parse("N");
            // "D" gives a disabled module and a disabled keypad without reading any direction.
            configuracaoGarvedex.ModuloBiometrico = consultorModuloBiometrico.Parse("D");
            configuracaoGarvedex.LeitorExterno = consultorLeitor.Parse("N");
            configuracaoGarvedex.Leitor5 = consultorLeitor.Parse("N");
            configuracaoGarvedex.Teclado = consultorTeclado.Parse("D");

            // "D" gives a disabled relay with Tempo 1, and further down it gives sensors with no
            // type and no relays.
            configuracaoGarvedex.Rele1 = consultorRele.Parse("D");

            configuracaoGarvedex.Rele2 = consultorRele.Parse("D");

            configuracaoGarvedex.Rele3 = consultorRele.Parse("D");

            configuracaoGarvedex.Sensor1 = consultorSensor.Parse("D");

            configuracaoGarvedex.Sensor2 = consultorSensor.Parse("D");

            configuracaoGarvedex.Sensor3 = consultorSensor.Parse("D");

            configuracaoGarvedex.Sensor4 = consultorSensor.Parse("D");

            configuracaoGarvedex.Sensibilidade = 55;

            configuracaoGarvedex.Seguranca = 54;

            configuracaoGarvedex.QualidadeImagem = 49;

            configuracaoGarvedex.QualidadeMinimaCadastro = 70;

            configuracaoGarvedex.Luminosidade = Garvedex8xConfiguracaoBase.TipoLuminosidade.Externa;

            configuracaoGarvedex.AutoOn = false;

            configuracaoGarvedex.Bio1N = false;

            configuracaoGarvedex.BiometriaOnline = false;

            configuracaoGarvedex.TimeoutOnline = 10000;

            configuracaoGarvedex.LatenciaOffline = 60;

            configuracaoGarvedex.GerenciamentoAcesso = TipoGerenciamentoAcesso.LivreTodos;

            configuracaoGarvedex.GravacaoRegistros = TipoGravacaoRegistros.Todos;

            configuracaoGarvedex.ModoComunicacao = TipoModoComunicacao.Offline;

            configuracaoGarvedex.MensagemEntradaLinha1 = TipoMensagensPadrao.Saudacao;
            configuracaoGarvedex.MensagemEntradaLinha1Personalizada = string.Empty;

            configuracaoGarvedex.MensagemEntradaLinha2 = TipoMensagensPadrao.NomeDoEmpregado;
            configuracaoGarvedex.MensagemEntradaLinha2Personalizada = string.Empty;

            configuracaoGarvedex.MensagemSaidaLinha1 = TipoMensagensPadrao.Saudacao;
            configuracaoGarvedex.MensagemSaidaLinha1Personalizada = string.Empty;

            configuracaoGarvedex.MensagemSaidaLinha2 = TipoMensagensPadrao.NomeDoEmpregado;
            configuracaoGarvedex.MensagemSaidaLinha2Personalizada = string.Empty;

            return configuracaoGarvedex;
        }

        /// <summary>
        /// Maps a direction to its one-letter code. PRIMMEACESSO uses L for Ambos and A for
        /// Pergunta, while the other models use A and P. A value outside the enum gives an empty
        /// string.
        /// </summary>
        private string BuscarSentidoLeitor(TipoSentido direcao, TipoModelo modeloEquipamento)
        {
            string configuracaoLeitor = string.Empty;

            switch (direcao)
            {
                case TipoSentido.Entrada: configuracaoLeitor += "E"; break;
                case TipoSentido.Saida: configuracaoLeitor += "S"; break;
                case TipoSentido.Bloqueado: configuracaoLeitor += "B"; break;
                case TipoSentido.Automatico: configuracaoLeitor += "U"; break;
                case TipoSentido.Ambos:
                    if (modeloEquipamento == TipoModelo.PRIMMEACESSO)
                        configuracaoLeitor += "L";
                    else
                        configuracaoLeitor += "A";
                    break;
                case TipoSentido.Pergunta:
                    if (modeloEquipamento == TipoModelo.PRIMMEACESSO)
                        configuracaoLeitor += "A";
                    else
                        configuracaoLeitor += "P";
                    break;
            }

            return configuracaoLeitor;
        }

        /// <summary>
        /// Reverses BuscarSentidoLeitor. L and P decode the same on every model and only A depends
        /// on the model, so every letter BuscarSentidoLeitor writes reads back to its original
        /// direction: Pergunta on PRIMMEACESSO goes to A and back, and Ambos on PRIMME2 goes to A
        /// and back. Empty or unknown text gives Bloqueado.
        /// </summary>
        private TipoSentido BuscarSentidoRespostaEquipamento(string sentido, TipoModelo modeloEquipamento)
        {
            TipoSentido retorno = TipoSentido.Bloqueado;

            switch (sentido)
            {
                case "E": return TipoSentido.Entrada;
                case "S": return TipoSentido.Saida;
                case "B": return TipoSentido.Bloqueado;
                case "L": return TipoSentido.Ambos;
                case "P": return TipoSentido.Pergunta;
                case "U": return TipoSentido.Automatico;
                // A is the only letter whose meaning changes with the model: Pergunta on
                // PRIMMEACESSO, Ambos on every other model.
                case "A":
                    if (modeloEquipamento == TipoModelo.PRIMMEACESSO)
                        return TipoSentido.Pergunta;
                    else
                        return TipoSentido.Ambos;
                default:
                    return retorno;
            }
        }
        #endregion
    }

}
