/*
 * The list of configuration strings for one piece of equipment, named by EquipamentoDescricao.
 */
using System.Collections.Generic;

namespace ExportadorPontoWeb.DTOs
{
    public class ConfiguracoesEquipamentoDTO
    {
        public List<string> Configuracoes { get; set; }

        public string EquipamentoDescricao { get; set; }
    }
}
