/*
 * A cost centre, given as a Descricao and Codigo pair, both strings.
 */
namespace ExportadorPontoWeb.DTOs
{
    public class CentroDeCustosDTO
    {
        public string Descricao { get; set; }

        public string Codigo { get; set; }
    }
}
