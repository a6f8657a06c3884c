/*
 * Holds one company's fields as plain settable properties, with a nested enum for the kind of
 * document; it carries no logic or checks.
 */
namespace ExportadorPontoWeb.DTOs
{
    /// <summary>
    /// A company as posted to and listed by the service's Empresas route.
    /// </summary>
    public class EmpresaDTO
    {
        /// <summary>
        /// Declared without explicit values, so Cnpj is 0 and Cpf is 1, and reordering them changes
        /// those numbers; a new EmpresaDTO starts with TipoDocumento as Cnpj, the zero value.
        /// </summary>
        public enum TipoDeDocumento
        {
            Cnpj,
            Cpf
        }

        /// <summary>
        /// Every string property starts as null until it is set.
        /// </summary>
        public string Nome { get; set; }

        public TipoDeDocumento TipoDocumento { get; set; }

        public string Documento { get; set; }

        public string CEI { get; set; }

        public string Inscricao { get; set; }

        public string Endereco { get; set; }

        public string Bairro { get; set; }

        public string Cidade { get; set; }

        public string Uf { get; set; }

        public string Cep { get; set; }

        public string Pais { get; set; }

        public string Telefone { get; set; }

        public string Fax { get; set; }

        public string NFolhaEmpresa { get; set; }

        public string ResponsavelNome { get; set; }

        public string ResponsavelCargo { get; set; }

        public string ResponsavelEmail { get; set; }

        public string ConfigEspecificaInclusaoManualPonto { get; set; }
    }
}
