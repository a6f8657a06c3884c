/*
 * Outcome codes for an automatic update check: 0 is OK, 3 means no update is available, and the
 * other values are distinct failures.
 */
using System.Runtime.InteropServices;

namespace Ponto4DLL
{
    [Guid("40C5C0A6-978F-46EF-8B0C-885EAD116863")]
    public enum ResultadoVerificacaoAtualizacaoAutomatica : int
    {
        rvaaOK = 0,
        rvaaEmpresaNaoEncontrada = 1,
        rvaaValidadeExcedida = 2,
        rvaaSemAtualizacaoDisponivel = 3,
        rvaaErroRede = 4,
        rvaaErroAutenticacao = 5,
    }
}
