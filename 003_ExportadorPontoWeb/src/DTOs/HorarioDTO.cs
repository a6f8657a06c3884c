/*
 * Describes a work schedule as a tree of plain classes with no logic or validation. HorarioDTO
 * holds a Numero and a Descricao, one settings object each for Opcoes, Extras, Descanso and
 * ToleranciaEspecifica, and collections of HorarioItemDTO day rows, HorarioFaixasDTO groups of
 * HorarioFaixasItemDTO bands, and HorarioColunasDiasDTO entries. Several child classes repeat the
 * owning schedule's number as a plain HorarioNumero or HorarioId int, and nothing here ties that
 * value to the parent's Numero. Collections and nested objects start null until assigned. Times
 * and amounts are mostly carried as strings.
 */
using System;
using System.Collections.Generic;

namespace ExportadorPontoWeb.DTOs
{
    public class HorarioDTO
    {
        public int Numero { get; set; }

        public string Descricao { get; set; }

        public HorarioOpcoesDTO Opcoes { get; set; }

        public HorarioExtrasDTO Extras { get; set; }

        public HorarioDescansoDTO Descanso { get; set; }

        /// <summary>
        /// Dias, Ciclos, FaixasExtras and ColunasEmDias start null, so readers must check before
        /// enumerating them.
        /// </summary>
        public ICollection<HorarioItemDTO> Dias { get; set; }

        /// <summary>
        /// A single HorarioItemDTO kept alongside the Dias and Ciclos collections; nothing here
        /// links it to either of them.
        /// </summary>
        public HorarioItemDTO Dia { get; set; }

        public ICollection<HorarioItemDTO> Ciclos { get; set; }

        public ICollection<HorarioFaixasDTO> FaixasExtras { get; set; }

        public ICollection<HorarioColunasDiasDTO> ColunasEmDias { get; set; }

        public HorarioToleranciaEspecificaDTO ToleranciaEspecifica { get; set; }

        /// <summary>
        /// Defaults to Semanal, the zero member, when never assigned.
        /// </summary>
        public TipoHorario Tipo { get; set; }

        /// <summary>
        /// Nullable, so an absent DataBase is null rather than DateTime.MinValue.
        /// </summary>
        public DateTime? DataBase { get; set; }

        /// <summary>
        /// The three HorarioIdCopia fields are nullable ints, so null is distinct from an id of 0.
        /// </summary>
        public int? HorarioIdCopiaOpcoes { get; set; }

        public int? HorarioIdCopiaDescanso { get; set; }

        public int? HorarioIdCopiaExtras { get; set; }

        /// <summary>
        /// Implicit int values follow declaration order, with Semanal 0, EscalaCiclica 1 and
        /// EscalaMensal 2, so inserting a member ahead of the others shifts the stored numbers.
        /// </summary>
        public enum TipoHorario
        {
            Semanal,
            EscalaCiclica,
            EscalaMensal
        }
    }

    /// <summary>
    /// One schedule row with five Entrada/Saida string pairs, each paired with a TipoBatida of the
    /// same number, plus per-day settings. DiaSemana is a plain int, not System.DayOfWeek, so its
    /// range is not fixed here.
    /// </summary>
    public class HorarioItemDTO
    {
        public int HorarioNumero { get; set; }

        public int DiaSemana { get; set; }

        public string Entrada1 { get; set; }

        public string Saida1 { get; set; }

        public string Entrada2 { get; set; }

        public string Saida2 { get; set; }

        public string Entrada3 { get; set; }

        public string Saida3 { get; set; }

        public string Entrada4 { get; set; }

        public string Saida4 { get; set; }

        public string Entrada5 { get; set; }

        public string Saida5 { get; set; }

        /// <summary>
        /// Each TipoEntradaN and TipoSaidaN defaults to Normal (0) when unset, whether or not the
        /// matching time string is filled.
        /// </summary>
        public TipoBatida TipoEntrada1 { get; set; }

        public TipoBatida TipoSaida1 { get; set; }

        public TipoBatida TipoEntrada2 { get; set; }

        public TipoBatida TipoSaida2 { get; set; }

        public TipoBatida TipoEntrada3 { get; set; }

        public TipoBatida TipoSaida3 { get; set; }

