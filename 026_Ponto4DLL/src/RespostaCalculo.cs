/*
 * Int codes for a calculation outcome: 0 is OK, 1 is an unknown error, and 2 to 9 each name one
 * specific failure.
 */
using System.Runtime.InteropServices;

namespace Ponto4DLL
{
    [Guid("3D5E7ECD-E142-46C8-9A7E-21BA942D0724")]
    public enum RespostaCalculo : int
    {
        OK = 0,
        ErroDesconhecido = 1,
        FuncionarioNaoEncontrado = 2,
        PeriodoInvalido = 3,
        ErroAbrirHorarios = 4,
        ErroAbrirDescanso = 5,
        ErroAbrirConfigExtra = 6,
        ErroAbrirFaixas = 7,
        ErroAbrirPeriodoFinalizado = 8,
        ErroAbrirFuncionarioFinalizado = 9,
    }
}
