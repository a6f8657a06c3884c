/*
 * Byte-backed values for DadosContaBanco.TipoAtendimento, read from JSON replies.
 */
namespace Galnelia.Autenticacao.Client
{
    public enum TipoAtendimento : byte
    {
        Normal = 0,
        Corporativo = 1,
    }
}
