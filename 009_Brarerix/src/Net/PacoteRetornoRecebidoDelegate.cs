using System;

namespace Brarerix.Net
{
    /// <summary>
    /// Delegate usado para disparar o retorno do Equipamento.
    /// </summary>
    /// <param name="retorno">Informa o tipo de retorno</param>
    public delegate void PacoteRetornoRecebidoDelegate(PacoteRetornos retorno);

    /// <summary>
    /// Tabela de retorno do Equipamento
    /// </summary>
    public enum PacoteRetornos
    {
        /// <summary>
        /// Retorno OK
        /// </summary>
        ACK,

        /// <summary>
        /// Retorno falhado
        /// </summary>
        NAK,

        /// <summary>
        /// Retorno Ocupado
        /// </summary>
        BSY,

        /// <summary>
        /// Retorno Inválido
        /// </summary>
        DNY
    }
}
