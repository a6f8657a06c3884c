/*
 * Turns the argument list into one REP3 command and runs it through the CKREP3 communicator.
 * ExecutaAcaoEquipamento drives the sequence: PreencheParametros fills paramList from the tokens,
 * ValidaParametros checks it for the chosen transport, and the values are copied into a
 * ComunicadorParams. Inicializar is called next, then ExecutarComando dispatches to the
 * communicator method for the command, and Finalizar runs afterwards. The fields strAux, qtdCopiar
 * and msgErro are scratch and error state shared by these methods; a method that sets msgErro
 * makes the outer finally show it in a message box when alerts are enabled.
 */
using System;
using System.Collections;
using System.Windows.Forms;

namespace ComunicadorBrinorix.Classes
{
    internal class EquipamentoStrategyREP3 : EquipamentoStrategy
    {
        /// <summary>
        /// Holds the parsed options. The constructor gives most string fields an empty value so
        /// later Trim, Length and Equals calls during validation don't meet null for them.
        /// </summary>
        ParamList paramList;
        string strAux;
        /// <summary>
        /// Scratch integer reused as a character index (space, colon) and as the TryParse output
        /// for /to.
        /// </summary>
        int qtdCopiar;
        CKREP3.Comunicador comunicador;
        string msgErro;
        private int indiceEquipamento = -1;

        /// <summary>
        /// Starts from defaults: no command, USB transport, a 10 second form timeout, no pen drive
        /// eject and visible mode. PreencheParametros then overrides whatever the arguments name.
        /// </summary>
        public EquipamentoStrategyREP3()
        {
            comunicador = CKREP3.Comunicador.Instance;
            
            paramList.IpComunicacao = "";
            paramList.NomeArquivo = "";
            paramList.CaminhoArquivo = "";
            paramList.NumeroEquipamento = "";
            paramList.PortaComunicacao = "";
            paramList.DataHora = "";
            paramList.CPFResp = "";
            paramList.senhaComunicacao = "";
            paramList.TimeOutCloseForm = 10; // Default 10s
            paramList.tipoComando = TipoComando.Nenhum;
            paramList.tipoComunicacao = TipoComunicacao.USB;
            paramList.EjectPenDrive = false;
            paramList.CaminhoWeb = "";
            paramList.dadoExtra = "";
            paramList.ModoOculto = false;
        }

