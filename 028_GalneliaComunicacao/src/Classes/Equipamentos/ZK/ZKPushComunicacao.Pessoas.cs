/*
 * Adds the two interfaces, with serial-number lookup always throwing NotSupportedException.
 */
using System;

namespace Galnelia.Comunicacao.Classes.Equipamentos.ZK
{
    public partial class ZKPushComunicacao : IEquipamentoAcesso, IEquipamentoBiometrico
    {
        public string BuscarNumeroSerial(DadosEquipamento dadosEquipamento)
        {
            throw new NotSupportedException();
        }
    }
}
