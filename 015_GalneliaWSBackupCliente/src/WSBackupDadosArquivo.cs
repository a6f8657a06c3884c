/*
 * Describes one file entry returned when listing the server's files: its name, size and last
 * update time.
 */
using System;

namespace Galnelia.WSBackup.Cliente
{
    public class WSBackupDadosArquivo
    {
        public string Nome { get; set; }
        public long Tamanho { get; set; }
        public DateTime UltimaAtualizacao { get; set; }
    }
}