        public TipoBatida TipoEntrada4 { get; set; }

        public TipoBatida TipoSaida4 { get; set; }

        public TipoBatida TipoEntrada5 { get; set; }

        public TipoBatida TipoSaida5 { get; set; }

        /// <summary>
        /// This is HorarioItemDTO.TipoDiaSemana (Normal, Extra, Folga), a different type from the
        /// sixteen-member enum of the same name in HorarioFaixasDTO.
        /// </summary>
        public TipoDiaSemana TipoDia { get; set; }

        /// <summary>
        /// Carga is an int here but a string in HorarioOpcoesDTO, and none of these classes
        /// converts between the two.
        /// </summary>
        public int Carga { get; set; }

        public bool Neutro { get; set; }

        public bool SomarT { get; set; }

        public int Fechamento { get; set; }

        public bool Compensado { get; set; }

        public string Acrescimo { get; set; }

        public bool AlmocoLivre { get; set; }

        /// <summary>
        /// Nullable, so a row with no GrupoDeExtra holds null rather than 0.
        /// </summary>
        public int? GrupoDeExtra { get; set; }

        public int ToleranciaExtra { get; set; }

        public int ToleranciaFalta { get; set; }

        public int Duracao { get; set; }

        /// <summary>
        /// Byte-backed, so stored values must fit 0 to 255; casting an unlisted number such as 2
        /// still yields a TipoBatida that matches neither named member.
        /// </summary>
        public enum TipoBatida : byte
        {
            Normal = 0,
            PreAssinalado = 1
        }

        public enum TipoDiaSemana : byte
        {
            Normal = 0,
            Extra = 1,
            Folga = 2
        }
    }
    /// <summary>
    /// Flat set of schedule options. Most are bools that default to false, and the minute limits
    /// are nullable ints, so an absent limit (null) differs from a limit of 0.
    /// </summary>
    public class HorarioOpcoesDTO
    {
        public int HorarioNumero { get; set; }

        public bool UsaToleranciaEspecifica { get; set; }

        public bool ToleranciaArtigo58 { get; set; }

        public bool QualquerMinutoAdiantadoComoExtra { get; set; }

        public bool IgnorarLimiteMinimoCasoBatidaGerarExtrasSuperiorATolerancia { get; set; }

        public bool QualquerMinutoAtrasadoComoFalta { get; set; }

        public bool IgnorarLimiteMinimoCasoBatidaGerarFaltasSuperiorATolerancia { get; set; }

        public bool DescontarToleranciaDasHorasExtras { get; set; }

        public bool DescontarToleranciaDasHorasFaltas { get; set; }

        public bool UsarToleranciaRefeicoes { get; set; }

        public int? ToleranciaRefeicoesMinutos { get; set; }

        public int? LimiteMinimoDeFaltasNoDiaMinutos { get; set; }

        public int? LimiteMinimoDeExtrasNoDiaMinutos { get; set; }

        public bool SubstituirBatidasAbaixoDasTolerancias { get; set; }

        public bool AlocarHorario24Horas { get; set; }

        public bool SinalizarEmVermelhoAlmocosCurtos { get; set; }

        public bool NaoCalcularNenhumaHoraNoturna { get; set; }

        public bool NaoDescontarFaltasDeNormais { get; set; }

        public bool PreencherFaltasQuandoDiaEstiverEmBranco { get; set; }

        /// <summary>
        /// Defaults to Falta (0). It is a separate field from the bool
        /// PreencherFaltasQuandoDiaEstiverEmBranco above, and nothing here keeps the two
        /// consistent.
        /// </summary>
        public TipoPreencherDiaEmBranco TipoPreencherQuandoDiaEstiverEmBranco { get; set; }

        public bool SepararHorasNoturnasDeHorasNormais { get; set; }

        public bool CalcularFaltasSomenteParaDiaInteiro { get; set; }

        public bool CompletarBatidasFaltantes { get; set; }

        public bool PermitirFolgasAutomaticas { get; set; }

        public int? QuantidadeFolgasAutomaticas { get; set; }

        /// <summary>
        /// Defaults to Saida1Entrada2 (0) when unset.
        /// </summary>
        public TipoColunasRefeicao ColunasRefeicao { get; set; }

