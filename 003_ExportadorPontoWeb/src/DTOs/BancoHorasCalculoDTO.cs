/*
 * One calculated row per NumeroPis and Data; BancoTotal is an int, while BancoAjuste,
 * BancoAjusteObs and BancoHorasRetirarExtra stay strings.
 */
using System;

namespace ExportadorPontoWeb.DTOs
{
    public class BancoHorasCalculoDTO
    {
        public string NumeroPis { get; set; }

        public DateTime Data { get; set; }

        public int BancoTotal { get; set; }

        public string BancoAjuste { get; set; }

        public string BancoAjusteObs { get; set; }

        public string BancoHorasRetirarExtra { get; set; }
    }
}
