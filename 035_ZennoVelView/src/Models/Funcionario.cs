/*
 * Describes an employee to be sent to a device, together with the pending action. TipoAcao numbers
 * start at 1, while TipoEstado starts at 0 and new instances start as Livre. Senha and NivelId are
 * nullable, so a missing password or level is kept apart from zero.
 */
namespace ZennoVel.View.Models
{
    public class Funcionario
    {
        public string Nome { get; set; }

        public string Pis { get; set; }

        public string Cpf { get; set; }

        public string NumeroIdentificador { get; set; }

        public int? Senha { get; set; }

        public bool VerificarDigital { get; set; }

        public int? NivelId { get; set; }

        public TipoAcao Acao { get; set; }

        public string NumeroProvisorio { get; set; }

        public TipoEstado Estado { get; set; } = TipoEstado.Livre;

        public bool Master { get; set; }

        public enum TipoAcao
        {
            Inclusao = 1,
            Exclusao = 2,
            Alteracao = 3
        }

        public enum TipoEstado
        {
            Bloqueado,
            Livre,
            Horario,
            NivelDeAcesso
        }
    }

}