        /// <summary>
        /// Entry 0 must be the command switch; the remaining entries are options matched by
        /// case-insensitive prefix in the order of the else-if chain, so any token starting with /e
        /// is taken as eject before the /s test is tried. A repeated option overwrites the earlier
        /// value. Returns false with msgErro set when the command is unknown.
        /// </summary>
        private bool PreencheParametros(ArrayList listParametros)
        {            
            strAux = listParametros[0].ToString();
            // Only when a space is present is the command cut at it, trimmed and lowercased; a
            // token without spaces is compared exactly as given.
            qtdCopiar = strAux.IndexOf(' ', 0);
            if (qtdCopiar == -1)
            {
                strAux = listParametros[0].ToString();
            }
            else
            {
                strAux = listParametros[0].ToString().Substring(0, qtdCopiar).Trim().ToLower();
            }

            switch(strAux)
            {
                case "/a":
                    paramList.tipoComando = TipoComando.Atualizacao;
                    break;
                case "/aa":
                    paramList.tipoComando = TipoComando.AtualizacaoLeitores;
                    break;
                case "/er":
                    paramList.tipoComando = TipoComando.AjutarHora;
                    break;
                case "/rr":
                    paramList.tipoComando = TipoComando.ReceberHora;
                    break;
                case "/c":
                    paramList.tipoComando = TipoComando.Coleta;
                    break;
                case "/co":
                    // /co also switches on hidden mode, which ExecutaAcaoEquipamento passes on to
                    // the communicator.
                    paramList.ModoOculto = true;
                    paramList.tipoComando = TipoComando.ColetaOculta;
                    break;
                case "/ab":
                    paramList.tipoComando = TipoComando.ReceberAutonomiaBobina;
                    break;
                case "/b":
                    paramList.dadoExtra = "b";
                    paramList.tipoComando = TipoComando.GerenciamentoBiometrico;
                    break;
                case "/r":
                    paramList.dadoExtra = "r";
                    paramList.tipoComando = TipoComando.GerenciamentoBiometrico;
                    break;
                case "/gb":
                    paramList.tipoComando = TipoComando.GerenciamentoBiometrico;
                    break;
                case "/l":
                    paramList.tipoComando = TipoComando.ListarFuncionarios;
                    break;
                default:
                    msgErro = string.Format("Parâmetros incorretos ({0}).", strAux);
                    return false;
            }

            // Starts at 1 because entry 0 was the command. Each Length test guards the Substring
            // that follows it; e.g. "/n" is too short for the three-character /nr test, matches
            // nothing else and ends up as NomeArquivo.
            for (int i = 1; i < listParametros.Count; i++)
            {
                strAux = listParametros[i].ToString().Trim();

                // /net must match the whole token; it sends validation to ValidaParametrosNET and
                // Coleta to the network call.
                if (strAux.Equals("/net",StringComparison.CurrentCultureIgnoreCase))
                {
                    paramList.tipoComunicacao = TipoComunicacao.NET;
                }
                else if (strAux.Length > 2 && strAux.Substring(0, 3).Equals("/ad",StringComparison.CurrentCultureIgnoreCase))
                {
                    paramList.ModoIncremental = true;
                }
                else if (strAux.Length > 2 && strAux.Substring(0, 3).Equals("/nr",StringComparison.CurrentCultureIgnoreCase))
                {
                    // Takes everything after the prefix: "/nr00008002430000001" stores the
                    // 17-character number, which also titles the error dialog.
                    paramList.NumeroEquipamento = strAux.Substring(3, strAux.Length - 3).ToString();
                }
                else if (strAux.Length > 1 && strAux.Substring(0, 2).Equals("/e",StringComparison.CurrentCultureIgnoreCase))
                {
                    paramList.EjectPenDrive = true;
                }
                else if (strAux.Length > 1 && strAux.Substring(0, 2).Equals("/s",StringComparison.CurrentCultureIgnoreCase))
                {
                    // Everything after /s is the password; ValidaParametrosNET later requires
                    // exactly 8 characters that parse as an Int32.
                    paramList.senhaComunicacao = strAux.Substring(2, strAux.Length - 2).ToString();
                }
                else if (strAux.Length > 2 && strAux.Substring(0, 3).Equals("/dh",StringComparison.CurrentCultureIgnoreCase))
                {
                    paramList.DataHora = strAux.Substring(3, strAux.Length - 3).ToString();
                }
                else if (strAux.Length > 3 && strAux.Substring(0, 4).Equals("/cpf",StringComparison.CurrentCultureIgnoreCase))
                {
                    paramList.CPFResp = strAux.Substring(4, strAux.Length - 4).ToString();
                }
                else if (strAux.Length > 3 && strAux.Substring(0, 4).Equals("/web",StringComparison.CurrentCultureIgnoreCase))
                {                    
                    paramList.CaminhoWeb = strAux.Substring(4, strAux.Length - 4).ToString();
                }
                else if (strAux.Length > 3 && strAux.Substring(0, 4).Equals("/usb",StringComparison.CurrentCultureIgnoreCase))
                {
                    paramList.dadoExtra = strAux.Substring(4, strAux.Length - 4).ToString();
                }
                else if (strAux.Length > 3 && strAux.Substring(0, 4).Equals("/nsr",StringComparison.CurrentCultureIgnoreCase))
                {
                    paramList.NSR = strAux.Substring(4, strAux.Length - 4).ToString();
                }
                else if (strAux.Length > 3 && strAux.Substring(0, 4).Equals("/dti",StringComparison.CurrentCultureIgnoreCase))
                {
                    paramList.DataIntervalo = strAux.Substring(4, strAux.Length - 4).ToString();
                }
                else if (strAux.Length > 2 && strAux.Substring(0, 3).Equals("/ip", StringComparison.CurrentCultureIgnoreCase))
                {
                    // A colon splits host from port. For "/ipabc:3000" the colon is at index 6,
                    // giving IpComunicacao "abc" and PortaComunicacao "3000"; without a colon the
                    // port is left empty.
                    qtdCopiar = strAux.IndexOf(':', 0);
                    if (qtdCopiar != -1)
                    {
                        paramList.IpComunicacao = strAux.Substring(3, qtdCopiar - 3).ToString();
                        paramList.PortaComunicacao = strAux.Substring((qtdCopiar + 1),(strAux.Length - qtdCopiar - 1)).ToString();
                    }
                    else
                    {
                        paramList.IpComunicacao = strAux.Substring(3, strAux.Length - 3).ToString();
                        paramList.PortaComunicacao = "";
                    }
                }
                else if (strAux.Length > 2 && strAux.Substring(0, 3).Equals("/to",StringComparison.CurrentCultureIgnoreCase))
                {
                    // Resets to 10 first so a value that is neither i nor a number falls back to
                    // the default: "/to30" gives 30, "/toi" gives 0 and "/tox" gives 10. The 0 to
                    // 60 range is enforced later in ValidaParametros.
                    string val = strAux.Substring(3, strAux.Length - 3).ToString();
                    paramList.TimeOutCloseForm = 10;
                    if(val == "i")
                    {
                        paramList.TimeOutCloseForm = 0;
                    }
                    else if (Int32.TryParse(strAux.Substring(3, strAux.Length - 3).ToString(), out qtdCopiar))
                    {
                        paramList.TimeOutCloseForm = qtdCopiar;
                    }                    
                }
                else if (strAux != null)
                {
                    // Se não achar nenhuma das opções acima troca o arquivo do comando
                    if (strAux.IndexOf("\\", 0) != -1 || strAux.IndexOf(":", 0) != -1)
                    {
                        // A backslash or colon marks a path, which goes to CaminhoArquivo; a bare
                        // name goes to NomeArquivo. /ip tokens are matched earlier in the chain,
                        // so their colon never reaches this test.
                        paramList.CaminhoArquivo = strAux.ToString();
                    }
                    else
                    {
                        paramList.NomeArquivo = strAux.ToString();
                    }
                }
                else
                {                    
                    msgErro = string.Format("Parâmetros incorretos ({0})", strAux);
                    return false;
                }
            }

            // Runs after the loop, so a caminhoModoWeb entry in ativamodoweb.txt overrides any
            // /web argument; without such an entry the argument value is kept.
            Util.verificaArquivoModoWeb("caminhoModoWeb",ref paramList.CaminhoWeb);
            
            return true;            
        }

