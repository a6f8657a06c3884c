/*
 * Exception type for the TCP client, built with no message or with one.
 */
using System;

namespace Brarerix.Net
{
    //Exceção do Cliente TCP
    public class ClienteTCPException : ApplicationException
    {
        public ClienteTCPException() : base() { }
        public ClienteTCPException(string message) : base(message) { }
    }
}
