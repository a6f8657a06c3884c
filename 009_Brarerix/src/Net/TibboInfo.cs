using System;

namespace Brarerix.Net
{
    /// <summary>
    /// Delegate do evento disparado quando um módulo Tibbo é localizado no broadcast.
    /// </summary>
    public delegate void ModuloLocalizadoDelegate(TibboInfo modulo);
}
