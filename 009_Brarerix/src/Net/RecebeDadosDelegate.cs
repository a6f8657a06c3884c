using System;

namespace Brarerix.Net
{
    /// <summary>
    /// Delegate do evento do socket quando é recebido dados do módulo.
    /// </summary>
    /// <param name="dados">Array de bytes contendo os dados recebidos do módulo.</param>
    public delegate void RecebeDadosDelegate(byte[] dados);
}
