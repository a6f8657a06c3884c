/*
 * An exception that carries a category along with its message and optional inner exception. The
 * three shorter constructors all chain to the full one. They default the category to Geral and the
 * inner exception to null, so Tipo is always assigned in one place.
 */
using System;

namespace Galnelia.WSBackup.Cliente
{
    /// <summary>
    /// Exceção para controlar os erros na transferência de arquivos
    /// </summary>
    public class WSBackupException : Exception
    {
        /// <summary>
        /// The client sets LimiteExcedido when the server reports less available space than the
        /// file's length; every other error is Geral.
        /// </summary>
        public WSBackupTipoException Tipo { get; set; }

        public WSBackupException(string message) 
            : this(message, WSBackupTipoException.Geral, null)
        {
        }

        public WSBackupException(string message, Exception innerException)
            : this(message, WSBackupTipoException.Geral, innerException)
        {
        }

        public WSBackupException(string message, WSBackupTipoException tipo)
            : this(message, tipo, null)
        {
        }

        public WSBackupException(string message, WSBackupTipoException tipo, Exception innerException) 
            : base(message, innerException)
        {
            Tipo = tipo;
        }                

        public enum WSBackupTipoException
        {
            Geral,
            LimiteExcedido
        }
    }
}
