/*
 * Explicit values are Todas 0, Nenhuma 1 and Personalizado 2, so the default is Todas.
 */
namespace ExportadorPontoWeb.Exportacao
{
    public enum TipoFiltroExportacaoBatidas
    {
        Todas = 0,
        Nenhuma = 1,
        Personalizado = 2
    }
}
