/*
 * Command names, the wire date format, reply timeouts and user messages that EvoSocket uses for
 * its JSON exchange with a device.
 */
namespace Evo
{
    public static class ConstantesComunicacao
    {
        public const string COMANDO_REGISTRAR_CONEXAO = "reg";
        public const string COMANDO_ENVIAR_REGISTRO = "sendlog";
        public const string COMANDO_ENVIAR_DATA_HORA = "settime";
        public const string COMANDO_ENVIAR_PESSOA = "setuserinfo";
        public const string COMANDO_APAGAR_PESSOA = "deleteuser";
        public const string COMANDO_BUSCAR_TODAS_PESSOAS = "getuserlist";
        public const string COMANDO_RECEBER_NOVOS_REGISTROS = "getnewlog";

        /// <summary>
        /// 24-hour format used both for the settime request and for the timestamp in the sendlog
        /// acknowledgement.
        /// </summary>
        public const string FORMATO_DATA_HORA = "yyyy-MM-dd HH:mm:ss";

        /// <summary>
        /// Seconds, passed as timeoutSegundos to EvoSocket.AguardarMensagem; the employee send and
        /// delete timeouts apply to each employee, not to the whole list.
        /// </summary>
        public static readonly int TIMEOUT_ENVIAR_DATA_HORA = 10;
        public static readonly int TIMEOUT_ENVIAR_PESSOA = 15;
        public static readonly int TIMEOUT_APAGAR_PESSOA = 15;

        public const string MENSAGEM_ERRO_INESPERADO = "Houve um erro inesperado durante a comunicação. Consulte o log erros para maiores informações";
        public const string MENSAGEM_PROCESSO_CANCELADO = "Processo cancelado pelo usuário!";
    }
}
