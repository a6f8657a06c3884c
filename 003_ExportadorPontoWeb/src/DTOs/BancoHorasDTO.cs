/*
 * Settings for one BancoHoras: the date ranges it covers (Periodos), its members listed by
 * NumeroPis (Funcionarios), and separate rules for extras, faltas and atrasos. Each rule combines
 * a byte-backed enum with boolean switches, and ExtrasEspeciais holds per-day items.
 */
using System.Collections.Generic;

namespace ExportadorPontoWeb.DTOs
{
    public class BancoHorasDTO
    {
        /// <summary>
        /// An unset enum property reads as its 0 member: TodasHorasExtras, TodasHorasFaltas or
        /// NenhumaHoraAtraso.
        /// </summary>
        public enum TipoControleExtras : byte
        {
            TodasHorasExtras,
            SomentePrimeiraFaixa,
            SomenteUltimaFaixa,
            ConfiguracaoEspecial
        }

        public enum TipoControleFaltas : byte
        {
            TodasHorasFaltas,
            NenhumaHoraFalta,
            Diario,
            Semanal,
            Mensal,
            NaoLancar
        }

        public enum TipoControleAtrasos : byte
        {
            NenhumaHoraAtraso,
            TodasHorasAtrasos
        }

        public string Nome { get; set; }

        public ICollection<BancoHorasPeriodoDTO> Periodos { get; set; }

        public ICollection<BancoHorasFuncionarioDTO> Funcionarios { get; set; }

        public TipoControleExtras ControleExtras { get; set; }

        public bool IgnorarExtrasUteis { get; set; }

        public bool IgnorarExtrasSabados { get; set; }

        public bool IgnorarExtrasDomingos { get; set; }

        public bool IgnorarExtrasFeriados { get; set; }

        public bool IgnorarExtrasDiaEspecial { get; set; }

        public bool IgnorarExtrasFolga { get; set; }

        public ICollection<BancoHorasExtraItemDTO> ExtrasEspeciais { get; set; }

        public TipoControleFaltas ControleFaltas { get; set; }

        public bool NaoDescontarDSR { get; set; }

        /// <summary>
        /// Kept as a string, so this class does not parse or check it.
        /// </summary>
        public string LimiteMaximoFaltas { get; set; }

        public bool EmPercentual { get; set; }

        public bool NaoDescontarDSRFaltasUtilizadasBancoHoras { get; set; }

        public TipoControleAtrasos ControleAtrasos { get; set; }

        public bool SepararHorasExtrasFaltasAtrasosBancoHoras { get; set; }
    }
}
