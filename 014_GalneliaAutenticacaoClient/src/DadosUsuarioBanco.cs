/*
 * User row from the user listing calls; Privilegio holds a raw byte, not TipoPrivilegio.
 */
namespace Galnelia.Autenticacao.Client
{
    public class DadosUsuarioBanco
    {
        public int Id { get; set; }
        public string Nome { get; set; }
        public string Email { get; set; }
        public byte Privilegio { get; set; }
    }
}
