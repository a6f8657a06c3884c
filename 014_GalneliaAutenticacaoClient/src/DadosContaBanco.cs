/*
 * Per-bank entry returned by ListarBancos and read from JSON; the nullable members stay null when
 * the reply omits them or sends null.
 */
using System;

namespace Galnelia.Autenticacao.Client
{
    public class DadosContaBanco
    {
        public int Id { get; set; }
        public Guid Identificador { get; set; }
        public string ClienteId { get; set; }
        public string Nome { get; set; }
        public DateTime? UltimoLogin { get; set; }
        public long? Tamanho { get; set; }
        public DateTime? Validade { get; set; }
        public DateTime DataCriacao { get; set; }
        public int? QuantidadePessoas { get; set; }
        public bool ModoTeste { get; set; }
        public int Servidor { get; set; }
        public int? LimitePessoas { get; set; }
        public int? LimiteEquipamentos { get; set; }
        public int? QuantidadeEquipamentos { get; set; }
        /// <summary>
        /// Uses the nested TipoPlano below, which DadosVerificarBancoConta.Plano also uses.
        /// </summary>
        public TipoPlano Plano { get; set; }
        public int? RevendaId { get; set; }
        public string TituloSistema { get; set; }
        public string Documento { get; set; }
        public string ConfigEspecial { get; set; }
        public TipoAtendimento TipoAtendimento { get; set; }

        /// <summary>
        /// Byte-backed; Json.NET maps a numeric plan value onto these members, so renumbering them
        /// changes how replies are read.
        /// </summary>
        public enum TipoPlano : byte
        {
            Basic = 0,
            PRO = 1,
            Ultimate = 2,
            Corporate = 3
        }
    }
}
