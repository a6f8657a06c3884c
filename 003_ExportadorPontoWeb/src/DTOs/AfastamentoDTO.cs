/*
 * Plain property bag pairing a NumeroPis with an Inicio–Fim DateTime span, a Motivo,
 * JustificativaNome and DataInclusao; no validation.
 */
using System;

namespace ExportadorPontoWeb.DTOs
{
    public class AfastamentoDTO
    {
        public string NumeroPis { get; set; }

        public DateTime Inicio { get; set; }

        public DateTime Fim { get; set; }

        public string Motivo { get; set; }

        public DateTime DataInclusao { get; set; }

        public string JustificativaNome { get; set; }
    }
}
