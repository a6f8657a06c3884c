namespace Brarerix.Net
{
    /// <summary>
    /// Possíveis retornos do método reboot do Módulo Tibbo.
    /// </summary>
    public enum RetornoRebootTibbo
    {
        /// <summary>
        /// Pedido de reboot rejeitado pelo módulo.
        /// </summary>
        Rejeitado,

        /// <summary>
        /// Não foi recebido resposta do módulo Tibbo.
        /// </summary>
        SemResposta
    }
}
