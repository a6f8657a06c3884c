/*
 * Carries one status message from a running task: its text, the task kind, how it should be shown,
 * and a current/total count for progress. The constructors fill in defaults: without counts the
 * message type is Log unless one is given and both counts are 0, while passing counts always makes
 * it a ProgressBar message.
 */
namespace Galnelia.Comunicacao
{
    public class MensagemComunicacao
    {
        public string Mensagem { get; set; }
        public int Atual { get; set; }
        public int Total { get; set; }
        public TipoTarefa TipoTarefa { get; set; }
        public TipoMensagem Tipo { get; set; }

        /// <summary>
        /// The empty constructor lets Json.NET build the object, as PipeManager.ControlarProgresso
        /// does with ToObject.
        /// </summary>
        public MensagemComunicacao()
        {
        }

        public MensagemComunicacao(string mensagem, TipoTarefa tarefa) : this(mensagem, tarefa, TipoMensagem.Log)
        {
        }

        public MensagemComunicacao(string mensagem, TipoTarefa tarefa, TipoMensagem tipo)
        {
            this.Mensagem = mensagem;
            this.TipoTarefa = tarefa;
            this.Atual = 0;
            this.Total = 0;
            this.Tipo = tipo;
        }

        public MensagemComunicacao(string mensagem, TipoTarefa tarefa, int atual, int total)
        {
            this.Mensagem = mensagem;
            this.TipoTarefa = tarefa;
            this.Atual = atual;
            this.Total = total;
            this.Tipo = TipoMensagem.ProgressBar;
        }

        public enum TipoMensagem : byte
        {
            Log,
            ProgressBar,
            Marquee,
            Informacao,
            Sucesso,
            Normal,
            Aguarde,
            Aviso,
            Atualizacao,
            Mensagem,
            Progressivo,
            Erro,
            Andamento
        }
    }
}
