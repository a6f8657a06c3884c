/*
 * Requests that the people with the listed identifiers be removed from one equipment, with
 * employer data and task type.
 */
using System;
using System.Collections.Generic;
using Galnelia.Comunicacao;

namespace Galnelia.Comunicacao
{
    public class DadosExclusaoPessoas
    {
        public List<String> ListaIdentificadores { get; set; }
        public DadosEmpregador DadosEmpregador { get; set; }
        public DadosEquipamento DadosEquipamento { get; set; }
        public TipoTarefa Tarefa { get; set; }
    }
}
