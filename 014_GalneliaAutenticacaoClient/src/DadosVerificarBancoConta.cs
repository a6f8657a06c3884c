/*
 * Reply of ValidarBancoUsuarioComSenha, filled from JSON; Plano reuses DadosContaBanco.TipoPlano,
 * while Tipo stays a plain int.
 */
using Newtonsoft.Json;

namespace Galnelia.Autenticacao.Client
{
    public class DadosVerificarBancoConta
    {
        public string Erro { get; set; }
        public string Identificador { get; set; }
        public int Tipo { get; set; }
        public DadosContaBanco.TipoPlano Plano { get; set; }
        public int ContaId { get; set; }
        public string Documento { get; set; }
        public int BancoId { get; set; }
    }
}
