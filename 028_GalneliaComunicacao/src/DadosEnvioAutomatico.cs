/*
 * Describes one automatic-send item: a person or a schedule, whether it is excluded, and the key
 * it had before.
 */
using Galnelia.Comunicacao;
using System;

namespace Galnelia.Comunicacao
{
    public class DadosEnvioAutomatico
    {
        /// <summary>
        /// This nested TipoTarefa, used by Tipo, is separate from the namespace-level TipoTarefa.
        /// DigitalPessoa shares the value 2 with Biometria.
        /// </summary>
        public enum TipoTarefa
        {
            Pessoa,
            Horario,
            Biometria,
            DigitalPessoa = Biometria
        }

        public int Id { get; set; }        
        public TipoTarefa Tipo { get; set; }
        public Boolean Excluido { get; set; }        
        public String ChaveAnterior { get; set; }
        public DadosPessoa Pessoa { get; set; }
        public DadosHorario Horario { get; set; }
    }
}
