/*
 * Gives fixed int codes to four kinds of pending item, which the log calls take by value.
 */
using System.Runtime.InteropServices;

namespace Ponto4DLL
{
    [Guid("84106773-52BE-4CF5-AD34-E5AB71A119B5")]
    public enum Ponto4WebTipoPendencia : int
    {
        PeriodoEncerrado = 0,
        AlteracaoDadosFuncionario = 1,
        solicitacoesWeb = 2,
        BatidaManual = 3,
    }
}
