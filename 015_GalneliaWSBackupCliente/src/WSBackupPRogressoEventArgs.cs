/*
 * Reports transfer progress as a percentage string with two decimals, plus the bytes done and the
 * total.
 */
using System;

namespace Galnelia.WSBackup.Cliente
{
    public class WSBackupProgressoEventArgs : EventArgs
    {
        public string Progresso { get; set; }

        public long TotalBytesProcessados { get; set; }
        public long TotalBytesArquivo { get; set; }
    }
}
