/*
 * Codes 1 to 6 cover network, authentication, missing server configuration, company not found,
 * expired validity and invalid code. These share names with the backup and update check codes but
 * not their numbers.
 */
using System.Runtime.InteropServices;

namespace Ponto4DLL
{
    [Guid("02BA3E36-97BB-4AE8-896C-7869974C06D8")]
    public enum ResultadoVerificacaoPonto4WebRemoto : int
    {
        rvp4wOK = 0,
        rvp4wErroRede = 1,
        rvp4wErroAutenticacao = 2,
        rvp4wFaltaConfigServidor = 3,
        rvp4wEmpresaNaoEncontrada = 4,
        rvp4wValidadeExcedida = 5,
        rvp4wCodigoInvalido = 6,
    }
}
