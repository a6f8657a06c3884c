/*
 * Exception that carries a message plus the TipoTarefa value given at construction, exposed
 * through a settable property.
 */
using System;

namespace Galnelia.Comunicacao
{
    public class PessoaSemDigitaisException : Exception
    {
        public TipoTarefa TipoTarefa { get; set; }

        public PessoaSemDigitaisException(string message, TipoTarefa tarefa) : base(message)
        {
            TipoTarefa = tarefa;
        }
    }
}
