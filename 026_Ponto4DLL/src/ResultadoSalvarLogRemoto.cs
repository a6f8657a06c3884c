/*
 * Remote log save outcome: 0 is success, 1 is a network failure, and 2 is an authentication
 * failure.
 */
using System.Runtime.InteropServices;

namespace Ponto4DLL
{
    [Guid("4153EB12-2AE8-48F8-943B-7DE091FAC594")]
    public enum ResultadoSalvarLogRemoto : int
    {
        rslrOK = 0,
        rslrErroRede = 1,
        rslrErroAutenticacao = 2,
    }
}
