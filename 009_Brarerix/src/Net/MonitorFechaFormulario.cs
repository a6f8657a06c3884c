using System;

namespace Brarerix.Net
{
    /// <summary>
    /// Delegate do evento do form de monitor, quando o formulário é fechado.
    /// </summary>
    public delegate void MonitorFechaFormulario();
}
