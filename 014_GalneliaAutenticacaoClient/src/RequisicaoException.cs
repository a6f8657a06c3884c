/*
 * Error thrown by Requisicao; StatusCode and Content hold the server's status and body, and they
 * stay at 0 and null when no reply arrived.
 */
using System;
using System.Net;

namespace Galnelia.Autenticacao.Client
{
    public class RequisicaoException : Exception
    {
        public HttpStatusCode StatusCode { get; set; }
        public string Content { get; set; }

        public RequisicaoException(string message) : base(message)
        {
        }
        public RequisicaoException(string message, Exception innerException) : base(message, innerException)
        {
        }
    }
}
