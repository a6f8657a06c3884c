/*
 * Account-to-bank link with its privilege, read from JSON replies and posted as form fields by
 * SalvarRelacionamento.
 */
using System;

namespace Galnelia.Autenticacao.Client
{
    public class DadosRelacaoContaBanco
    {
        public int ContaId { get; set; }
        public int BancoId { get; set; }
        public TipoPrivilegio Privilegio { get; set; }
        public DateTime DataCriacao { get; set; }
    }
}
