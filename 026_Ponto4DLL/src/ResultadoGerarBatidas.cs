/*
 * Int codes for a generation outcome: 0 is success, 1 is cancelled, and 2 and 3 are specific input
 * problems.
 */
using System.Runtime.InteropServices;

namespace Ponto4DLL
{
    [Guid("D1E6534F-8E1D-4D1D-AFE9-D9015B9B39A1")]
    public enum ResultadoGerarBatidas : int
    {
        rgbOK = 0,
        rgbCancelado = 1,
        rgbLayoutVazio = 2,
        rgbNomeArquivoIncorreto = 3,
    }
}
