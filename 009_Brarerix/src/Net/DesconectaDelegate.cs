using System;

namespace Brarerix.Net
{
    /// <summary>
    /// Delegate do evento do socket quando este é desconectado do Tibbo.
    /// </summary>
    public delegate void DesconectaDelegate();
}
