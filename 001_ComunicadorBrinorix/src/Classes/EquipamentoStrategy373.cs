/*
 * Runs one command on a model 373 device through the Brarerix.Comunicador373 library, driven by
 * command-line style arguments. ExecutaAcaoEquipamento parses the argument list into the paramList
 * struct and validates it. It then initialises the communicator with the form timeout, registers
 * the device to get indiceEquipamento, runs the chosen command and removes the device again. For
 * NET commands a connection is opened with the password before the command and closed afterwards.
 * A step that sets msgErro ends in an error box, when alerts are on, and an error code.
 */
using System;
using System.Windows.Forms;
using System.Collections;

namespace ComunicadorBrinorix.Classes
{
    class EquipamentoStrategy373 : EquipamentoStrategy
    {
        /// <summary>
        /// Slot returned by AdicionarEquipamento; -1 means no device was registered, which the
        /// cleanup in ExecutaAcaoEquipamento checks before removing it.
        /// </summary>
        int indiceEquipamento = -1;

        /// <summary>
        /// Parsed arguments; because this is a struct field, PreencheParametros assigns its members
        /// in place and the later steps read them from here.
        /// </summary>
        ParamList paramList;
        /// <summary>
        /// Scratch values shared by the parser: strAux holds the argument being examined and
        /// qtdCopiar a position or a parsed number.
        /// </summary>
        string strAux;
        int qtdCopiar;
        Brarerix.Comunicador373.Comunicador373 com373;
        /// <summary>
        /// Error text set by the step that failed; if it is non-null at the end of
        /// ExecutaAcaoEquipamento, it is shown to the user.
        /// </summary>
        string msgErro;

        /// <summary>
        /// Gives each string field this class reads a non-null default, so later Equals and
        /// Substring calls work on it; the command starts as Nenhum, the transport as USB and the
        /// timeout as 10.
        /// </summary>
        public EquipamentoStrategy373()
        {
            this.com373 = new Brarerix.Comunicador373.Comunicador373();
            paramList.IpComunicacao = "";
            paramList.NomeArquivo = "";
            paramList.CaminhoArquivo = "";
            paramList.NumeroEquipamento = "";
            paramList.PortaComunicacao = "";
            paramList.senhaComunicacao = "";
            paramList.TimeOutCloseForm = 10;
            paramList.tipoComando = TipoComando.Nenhum;
            paramList.tipoComunicacao = TipoComunicacao.USB;
        }

