/*
 * Groups the payload types for exchanges addressed by equipment serial number. These are employee
 * lists, company data and configuration for export, and a raw file for import. Configuracao can be
 * built from InnerRepPlusNativoConfiguracao by copying each same-named member and casting enums by
 * number along the way. Apart from that one conversion method, the nested classes only hold data.
 */
using System;
using System.Collections.Generic;


namespace Galnelia.Comunicacao
{    
    public class DadosRB1
    {
        /// <summary>
        /// Employee as exported to the device. Senha is a string here, unlike the nullable int in
        /// DadosPessoa.
        /// </summary>
        public class Funcionario
        {

            public String Nome { get; set; }

            public String Identificador { get; set; }

            public String NomeExibicao { get; set; }

            public String Pis { get; set; }

            public String Senha { get; set; }

            public Boolean VerificarBiometria { get; set; }
        }

        public class Empresa
        {
            public String RazaoSocial { get; set; }

            public String Documento { get; set; }

            public String CEI { get; set; }

            /// <summary>
            /// TipoIdentificador has no member with the value 0. An Empresa whose Identificador was
            /// never set therefore holds 0, which matches neither CNPJ nor CPF.
            /// </summary>
            public TipoIdentificador Identificador { get; set; }

            /// <summary>
            /// The values are numbered from 1, one above DadosEmpregador.TipoDocumento, so
            /// converting between the two needs a mapping, not a cast.
            /// </summary>
            public enum TipoIdentificador : int
            {
                CNPJ = 1,
                CPF = 2,
            }
        }

        /// <summary>
        /// Device configuration settings. The enums carry fixed numbers so that the casts in
        /// ConverterConfiguracao line up with the source values by number.
        /// </summary>
        public class Configuracao
        {
            /// <summary>
            /// This enum is byte-backed, and an unset ModoConexao is 0, that is,
            /// ComputadorIniciaConexao.
            /// </summary>
            public enum TipoModoConexao : byte
            {
                ComputadorIniciaConexao = 0,
                InnerIniciaConexao = 1
            }

            /// <summary>
            /// Only 2 and 3 are named. The TipoBiometria property is nullable, so "not set" is null
            /// rather than an unnamed 0.
            /// </summary>
            public enum TiposBiometria : byte
            {
                LC = 2,
                Nitgen = 3,
            }

            public TipoModoConexao ModoConexao { get; set; }

            public int PortaDoInner { get; set; }

            public int PortaDoComputador { get; set; }

            public int QuantidadeTentativasConexao { get; set; }

            public int QuantidadeTentativasParaTentarReconexao { get; set; }

            public int TempoEntreTentativasConexao { get; set; }

            public Boolean HabilitarHorarioVerao { get; set; }

            /// <summary>
            /// VeraoDataInicio and VeraoDataFim are nullable, unlike VeraoInicio and VeraoFim in
            /// ZPMConfiguracao, so an unset value is null instead of DateTime.MinValue.
            /// </summary>
            public DateTime? VeraoDataInicio { get; set; }

            public DateTime? VeraoDataFim { get; set; }

            public TipoCartaoBarras CartaoBarras { get; set; }

            /// <summary>
            /// PadraoLivre, value 0, is what CartaoBarras holds when it is never assigned.
            /// </summary>
            public enum TipoCartaoBarras : byte
            {
                PadraoLivre,
                PadraoTopdata,
                PadraoT1000
            }

            public TipoCartaoProximidade CartaoProximidade { get; set; }

            /// <summary>
            /// Abatrack, value 0, is what CartaoProximidade holds when it is never assigned.
            /// </summary>
            public enum TipoCartaoProximidade : byte
            {
                Abatrack,
                Wiegand,
                WiegandFacilityCode
            }   

            public Boolean UsarDigitosVariaveis { get; set; }

            /// <summary>
            /// As a single byte, QuantidadeDigitos holds 0 to 255, with no narrower range enforced
            /// here.
            /// </summary>
            public Byte QuantidadeDigitos { get; set; }

            public bool HabilitarTeclado { get; set; }

            public String SenhaConfiguracao { get; set; }

            public string SenhaBiometria { get; set; }

            public string SenhaPendrive { get; set; }

            public TiposBiometria? TipoBiometria { get; set; }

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

