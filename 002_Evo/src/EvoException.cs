/*
 * Exception for device communication failures such as timeouts or rejected commands.
 */
using System;


namespace Evo
{
    public class EvoException:Exception
    {
        public EvoException(string message) : base(message)
        {
        }
    }
}