        /// <summary>
        /// Maps the first argument to a command and the remaining arguments to options; for an
        /// unknown command it returns false with msgErro set.
        /// </summary>
        private bool PreencheParametros(ArrayList listParametros)
        {
            // Only the text before the first space is used as the command, trimmed and lowercased;
            // an argument with no space is compared exactly as given, so case matters there.
            strAux = listParametros[0].ToString();
            qtdCopiar = strAux.IndexOf(' ');
            if (qtdCopiar == -1)
                strAux = listParametros[0].ToString();
            else
                strAux = listParametros[0].ToString().Substring(0, qtdCopiar).Trim().ToLower();
            switch (strAux)
            {
                case "/a":
                    paramList.tipoComando = TipoComando.Atualizacao;
                    break;
                case "/gb":
                    paramList.tipoComando = TipoComando.GerenciamentoBiometrico;
                    break;
                case "/er":
                    paramList.tipoComando = TipoComando.AjutarHora;
                    break;
                case "/rr":	// Obter data e hora
                    paramList.tipoComando = TipoComando.ReceberHora;
                    break;
                case "/c":
                    paramList.tipoComando = TipoComando.Coleta;
                    break;
                case "/co":
                    paramList.tipoComando = TipoComando.ColetaOculta;
                    break;
                case "/ce":
                    paramList.tipoComando = TipoComando.ColetaCriptografada;
                    break;
                case "/gbb":
                    paramList.tipoComando = TipoComando.GbBackup;
                    break;
                case "/gbr":
                    paramList.tipoComando = TipoComando.GbRestore;
                    break;
                default:
                    msgErro = String.Format("Parâmetros incorretos ({0}).", strAux);
                    return false;
            }
            // Each remaining argument is matched by prefix in the order below, and the first
            // matching test wins. Anything starting with '/e' sets EjectPenDrive, and anything
            // starting with '/s' becomes the password, e.g. '/s1234' gives '1234'. Any other
            // argument containing a backslash or colon becomes CaminhoArquivo; otherwise it
            // becomes NomeArquivo. A repeated option overwrites the earlier value.
            for (int i = 1; i < listParametros.Count; i++)
            {
                strAux = listParametros[i].ToString().Trim();
                if (strAux.Equals("/net", StringComparison.CurrentCultureIgnoreCase))
                {
                    paramList.tipoComunicacao = TipoComunicacao.NET;
                    continue;
                }
                else if(strAux.Length > 2 && strAux.Substring(0, 3).Equals("/ad", StringComparison.CurrentCultureIgnoreCase)) {
                    //Não precisa armazenar pois a real não utiliza opção de coleta incremental
                }
                else if (strAux.Length > 2 && strAux.Substring(0, 3).Equals("/nr", StringComparison.CurrentCultureIgnoreCase))
                {
                    // '/nr' is followed by the device number, e.g. '/nrABC' gives 'ABC';
                    // AdicionarEquipamento later reads four characters from offset 13 of it.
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
                    paramList.senhaComunicacao = strAux.Substring(2, strAux.Length - 2).ToString();
                    continue;
                }
                else if (strAux.Length > 2 && strAux.Substring(0, 3).Equals("/ip", StringComparison.CurrentCultureIgnoreCase))
                {
                    // Splits at the first colon: '/iphost:3000' gives IpComunicacao 'host' and
                    // PortaComunicacao '3000'; without a colon the port is cleared to empty.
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
                    // Reset to 10 first, so a non-numeric '/to' value falls back to the default;
                    // '/to30' gives 30. ValidaParametros later rejects values outside 1 to 99.
                    paramList.TimeOutCloseForm = 10;
                    if (Int32.TryParse(strAux.Substring(3, strAux.Length - 3).ToString(), out qtdCopiar))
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
            return true;
        }

        /// <summary>
        /// Checks, in order, that a command was found, that the timeout is within 1 to 99, and then
        /// the transport-specific rules. The transport choice and the NET checks read the paramList
        /// field rather than the parameter; both hold the same values because the struct is copied
        /// at the call.
        /// </summary>
        private bool ValidaParametros(ParamList paramListValidade)
        {
            if (paramListValidade.tipoComando == TipoComando.Nenhum)
            {
                msgErro = "Parâmetros incorretos (Nenhum comando identificado).";
                return false;
            }
            if (paramListValidade.TimeOutCloseForm < 1 || paramListValidade.TimeOutCloseForm > 99)
            {
                msgErro = String.Format("Tempo fechamento do formulário incorreto ({0}).", paramListValidade.TimeOutCloseForm);
                return false;
            }
            if (paramList.tipoComunicacao == TipoComunicacao.NET)
                return this.ValidaParametrosNET(paramListValidade);
            return this.ValidaParametrosUSB(paramListValidade);
        }
        /// <summary>
        /// Over USB only Atualizacao and Coleta are accepted; any other command fails here before
        /// the device library is touched.
        /// </summary>
        private bool ValidaParametrosUSB(ParamList paramListValidade)
        {
            if (paramListValidade.tipoComando != TipoComando.Atualizacao
                && paramListValidade.tipoComando != TipoComando.Coleta)
            {
                msgErro = String.Format("Tipo de comando inválido para comunicação via pendrive ({0}).", paramListValidade.tipoComando.ToString());
                return false;
            }
            return true;
        }
        /// <summary>
        /// An empty IP or port is allowed. A non-empty IP must pass Util.IsValidIP, which resolves
        /// it through DNS, and a non-empty port must parse as Int32. The password must have exactly
        /// four characters that parse as Int32, e.g. '1234'.
        /// </summary>
        private bool ValidaParametrosNET(ParamList paramListValidade)
        {
            if (paramList.IpComunicacao != null && !paramList.IpComunicacao.Equals("") && !Util.IsValidIP(paramList.IpComunicacao))
            {
                msgErro = String.Format("Ip inválido ({0}).", paramList.IpComunicacao);
                return false;
            }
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
        /// Registers the device in the library's list and stores its slot in indiceEquipamento. The
        /// port is parsed as Int16 (0 when empty), and the identifier is the four characters at
        /// offset 13 of NumeroEquipamento, so the number needs at least 17 characters. Any
        /// exception, such as a shorter number or a port outside the Int16 range, returns false
        /// without setting msgErro, so no message box follows.
        /// </summary>
        private bool AdicionarEquipamento()
        {
            try
            {
                Int16 i = 0;
                if (!paramList.PortaComunicacao.Equals(""))
                    i = Int16.Parse(paramList.PortaComunicacao);
                if (com373.ListaEquipamentos.AdicionarEquipamento(paramList.NumeroEquipamento.Substring(13, 4),
                    paramList.IpComunicacao, i, out indiceEquipamento) != 0)
                {
                    msgErro = "Falha ao adicionar o equipamento.";
                    return false;
                }
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }
        
        /// <summary>
        /// Runs the parsed command on the registered device and returns true only when the library
        /// call returns 0. Over NET it connects first; a failed connection returns before the try
        /// block, so Desconectar runs only after a successful Conectar.
        /// </summary>
        private bool ExecutarComando()
        {   
            Int32 retorno = 0;
            String strCaminho = "";
            if (paramList.tipoComunicacao == TipoComunicacao.NET)
            {
                if (com373.ListaEquipamentos[indiceEquipamento].Conectar(paramList.senhaComunicacao) != 0)
                {
                    msgErro = "Falha ao conectar ao equipamento.";
                    return false;
                }
            }
            try
            {
                Int32 dia, mes, ano, hora, minuto, segundo;
                dia = mes = ano = hora = minuto = segundo = 0;
                switch (paramList.tipoComando)
                {
                    case TipoComando.Nenhum:
                        return false;
                    case TipoComando.Atualizacao:
                        if (paramList.tipoComunicacao == TipoComunicacao.NET)
                        {
                            retorno = com373.ListaEquipamentos[indiceEquipamento].AtualizarEquipamento(paramList.CaminhoArquivo, true);
                        }
                        else
                        {
                            retorno = com373.ListaEquipamentos[indiceEquipamento].AtualizarEquipamentoUSB(paramList.CaminhoArquivo, true);
                        }
                        break;
                    case TipoComando.Coleta:
                        // PutSlash makes the folder end in a separator, e.g. 'dados' becomes
                        // 'dados\'; the NET collection also passes the file name, while the USB
                        // variant takes only the folder.
                        strCaminho = Util.PutSlash(paramList.CaminhoArquivo);
                        if (strCaminho == null || strCaminho.Equals(""))
                            strCaminho = System.IO.Path.GetDirectoryName(
                                System.Reflection.Assembly.GetExecutingAssembly().Location);
                        if (paramList.tipoComunicacao == TipoComunicacao.NET)
                            retorno = com373.ListaEquipamentos[indiceEquipamento].ColetarRegistros(strCaminho, paramList.NomeArquivo, true);
                        else
                            retorno = com373.ListaEquipamentos[indiceEquipamento].ColetarRegistrosUSB(strCaminho, true);
                        break;
                    case TipoComando.ColetaOculta:
                        strCaminho = Util.PutSlash(paramList.CaminhoArquivo);
                        if (strCaminho == null || strCaminho.Equals(""))
                            strCaminho = System.IO.Path.GetDirectoryName(
                                System.Reflection.Assembly.GetExecutingAssembly().Location);
                        retorno = com373.ListaEquipamentos[indiceEquipamento].ColetarRegistros(strCaminho, paramList.NomeArquivo, false);
                        break;
                    case TipoComando.AjutarHora:
                        retorno = com373.ListaEquipamentos[indiceEquipamento].AjustarDataHora(DateTime.Now.Day, DateTime.Now.Month, DateTime.Now.Year, 
                                                                                               DateTime.Now.Hour, DateTime.Now.Minute, DateTime.Now.Second);
                        break;
                    case TipoComando.ReceberHora:
                        // The library fills the six values through ref, and the year comes back as
                        // an offset from 2000, e.g. 24 gives 2024. The date is shown in
                        // FExibirMensagem only when the call returned 0; an out-of-range value
                        // makes the DateTime constructor throw.
                        retorno = com373.ListaEquipamentos[indiceEquipamento].ObterDataHora(ref dia, ref mes, ref ano, ref hora, ref minuto, ref segundo);
                        if (retorno == 0)
                        {
                            DateTime Data = new DateTime(2000 + ano, mes, dia, hora, minuto, segundo);
                            FExibirMensagem formExibir = new FExibirMensagem();
                            formExibir.ExecuteForm(paramList.NumeroEquipamento, Data);
                            formExibir.Dispose();
                        }
                        break;
                    case TipoComando.GerenciamentoBiometrico:
                        retorno = com373.ListaEquipamentos[indiceEquipamento].GerenciadorBiometrico();
                        break;
                    case TipoComando.GbRestore:
                        retorno = com373.ListaEquipamentos[indiceEquipamento].RealizarRestoreBiometria(paramList.NomeArquivo, paramList.CaminhoArquivo);
                        break;
                    case TipoComando.GbBackup:
                        retorno = com373.ListaEquipamentos[indiceEquipamento].RealizarBackupBiometria(paramList.CaminhoArquivo, paramList.NomeArquivo);
                        break;
                }
                if (retorno != 0)
                {
                    return false;
                }
                return true;
            }
            finally
            {
                // Disconnects on every exit from the try block, including the early return for
                // Nenhum and any exception.
                if (paramList.tipoComunicacao == TipoComunicacao.NET)
                    com373.ListaEquipamentos[indiceEquipamento].Desconectar();
            }
        }

        /// <summary>
        /// Public entry: parse, validate, Inicializar, AdicionarEquipamento, ExecutarComando, then
        /// RemoverEquipamento. A parse or validation failure returns ERRO_PARAM_INVALIDO, and any
        /// later failure returns ERRO.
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
                String caminhoComunicador = "";
                Int32 resultado = com373.Inicializar(ref caminhoComunicador, paramList.TimeOutCloseForm);
                if (resultado != 0)
                {
                    msgErro = "1Falha ao inicializar o comunicador.";
                    return RetornoDefs.ERRO;
                }
                if (!this.AdicionarEquipamento())
                    return RetornoDefs.ERRO;
                try
                {
                    if (!ExecutarComando())
                        return RetornoDefs.ERRO;
                }
                finally
                {
                    // Runs on every exit from the command, including exceptions; the index check
                    // skips removal while it is still -1.
                    if (indiceEquipamento != -1)
                        com373.ListaEquipamentos.RemoverEquipamento(indiceEquipamento);
                }
            }
            finally {
                // Shows the stored error, padded to at least 53 characters, with the device number
                // as caption when alerts are on. Setting retorno here does not change a value
                // already chosen by a return inside the try, so early returns keep their own code,
                // e.g. ERRO_PARAM_INVALIDO.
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