        public bool ConsiderarFeriadosComoHoraExtra { get; set; }

        public bool IncluirIntervaloNoAdicionalNoturno { get; set; }

        public bool UsarTempoMaisMenosCargaSuperior { get; set; }

        /// <summary>
        /// A nullable float, so a fractional value such as 12.5 fits, and null differs from 0.
        /// </summary>
        public float? PercentualCargaUsarTempoMaisMenosMinutos { get; set; }

        public bool DesconsiderarNeutroQuandoHouverBatidasNoDia { get; set; }

        /// <summary>
        /// Nullable, so an unset compensation (null) is distinct from Diaria, the zero value.
        /// </summary>
        public TipoCompensacao? Compensacao { get; set; }

        public bool DefinirCargaAutomaticamente { get; set; }

        public string Carga { get; set; }

        public bool CalcularNoturnasIndependenteCompensado { get; set; }

        public bool CalcularBatidasIntermediarias { get; set; }

        public bool NaoCalcularHorasFaltaBatidasIntermediarias { get; set; }

        public string PeriodoEspecialAdicionalNoturnoInicio { get; set; }

        public string PeriodoEspecialAdicionalNoturnoFim { get; set; }

        /// <summary>
        /// Both ListaHorasSobreAviso and ListaHorasInItinere start null.
        /// </summary>
        public ICollection<HorarioHorasSobreAvisoDTO> ListaHorasSobreAviso { get; set; }

        public bool CalcularHorasInItinere { get; set; }

        public ICollection<HorarioHorasInItinereDTO> ListaHorasInItinere { get; set; }

        public bool SomarHorasInItinereNormais { get; set; }

        public bool CalcularHorasInItinereIninterruptas { get; set; }

        public enum TipoColunasRefeicao : byte
        {
            Saida1Entrada2 = 0,
            Saida2Entrada3 = 1
        }

        public enum TipoCompensacao : byte
        {
            Diaria = 0,
            Semanal = 1,
            Mensal = 2
        }

        /// <summary>
        /// Declared without an underlying type, so unlike the two byte enums above it is
        /// int-backed.
        /// </summary>
        public enum TipoPreencherDiaEmBranco
        {
            Falta = 0,
            Folga = 1
        }
    }
    /// <summary>
    /// The ICollection holding these does not promise an order, so Ordem is what carries the
    /// sequence.
    /// </summary>
    public class HorarioHorasInItinereDTO
    {
        public int Ordem { get; set; }

        public string HorasDia { get; set; }

        public string HorasInItinere { get; set; }
    }
    /// <summary>
    /// Uses System.DayOfWeek, where Sunday is 0 and Saturday is 6, unlike the int DiaSemana of
    /// HorarioItemDTO and HorarioToleranciaEspecificaItemDTO.
    /// </summary>
    public class HorarioHorasSobreAvisoDTO
    {
        public DayOfWeek DiaSemana { get; set; }

        public string HoraInicio { get; set; }

        public string HoraFim { get; set; }
    }
    /// <summary>
    /// Overtime settings. QuantidadeExtrasAutorizadas and Interjornada are strings, and the
    /// remaining flags default to false.
    /// </summary>
    public class HorarioExtrasDTO
    {
        public int HorarioNumero { get; set; }

        public string QuantidadeExtrasAutorizadas { get; set; }

        public bool ControleHorasExtrasAutorizadas { get; set; }

        /// <summary>
        /// Defaults to Independentes (0) when unset.
        /// </summary>
        public TipoAcumulo Acumulo { get; set; }

        /// <summary>
        /// Nullable, so null is distinct from MaisSignificativas, the zero value.
        /// </summary>
        public TipoDescontoFaltaExtras? DescontarFaltasExtras { get; set; }

        public bool DescontarFaltasExtrasNoturnas { get; set; }

        public bool UsarInterjornada { get; set; }

        public string Interjornada { get; set; }

        public bool InterjornadaSeparada { get; set; }

        public bool InterjornadaSeparadaBancoHoras { get; set; }

        public bool AgruparExtras { get; set; }

        public bool SomenteGrupoExtras { get; set; }

        public bool MultiplicarExtrasPeloPercentual { get; set; }

        public bool HabilitarMultiplicadorFaixaBancoHoras { get; set; }

