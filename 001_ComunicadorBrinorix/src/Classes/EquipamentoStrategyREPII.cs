/*
 * Runs one command on a REPII-family device through the CKREPII.Comunicador instance.
 * ExecutaAcaoEquipamento parses the argument list into paramList, validates it and copies the
 * fields into a CKREPII.ComunicadorParams. It passes that to Inicializar, then calls the
 * parameterless library method for the command. Finalizar is called once Inicializar has
 * succeeded. No device is registered or connected in this class; the parameters carry those
 * details to the library. Failures set msgErro, which the final block shows as an error box when
 * alerts are on.
 */
using System;
using System.Windows.Forms;
using System.Collections;

namespace ComunicadorBrinorix.Classes
{
    class EquipamentoStrategyREPII : EquipamentoStrategy
    {
        int indiceEquipamento = -1;

        ParamList paramList;
        string strAux;
        int qtdCopiar;
        /// <summary>
        /// Taken from the library's static Instance property rather than created here.
        /// </summary>
        CKREPII.Comunicador comunicador;
        string msgErro;

        /// <summary>
        /// Sets a non-null default for each string that ExecutaAcaoEquipamento later copies into
        /// ComunicadorParams; ModoIncremental and ValidaPis keep the struct default of false.
        /// </summary>
        public EquipamentoStrategyREPII()
        {
            this.comunicador = CKREPII.Comunicador.Instance;
            paramList.IpComunicacao = "";
            paramList.NomeArquivo = "";
            paramList.CaminhoArquivo = "";
            paramList.NumeroEquipamento = "";
            paramList.PortaComunicacao = "";
            paramList.DataHora = "";
            paramList.senhaComunicacao = "";
            paramList.TimeOutCloseForm = 10;
            paramList.tipoComando = TipoComando.Nenhum;
            paramList.tipoComunicacao = TipoComunicacao.USB;
            paramList.EjectPenDrive = false;
            paramList.CaminhoWeb = "";
            paramList.dadoExtra = "";
            paramList.ModoOculto = false;
        }

