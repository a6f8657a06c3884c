/*
 * Holds only TipoUploadConcluido, whose implicit byte values run 0 to 2 from Processando.
 */
namespace ExportadorPontoWeb.DTOs
{
    public class BackupsDTO
    {
        public enum TipoUploadConcluido : byte
        {
            Processando,
            ConcluidoSucesso,
            ConcluidoComErros
        }
    }
}
