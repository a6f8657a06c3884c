/*
 * Carries a request for an extra operation: an Operacao code from the OperacaoAdicional constants
 * 0 to 2, a task type and free key-value data.
 */
using System.Collections.Generic;

namespace Galnelia.Comunicacao
{
    public class DadosConfiguracoesAdicionais
    {
        public int Operacao { get; set; }
        
        public TipoTarefa Tarefa { get; set; }

        /// <summary>
        /// This is a list of pairs, not a dictionary, so duplicate keys are kept in order.
        /// </summary>
        public List<KeyValuePair<string, string>> Dados { get; set; }

        public static class OperacaoAdicional
        {
            public const int ReceberStatusEquipamento = 0;
            public const int EnviarMensagensPadrao = 1;
            public const int ReceberMensagensPadrao = 2;
        }
    }
}
