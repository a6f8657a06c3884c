/*
 * Holds the settings of an Inner Rep Plus device, checks them, and converts them to and from one
 * backslash-separated text record whose first field is "NATIVO". Reading always starts from the
 * BuscarConfiguracaoPadrao defaults and overwrites fields in a fixed order, so the writer and the
 * reader must list fields in exactly the same sequence. Records without the "NATIVO" marker are
 * parsed by InnerRepConfiguracao and copied onto those defaults. ConsistirDados works on a filled
 * instance and returns every problem it finds.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Net;

namespace Galnelia.Comunicacao
{
    public class InnerRepPlusNativoConfiguracao
    {
        /// <summary>
        /// Stored in the record as its byte value. It decides which port ConsistirDados checks and
        /// whether the server, mask and gateway addresses are checked at all.
        /// </summary>
        public enum TipoModoConexao : byte
        {
            ComputadorIniciaConexao = 0,
            InnerIniciaConexao = 1
        }

        public string NumeroSerial { get; set; }

        /// <summary>
        /// Written and read as a plain decimal integer; defaults to 0.
        /// </summary>
        public int UltimoNsrLido { get; set; }

        public TipoModoConexao ModoConexao { get; set; }

        public int PortaDoInner { get; set; }

        public int PortaDoComputador { get; set; }

        public bool DesativarIcmp { get; set; }

        public bool GravarLogComunicacao { get; set; }

        public int QuantidadeTentativasConexao { get; set; }

        public int QuantidadeTentativasParaTentarReconexao { get; set; }

        public int TempoEntreTentativasConexao { get; set; }

        public string ChaveComunicacao { get; set; }

        public string CpfResponsavel { get; set; }

        public bool HabilitarHorarioVerao { get; set; }

        /// <summary>
        /// Read from the record only when HabilitarHorarioVerao is true. It is written as
        /// dd/MM/yyyy with the invariant culture, or as an empty field when null.
        /// </summary>
        public DateTime? VeraoDataInicio { get; set; }

        public DateTime? VeraoDataFim { get; set; }

        public enum TipoCartaoBarras : byte
        {
            PadraoLivre = 0,
            PadraoTopdata = 1,
            PadraoT1000 = 2
        }

        public TipoCartaoBarras CartaoBarras { get; set; }

        public enum TipoCartaoProximidade : byte
        {
            Abatrack = 0,
            Wiegand = 1,
            WiegandFacilityCode = 2
        }

        public TipoCartaoProximidade CartaoProximidade { get; set; }

        public bool UsarDigitosVariaveis { get; set; }

        /// <summary>
        /// Checked against 4 to 16 only when UsarDigitosVariaveis is false, so the default of 0
        /// with variable digits on produces no error.
        /// </summary>
        public byte QuantidadeDigitos { get; set; }

        public bool HabilitarTeclado { get; set; }

        /// <summary>
        /// To pass ConsistirDados it must be exactly six characters and all digits; the same rule
        /// applies to SenhaBiometria and SenhaPendrive.
        /// </summary>
        public string SenhaConfiguracao { get; set; }

        public string SenhaBiometria { get; set; }

        public string SenhaPendrive { get; set; }

        /// <summary>
        /// Null is written as an empty field and read back as null. Only LC and Nitgen trigger the
        /// biometric range checks in ConsistirDados.
        /// </summary>
        public TipoBiometria? TipoBiometria { get; set; }

        public int NivelSegurancaIdentificacao { get; set; }

        public int NivelSegurancaVerificacao { get; set; }

        public int TimeoutCaptura { get; set; }

        public bool VerificarDigitalDuplicada { get; set; }

        public bool FiltroDigitalLatente { get; set; }

        public bool CapturaAdaptativa { get; set; }

        public int NivelLfd { get; set; }

        public string MascaraRede { get; set; }

        public string IpServidor { get; set; }

        public string Gateway { get; set; }

        public int IntervaloConexao { get; set; }

        public bool ExportarArquivoRB1Completo { get; set; }

        /// <summary>
        /// BuscarConfiguracaoPadrao does not set this, so every default instance keeps this
        /// initializer value until a record supplies its last field.
        /// </summary>
        public int FusoHorarioId { get; set; } = ModuloGeral.ID_FUSO_HORARIO_BRASILIA;

        /// <summary>
        /// Never written to the text record; it comes only from the tipo argument given to
        /// BuscarConfiguracaoPadrao.
        /// </summary>
        public EquipamentoModelo.TipoEquipamento ModeloEquipamento { get; set; }

        /// <summary>
        /// Runs every check instead of stopping at the first failure. Each Erro pairs a camelCase
        /// field key with a message, and an empty list means the instance passed. Checks depend on
        /// other fields: ports and addresses depend on ModoConexao, dates on HabilitarHorarioVerao,
        /// and digit count on UsarDigitosVariaveis.
        /// </summary>
        public static List<Erro> ConsistirDados(InnerRepPlusNativoConfiguracao configuracao)
        {
            // Delegates the port range to the IsBetween extension with bounds 1 and 65535.
            bool EhPortaTcpValida(int porta)
            {
                return porta.IsBetween(1, 65535);
            }

            bool EhQuantidadeDigitosValida(byte quantidade)
            {
                return quantidade >= 4 && quantidade <= 16;
            }

            // A null password gives a null Length, which is not equal to 6, so it returns false.
            // char.IsDigit also accepts non-ASCII Unicode decimal digits.
            bool EhSenhaValida(string senha)
            {
                if (senha?.Length == 6)
                {
                    return senha.All(x => char.IsDigit(x));
                }

                return false;
            }

            var erros = new List<Erro>();

            // Only the port for the active mode is checked. The other port may hold any value, and
            // a ModoConexao outside both enum members checks neither.
            if (configuracao.ModoConexao == TipoModoConexao.ComputadorIniciaConexao && !EhPortaTcpValida(configuracao.PortaDoInner))
            {
                erros.Add(new Erro("portaDoInner", "Preencha a Porta do Inner corretamente."));
            }
            else if (configuracao.ModoConexao == TipoModoConexao.InnerIniciaConexao && !EhPortaTcpValida(configuracao.PortaDoComputador))
            {
                erros.Add(new Erro("portaDoComputador", "Preencha a Porta do Computador corretamente."));
            }

            // A null key yields a null length, which differs from 16 and adds the error. The
            // default "**AUTENTICACAO**" has exactly 16 characters.
            if (configuracao.ChaveComunicacao?.Length != 16)
            {
                erros.Add(new Erro("chaveComunicacao", "O campo Chave de Comunicação deve possuir 16 caracteres."));
            }

            if (!ModuloGeral.ValidarCpf(configuracao.CpfResponsavel))
            {
                erros.Add(new Erro("cpfResponsavel", "Preencha o CPF do Responsável corretamente."));
            }

            // With both dates missing, two errors are added. A start date after the end date adds
            // a second entry under the veraoDataInicio key, so the same key can appear twice.
            if (configuracao.HabilitarHorarioVerao)
            {
                if (configuracao.VeraoDataInicio == null)
                {
                    erros.Add(new Erro("veraoDataInicio", "Preencha o Início do Horário de Verão corretamente."));
                }

                if (configuracao.VeraoDataFim == null)
                {
                    erros.Add(new Erro("veraoDataFim", "Preencha o Fim do Horário de Verão corretamente."));
                }

                // DateTime comparison includes the time of day. Dates read with ParseExact carry
                // midnight, so equal days compare as equal and pass.
                if ((configuracao.VeraoDataInicio != null && configuracao.VeraoDataFim != null) && configuracao.VeraoDataInicio > configuracao.VeraoDataFim)
                {
                    erros.Add(new Erro("veraoDataInicio", "A data inicial não pode ser maior do que a data final."));
                }
            }

            if (!configuracao.UsarDigitosVariaveis && !EhQuantidadeDigitosValida(configuracao.QuantidadeDigitos))
            {
                erros.Add(new Erro("quantidadeDigitos", "O campo Quantidade de Dígitos deve ser entre 4 e 16."));
            }

            if (!EhSenhaValida(configuracao.SenhaConfiguracao))
            {
                erros.Add(new Erro("senhaConfiguracao", "O campo Senha de Configuração deve possuir 6 dígitos."));
            }

            if (!EhSenhaValida(configuracao.SenhaBiometria))
            {
                erros.Add(new Erro("senhaBiometria", "O campo Senha de Biometria deve possuir 6 dígitos."));
            }

            if (!EhSenhaValida(configuracao.SenhaPendrive))
            {
                erros.Add(new Erro("senhaPendrive", "O campo Senha do Pendrive deve possuir 6 dígitos."));
            }


            // For LC, NivelSegurancaVerificacao and NivelLfd are not checked. A null
            // TipoBiometria, or any type other than LC and Nitgen, skips all biometric range
            // checks.
            if (configuracao.TipoBiometria == Galnelia.Comunicacao.TipoBiometria.LC)
            {
                if (!configuracao.NivelSegurancaIdentificacao.IsBetween(1, 5))
                {
                    erros.Add(new Erro("nivelSegurancaIdentificacao", "O campo Nível de Segurança da Identificação deve ser entre 1 e 5."));
                }

                if (!configuracao.TimeoutCaptura.IsBetween(0, 60))
                {
                    erros.Add(new Erro("timeoutCaptura", "O campo Timeout da Captura deve ser entre 0 e 60."));
                }
            }

            // Nitgen uses different ranges from LC. For example, a TimeoutCaptura of 0 passes the
            // LC check (0 to 60) but fails here (1 to 15).
            if (configuracao.TipoBiometria == Galnelia.Comunicacao.TipoBiometria.Nitgen)
            {
                if (!configuracao.NivelSegurancaIdentificacao.IsBetween(6, 9))
                {
                    erros.Add(new Erro("nivelSegurancaIdentificacao", "O campo Nível de Segurança da Identificação deve ser entre 6 e 9."));
                }

                if (!configuracao.NivelSegurancaVerificacao.IsBetween(1, 9))
                {
                    erros.Add(new Erro("nivelSegurancaVerificacao", "O campo Nível de Segurança da Verificação deve ser entre 1 e 9."));
                }

                if (!configuracao.TimeoutCaptura.IsBetween(1, 15))
                {
                    erros.Add(new Erro("timeoutCaptura", "O campo Timeout da Captura deve ser entre 1 e 15."));
                }

                if (!configuracao.NivelLfd.IsBetween(0, 3))
                {
                    erros.Add(new Erro("nivelLfd", "O campo Nível LFD deve ser entre 0 e 3."));
                }
            }

            // All three retry fields must lie in 1 to 999 inclusive. The defaults of 5, 3 and 1
            // pass.
            if (configuracao.QuantidadeTentativasConexao < 1 || configuracao.QuantidadeTentativasConexao > 999)
            {
                erros.Add(new Erro("quantidadeTentativasConexao", "Preencha o número de tentativas de conexão corretamente."));
            }

            if (configuracao.QuantidadeTentativasParaTentarReconexao < 1 || configuracao.QuantidadeTentativasParaTentarReconexao > 999)
            {
                erros.Add(new Erro("quantidadeTentativasParaTentarReconexao", "Preencha a partir de qual tentativa o equipamento deverá reconectar corretamente."));
            }

            if (configuracao.TempoEntreTentativasConexao < 1 || configuracao.TempoEntreTentativasConexao > 999)
            {
                erros.Add(new Erro("tempoEntreTentativasConexao", "Preencha o tempo entre tentativas de conexão corretamente."));
            }
            
            // These addresses are required only when the device starts the connection.
            // IPAddress.TryParse also accepts IPv6 text and short numeric forms, so any text it
            // parses passes.
            if (configuracao.ModoConexao == TipoModoConexao.InnerIniciaConexao)
            {
                if (string.IsNullOrWhiteSpace(configuracao.IpServidor) || !IPAddress.TryParse(configuracao.IpServidor, out _))
                {
                    erros.Add(new Erro("ipServidor", "Preencha o ip do servidor corretamente."));
                }

                if (string.IsNullOrWhiteSpace(configuracao.MascaraRede) || !IPAddress.TryParse(configuracao.MascaraRede, out _))
                {
                    erros.Add(new Erro("mascaraRede", "Preencha a máscara de rede corretamente."));
                }

                if (string.IsNullOrWhiteSpace(configuracao.Gateway) || !IPAddress.TryParse(configuracao.Gateway, out _))
                {
                    erros.Add(new Erro("gateway", "Preencha o gateway corretamente."));
                }
            }

            return erros;
        }

        /// <summary>
        /// Returns a default instance for an empty or whitespace-only input. Otherwise it consumes
        /// the fields in order. A record that is too short throws InvalidOperationException from
        /// Dequeue, and a non-numeric or non-boolean field throws FormatException from Parse.
        /// </summary>
        public static InnerRepPlusNativoConfiguracao ConverterConfiguracao(string configuracaoEquipamento, EquipamentoModelo.TipoEquipamento tipo = EquipamentoModelo.TipoEquipamento.TopdataInnerRepPlus)
        {
            var configuracao = BuscarConfiguracaoPadrao(tipo);

            //configuracoesEquipamento nula provavelmente é o cadastro de um novo relógio
            if (string.IsNullOrWhiteSpace(configuracaoEquipamento))
            {
                return configuracao;
            }

            // Fields are located by position only, so any stored text that contains a backslash
            // would shift every field after it.
            var valores = new Queue<string>(configuracaoEquipamento.Split('\\'));

            //Verifica o tipo da configuração
            if (valores.Dequeue() != "NATIVO")
            {
                // The whole original string is passed on, not the queue, because the first field
                // has already been dequeued.
                return ConverterConfiguracaoAntiga(configuracao, configuracaoEquipamento);
            }

            // This order mirrors the writer overload field for field. Reordering either side
            // misassigns every later field.
            configuracao.NumeroSerial = valores.Dequeue();
            configuracao.UltimoNsrLido = int.Parse(valores.Dequeue());
            configuracao.ModoConexao = (TipoModoConexao)byte.Parse(valores.Dequeue());
            configuracao.PortaDoInner = int.Parse(valores.Dequeue());
            configuracao.PortaDoComputador = int.Parse(valores.Dequeue());
            configuracao.DesativarIcmp = bool.Parse(valores.Dequeue());
            configuracao.ChaveComunicacao = valores.Dequeue();
            configuracao.CpfResponsavel = valores.Dequeue();
            configuracao.HabilitarHorarioVerao = bool.Parse(valores.Dequeue());

            // Both date slots are always present. When daylight saving is off they are dequeued
            // and discarded, even if they hold dates, so the card fields stay aligned; the
            // instance keeps null dates.
            if (configuracao.HabilitarHorarioVerao)
            {
                configuracao.VeraoDataInicio = DateTime.ParseExact(valores.Dequeue(), "dd/MM/yyyy", CultureInfo.InvariantCulture);
                configuracao.VeraoDataFim = DateTime.ParseExact(valores.Dequeue(), "dd/MM/yyyy", CultureInfo.InvariantCulture);
            }
            else
            {
                valores.Dequeue();
                valores.Dequeue();
            }

            configuracao.CartaoBarras = (TipoCartaoBarras)byte.Parse(valores.Dequeue());
            configuracao.CartaoProximidade = (TipoCartaoProximidade)byte.Parse(valores.Dequeue());
            configuracao.UsarDigitosVariaveis = bool.Parse(valores.Dequeue());
            configuracao.QuantidadeDigitos = byte.Parse(valores.Dequeue());
            configuracao.HabilitarTeclado = bool.Parse(valores.Dequeue());
            configuracao.SenhaConfiguracao = valores.Dequeue();
            configuracao.SenhaBiometria = valores.Dequeue();
            configuracao.SenhaPendrive = valores.Dequeue();

            var tipoBiometria = valores.Dequeue();
            // An empty field becomes null. Any number is cast to TipoBiometria without a range
            // check.
            configuracao.TipoBiometria = !string.IsNullOrEmpty(tipoBiometria) ? (TipoBiometria)byte.Parse(tipoBiometria) : default(TipoBiometria?);

            configuracao.NivelSegurancaIdentificacao = int.Parse(valores.Dequeue());
            configuracao.NivelSegurancaVerificacao = int.Parse(valores.Dequeue());
            configuracao.TimeoutCaptura = int.Parse(valores.Dequeue());
            configuracao.VerificarDigitalDuplicada = bool.Parse(valores.Dequeue());
            configuracao.FiltroDigitalLatente = bool.Parse(valores.Dequeue());
            configuracao.CapturaAdaptativa = bool.Parse(valores.Dequeue());

            configuracao.NivelLfd = int.Parse(valores.Dequeue());

            // Four optional groups follow NivelLfd: log and retries (4 fields), network (4
            // fields), the RB1 flag (1 field), and the time zone (1 field). Each group is read
            // only if anything remains, and a partial group throws. A record ending at NivelLfd
            // keeps the retry defaults of 5, 3 and 1 and the initializer time zone.
            if (valores.Any())
            {
                configuracao.GravarLogComunicacao = bool.Parse(valores.Dequeue());
                configuracao.QuantidadeTentativasConexao = int.Parse(valores.Dequeue());
                configuracao.QuantidadeTentativasParaTentarReconexao = int.Parse(valores.Dequeue());
                configuracao.TempoEntreTentativasConexao = int.Parse(valores.Dequeue());
            }

            if (valores.Any())
            {
                // The writer turns null addresses into empty fields, so a null MascaraRede,
                // IpServidor or Gateway reads back as an empty string, not null.
                configuracao.MascaraRede = valores.Dequeue();
                configuracao.IpServidor = valores.Dequeue();
                configuracao.Gateway = valores.Dequeue();
                configuracao.IntervaloConexao = int.Parse(valores.Dequeue());
            }

            if (valores.Any())
            {
                configuracao.ExportarArquivoRB1Completo = bool.Parse(valores.Dequeue());
            }

            if (valores.Any())
            {
                configuracao.FusoHorarioId = int.Parse(valores.Dequeue());
            }

            return configuracao;
        }

        /// <summary>
        /// Always writes every field, including all optional groups, so its output is read
        /// completely by the parsing overload. Booleans become "True" or "False", which bool.Parse
        /// accepts.
        /// </summary>
        public static string ConverterConfiguracao(InnerRepPlusNativoConfiguracao configuracaoInnerRepPlus)
        {
            var valores = new List<string>();
            valores.Add("NATIVO");
            valores.Add(configuracaoInnerRepPlus.NumeroSerial);
            valores.Add(configuracaoInnerRepPlus.UltimoNsrLido.ToString());
            valores.Add(((byte)configuracaoInnerRepPlus.ModoConexao).ToString());
            valores.Add(configuracaoInnerRepPlus.PortaDoInner.ToString());
            valores.Add(configuracaoInnerRepPlus.PortaDoComputador.ToString());
            valores.Add(configuracaoInnerRepPlus.DesativarIcmp.ToString());
            valores.Add(configuracaoInnerRepPlus.ChaveComunicacao);
            valores.Add(configuracaoInnerRepPlus.CpfResponsavel);
            valores.Add(configuracaoInnerRepPlus.HabilitarHorarioVerao.ToString());
            // The dates are written whenever present, even with daylight saving off; the reader
            // then discards them.
            valores.Add(configuracaoInnerRepPlus.VeraoDataInicio == null ? "" : configuracaoInnerRepPlus.VeraoDataInicio.Value.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture));
            valores.Add(configuracaoInnerRepPlus.VeraoDataFim == null ? "" : configuracaoInnerRepPlus.VeraoDataFim.Value.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture));
            valores.Add(((byte)configuracaoInnerRepPlus.CartaoBarras).ToString());
            valores.Add(((byte)configuracaoInnerRepPlus.CartaoProximidade).ToString());
            valores.Add(configuracaoInnerRepPlus.UsarDigitosVariaveis.ToString());
            valores.Add(configuracaoInnerRepPlus.QuantidadeDigitos.ToString());
            valores.Add(configuracaoInnerRepPlus.HabilitarTeclado.ToString());
            valores.Add(configuracaoInnerRepPlus.SenhaConfiguracao);
            valores.Add(configuracaoInnerRepPlus.SenhaBiometria);
            valores.Add(configuracaoInnerRepPlus.SenhaPendrive);
            // The nullable biometric type is written as its byte value, or as an empty field when
            // null.
            valores.Add(configuracaoInnerRepPlus.TipoBiometria == null ? "" : ((byte)configuracaoInnerRepPlus.TipoBiometria.Value).ToString());
            valores.Add(configuracaoInnerRepPlus.NivelSegurancaIdentificacao.ToString());
            valores.Add(configuracaoInnerRepPlus.NivelSegurancaVerificacao.ToString());
            valores.Add(configuracaoInnerRepPlus.TimeoutCaptura.ToString());
            valores.Add(configuracaoInnerRepPlus.VerificarDigitalDuplicada.ToString());
            valores.Add(configuracaoInnerRepPlus.FiltroDigitalLatente.ToString());
            valores.Add(configuracaoInnerRepPlus.CapturaAdaptativa.ToString());
            valores.Add(configuracaoInnerRepPlus.NivelLfd.ToString());
            valores.Add(configuracaoInnerRepPlus.GravarLogComunicacao.ToString());
            valores.Add(configuracaoInnerRepPlus.QuantidadeTentativasConexao.ToString());
            valores.Add(configuracaoInnerRepPlus.QuantidadeTentativasParaTentarReconexao.ToString());
            valores.Add(configuracaoInnerRepPlus.TempoEntreTentativasConexao.ToString());
            valores.Add(configuracaoInnerRepPlus.MascaraRede);
            valores.Add(configuracaoInnerRepPlus.IpServidor);
            valores.Add(configuracaoInnerRepPlus.Gateway);
            valores.Add(configuracaoInnerRepPlus.IntervaloConexao.ToString());
            valores.Add(configuracaoInnerRepPlus.ExportarArquivoRB1Completo.ToString());
            valores.Add(configuracaoInnerRepPlus.FusoHorarioId.ToString());
            // string.Join writes null elements as empty fields, so a null NumeroSerial or password
            // still occupies its slot and alignment holds.
            return string.Join("\\", valores);
        }

        /// <summary>
        /// Builds a full "NATIVO" record from TopdataInnerRepPlus defaults plus three positional
        /// values: serial, last read number and responsible CPF. The list needs at least three
        /// items, or indexing throws ArgumentOutOfRangeException.
        /// </summary>
        public static string ConverterConfiguracaoExportador(List<string> configuracao, EquipamentoModelo.TipoEquipamento tipoEquipamento)
        {
            var configuracaoInnerRepPlus = BuscarConfiguracaoPadrao(EquipamentoModelo.TipoEquipamento.TopdataInnerRepPlus);

            configuracaoInnerRepPlus.NumeroSerial = configuracao[0];

            // An empty or null value keeps UltimoNsrLido at 0. A non-numeric value throws
            // FormatException from Convert.ToInt32.
            if (!string.IsNullOrEmpty(configuracao[1]))
            {
                configuracaoInnerRepPlus.UltimoNsrLido = Convert.ToInt32(configuracao[1]);
            }

            configuracaoInnerRepPlus.CpfResponsavel = configuracao[2];

            return ConverterConfiguracao(configuracaoInnerRepPlus);
        }

        /// <summary>
        /// This is the base for every parse path, so any field a record omits ends up with the
        /// value set here. With these values, ConsistirDados checks only the port 51000 and does
        /// not check the retry ranges' network fields, because the mode is ComputadorIniciaConexao.
        /// </summary>
        private static InnerRepPlusNativoConfiguracao BuscarConfiguracaoPadrao(EquipamentoModelo.TipoEquipamento tipo = EquipamentoModelo.TipoEquipamento.TopdataInnerRepPlus)
        {
            return new InnerRepPlusNativoConfiguracao
            {
                NumeroSerial = "",
                UltimoNsrLido = 0,
                ModoConexao = TipoModoConexao.ComputadorIniciaConexao,
                PortaDoInner = 51000,
                PortaDoComputador = 60000,
                DesativarIcmp = false,
                GravarLogComunicacao = false,
                QuantidadeTentativasConexao = 5,
                QuantidadeTentativasParaTentarReconexao = 3,
                TempoEntreTentativasConexao = 1,
                ChaveComunicacao = "**AUTENTICACAO**",
                CpfResponsavel = "",
                HabilitarHorarioVerao = false,
                VeraoDataInicio = null,
                VeraoDataFim = null,
                CartaoBarras = TipoCartaoBarras.PadraoLivre,
                UsarDigitosVariaveis = true,
                QuantidadeDigitos = 0,
                CartaoProximidade = TipoCartaoProximidade.Abatrack,
                HabilitarTeclado = false,
                SenhaConfiguracao = "123456",
                SenhaBiometria = "123456",
                SenhaPendrive = "123456",
                TipoBiometria = null,
                NivelSegurancaIdentificacao = 0,
                NivelSegurancaVerificacao = 0,
                TimeoutCaptura = 0,
                VerificarDigitalDuplicada = false,
                FiltroDigitalLatente = false,
                CapturaAdaptativa = false,
                NivelLfd = 0,
                ExportarArquivoRB1Completo = false,
                ModeloEquipamento = tipo
            };
        }

        /// <summary>
        /// Takes from the legacy parse only what it provides. Fields the legacy format lacks, such
        /// as the log, retry, network, RB1 and time zone fields, keep their defaults. Values whose
        /// legacy "Padrao" flag is true also keep the defaults set here.
        /// </summary>
        private static InnerRepPlusNativoConfiguracao ConverterConfiguracaoAntiga(InnerRepPlusNativoConfiguracao configuracao, string configuracaoEquipamento)
        {
            var configuracaoRep = new InnerRepConfiguracao().ConverterConfiguracao(configuracaoEquipamento, EquipamentoModelo.TipoEquipamento.TopdataInnerRepPlus);
            configuracao.NumeroSerial = configuracaoRep.NumeroSerial;
            configuracao.UltimoNsrLido = configuracaoRep.UltimoNSRLido;
            // The cast keeps the numeric value, so it relies on both TipoModoConexao enums using
            // the same numbers for the same modes.
            configuracao.ModoConexao = (TipoModoConexao)configuracaoRep.ModoConexao;
            configuracao.DesativarIcmp = configuracaoRep.DesativarICMP;
            configuracao.CpfResponsavel = configuracaoRep.CpfResponsavel;

            // The single legacy port goes to the field that matches the legacy mode. The other
            // port keeps its default, 60000 or 51000.
            if (!configuracaoRep.PortaPadrao)
            {
                if (configuracaoRep.ModoConexao == InnerRepConfiguracao.TipoModoConexao.InnerIniciaConexao)
                {
                    configuracao.PortaDoComputador = configuracaoRep.Porta;
                }
                else
                {
                    configuracao.PortaDoInner = configuracaoRep.Porta;
                }
            }

            if (!configuracaoRep.ChaveComunicacaoPadrao)
            {
                configuracao.ChaveComunicacao = configuracaoRep.ChaveComunicacao;
            }

            // When the legacy record has no daylight saving, HabilitarHorarioVerao stays false and
            // the dates stay null.
            if (configuracaoRep.UsaHorarioVerao)
            {
                configuracao.HabilitarHorarioVerao = true;
                configuracao.VeraoDataInicio = configuracaoRep.VeraoDataInicio;
                configuracao.VeraoDataFim = configuracaoRep.VeraoDataFim;
            }

            // One legacy reader type sets either the barcode or the proximity field, never both.
            // The other keeps its default, PadraoLivre or Abatrack. A value matching no case
            // leaves both at their defaults.
            switch (configuracaoRep.PadraoCracha)
            {
                case InnerRepConfiguracao.TipoLeitor.PadraoLivre:
                    configuracao.CartaoBarras = TipoCartaoBarras.PadraoLivre;
                    break;
                case InnerRepConfiguracao.TipoLeitor.Topdata:
                    configuracao.CartaoBarras = TipoCartaoBarras.PadraoTopdata;
                    break;
                case InnerRepConfiguracao.TipoLeitor.T1000:
                    configuracao.CartaoBarras = TipoCartaoBarras.PadraoT1000;
                    break;
                case InnerRepConfiguracao.TipoLeitor.Wiegand:
                    configuracao.CartaoProximidade = TipoCartaoProximidade.Wiegand;
                    break;
                case InnerRepConfiguracao.TipoLeitor.WiegandComFc:
                    configuracao.CartaoProximidade = TipoCartaoProximidade.WiegandFacilityCode;
                    break;
            }

            configuracao.UsarDigitosVariaveis = configuracaoRep.UsarDigitosVariaveis;
            configuracao.QuantidadeDigitos = (byte)configuracaoRep.Digitos;
            configuracao.HabilitarTeclado = configuracaoRep.HabilitarTeclado;

            // Each password is copied only when its legacy flag says it is not the default;
            // otherwise "123456" from the defaults remains.
            if (!configuracaoRep.SenhaPadrao)
            {
                configuracao.SenhaConfiguracao = configuracaoRep.Senha;
            }

            if (!configuracaoRep.SenhaBiometriaPadrao)
            {
                configuracao.SenhaBiometria = configuracaoRep.SenhaBiometria;
            }

            if (!configuracaoRep.SenhaRelogioPadrao)
            {
                configuracao.SenhaPendrive = configuracaoRep.SenhaRelogio;
            }

            // The biometric values are copied without range checks. Running ConsistirDados
            // afterwards can still report them.
            configuracao.TipoBiometria = configuracaoRep.TipoBiometria;
            configuracao.NivelSegurancaIdentificacao = configuracaoRep.Identificacao;
            configuracao.NivelSegurancaVerificacao = configuracaoRep.Verificacao;
            configuracao.TimeoutCaptura = configuracaoRep.Timeout;
            configuracao.VerificarDigitalDuplicada = configuracaoRep.DuplicarDedo;
            configuracao.FiltroDigitalLatente = configuracaoRep.FiltroDigitalLatente;
            configuracao.CapturaAdaptativa = configuracaoRep.CapturaAdaptativa;
            configuracao.NivelLfd = configuracaoRep.Lfd;
            return configuracao;
        }
    }
}
