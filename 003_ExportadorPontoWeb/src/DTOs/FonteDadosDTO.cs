/*
 * Property bag for one row with no logic; Hora is kept as a string, and Tipo is a plain int that
 * accepts any value.
 */
using System;

namespace ExportadorPontoWeb.DTOs
{
    public class FonteDadosDTO
    {
        public DateTime Data { get; set; }

        public string Nsr { get; set; }

        public string EquipamentoDescricao { get; set; }

        public string FuncionarioPis { get; set; }

        public string Hora { get; set; }

        public int Tipo { get; set; }

        public string Motivo { get; set; }
        public DateTime DataInclusao { get; set; }
    }
}
