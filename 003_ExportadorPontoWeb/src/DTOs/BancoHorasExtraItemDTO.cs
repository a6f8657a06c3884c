/*
 * One per-day item of BancoHorasDTO.ExtrasEspeciais: a DiaSemana, an Horas string and an
 * EmPercentual switch.
 */
namespace ExportadorPontoWeb.DTOs
{
    public class BancoHorasExtraItemDTO
    {
        /// <summary>
        /// Numbering starts at Segunda = 0 and adds Feriado and Folga, so it does not line up with
        /// System.DayOfWeek and cannot be cast to it.
        /// </summary>
        public enum DiaSemana : byte
        {
            Segunda,
            Terca,
            Quarta,
            Quinta,
            Sexta,
            Sabado,
            Domingo,
            Feriado,
            Folga
        }

        public DiaSemana Dia { get; set; }

        public string Horas { get; set; }

        public bool EmPercentual { get; set; }
    }
}
