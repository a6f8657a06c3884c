/*
 * Strategy pattern for device commands: ContextEquipamento holds one EquipamentoStrategy and
 * forwards ExecutaAcaoEquipamento with its argument list, returning the strategy's result code
 * unchanged.
 */
using System.Collections;
using Brarerix.Comunicador373;
using System.Windows.Forms;

namespace ComunicadorBrinorix.Classes
{
    interface EquipamentoStrategy
    {
        int ExecutaAcaoEquipamento(ArrayList listParametros);
    }

    class ContextEquipamento
    {
        private EquipamentoStrategy _StrategyEquipamento;

        public ContextEquipamento(EquipamentoStrategy strategy)
        {
            this._StrategyEquipamento = strategy;
        }

        public int ExecutaAcaoEquipamento(ArrayList listParametros)
        {
            return _StrategyEquipamento.ExecutaAcaoEquipamento(listParametros);
        }
    }
}
