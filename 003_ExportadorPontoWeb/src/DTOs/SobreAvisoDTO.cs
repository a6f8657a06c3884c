/*
 * Pairs a FuncionarioPis and a Data with HoraInicio and HoraFim held as strings, not TimeSpan.
 */
using System;

namespace ExportadorPontoWeb.DTOs
{
    public class SobreAvisoDTO
    {
        public string FuncionarioPis { get; set; }

        public string HoraInicio { get; set; }

        public string HoraFim { get; set; }

        public DateTime Data { get; set; }
    }
}