        public bool MultiplicarSomenteSaldoPositivo { get; set; }

        public bool SepararExtrasNoturnasDeExtrasNormais { get; set; }

        public bool SepararExtrasIntervalosDeExtrasNormais { get; set; }

        public bool SepararSomatoriaAposMeiaNoite { get; set; }

        public bool NaoDividirExtrasEmFeriados { get; set; }

        public bool NaoDividirExtrasEmDomingos { get; set; }

        public bool DividirJornadaQuandoHouverFolga { get; set; }

        public bool NaoDividirJornadaEmFeriados { get; set; }

        public bool NaoDividirJornadaEmFolgas { get; set; }

        /// <summary>
        /// Values 0 to 8 are explicit, so members can be reordered without changing stored numbers,
        /// but new members must take unused values no higher than 255.
        /// </summary>
        public enum TipoAcumulo : byte
        {
            Independentes = 0,
            UteisSabado = 1,
            UteisSabadoDomingo = 2,
            UteisSabadoDomingoFeriadoFolga = 3,
            SabadoDomingo = 4,
            SabadoDomingoFeriado = 5,
            DomingoFeriado = 6,
            UteisSabado_e_DomingoFeriado = 7,
            UteisDomingo_e_SabadoFeriado = 8
        }

        public enum TipoDescontoFaltaExtras : byte
        {
            MaisSignificativas = 0,
            MenosSignificativas = 1
        }
    }
    /// <summary>
    /// Uses HorarioId where the sibling classes use HorarioNumero.
    /// </summary>
    public class HorarioColunasDiasDTO
    {
        public int HorarioId { get; set; }

        public string NomeColunaEmDia { get; set; }

        public string NomeColunaCalculos { get; set; }

        public TipoArredondamentoEnum TipoArredondamento { get; set; }

        /// <summary>
        /// A plain int with no range check here.
        /// </summary>
        public int CasasDecimais { get; set; }

        /// <summary>
        /// Both RelacaoHora fields are nullable ints, so null means unset rather than 0.
        /// </summary>
        public int? RelacaoHoraMinutos { get; set; }

        public int? RelacaoHoraMinutosTolerancia { get; set; }

        /// <summary>
        /// Implicit values run from NaoArredondar 0 to ParaBaixo 3, so an unset TipoArredondamento
        /// is NaoArredondar.
        /// </summary>
        public enum TipoArredondamentoEnum
        {
            NaoArredondar,
            ParaOMeio,
            ParaCima,
            ParaBaixo
        }
    }
    /// <summary>
    /// Groups HorarioFaixasItemDTO bands under a DiaSemana category and a Controle period. Inside
    /// this class, TipoDiaSemana resolves to the nested sixteen-member enum, not to
    /// HorarioItemDTO.TipoDiaSemana.
    /// </summary>
    public class HorarioFaixasDTO
    {
        public int HorarioNumero { get; set; }

        public TipoDiaSemana DiaSemana { get; set; }

        public TipoControle Controle { get; set; }

        /// <summary>
        /// Nullable DayOfWeek, so null means no special day is set, while Sunday is the zero value.
        /// </summary>
        public DayOfWeek? DiaEspecial { get; set; }

        public ICollection<HorarioFaixasItemDTO> Faixas { get; set; }

        public bool IgnorarMultiplicacaoExtrasDesteGrupo { get; set; }

        /// <summary>
        /// Implicit values are Diario 0, Semanal 1 and Mensal 2, so an unset Controle is Diario.
        /// </summary>
        public enum TipoControle
        {
            Diario,
            Semanal,
            Mensal
        }

        /// <summary>
        /// Implicit values follow declaration order: Uteis 0, Folgas 4, Especial 5, NoturnoUteis 6,
        /// IntervaloUteis 11 and IntervaloFolgas 15. Reordering or inserting members changes the
        /// stored numbers.
        /// </summary>
        public enum TipoDiaSemana
        {
            Uteis,
            Sabado,
            Domingo,
            Feriado,
            Folgas,
            Especial,
            NoturnoUteis,
            NoturnoSabado,
            NoturnoDomingo,
            NoturnoFeriado,
            NoturnoFolgas,
            IntervaloUteis,
            IntervaloSabado,
            IntervaloDomingo,
            IntervaloFeriado,
            IntervaloFolgas
        }

    }
    /// <summary>
    /// Horas, Coluna and ColunaBancoHoras are single-precision floats, so a value such as 0.1 is
    /// stored approximately, and exact equality checks on them can fail.
    /// </summary>
    public class HorarioFaixasItemDTO
    {
        public int Ordem { get; set; }

