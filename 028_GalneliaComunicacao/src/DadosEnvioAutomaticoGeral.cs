/*
 * Bundles everything for an automatic send to one equipment: equipment, employer, schedules,
 * levels, people and the individual send items in listaEnvios.
 */
using System.Collections.Generic;

namespace Galnelia.Comunicacao
{
    public class DadosEnvioAutomaticoGeral
    {
        public DadosEquipamento dadosEquipamento { get; set; }
        public DadosEmpregador dadosEmpregador { get; set; }
        public List<DadosHorario> listaHorarios { get; set; }
        public List<DadosNiveis> listaNiveis { get; set; }
        public List<DadosPessoa> listaPessoas { get; set; }
        public List<DadosEnvioAutomatico> listaEnvios { get; set; }
    }
}
