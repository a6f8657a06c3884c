/*
 * Shared data types for the command handlers: ParamList carries the parsed arguments, the enums
 * name the device model, transport and command, and RetornoDefs holds the codes that
 * ExecutaAcaoEquipamento and Main return as the exit code.
 */
using System;

namespace ComunicadorBrinorix.Classes
{
    /// <summary>
    /// A value type: each strategy keeps one as a field and assigns its members in place, while
    /// passing it as an argument gives the callee a copy.
    /// </summary>
    struct ParamList
    {
        public String NumeroEquipamento;
        public String IpComunicacao;
        public String senhaComunicacao;
        public String CPFResp;
        public String PortaComunicacao;
        public String DataHora;
        /// <summary>
        /// Form close timeout; only the REPII parser allows 0, which comes from '/toi'.
        /// </summary>
        public Int32 TimeOutCloseForm;
        public String NomeArquivo;
        public String CaminhoArquivo;
        public TipoComunicacao tipoComunicacao;
        public TipoComando tipoComando;
        public bool EjectPenDrive;
        public bool ValidaPis;
        public String CaminhoWeb;
        public String dadoExtra;
        public bool ModoIncremental;
        public bool ModoOculto;
        public string NSR;
        public string DataIntervalo;
    }

    /// <summary>
    /// Returned by Util.TipoEquipamento from the model argument; Invalido covers any text that
    /// matches no model.
    /// </summary>
    enum TipoEquipamento
    {
        BrinorixREP = 0,
        Brinorix373 = 1,
        BrinorixREPII = 2,
        BrinorixREP3 = 3,
        Invalido = 4
    }

    enum TipoComunicacao
    {
        Nenhum = 0,
        NET = 1,
        USB = 2
    }

    enum TipoComando
    {
        Nenhum = 0,
        Atualizacao = 1,
        AtualizacaoLeitores = 2,
        Coleta = 3,
        ColetaOculta = 4,
        ColetaCriptografada = 5,
        AjutarHora = 6,
        ReceberHora = 7,
        ReceberAutonomiaBobina = 8,
        GerenciamentoBiometrico = 9,
        GbRestore = 10,
        GbBackup = 11,
        GerarScriptSincronizacao = 12,
        Sincronizacao = 13,
        ListarFuncionarios = 14
    }

    internal static class RetornoDefs
    {
        // Define a constante RETORNO_OK.
        public const Int32 RETORNO_OK = 0;
        // Define a constante MSG_ALERT.
        public const Int32 MSG_ALERT = 16001;
        // Define a constante ERRO.
        public const Int32 ERRO = 16002;
        // Define a constante MSG_INFO.
        public const Int32 MSG_INFO = 16003;
        // Define a constante ERRO_CMD_EQUIPAMENTO.
        public const Int32 ERRO_CMD_EQUIPAMENTO = 16004;
        // Define a constante ERRO_NUM_EQUIPAMENTO_INVALIDO.
        public const Int32 ERRO_NUM_EQUIPAMENTO_INVALIDO = 16005;
        // Define a constante ERRO_PARAM_INVALIDO.
        public const Int32 ERRO_PARAM_INVALIDO = 16006;
    }
}
