/*
 * Carries the outcome of a finished transfer: whether it was cancelled, and any error.
 */
using System;

namespace Galnelia.WSBackup.Cliente
{
    public class WSBackupConcluidoEventArgs : EventArgs
    {
        public bool Cancelado { get; set; }
        public Exception Erro { get; set; }
    }
}
