namespace Brarerix.Net
{
    /// <summary>
    /// Tabela de status da conexão com o módulo Tibbo.
    /// </summary>
    public enum StatusConexaoTibbo
    {
        /// <summary>
        /// Conexão está aberta.
        /// </summary>
        Aberta,

        /// <summary>
        /// Conexão está fechada.
        /// </summary>
        Fechada,

        /// <summary>
        /// Não foi recebido resposta do módulo Tibbo.
        /// </summary>
        SemResposta
    }
}
