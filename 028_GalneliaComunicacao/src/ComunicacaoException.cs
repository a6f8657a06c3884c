using System;

namespace Galnelia.Comunicacao
{
    /// <summary>
    /// Exceção gerada durante a comunicação com um equipamento de biometria.
    /// </summary>
    public class ComunicacaoException : Exception
    {
        /// <summary>
        /// For failures with no underlying exception.
        /// </summary>
        public ComunicacaoException(string mensagem) : base(mensagem)
        {
        }

        /// <summary>
        /// Preserves the underlying error as InnerException.
        /// </summary>
        public ComunicacaoException(string mensagem, Exception innerException) : base(mensagem, innerException)
        {
        }
    }
}
