namespace Brarerix.Net
{
    /// <summary>
    /// tipos de retornos possíveis do método Logout do Módulo Tibbo
    /// </summary>
    public enum RetornoLogoutTibbo
    {
        /// <summary>
        /// Retorno OK. Pedido de Logout aceito pelo Módulo.
        /// </summary>
        OK,

        /// <summary>
        /// Módulo está não liberado para realizar o Logout.
        /// </summary>
        Rejeitado,

        /// <summary>
        /// Não foi recebido resposta do módulo Tibbo.
        /// </summary>
        SemResposta
    }
}
