/*
 * Values placed in a message's Type field to name what it carries; PipeManager.ControlarProgresso
 * compares against PROGRESSO_COMUNICACAO and answers each progress message with
 * CANCELAR_COMUNICACAO or CONTINUAR_COMUNICACAO.
 */
namespace Galnelia.Comunicacao.Pipes
{
    public class PipeConstants
    {
        /// <summary>
        /// Each value equals its constant's name, so the text on the wire matches these names
        /// directly.
        /// </summary>
        public const string ENVIAR_DATA_HORA = "ENVIAR_DATA_HORA";
        public const string ENVIAR_DIGITAIS = "ENVIAR_DIGITAIS";
        public const string ENVIAR_EMPREGADOR = "ENVIAR_EMPREGADOR";
        public const string ENVIAR_CONFIGURACOES = "ENVIAR_CONFIGURACOES";
        public const string ENVIAR_PESSOAS_HORARIOS = "ENVIAR_PESSOAS_HORARIOS";
        public const string ENVIAR_DADOS_AUTOMATICO = "ENVIAR_DADOS_AUTOMATICO";

        public const string RECEBER_DIGITAIS = "RECEBER_DIGITAIS";
        public const string RECEBER_REGISTROS = "RECEBER_REGISTROS";
        public const string RECEBER_EMPREGADOR = "RECEBER_EMPREGADOR";
        public const string RECEBER_STATUS = "RECEBER_STATUS";
        public const string RECEBER_STATUS_BOBINA = "RECEBER_STATUS_BOBINA";
        public const string RECEBER_CONFIGURACOES = "RECEBER_CONFIGURACOES";

        public const string APAGAR_DIGITAIS = "APAGAR_DIGITAIS";
        public const string APAGAR_PESSOAS = "APAGAR_PESSOAS";
        public const string LISTAR_PESSOAS = "LISTAR_PESSOAS";

        /// <summary>
        /// Types that steer the exchange itself rather than naming a data operation.
        /// </summary>
        public const string CANCELAR_COMUNICACAO = "CANCELAR_COMUNICACAO";
        public const string CONTINUAR_COMUNICACAO = "CONTINUAR_COMUNICACAO";
        public const string PROGRESSO_COMUNICACAO = "PROGRESSO_COMUNICACAO";
        public const string FINALIZAR_COMUNICACAO = "FINALIZAR_COMUNICACAO";

        public const string CONECTAR_HAMSTER = "CONECTAR_HAMSTER";
        public const string CAPTURAR_DIGITAL = "CAPTURAR_DIGITAL";
    }
}
