using System;

namespace ZennoVel.Cliente
{
    /// <summary>
    /// Classe de mensagens exibidas externamente
    /// </summary>
    public class MensagemComunicacao
    {
        /// <summary>
        /// Objeto que indica o tipo de mensagem sendo exibida
        /// </summary>
        public enum TipoMensagem : byte
        {
            /// <summary>
            /// Values are declared as a byte; the order fixes their numbers (Log 0, ProgressBar 1,
            /// Marquee 2), so reordering changes what the other side's number means.
            /// </summary>
            Log,
            ProgressBar,
            Marquee,
        }

        /// <summary>
        /// A parameterless constructor lets the message be created when payloads from the hub are
        /// deserialized.
        /// </summary>
        public MensagemComunicacao()
        {
        }

        public MensagemComunicacao(string mensagem, int tarefa, TipoMensagem tipo)
        {
            Mensagem = mensagem;
            TipoTarefa = tarefa;
            // Non-progress messages carry 0 of 0, so code using Atual and Total must check Tipo or
            // guard against a Total of zero.
            Atual = 0;
            Total = 0;
            Tipo = tipo;
        }

        /// <summary>
        /// Construtor para mensagens ProgressBar
        /// </summary>
        /// <param name="mensagem"></param>
        /// <param name="tarefa"></param>
        public MensagemComunicacao(string mensagem, int tarefa, int atual, int total)
        {
            Mensagem = mensagem;
            TipoTarefa = tarefa;
            // Percent is Atual * 100 / Total, for example 30 of 120 gives 25; Total of 0 would
            // divide by zero.
            Atual = atual;
            Total = total;
            Tipo = TipoMensagem.ProgressBar;
        }

        /// <summary>
        /// Construtor para mensagens utilizando função delegate
        /// </summary>
        /// <param name="mensagem"></param>
        /// <param name="tarefa"></param>
        /// <param name="tipo"></param>
        /// <param name="count"></param>
        public MensagemComunicacao(string mensagem, int tarefa, TipoMensagem tipo, Func<int> count) : this(mensagem, tarefa, tipo)
        {
            // The function is kept in a private field that no member of this class reads or
            // exposes.
            this.count = count;
        }

        /// <summary>
        /// Tarefa que está enviando a mensagem
        /// </summary>
        public int TipoTarefa { get; set; }

        /// <summary>
        /// Qual o tipo da mensagem ({Log, ProgressBar, Marquee})
        /// </summary>
        public TipoMensagem Tipo { get; set; }

        /// <summary>
        /// Mensagem a ser exibida
        /// </summary>
        public string Mensagem { get; set; }

        /// <summary>
        /// Posição atual caso for ProgressBar
        /// </summary>
        public int Atual { get; set; }

        /// <summary>
        /// Posição máxima (100%) caso for ProgressBar
        /// </summary>
        public int Total { get; set; }

        /// <summary>
        /// Função de contagem informada no construtor
        /// </summary>
        private Func<int> count;
    }
}
