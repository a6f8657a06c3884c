using System;

namespace ExportadorPontoWeb.DTOs
{
    /// <summary>
    /// One event entry of an employee, posted to the EventoLancamentos route.
    /// </summary>
    public class EventoLancamentoDTO
    {
        public string FuncionarioNPis { get; set; }

        public string EventoDescricao { get; set; }

        public DateTime Data { get; set; }

        public string Observacao { get; set; }

        public decimal Quantidade { get; set; }

        public decimal ValorUnitario { get; set; }

        public decimal ValorTotal { get; set; }
    }
}
