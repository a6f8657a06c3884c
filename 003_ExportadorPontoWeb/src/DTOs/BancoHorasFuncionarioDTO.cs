/*
 * Wraps one NumeroPis string; BancoHorasDTO.Funcionarios holds a collection of these.
 */
namespace ExportadorPontoWeb.DTOs
{
    public class BancoHorasFuncionarioDTO
    {
        public string NumeroPis { get; set; }
    }
}