        /// <summary>
        /// Maps the first argument to a command and the rest to options. '/b' and '/r' both select
        /// GerenciamentoBiometrico and record the letter in dadoExtra, and '/co' also sets
        /// ModoOculto. For an unknown command it returns false with msgErro set.
        /// </summary>
        private bool PreencheParametros(ArrayList listParametros)
        {
            // Only the text before the first space is the command, trimmed and lowercased; an
            // argument with no space is compared exactly as given.
            strAux = listParametros[0].ToString();
            qtdCopiar = strAux.IndexOf(' ');
            if (qtdCopiar == -1)
                strAux = listParametros[0].ToString();
            else
                strAux = listParametros[0].ToString().Substring(0, qtdCopiar).Trim().ToLower();
            switch (strAux)
            {
                case "/a"://Atualização
                    paramList.tipoComando = TipoComando.Atualizacao;
                    break;
                case "/aa"://Atualização de leitores
                    paramList.tipoComando = TipoComando.AtualizacaoLeitores;
                    break;
                case "/er"://Ajustar Data Hora
                    paramList.tipoComando = TipoComando.AjutarHora;
                    break;
                case "/rr":	// Obter data e hora
                    paramList.tipoComando = TipoComando.ReceberHora;
                    break;
                case "/c"://Coleta
                    paramList.tipoComando = TipoComando.Coleta;
                    break;
                case "/co"://Coleta oculta
                    paramList.ModoOculto = true;
                    paramList.tipoComando = TipoComando.ColetaOculta;
                    break;
                case "/b":
                    paramList.dadoExtra = "b";
                    paramList.tipoComando = TipoComando.GerenciamentoBiometrico;
                    break;
                case "/r":
                    paramList.dadoExtra = "r";
                    paramList.tipoComando = TipoComando.GerenciamentoBiometrico;
                    break;
                case "/gs":
                    paramList.tipoComando = TipoComando.GerarScriptSincronizacao;
                    break;
                case "/si":
                    paramList.tipoComando = TipoComando.Sincronizacao;
                    break;
                default:
                    msgErro = String.Format("Parâmetros incorretos ({0}).", strAux);
                    return false;
            }
            // Options are matched by prefix in this order, the first match wins and a repeat
            // overwrites the earlier value. '/ad' sets ModoIncremental, '/dh' sets DataHora,
            // '/web' sets CaminhoWeb and '/pis' sets ValidaPis. '/usb' sets dadoExtra, replacing
            // the 'b' or 'r' from the command. Any other argument with a backslash or colon
            // becomes CaminhoArquivo; otherwise it becomes NomeArquivo.
            for (int i = 1; i < listParametros.Count; i++)
            {
                strAux = listParametros[i].ToString().Trim();
                if (strAux.Equals("/net", StringComparison.CurrentCultureIgnoreCase))
                {
                    paramList.tipoComunicacao = TipoComunicacao.NET;
                    continue;
                }
                else if (strAux.Length > 2 && strAux.Substring(0, 3).Equals("/ad", StringComparison.CurrentCultureIgnoreCase))
                {
                    paramList.ModoIncremental = true;
                }
                else if (strAux.Length > 2 && strAux.Substring(0, 3).Equals("/nr", StringComparison.CurrentCultureIgnoreCase))
                {
                    paramList.NumeroEquipamento = strAux.Substring(3, strAux.Length - 3).ToString();
                    continue;
                }
                else if (strAux.Length > 1 && strAux.Substring(0, 2).Equals("/e", StringComparison.CurrentCultureIgnoreCase))
                {
                    paramList.EjectPenDrive = true;
                    continue;
                }
                else if (strAux.Length > 1 && strAux.Substring(0, 2).Equals("/s", StringComparison.CurrentCultureIgnoreCase))
                {
                    // Any argument starting with '/s' is taken as the password, e.g. '/s1234'
                    // gives '1234'.
                    paramList.senhaComunicacao = strAux.Substring(2, strAux.Length - 2).ToString();
                    continue;
                }
                else if (strAux.Length > 2 && strAux.Substring(0, 3).Equals("/dh", StringComparison.CurrentCultureIgnoreCase))
                {
                    paramList.DataHora = strAux.Substring(3, strAux.Length - 3).ToString();
                    continue;
                }
                else if (strAux.Length > 3 && strAux.Substring(0, 4).Equals("/web", StringComparison.CurrentCultureIgnoreCase))
                {
                    paramList.CaminhoWeb = strAux.Substring(4, strAux.Length - 4).ToString();
                    continue;
                }
                else if (strAux.Length > 3 && strAux.Substring(0, 4).Equals("/usb", StringComparison.CurrentCultureIgnoreCase))
                {
                    paramList.dadoExtra = strAux.Substring(4, strAux.Length - 4).ToString();
                    continue;
                }
                else if (strAux.Length > 3 && strAux.Substring(0, 4).Equals("/pis", StringComparison.CurrentCultureIgnoreCase))
                {
                    paramList.ValidaPis = true;
                }
                else if (strAux.Length > 2 && strAux.Substring(0, 3).Equals("/ip", StringComparison.CurrentCultureIgnoreCase))
                {
                    // Splits at the first colon: '/iphost:3000' gives IpComunicacao 'host' and
                    // port '3000'; without a colon the port becomes empty.
                    qtdCopiar = strAux.IndexOf(':', 0);
                    if (qtdCopiar != -1)
                    {
                        paramList.IpComunicacao = (strAux.Substring(3, qtdCopiar - 3)).ToString();
                        paramList.PortaComunicacao = (strAux.Substring(qtdCopiar + 1, strAux.Length - qtdCopiar - 1)).ToString();
                    }
                    else
                    {
                        paramList.IpComunicacao = strAux.Substring(3, strAux.Length - 3).ToString();
                        paramList.PortaComunicacao = "";
                    }
                }
                else if (strAux.Length > 2 && strAux.Substring(0, 3).Equals("/to", StringComparison.CurrentCultureIgnoreCase))
                {
                    // '/toi' gives 0, which is later passed on as 'i'; a number such as '/to30'
                    // gives 30, and any other text keeps 10. ValidaParametros accepts 0 to 60.
                    String strTimeOut = strAux.Substring(3, strAux.Length - 3).ToString();

                    paramList.TimeOutCloseForm = 10;
                    if (strTimeOut == "i")
                    {
                        paramList.TimeOutCloseForm = 0;
                    }
                    else if (Int32.TryParse(strAux.Substring(3, strAux.Length - 3).ToString(), out qtdCopiar))
                    {
                        paramList.TimeOutCloseForm = qtdCopiar;
                    }
                }
                else if (strAux == null)
                {
                    msgErro = String.Format("Parâmetros incorretos ({0})", strAux);
                    return false;
                }
                else if (strAux.IndexOf("\\", 0) != -1 || strAux.IndexOf(":", 0) != -1)
                    paramList.CaminhoArquivo = strAux.ToString();
                else
                    paramList.NomeArquivo = strAux.ToString();
            }

            // After parsing, CaminhoWeb becomes the application base folder when it equals '/web'
            // or a file named 'caminhoModoWeb' exists there; a non-empty CaminhoWeb later turns on
            // web and hidden mode.
            Util.verificaArquivoModoWeb("caminhoModoWeb", ref paramList.CaminhoWeb);
            return true;
        }

