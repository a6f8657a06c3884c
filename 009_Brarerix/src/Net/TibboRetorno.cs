/*
 * Three integer status constants; because they are const, their values are compiled into each
 * caller.
 */
namespace Brarerix.Net
{
    public static class TibboRetorno
    {
        public const int RETORNO_OK = 0;
        public const int RETORNO_ERRO = 1;
        public const int RETORNO_BUSY = 2;
    }
}