            /// <summary>
            /// Builds a new Configuracao from the source and sets every one of its properties from
            /// the same-named source member. Enums are cast by their number. For example, a source
            /// CartaoBarras of 1 becomes PadraoTopdata. A number with no named counterpart passes
            /// through as an unnamed value instead of failing. TipoBiometria stays null when the
            /// source is null and is cast otherwise. A null argument throws NullReferenceException
            /// at the first member read.
            /// </summary>
            public static Configuracao ConverterConfiguracao(InnerRepPlusNativoConfiguracao configuracaoInnerRepPlus)
            {
                return new Configuracao()
                {
                    CartaoBarras = (Configuracao.TipoCartaoBarras)configuracaoInnerRepPlus.CartaoBarras,
                    CapturaAdaptativa = configuracaoInnerRepPlus.CapturaAdaptativa,
                    CartaoProximidade = (Configuracao.TipoCartaoProximidade)configuracaoInnerRepPlus.CartaoProximidade,
                    FiltroDigitalLatente = configuracaoInnerRepPlus.FiltroDigitalLatente,
                    Gateway = configuracaoInnerRepPlus.Gateway,
                    HabilitarHorarioVerao = configuracaoInnerRepPlus.HabilitarHorarioVerao,
                    HabilitarTeclado = configuracaoInnerRepPlus.HabilitarTeclado,
                    IntervaloConexao = configuracaoInnerRepPlus.IntervaloConexao,
                    IpServidor = configuracaoInnerRepPlus.IpServidor,
                    MascaraRede = configuracaoInnerRepPlus.MascaraRede,
                    ModoConexao = (Configuracao.TipoModoConexao)configuracaoInnerRepPlus.ModoConexao,
                    NivelLfd = configuracaoInnerRepPlus.NivelLfd,
                    NivelSegurancaIdentificacao = configuracaoInnerRepPlus.NivelSegurancaIdentificacao,
                    NivelSegurancaVerificacao = configuracaoInnerRepPlus.NivelSegurancaVerificacao,
                    PortaDoComputador = configuracaoInnerRepPlus.PortaDoComputador,
                    PortaDoInner = configuracaoInnerRepPlus.PortaDoInner,
                    QuantidadeDigitos = configuracaoInnerRepPlus.QuantidadeDigitos,
                    QuantidadeTentativasConexao = configuracaoInnerRepPlus.QuantidadeTentativasConexao,
                    QuantidadeTentativasParaTentarReconexao = configuracaoInnerRepPlus.QuantidadeTentativasParaTentarReconexao,
                    SenhaBiometria = configuracaoInnerRepPlus.SenhaBiometria,
                    SenhaConfiguracao = configuracaoInnerRepPlus.SenhaConfiguracao,
                    SenhaPendrive = configuracaoInnerRepPlus.SenhaPendrive,
                    TempoEntreTentativasConexao = configuracaoInnerRepPlus.TempoEntreTentativasConexao,
                    TimeoutCaptura = configuracaoInnerRepPlus.TimeoutCaptura,
                    TipoBiometria =  configuracaoInnerRepPlus.TipoBiometria == null  ? null : (Configuracao.TiposBiometria?) configuracaoInnerRepPlus.TipoBiometria,
                    UsarDigitosVariaveis = configuracaoInnerRepPlus.UsarDigitosVariaveis,
                    VeraoDataFim = configuracaoInnerRepPlus.VeraoDataFim,
                    VeraoDataInicio = configuracaoInnerRepPlus.VeraoDataInicio,
                    VerificarDigitalDuplicada = configuracaoInnerRepPlus.VerificarDigitalDuplicada,
                };
            }
        }

        /// <summary>
        /// Employee list addressed to the device whose serial is in SerialEquipamento.
        /// </summary>
        public class ExportacaoFuncionarios
        {
            public String SerialEquipamento { get; set; }

            public List<Funcionario> Funcionarios { get; set; }
        }

        /// <summary>
        /// Pairs a device serial with the company data and a Local text for that device.
        /// </summary>
        public class ExportacaoEmpresa
        {
            public String SerialEquipamento { get; set; }

            public Empresa Empresa { get; set; }

            public String Local { get; set; }
        }

        /// <summary>
        /// Pairs a device serial with a full Configuracao and a Local text, in the same way as
        /// ExportacaoEmpresa.
        /// </summary>
        public class ExportacaoConfiguracao
        {
            public String SerialEquipamento { get; set; }

            public Configuracao Configuracao { get; set; }

            public String Local { get; set; }
        }

        /// <summary>
        /// Raw file bytes tied to a device serial. Nothing here parses or checks the content.
        /// </summary>
        public class Importacao
        {
            public String SerialEquipamento { get; set; }

            public Byte[] Arquivo { get; set; }
        }
    }
}