        /// <summary>
        /// Checks that a command was found and that the timeout is within 0 to 60, then applies the
        /// transport rules; the transport is read from the paramList field.
        /// </summary>
        private bool ValidaParametros(ParamList paramListValidade)
        {
            if (paramListValidade.tipoComando == TipoComando.Nenhum)
            {
                msgErro = "Parâmetros incorretos (Nenhum comando identificado).";
                return false;
            }
            if (paramListValidade.TimeOutCloseForm < 0 || paramListValidade.TimeOutCloseForm > 60)
            {
                msgErro = String.Format("Tempo fechamento do formulário incorreto ({0}).", paramListValidade.TimeOutCloseForm);
                return false;
            }
            if (paramList.tipoComunicacao == TipoComunicacao.NET)
                return this.ValidaParametrosNET(paramListValidade);
            return this.ValidaParametrosUSB(paramListValidade);
        }
        /// <summary>
        /// Over USB five commands are allowed: both updates, Coleta, script generation and
        /// synchronisation.
        /// </summary>
        private bool ValidaParametrosUSB(ParamList paramListValidade)
        {
            if (paramListValidade.tipoComando != TipoComando.Atualizacao
                && paramListValidade.tipoComando != TipoComando.Coleta
                && paramListValidade.tipoComando != TipoComando.AtualizacaoLeitores
                && paramListValidade.tipoComando != TipoComando.GerarScriptSincronizacao
                && paramListValidade.tipoComando != TipoComando.Sincronizacao
            )
            {
                msgErro = String.Format("Tipo de comando inválido para comunicação via pendrive ({0}).", paramListValidade.tipoComando.ToString());
                return false;
            }
            return true;
        }

        /// <summary>
        /// This path has no IP check. An empty port is allowed, and a non-empty one must parse as
        /// Int32; the password needs exactly four characters that parse as Int32.
        /// </summary>
        private bool ValidaParametrosNET(ParamList paramListValidade)
        {
            int i;
            if (paramList.PortaComunicacao != null && !paramList.PortaComunicacao.Equals("") && !Int32.TryParse(paramList.PortaComunicacao, out i))
            {
                msgErro = String.Format("Porta de comunicação inválida ({0}).", paramList.PortaComunicacao);
                return false;
            }
            if (paramList.senhaComunicacao == null || paramList.senhaComunicacao.Equals("") || paramList.senhaComunicacao.Length != 4)
            {
                msgErro = String.Format("Senha de comunicação inválida ({0}).", paramList.senhaComunicacao);
                return false;
            }
            if (!Int32.TryParse(paramList.senhaComunicacao, out i))
            {
                msgErro = String.Format("Senha de comunicação inválida ({0}).", paramList.senhaComunicacao);
                return false;
            }
            return true;
        }

        /// <summary>
        /// Calls the library method that matches the command and returns true only when it returns
        /// 0; all connection details were handed over in Inicializar.
        /// </summary>
        private bool ExecutarComando()
        {
            Int32 retorno = 0;
            switch (paramList.tipoComando)
            {
                case TipoComando.Nenhum:
                    return false;
                case TipoComando.Atualizacao:
                    // Reads the three characters at offset 2 of the device number, so the number
                    // needs at least five characters. A shorter one throws
                    // ArgumentOutOfRangeException, which leaves through the finally blocks of
                    // ExecutaAcaoEquipamento.
                    if (paramList.NumeroEquipamento.Substring(2, 3) == "373")
                    { //ATUALIZACAO DE MODELO REP373
                        retorno = comunicador.AtualizarEquipamento(3);
                    }
                    else
                    { // ATUALIZACAO PADRAO
                        retorno = comunicador.AtualizarEquipamento(0);
                    }
                    break;
                case TipoComando.AtualizacaoLeitores:
                    retorno = comunicador.AtualizarEquipamento(1);
                    break;
                case TipoComando.Coleta:
                    // Coleta follows the transport, while ColetaOculta always uses Coletar.
                    if (paramList.tipoComunicacao == TipoComunicacao.NET)
                        retorno = comunicador.Coletar();
                    else
                        retorno = comunicador.ColetarUSB();
                    break;
                case TipoComando.ColetaOculta:
                    retorno = comunicador.Coletar();
                    break;
                case TipoComando.AjutarHora:
                    retorno = comunicador.AjustarDataHoraREP();
                    break;
                case TipoComando.ReceberHora:
                    retorno = comunicador.ObterDataHoraREP();
                    break;
                case TipoComando.GerarScriptSincronizacao:
                    retorno = comunicador.GerarScriptSincronizacao();
                    break;
                case TipoComando.Sincronizacao:
                    retorno = comunicador.SincronizarBaseDados();
                    break;
            }
            if (retorno != 0)
            {
                return false;
            }
            return true;
        }

