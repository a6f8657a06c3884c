/*
 * A calculation export layout: an Id, a Descricao, how its rows are oriented, and its field items.
 * This class does not sort Itens by their Ordem.
 */
using System.Collections.Generic;

namespace ExportadorPontoWeb.DTOs
{
    public class LayoutExportacaoCalculosDTO
    {
        public enum TipoLayout : byte
        {
            EventoPorLinha = 0,
            FuncionarioPorLinha = 1,
            AgrupadoPorDiaEvento = 2,
            AgrupadoPorFuncionarioDia = 3
        }

        public int Id { get; set; }

        public string Descricao { get; set; }

        public ICollection<LayoutExportacaoCalculoItemDTO> Itens { get; set; }

        public TipoLayout TipoOrientacaoLayout { get; set; }
    }
}
