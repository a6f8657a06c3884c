/*
 * Holds Ordem, Coluna, int Tipo and Lista as settable properties, without logic.
 */
namespace ExportadorPontoWeb.DTOs
{
    public class LayoutImpressaoCalculoDTO
    {
        public int Ordem { get; set; }

        public string Coluna { get; set; }

        public int Tipo { get; set; }

        public string Lista { get; set; }
    }
}
