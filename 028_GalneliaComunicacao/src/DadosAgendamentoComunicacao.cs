/*
 * Describes a communication schedule. It holds how often the schedule runs, from which date and at
 * what time, which transfers it performs, and which equipment it covers. A last-run time is kept
 * both for the schedule and for each listed equipment.
 */
using System;
using System.Collections.Generic;

namespace Galnelia.Comunicacao
{
    public class DadosAgendamentoComunicacao
    {
        public enum TipoFrequencia : byte
        {
            Diariamente = 0,
            Semanalmente = 1,
            Mensalmente = 2,
            Repetidamente = 3,
            /// <summary>
            /// ACadaXMinutos shares the value 3 with Repetidamente, so a stored 3 may read back
            /// under either name.
            /// </summary>
            ACadaXMinutos = Repetidamente

        }

        public int Id { get; set; }

        public string Descricao { get; set; }

        public TipoFrequencia Frequencia { get; set; }

        public DateTime DataInicio { get; set; }

        /// <summary>
        /// The time is kept as text, and no format is enforced here.
        /// </summary>
        public string Hora { get; set; }

        public int? Repetir { get; set; }

        public DateTime? UltimaExecucao { get; set; }

        public Boolean EnviarDataHora { get; set; }

        public Boolean EnviarListaFuncionarios { get; set; }    
        
        public Boolean SomenteSemVerificarBiometria { get; set; }
        
        public Boolean ReceberRegistros { get; set; }

        public List<DadosAgendamentoComunicacaoEquipamento> Equipamentos { get; set; }
    }

    public class DadosAgendamentoComunicacaoEquipamento
    {
        public int Id { get; set; }

        public DateTime? UltimaExecucao { get; set; }
    }
}
