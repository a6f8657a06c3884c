/*
 * One setting as a Chave and Valor pair, both strings.
 */
namespace ExportadorPontoWeb.DTOs
{
    public class ConfiguracaoDTO
    {
        public string Chave { get; set; }

        public string Valor { get; set; }
    }
}