        public float Horas { get; set; }

        public float Coluna { get; set; }

        public float ColunaBancoHoras { get; set; }
    }
    /// <summary>
    /// ValorDescanso and LimiteHorasFaltas are strings, and Faixas starts null.
    /// </summary>
    public class HorarioDescansoDTO
    {
        public int HorarioNumero { get; set; }

        public TipoDescanso Tipo { get; set; }

        public bool NaoDescontarAntesAdmissao { get; set; }

        public bool NaoDescontarDuranteAfastamento { get; set; }

        public bool DescontarAtrasosEFaltasDSR { get; set; }

        public bool IndicarDescansoCalculos { get; set; }

        public bool ExibirColunasDSRNoturno { get; set; }

        public string ValorDescanso { get; set; }

        public string LimiteHorasFaltas { get; set; }

        /// <summary>
        /// Nullable, so null is distinct from DescansoDomingo, the zero value.
        /// </summary>
        public TipoInclusaoFeriado? IncluirFeriado { get; set; }

        public bool FeriadoDomingoApenasUmDescanso { get; set; }

        public ICollection<HorarioDescansoFaixaDTO> Faixas { get; set; }

        public bool DescontarFeriadosCasoFaltas { get; set; }

        public enum TipoDescanso : byte
        {
            Automatico = 0,
            Variavel = 1
        }

        /// <summary>
        /// Each alias shares its value with a member above it. So Sempre == DescansoDomingo is
        /// true, a switch cannot use both names as case labels, and ToString on such a value may
        /// return either name.
        /// </summary>
        public enum TipoInclusaoFeriado : byte
        {
            DescansoDomingo = 0,
            DescansoDia = 1,
            HoraNormalDia = 2,
            HoraNormalDescanso = 3,
            // Names that BuscarDescansoHorario uses for the stored config_feriado codes 0 to 3.
            Sempre = DescansoDomingo,
            Dominical = DescansoDia,
            DominicalSemanal = HoraNormalDia,
            Nunca = HoraNormalDescanso
        }
    }
    public class HorarioDescansoFaixaDTO
    {
        public int Ordem { get; set; }

        public string Limite { get; set; }

        public string Desconto { get; set; }
    }
    /// <summary>
    /// HorarioOpcoesDTO also has a UsaToleranciaEspecifica flag; the two are separate fields, and
    /// nothing here keeps them in sync.
    /// </summary>
    public class HorarioToleranciaEspecificaDTO
    {
        public bool UsaToleranciaEspecifica { get; set; }

        public ICollection<HorarioToleranciaEspecificaItemDTO> Tolerancias { get; set; }

    }
    /// <summary>
    /// Twenty string bounds, a De and an Ate for each of the five Entrada and five Saida slots of
    /// HorarioItemDTO, keyed by an int DiaSemana and a HorarioId.
    /// </summary>
    public class HorarioToleranciaEspecificaItemDTO
    {
        public int DiaSemana { get; set; }

        public int HorarioId { get; set; }

        public string Entrada1De { get; set; }

        public string Entrada1Ate { get; set; }

        public string Saida1De { get; set; }

        public string Saida1Ate { get; set; }

        public string Entrada2De { get; set; }

        public string Entrada2Ate { get; set; }

        public string Saida2De { get; set; }

        public string Saida2Ate { get; set; }

        public string Entrada3De { get; set; }

        public string Entrada3Ate { get; set; }

        public string Saida3De { get; set; }

        public string Saida3Ate { get; set; }

        public string Entrada4De { get; set; }

        public string Entrada4Ate { get; set; }

        public string Saida4De { get; set; }

        public string Saida4Ate { get; set; }

        public string Entrada5De { get; set; }

        public string Entrada5Ate { get; set; }

        public string Saida5De { get; set; }

        public string Saida5Ate { get; set; }
    }
}