        /// <summary>
        /// Checks the rules common to both transports first (a command was found, timeout within 0
        /// to 60 seconds, where 0 stands for i), then applies the transport-specific checks.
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
                msgErro = string.Format("Tempo fechamento do formulário incorreto ({0}).", paramListValidade.TimeOutCloseForm); ;
                return false;
            }

            if (paramList.tipoComunicacao == TipoComunicacao.NET)
            {
                return ValidaParametrosNET(paramListValidade);
            }
            else
            {
                return ValidaParametrosUSB(paramListValidade);
            }
           
        }

        /// <summary>
        /// Over the pen drive only the update, update-with-readers, collection and the two
        /// synchronization commands are accepted; e.g. /er without /net is rejected here.
        /// </summary>
        private bool ValidaParametrosUSB(ParamList paramListValidade)
        {
            if (paramListValidade.tipoComando != TipoComando.Atualizacao &&
                paramListValidade.tipoComando != TipoComando.Coleta && 
                paramListValidade.tipoComando != TipoComando.AtualizacaoLeitores &&
                paramListValidade.tipoComando != TipoComando.GerarScriptSincronizacao &&
                paramListValidade.tipoComando != TipoComando.Sincronizacao)
            {
                msgErro = string.Format("Tipo de comando inválido para comunicação via pendrive ({0}).", paramListValidade.tipoComando);                
                return false;
            }
                                    
            return true;            
        }

        /// <summary>
        /// Network mode needs a numeric port if one was given (an empty port is allowed), an
        /// 11-character CPF that parses as Int64, and a password of exactly 8 characters that
        /// parses as Int32.
        /// </summary>
        private bool ValidaParametrosNET(ParamList paramListValidade)
        {
            int IPnumber;
            if (paramList.PortaComunicacao != null && !paramList.PortaComunicacao.Equals(""))
            {
                // Se o número da porta passado for inválido, sai da rotina.
                if (!Int32.TryParse(paramList.PortaComunicacao, out IPnumber))
                {
                    msgErro = string.Format("Porta de comunicação inválida ({0}).", paramList.PortaComunicacao);                    
                    return false;
                }
            }

            long cpf;
            // "12345678901" passes both tests; "1234567890" fails on length before any parsing.
            if (paramList.CPFResp.Trim().Length != 11 || !(Int64.TryParse(paramList.CPFResp.Trim().ToString(), out cpf)))
            {
                msgErro = string.Format("CPF do responsável não informado ou inválido ({0}).", paramList.CPFResp);
                return false;
            }
            
            if (paramList.senhaComunicacao == null || paramList.senhaComunicacao.Equals("") || paramList.senhaComunicacao.Length != 8)
            {
                msgErro = string.Format("Senha de comunicação inválida ({0}).", paramList.senhaComunicacao); 
                return false;
            }

            if (!Int32.TryParse(paramList.senhaComunicacao, out IPnumber))
            {
                msgErro = string.Format("Senha de comunicação inválida ({0}).", paramList.senhaComunicacao); ;
                return false;
            }

            return true;
        }

        /// <summary>
        /// Maps the command to a single communicator call and treats any non-zero result as
        /// failure. It sets no msgErro, so a failure here returns ERRO without a dialog.
        /// </summary>
        private bool ExecutarComando()
        {
            int res = 0;
            switch (paramList.tipoComando)
            {
                case TipoComando.Nenhum:
                    return false;
                case TipoComando.Atualizacao:
                    res = comunicador.AtualizarEquipamento(false);                    
                    break;
                case TipoComando.AtualizacaoLeitores:
                    res = comunicador.AtualizarEquipamento(true);           
                    break;
                case TipoComando.Coleta:              
                    // Collection goes over the network with /net and to the pen drive otherwise;
                    // hidden collection uses the network call in both modes.
                    if (paramList.tipoComunicacao == TipoComunicacao.NET)
                    {
                        res = comunicador.Coletar();
                    }
                    else
                    {
                        res = comunicador.ColetarUSB();
                    }                                    
                    break;
                case TipoComando.ColetaOculta:
                    res = comunicador.Coletar();                    
                    break;
                case TipoComando.AjutarHora:
                    res = comunicador.AjustarDataHoraREP();
                    break;
                case TipoComando.ReceberHora:                    
                    res = comunicador.ObterDataHoraREP();
                    break;
                case TipoComando.ReceberAutonomiaBobina:
                    res = comunicador.ObterAutonomiaBobina();
                    break;
                case TipoComando.GerenciamentoBiometrico:
                    res = comunicador.GerenciamentoBiometrico();                    
                    break;
                case TipoComando.ListarFuncionarios:
                    res = comunicador.GerarListaUsuarios();
                    break;
                default:
                    res = RetornoDefs.ERRO_PARAM_INVALIDO;
                    break;
            }

            if (res != 0)
            {                
                return false;
            }
            return true;
        }

        /// <summary>
        /// Returns 0 on success, ERRO_PARAM_INVALIDO when parsing or validation fails, and ERRO
        /// when initialization or the command fails. Exceptions propagate to TratarParametros,
        /// after the finally blocks have run.
        /// </summary>
        public int ExecutaAcaoEquipamento(ArrayList listParametros)
        {
            int saida = 0;
            CKREP3.ComunicadorParams camposComunicador;
            int retAux;

            try
            {
                if (!PreencheParametros(listParametros))
                {
                    return RetornoDefs.ERRO_PARAM_INVALIDO;
                }

                if (!ValidaParametros(paramList))
                {
                    return RetornoDefs.ERRO_PARAM_INVALIDO;
                }
                
                // Options are copied one to one, except that CaminhoArquivo feeds both
                // CaminhoColeta and CaminhoArquivo.
                camposComunicador = new CKREP3.ComunicadorParams();
                camposComunicador.NumeroSerie = paramList.NumeroEquipamento;
                camposComunicador.ModoUSB = (paramList.tipoComunicacao == TipoComunicacao.USB);
                camposComunicador.CaminhoColeta = paramList.CaminhoArquivo;
                camposComunicador.CaminhoArquivo = paramList.CaminhoArquivo;
                camposComunicador.NomeArquivoColeta = paramList.NomeArquivo;
                camposComunicador.EnderecoIP = paramList.IpComunicacao;                
                camposComunicador.CPF = paramList.CPFResp;
                camposComunicador.PortaComunicacao = paramList.PortaComunicacao;                
                camposComunicador.DataHora = paramList.DataHora;
                camposComunicador.SenhaDados = paramList.senhaComunicacao;
                // Turns the number back into its argument form: 0 becomes "i" and any other value
                // its digits, e.g. 30 becomes "30".
                camposComunicador.TimeOut = (paramList.TimeOutCloseForm == 0 ? "i" : paramList.TimeOutCloseForm.ToString());
                camposComunicador.EjetarPenDrive = paramList.EjectPenDrive;                
                camposComunicador.ModoIncremental = paramList.ModoIncremental;
                camposComunicador.CaminhoWeb = paramList.CaminhoWeb;
                camposComunicador.DadoExtra = paramList.dadoExtra;
                camposComunicador.ModoOculto = paramList.ModoOculto;

                camposComunicador.NSR = paramList.NSR;
                camposComunicador.DataIntervalo = paramList.DataIntervalo;

                // A non-empty web path turns on ModoWeb and also forces ModoOculto, whatever /co
                // said; a null or empty path leaves ModoWeb off.
                if(camposComunicador.CaminhoWeb != null)
                {
                    if(camposComunicador.CaminhoWeb.Length > 0)
                    {
                        camposComunicador.ModoWeb = true;
                        camposComunicador.ModoOculto = true;
                    }
                    else
                    {
                        camposComunicador.ModoWeb = false;
                    }
                }
                else
                {
                    camposComunicador.ModoWeb = false;
                }
                
                // Inicializar must succeed before any command runs. If it fails, Finalizar is not
                // called, because the inner try that calls it has not been entered yet.
                retAux = comunicador.Inicializar(camposComunicador);
                if (retAux != 0)
                {
                    msgErro = "Falha ao inicializar o comunicador.";
                    return RetornoDefs.ERRO;
                }

                try
                {
                    if (!ExecutarComando())
                    {
                        return RetornoDefs.ERRO;
                    }
                }
                finally
                {
                    // Runs whether the command succeeds, fails or throws, but only once
                    // Inicializar has succeeded.
                    comunicador.Finalizar();
                }                            
            }
            finally
            {
                // Runs on every exit from the outer try, including early returns and exceptions.
                // The dialog appears only when some step set msgErro and exibirAlertas is still
                // true; TratarParametros clears that flag when any argument contains /web.
                if (msgErro != null)
                {
                    // Quando ocorre erro, exibe messagebox
                    string titulo = string.Format("Equipamento {0}", paramList.NumeroEquipamento);
                    // Pads to at least 53 characters, e.g. a 30-character message gets 23 trailing
                    // spaces.
                    msgErro = msgErro.PadRight(53);
                    if (TratarParametros.exibirAlertas)
                        MessageBox.Show(msgErro, titulo, MessageBoxButtons.OK, MessageBoxIcon.Error);
                    saida = RetornoDefs.ERRO;
                }
            }

            return saida;
        }
    }
}
