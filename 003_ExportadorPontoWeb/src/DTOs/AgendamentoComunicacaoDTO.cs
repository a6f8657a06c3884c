/*
 * A scheduled communication job: how often it runs, when it starts, which send and receive
 * switches are on, and which equipment it targets, named by description strings rather than by
 * objects.
 */
using System;
using System.Collections.Generic;

namespace ExportadorPontoWeb.DTOs
{
    internal class AgendamentoComunicacaoDTO
    {
        /// <summary>
        /// Values are set explicitly, so the stored byte keeps its meaning even if members are
        /// reordered.
        /// </summary>
        public enum TipoFrequencia : byte
        {
            Diariamente = 0,
            Semanalmente = 1,
            Mensalmente = 2,
            Repetidamente = 3
        }

        public string Descricao { get; set; }

        public TipoFrequencia Frequencia { get; set; }

        public DateTime DataInicio { get; set; }

        public string Hora { get; set; }

        public int? Repetir { get; set; }

        public DateTime? UltimaExecucao { get; set; }

        public bool EnviarDataHora { get; set; }

        public bool EnviarListaFuncionarios { get; set; }

        public bool SomenteSemVerificarBiometria { get; set; }

        public bool ReceberRegistros { get; set; }
        public IEnumerable<String> EquipamentosDescricoes { get; set; }
    }
}
