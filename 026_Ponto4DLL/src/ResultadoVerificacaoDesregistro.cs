/*
 * Deregistration check codes that escalate from 0, nothing recorded, through remove and
 * remove-and-block, to 3, remove, block and hide.
 */
using System.Runtime.InteropServices;

namespace Ponto4DLL
{
    [Guid("20CF6D38-E084-4754-A16A-6744BEF7A5DC")]
    public enum ResultadoVerificacaoDesregistro : int
    {
        rvdNadaConsta = 0,
        rvdRemover = 1,
        rvdRemoverBloquear = 2,
        rvdRemoverBloquearEsconder = 3,
    }
}
