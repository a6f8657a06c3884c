/*
 * Carries one partial adjustment for a FuncionarioNPis on Data, bounded by the HoraInicio and
 * HoraFim strings and classified by TipoAjuste.
 */
namespace ExportadorPontoWeb.DTOs
{
    internal class AjusteParcialDTO
    {
        /// <summary>
        /// Each alias shares a number with an earlier member, so Enum.ToString on 0 or 1 may return
        /// either name; compare values numerically.
        /// </summary>
        public enum TipoAjuste
        {
            Positivo = 0,
            Negativo = 1,
            // Names that ExportarAjustesParciais uses, keyed by the stored tipo bit (0/1).
            SomenteHoras = Positivo,
            Trabalhadas = Negativo
        }

        public string FuncionarioNPis { get; set; }

        public System.DateTime Data { get; set; }

        public string HoraInicio { get; set; }

        public string HoraFim { get; set; }

        public string JustificativaNome { get; set; }

        public bool NaoAlterarAjuste { get; set; }

        public TipoAjuste Tipo { get; set; }
    }
}
