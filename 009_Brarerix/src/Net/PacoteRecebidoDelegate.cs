using System;

namespace Brarerix.Net
{
    /// <summary>
    /// Delegate do evento do socket quando um pacote é recebido do módulo.
    /// </summary>
    /// <param name="protocolo">Protocolo</param>
    /// <param name="dados">Array de bytes contendo os dados recebidos do módulo.</param>
    public delegate void PacoteRecebidoDelegate(short protocolo, byte[] dados);
}
