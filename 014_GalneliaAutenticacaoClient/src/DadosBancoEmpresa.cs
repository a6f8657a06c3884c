/*
 * Values posted field by field, under their property names, to ValidarBancoEmpresa and
 * SalvarBancoEmpresa in RequisicaoContas.
 */
namespace Galnelia.Autenticacao.Client
{
    public class DadosBancoEmpresa
    {
        public int RevendaId { get; set; }
        public int BancoId { get; set; }
        public int EmpresaId { get; set; }
        public string Documento { get; set; }
        public string RazaoSocial { get; set; }
        public int Idioma { get; set; }
    }
}
