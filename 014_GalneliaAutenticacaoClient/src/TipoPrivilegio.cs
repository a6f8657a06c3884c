/*
 * Privilege values; AlterarPrivilegioConta sends the member name, not its number.
 */
namespace Galnelia.Autenticacao.Client
{
    public enum TipoPrivilegio : byte
    {
        User = 0,
        Owner = 1
    }
}
