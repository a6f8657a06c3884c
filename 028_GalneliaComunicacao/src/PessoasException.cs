/*
 * Exception type for errors about people, carrying only a message.
 */
using System;

namespace Galnelia.Comunicacao
{
    public class PessoasException : Exception
    {
        public PessoasException(String mensagem) : base(mensagem)
        {

        }
    }
}