        /// <summary>
        /// Returns ERRO_PARAM_INVALIDO for parse or validation failures, ERRO when Inicializar or
        /// the command fails, and RETORNO_OK otherwise.
        /// </summary>
        public int ExecutaAcaoEquipamento(ArrayList listParametros)
        {
            int retorno = RetornoDefs.RETORNO_OK;
            try
            {
                if (!this.PreencheParametros(listParametros))
                    return RetornoDefs.ERRO_PARAM_INVALIDO;
                if (!this.ValidaParametros(paramList))
                    return RetornoDefs.ERRO_PARAM_INVALIDO;

                CKREPII.ComunicadorParams compParams = new CKREPII.ComunicadorParams();
                compParams.NumeroSerie = paramList.NumeroEquipamento;
                // ModoUSB is true only for USB transport; CaminhoArquivo feeds both CaminhoColeta
                // and CaminhoArquivo.
                compParams.ModoUSB = paramList.tipoComunicacao == TipoComunicacao.USB;
                compParams.CaminhoColeta = paramList.CaminhoArquivo;
                compParams.CaminhoArquivo = paramList.CaminhoArquivo;
                compParams.NomeArquivoColeta = paramList.NomeArquivo;
                compParams.EnderecoIP = paramList.IpComunicacao;
                compParams.PortaComunicacao = paramList.PortaComunicacao;
                compParams.DataHora = paramList.DataHora;
                compParams.SenhaDados = paramList.senhaComunicacao;
                // A timeout of 0 is sent as 'i', the same text that '/toi' used on the command
                // line; other values go as decimal text, e.g. 30 as '30'.
                compParams.TimeOut = paramList.TimeOutCloseForm == 0 ? "i" : paramList.TimeOutCloseForm.ToString();
                compParams.EjetarPenDrive = paramList.EjectPenDrive;
                compParams.ValidaPIS = paramList.ValidaPis;
                compParams.ModoIncremental = paramList.ModoIncremental;
                compParams.CaminhoWeb = paramList.CaminhoWeb;
                compParams.DadoExtra = paramList.dadoExtra;
                compParams.ModoOculto = paramList.ModoOculto;
                // A non-empty CaminhoWeb turns on ModoWeb and forces ModoOculto to true, whatever
                // '/co' set; null or empty leaves ModoWeb false.
                if (compParams.CaminhoWeb != null)
                {
                    if (compParams.CaminhoWeb.Length > 0)
                    {
                        compParams.ModoWeb = true;
                        compParams.ModoOculto = true;
                    }
                    else
                        compParams.ModoWeb = false;
                }
                else
                {
                    compParams.ModoWeb = false;
                }

                Int32 resultado = comunicador.Inicializar(compParams);
                if (resultado != 0)
                {
                    msgErro = "Falha ao inicializar o comunicador.";
                    return RetornoDefs.ERRO;
                }
                try
                {
                    if (!ExecutarComando())
                        return RetornoDefs.ERRO;
                }
                finally
                {
                    // Runs only after a successful Inicializar, on every exit from the command,
                    // including exceptions.
                    comunicador.Finalizar();
                }
            }
            finally
            {
                // Shows the error, padded to at least 53 characters, with the device number as
                // caption when alerts are on. Assigning retorno here does not change a value
                // already returned from inside the try.
                if (msgErro != null)
                {
                    String msgCaptionErro = String.Format("Equipamento {0}", paramList.NumeroEquipamento);
                    msgErro = msgErro.PadRight(53, ' ');
                    if (TratarParametros.exibirAlertas)
                        MessageBox.Show(msgErro, msgCaptionErro, MessageBoxButtons.OK, MessageBoxIcon.Error);
                    retorno = RetornoDefs.ERRO;
                }
            }
            return retorno;
        }
    }
}
