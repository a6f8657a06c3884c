/*
 * Account record that RequisicaoContas posts as form fields in SalvarConta and fills from JSON in
 * BuscarConta and ListarContas.
 */
using System;

namespace Galnelia.Autenticacao.Client
{
    public class DadosConta
    {
        public int Id { get; set; }
        public string Nome { get; set; }
        public string Email { get; set; }
        public string Cpf { get; set; }
        public string HashSenha { get; set; }
        public bool Ativo { get; set; }
        public DateTime DataCriacao { get; set; }
        public DateTime UltimoLogin { get; set; }
        /// <summary>
        /// Posted as the enum name, for example Revenda, because the form encoder uses ToString.
        /// </summary>
        public TipoConta Tipo { get; set; }
        /// <summary>
        /// A null value is posted as an empty field; on read, a missing value stays null.
        /// </summary>
        public int? RevendaId { get; set; }
        public string CobrancaRazaoSocial { get; set; }
        public string CobrancaCpfCnpJ { get; set; }
        public string CobrancaEndereco { get; set; }
        public string CobrancaBairro { get; set; }
        public string CobrancaCidade { get; set; }
        public string CobrancaEstado { get; set; }
        public string CobrancaCEP { get; set; }
        public string CobrancaPais { get; set; }
        public string CobrancaTelefone { get; set; }
        public string CobrancaNomeRevenda { get; set; }
    }
}
