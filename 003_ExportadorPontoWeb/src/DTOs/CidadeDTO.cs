/*
 * Carries only a city Descricao string.
 */
namespace ExportadorPontoWeb.DTOs
{
    public class CidadeDTO
    {
        public string Descricao { get; set; }    
    }
}
