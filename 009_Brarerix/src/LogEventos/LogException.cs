/*
 * ApplicationException subclass that adds no state, offering only an empty constructor and a
 * message constructor.
 */
using System;

namespace Brarerix.LogEventos
{
    public class LogException : System.ApplicationException
    {
        public LogException()
            : base()
        {
        }

        public LogException(string message)
            : base(message)
        {
        }
    }
}
