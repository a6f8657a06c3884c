/*
 * Exception type that only passes its message to the base Exception.
 */
using System;

namespace Galnelia.Comunicacao
{
    public class ComandoGarvedexException : Exception
    {
        public ComandoGarvedexException(string message) : base(message)
        {
        }
    }
}
