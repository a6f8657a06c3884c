using System;

namespace Brarerix.Net
{
    /// <summary>
    /// Delegate do evento do socket quando este é desconectado do Tibbo.
    /// </summary>
    /// <param name="dataHora">Data e hora do tipo DateTime do momento que a conexão foi encerrada</param>
    public delegate void MonitorConexaoEncerradaDelegate(DateTime dataHora);
}
