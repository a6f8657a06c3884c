/*
 * Exception type for biometric reader errors, carrying only a message.
 */
using System;

namespace Galnelia.Comunicacao
{
    public class LeitorBiometricoException : Exception
    {
        public LeitorBiometricoException(String mensagem) : base(mensagem)
        {

        }
    }
}
