/*
 * Bundles one equipment with the people, schedules, levels and employer data to send to it.
 * ehManutencaoPessoas and tarefa mark which kind of send this is.
 */
using System;
using System.Collections.Generic;

namespace Galnelia.Comunicacao
{
    public class DadosEnvioPessoas
    {
        public Galnelia.Comunicacao.DadosEquipamento dadosEquipamento { get; set; }
        public List<Galnelia.Comunicacao.DadosPessoa> listaPessoas { get; set; }
        public List<Galnelia.Comunicacao.DadosHorario> listaHorarios { get; set; }
        public List<Galnelia.Comunicacao.DadosNiveis> listaNiveis { get; set; }
        public Galnelia.Comunicacao.DadosEmpregador dadosEmpregador { get; set; }
        public Boolean ehManutencaoPessoas { get; set; }
        /// <summary>
        /// This is the namespace-level TipoTarefa, not DadosEnvioAutomatico.TipoTarefa.
        /// </summary>
        public Galnelia.Comunicacao.TipoTarefa tarefa { get; set; }
    }
}
