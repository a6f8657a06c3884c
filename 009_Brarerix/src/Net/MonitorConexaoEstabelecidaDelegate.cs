using System;

namespace Brarerix.Net
{
    /// <summary>
    /// Delegate do evento do socket quando é estabelecida conexão com o Tibbo.
    /// </summary>
    /// <param name="dataHora">Data e Hora </param>
    /// <param name="host">Informa o IP do módulo de destino conectado</param>
    /// <param name="porta">Informa a porta associada ao módulo de destino</param>
    public delegate void MonitorConexaoEstabelecidaDelegate(DateTime dataHora, string host, int porta);
}
