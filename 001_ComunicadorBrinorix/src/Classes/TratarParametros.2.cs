/*
 * Picks the handler for one run from the model named in the first argument and passes it the whole
 * list unchanged. '373' uses EquipamentoStrategy373, while 'REPII', 'REPIII' and 'REP3' use
 * EquipamentoStrategyREPII, and their result is returned. 'REP' and unknown models only show a
 * message and return RETORNO_OK.
 */
using System;
using System.Windows.Forms;
using System.Collections;
using ComunicadorBrinorix.Classes;

namespace ComunicadorBrinorix.Classes
{
    class TratarParametros
    {
        /// <summary>
        /// Both strategies read this flag before showing an error box; it starts as true.
        /// </summary>
        public static Boolean exibirAlertas = true;
        private static ContextEquipamento contextEquipamento;

        internal static int StartTratarParametros(ArrayList listParam)
        {
            // Execução normal da primeira instância do Comunicador
            switch (Util.TipoEquipamento(listParam[0].ToString()))
            {
                case TipoEquipamento.Brinorix373:
                    contextEquipamento = new ContextEquipamento(new EquipamentoStrategy373());
                    return contextEquipamento.ExecutaAcaoEquipamento(listParam);
                case TipoEquipamento.BrinorixREP:
                    MessageBox.Show("O equipamento informado é do modelo 'BrinorixREP',\recasa este modelo não é suportado por este comunicador!",
                                    "Equipamento não suportado", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    break;
                case TipoEquipamento.BrinorixREP3:
                    contextEquipamento = new ContextEquipamento(new EquipamentoStrategyREPII());
                    return contextEquipamento.ExecutaAcaoEquipamento(listParam);
                case TipoEquipamento.BrinorixREPII:
                    contextEquipamento = new ContextEquipamento(new EquipamentoStrategyREPII());
                    return contextEquipamento.ExecutaAcaoEquipamento(listParam);
                case TipoEquipamento.Invalido:
                    MessageBox.Show(String.Format("Modelo de equipamento inválido ({0}).", listParam[0].ToString()),
                                    "Equipamento não suportado", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    break;
            }
            // Reached only in the REP and Invalido cases, so those still return RETORNO_OK.
            return RetornoDefs.RETORNO_OK;
        }
    }
}
