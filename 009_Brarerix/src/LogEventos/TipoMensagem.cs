namespace Brarerix.LogEventos
{
    /// <summary>
    /// Tipos de mensagens do log de sistema
    /// </summary>
    public enum TipoMensagem
    {
        /// <summary>
        /// Não definido
        /// </summary>
        None = 0,
        /// <summary>
        /// Informação
        /// </summary>
        Info = 1,
        /// <summary>
        /// Alerta
        /// </summary>
        Alerta = 2,
        /// <summary>
        /// Erro
        /// </summary>
        Erro = 3,
        /// <summary>
        /// Exceção
        /// </summary>
        Excecao = 4
    }
}
