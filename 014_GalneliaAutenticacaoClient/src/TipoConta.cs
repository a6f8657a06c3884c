/*
 * Byte-backed kind of account, carried in DadosConta.Tipo.
 */
namespace Galnelia.Autenticacao.Client
{
    public enum TipoConta : byte
    {
        ClienteFinal = 0,
        Revenda = 1
    }
}
