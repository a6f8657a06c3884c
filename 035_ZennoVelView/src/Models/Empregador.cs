/*
 * Holds an employer tied to one device through EquipamentoId, identified by a document whose kind
 * is CNPJ (0) or CPF (1).
 */
namespace ZennoVel.View.Models
{
    public class Empregador
    {
        public TipoIdentificador TipoDeDocumento { get; set; }

        public string RazaoSocial { get; set; }

        public int EquipamentoId { get; set; }

        public string Documento { get; set; }

        public string Local { get; set; }

        public string Cei { get; set; }


        public enum TipoIdentificador
        {
            Cnpj,
            Cpf
        }
    }
}
