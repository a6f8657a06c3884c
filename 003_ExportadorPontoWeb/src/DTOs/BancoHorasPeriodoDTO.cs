/*
 * A DataInicio and DataFim pair; BancoHorasDTO.Periodos holds a collection of these.
 */
using System;

namespace ExportadorPontoWeb.DTOs
{
    public class BancoHorasPeriodoDTO
    {
        public DateTime DataInicio { get; set; }

        public DateTime DataFim { get; set; }
    }
}
