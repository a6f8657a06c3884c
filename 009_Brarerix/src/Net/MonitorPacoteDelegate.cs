using System;

namespace Brarerix.Net
{
    /// <summary>
    /// Delegate do evento do monitor quando um pacote é enviado para outro tibbo.
    /// </summary>
    /// <param name="idPacote">Id do valor deste pacote no arquivo de pacotes enviados.</param>
    /// <param name="dataHora">Data/Hora do envio do pacote.</param>
    /// <param name="dados">Dados do pacote.</param>
    public delegate void MonitorPacoteDelegate(uint idPacote, DateTime dataHora, string dados);
}
