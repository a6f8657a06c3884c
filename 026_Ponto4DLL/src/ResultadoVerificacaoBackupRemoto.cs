/*
 * Remote backup check codes: 0 is OK, 3 is missing FTP configuration, and 1, 2, 4 and 5 carry the
 * same meanings as in the update check.
 */
using System.Runtime.InteropServices;

namespace Ponto4DLL
{
    [Guid("0972FEEA-B9A8-4315-9EA1-F6821CD5B587")]
    public enum ResultadoVerificacaoBackupRemoto : int
    {
        rvbrOK = 0,
        rvbrEmpresaNaoEncontrada = 1,
        rvbrValidadeExcedida = 2,
        rvbrFaltaConfigFTP = 3,
        rvbrErroRede = 4,
        rvbrErroAutenticacao = 5,
    }
}
