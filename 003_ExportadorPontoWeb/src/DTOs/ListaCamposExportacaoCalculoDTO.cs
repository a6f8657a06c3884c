/*
 * Property bag: int Id, NomeLista, and Configuracao kept as a raw string.
 */
namespace ExportadorPontoWeb.DTOs
{
    public class ListaCamposExportacaoCalculoDTO
    {
        public int Id { get; set; }

        public string NomeLista { get; set; }

        public string Configuracao { get; set; }
    }
}
