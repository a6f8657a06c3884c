/*
 * An event given as a Codigo and Descricao pair, both strings.
 */
namespace ExportadorPontoWeb.DTOs
{
    public class EventoDTO
    {
        public string Codigo { get; set; }

        public string Descricao { get; set; }
    }
}
