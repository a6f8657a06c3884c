/*
 * Settings read by Requisicao on each call and by RequisicaoToken for client_id; TimeoutRequisicao
 * is in milliseconds, so 60000 is one minute.
 */
namespace Galnelia.Autenticacao.Client
{
    public class RequisicaoOptions
    {
        public string UrlServidorAutenticacao { get; set; }
        public string ClientId { get; set; }
        public string CodigoGalneliaInterno { get; set; }
        public bool ConfiarCertificado { get; set; }
        public bool VerificarCredenciaisProxy { get; set; }
        public int TimeoutRequisicao { get; set; } = 60000;
    }
}
