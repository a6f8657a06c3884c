/*
 * Exception type for the monitor, built with no message or with one.
 */
using System;

namespace Brarerix.Net
{
    //Exceção do monitor
    public class MonitorException : ApplicationException
    {
        public MonitorException() : base() { }
        public MonitorException(string message) : base(message) { }
    }
}
