/*
 * Signals a wait aborted by a cancellation flag, defaulting to the cancellation message.
 */
using System;
namespace Evo
{
    public class EvoCancellationException : Exception
    {
        public EvoCancellationException(string message= ConstantesComunicacao.MENSAGEM_PROCESSO_CANCELADO) : base(message)
        {
            
        }
    }
}
