/*
 * One property-and-message pair from the list ValidarBancoEmpresa returns.
 */
using Newtonsoft.Json;

namespace Galnelia.Autenticacao.Client
{
    public class DadosValidacao
    {
        public string Property { get; set; }
        public string Message { get; set; }
    }
}
