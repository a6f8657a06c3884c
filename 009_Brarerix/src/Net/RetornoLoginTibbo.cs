namespace Brarerix.Net
{
    /// <summary>
    /// possíveis retornos do método Login do Módulo Tibbo.
    /// </summary>
    public enum RetornoLoginTibbo
    {
        /// <summary>
        /// Retorno OK.
        /// </summary>
        OK,

        /// <summary>
        /// Módulo está ocupado.
        /// </summary>
        Ocupado,

        /// <summary>
        /// Senha em formato inválido.
        /// </summary>
        SenhaInvalida,

        /// <summary>
        /// Não foi recebido resposta do módulo Tibbo.
        /// </summary>
        SemResposta
    }
}
