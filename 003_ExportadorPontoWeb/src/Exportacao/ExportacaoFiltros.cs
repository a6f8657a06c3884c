/*
 * Export filter options held in public fields. The two helpers test FiltroExportacaoBatidas for
 * the Nenhuma and Personalizado cases.
 */
using System;

namespace ExportadorPontoWeb.Exportacao
{
    public class ExportacaoFiltros
    {
        public bool ExportarFuncionariosDemitidos;
        public TipoFiltroExportacaoBatidas FiltroExportacaoBatidas;
        public DateTime DataInicial;

        public bool ExportarNenhumaBatida() => FiltroExportacaoBatidas == TipoFiltroExportacaoBatidas.Nenhuma;

        public bool ExportarPeriodoPersonalizadoBatida() => FiltroExportacaoBatidas == TipoFiltroExportacaoBatidas.Personalizado;
    }
}
