/*
 * Writes timestamped, typed entries to one text file and reads them back, with a Mutex ordering
 * the calls made on each instance. ConfigurarLog must run first: it stores the path, size limit
 * and debug flag, opens the file and sets the initialized flag. Until then GravarInfoLog writes
 * nothing and only reports through OnExcecao. Each write first goes through VerificarArquivo,
 * which empties the file once it passes the size limit. The entry is then formatted and written as
 * UTF-16 text. Failures during a write are never thrown to the caller but raised asynchronously to
 * OnExcecao subscribers, while configuration and reading errors propagate. RetornarConteudoArquivo
 * briefly reopens the file read-only and then restores the write stream.
 */
using System;
using System.Diagnostics;
using System.Collections;
using System.IO;
using System.Text;
using System.Threading;

namespace Brarerix.LogEventos {

        public class Log
        {
            /// <summary>
            /// 1024 × 1024. VerificarArquivo multiplies tamanhoArquivoMB by this to get the size
            /// limit in bytes.
            /// </summary>
            private const int totalbytespormega = 1048576;

            private string caminhoNomeLog;
            /// <summary>
            /// The one stream that reads and writes share. CriarAbrirArquivo closes it and opens a
            /// new one on every read and, through VerificarArquivo, on every write.
            /// </summary>
            private FileStream fileLog;
            /// <summary>
            /// Created without a name, so it only orders calls made through this instance and does
            /// not coordinate with other processes that open the same file.
            /// </summary>
            private Mutex mtx;

            private bool modoDebug;
            /// <summary>
            /// Set only after ConfigurarLog has opened the file without error. GravarInfoLog
            /// refuses to write while it is false.
            /// </summary>
            private bool logInicializado;


            /// <summary>
            /// Raised through BeginInvoke with the exception's full type name and message, when a
            /// write fails or the log has not been configured.
            /// </summary>
            public event ExcecaoDelegate OnExcecao;

            public Log()
            {
                mtx = new Mutex();
            }

            /// <summary>
            /// The finalizer closes the stream if one is still open.
            /// </summary>
            ~Log()
            {
                if (fileLog != null) { fileLog.Close(); }
            }

            /// <summary>
            /// Closes the current stream and opens a new one in one of four modes. readFile takes
            /// precedence and opens read-only, which needs an existing file. Otherwise an existing
            /// file is opened for append unless forceCreate is set. forceCreate truncates, which
            /// also needs an existing file. The last branch is reached only when the file does not
            /// exist, and it creates it. Every mode shares ReadWrite, so other handles can keep the
            /// file open.
            /// </summary>
            private void CriarAbrirArquivo(bool forceCreate, bool readFile)
            {
                try
                {
                    if (fileLog != null)
                        fileLog.Close();

                    string Diretorio = Path.GetDirectoryName(this.caminhoNomeLog);

                    // A null path gives a null directory and an empty one fails the Exists test.
                    // Either way the LogException is thrown before any FileStream is created.
                    if ((caminhoNomeLog == null || caminhoNomeLog.Equals("")) || (Directory.Exists(Diretorio) == false))
                    {
                        LogException excecao = new LogException("O objeto de log não foi corretamente iniciado.");

                        throw excecao;
                    }

                    if (readFile == true)
                    {
                        fileLog = new FileStream(caminhoNomeLog, FileMode.Open, FileAccess.Read, FileShare.ReadWrite);
                    }
                    else if (File.Exists(caminhoNomeLog) == true && forceCreate == false)
                    {
                        //possibilita vários serviços trabalharem com o mesmo arquivo de log
                        //a gravação é feita em modo append, e os controles de updates concorrentes
                        //são feitos por locks 
                        fileLog = new FileStream(caminhoNomeLog, FileMode.Append,FileAccess.Write,FileShare.ReadWrite);
                    }
                    else if (forceCreate == true)
                    {
                        // Truncate empties the file and starts writing at offset 0. Its only
                        // caller, VerificarArquivo, checks File.Exists first.
                        fileLog = new FileStream(caminhoNomeLog, FileMode.Truncate,FileAccess.Write,FileShare.ReadWrite);
                    }
                    else
                    {
                        // OpenOrCreate on a missing file starts at position 0 of an empty file, so
                        // this behaves like append for the first entry.
                        fileLog = new FileStream(caminhoNomeLog, FileMode.OpenOrCreate,FileAccess.ReadWrite,FileShare.ReadWrite);
                    }
                }

                catch (Exception)
                {
                    throw;
                }
            }
           
            /// <summary>
            /// The limit in megabytes. The default of 5 stays when ConfigurarLog receives zero or a
            /// negative size.
            /// </summary>
            private int tamanhoArquivoMB = 5;
            /// <summary>
            /// Validates and stores the settings, then opens the file through CriarAbrirArquivo. A
            /// path that is an existing directory, or that has no extension, throws
            /// ArgumentException. Errors from opening propagate and leave logInicializado as it
            /// was. The size and debug settings are stored before the open is attempted, so they
            /// remain even if it fails.
            /// </summary>
            public void ConfigurarLog(string caminhoNomeLog, int tamanhoArquivoMB, bool modoDebug = false)
            {
                // For example, passing 0 or -3 keeps the previous limit, which is 5 on a new
                // instance.
                if (tamanhoArquivoMB > 0)
                {
                    this.tamanhoArquivoMB = tamanhoArquivoMB;
                }

                if (Directory.Exists(caminhoNomeLog))
                {
                    throw new ArgumentException("Diretório inexistente.", "NomeCaminhoLog");
                }

                // For example, "C:\logs\app" gives "" and is rejected, while "C:\logs\app.log"
                // gives ".log". A null path is not equal to "" and gets past this check, then
                // CriarAbrirArquivo throws LogException.
                string Extensao = Path.GetExtension(caminhoNomeLog);

                if (Extensao == "")
                {
                    throw new ArgumentException("O arquivo informado esta inválido.", "NomeCaminhoLog");
                }
                else
                {
                    this.caminhoNomeLog = caminhoNomeLog;
                }

                this.modoDebug = modoDebug;

                try
                {
                    CriarAbrirArquivo(false,false);
                    this.logInicializado = true;
                }

                    //Se ocorrer erro a exceção deve ser lançada para o metodo que tentou inicializar tomar providências 
                catch(Exception)
                {
                    throw;
                }
            }

            /// <summary>
            /// The public Adicionar methods only choose the TipoMensagem label. Only
            /// AdicionarExcecao passes an exception object, and that adds the function, type and
            /// message lines to the entry.
            /// </summary>
            public void AdicionarInformacao(string informacao)
            {
                GravarInfoLog(informacao, TipoMensagem.Info, null);
            }

            public void AdicionarAlerta(string alerta)
            {
                GravarInfoLog(alerta, TipoMensagem.Alerta, null);
            }

            public void AdicionarErro(string erro)
            {
                GravarInfoLog(erro, TipoMensagem.Erro, null);
            }

            public void AdicionarExcecao(string excecao, Exception objetoExcecao)
            {
                GravarInfoLog(excecao, TipoMensagem.Excecao, objetoExcecao);
            }

            public void AdicionarMensagem(string mensagem)
            {
                GravarInfoLog(mensagem, TipoMensagem.None, null);
            }

            /// <summary>
            /// Replaces the caller's list with every line of the file. The mutex is held for the
            /// whole read, so no entry from this instance is written halfway through it.
            /// </summary>
            public void RetornarConteudoArquivo(ArrayList arrConteudo)
            {
                try
                {
                    mtx.WaitOne();

                    try
                    {
                        //Maneira de abrir o arquivo para ler e liberar em seguida
                        this.CriarAbrirArquivo(false,true);

                        // This check runs after the file has already been reopened read-only. The
                        // finally block still restores the write stream and releases the mutex
                        // when the list is null.
                        if (arrConteudo == null)
                        {
                            throw new ArgumentException("O array informado esta inválido.", "arrConteudo");
                        }

                        string Linha = "";
                        // Previous contents are discarded. If a read fails partway, the list keeps
                        // the lines read so far.
                        arrConteudo.Clear();

                        StreamReader Reader = new StreamReader(this.fileLog);


                        // ReadLine splits on line breaks, so one entry can become several items.
                        // For example, "<t1> INFO - a", a dashed separator and "<t2> INFO - b"
                        // come back as three items. An exception entry with its extra lines adds
                        // one item per line.
                        while (Linha != null)
                        {
                            Linha = Reader.ReadLine();

                            if (Linha != null)
                            {
                                arrConteudo.Add(Linha);
                            }
                        }
                    }
                    finally
                    {
                        // The nested finally releases the mutex even if reopening for writes
                        // throws.
                        try
                        {
                            CriarAbrirArquivo(false, false);
                        }
                        finally
                        {
                            mtx.ReleaseMutex();
                        }
                    }
                }

                    //Se ocorrer erro a exceção deve ser lançada para o metodo que tentou ler o arquivo tomar providências
                catch (Exception)
                {
                    throw;
                }
            }

            /// <summary>
            /// Compares the current stream's length with tamanhoArquivoMB × 1048576. Above the
            /// limit the file is truncated, so old entries are discarded, not kept in another file.
            /// For example, with 5 MB the limit is 5242880 bytes, and a file of 5242881 bytes is
            /// emptied before the next entry. Below the limit the file is reopened for append. If
            /// the file is gone, nothing is reopened and the old stream stays. Sizes from 2048 MB
            /// upward do not fit in the int product.
            /// </summary>
            private void VerificarArquivo()
            {
                int tamMaximoArq = 0;

                tamMaximoArq = tamanhoArquivoMB * totalbytespormega;

                if (File.Exists(caminhoNomeLog))
                {
                    if (this.fileLog.Length.CompareTo(tamMaximoArq) > 0)
                    {
                        this.CriarAbrirArquivo(true,false);
                    }
                    else
                    {
                        this.CriarAbrirArquivo(false, false);
                    }
                }
            }

            /// <summary>
            /// Holds the mutex while it checks the configuration, formats one entry and writes it.
            /// Every outcome, including the early return, releases the mutex in the outer finally.
            /// </summary>
            private void GravarInfoLog(string mensagem, TipoMensagem tipoMensagem, Exception excecao)
            {
                string Texto = "";
                string debug = "";

                mtx.WaitOne();

                try
                {
                    // The caller gets no exception here. Only OnExcecao subscribers hear that
                    // nothing was written, and with no subscribers the entry is dropped without
                    // notice.
                    if (logInicializado == false)
                    {
                        LogException excecaoLog = new LogException("O Log não foi inicializado.");

                        if (OnExcecao != null)
                        {
                            foreach (ExcecaoDelegate handler in OnExcecao.GetInvocationList())
                            {
                                handler.BeginInvoke(excecaoLog.GetType().FullName,excecaoLog.Message, null, null);
                            }
                        }
                        return;
                    }

                    try
                    {
                        // This runs before formatting, so after a truncation the Length check
                        // below sees an empty file and the entry starts without a separator.
                        this.VerificarArquivo();

                        //Recebe o texto correspondente ao tipo passado no parametro

                        debug = System.DateTime.Now.ToString("yyyy-dd-MM HH:mm:ss:fff");

                        // debug now holds the timestamp, with day before month and a colon before
                        // the milliseconds. Any stack text is appended after it, so the Debug line
                        // always begins with the timestamp.
                        switch (tipoMensagem)
                        {
                            case TipoMensagem.None:
                                // An empty label gives "<timestamp>  - text", with two spaces
                                // before the dash.
                                Texto = string.Format("<{0}> {1} - {2}", debug, "", mensagem);
                                break;
                            case TipoMensagem.Info:
                                Texto = string.Format("<{0}> {1} - {2}", debug, "INFO", mensagem);
                                break;
                            case TipoMensagem.Alerta:
                                Texto = string.Format("<{0}> {1} - {2}", debug, "ALERTA", mensagem);
                                break;
                            case TipoMensagem.Erro:
                                Texto = string.Format("<{0}> {1} - {2}", debug, "ERRO", mensagem);
                                break;
                            case TipoMensagem.Excecao:
                                Texto = string.Format("<{0}> {1} - {2}", debug, "EXCEÇÃO", mensagem);

                                // Skips this frame. GetFrame(1) is the method that called
                                // AdicionarExcecao.
                                StackTrace st = new StackTrace(1, true);
                                StackFrame[] sfArray = st.GetFrames();

                                foreach (StackFrame sf in sfArray)
                                {
                                    // This is always true, because debug already holds the
                                    // timestamp. So every frame, including the first, is preceded
                                    // by " - " and a line break.
                                    if (debug != "")
                                    {
                                        debug += " - \r\n";
                                    }

                                    // The frame's method is turned into text as its return type,
                                    // name and parameter types.
                                    debug += sf.GetMethod();
                                }

                                if (excecao != null)
                                {
                                    // Only the exception's type and message are written, not its
                                    // own stack trace. The Debug line added below holds the stack
                                    // of the logging call.
                                    Texto += string.Format("\r\nFunção: {0} \r\nTipo: {1} \r\nMensagem: {2}", st.GetFrame(1).GetMethod().Name,
                                                                                                                  excecao.GetType().FullName,
                                                                                                                  excecao.Message);
                                }
                                // Added even when no exception object was passed.
                                Texto += string.Format("\r\nDebug: {0} ", debug);
                                break;
                        }


                        //Recebe um debug sem ser no caso de exceção
                        if (this.modoDebug == true && tipoMensagem != TipoMensagem.Excecao)
                        {
                            // Same walk as in the exception case, but frames are joined by " - "
                            // on one line. For example: "Debug: <timestamp> - Void
                            // AdicionarInformacao(System.String) - <caller>".
                            StackTrace st = new StackTrace(1, true);
                            StackFrame[] sfArray = st.GetFrames();

                            foreach (StackFrame sf in sfArray)
                            {
                                if (debug != "")
                                {
                                    debug += " - ";
                                }

                                debug += sf.GetMethod();
                            }

                            Texto += string.Format("\r\nDebug: {0} ", debug);
                        }

                        //Abre o arquivo para escrever

                        if (this.fileLog.CanWrite)
                        {
                            // Encoding.Unicode stores two bytes per character, so the size limit
                            // counts bytes, not characters. A 5 MB limit holds about 2.6 million
                            // characters. The writer is not disposed, so the shared stream stays
                            // open. Flush pushes the text out before the next reopen.
                            StreamWriter Writer = new StreamWriter(this.fileLog, System.Text.Encoding.Unicode);

                            // Length is 0 only for a new or just-truncated file. Every other entry
                            // gets a line break and a dashed line in front, and entries do not end
                            // with a newline.
                            if (this.fileLog.Length > 0)
                            {
                                Texto = "\r\n----------------------------------------------------------------------------------------------------------------------\r\n" + Texto;
                            }

                            Writer.Write(Texto);
                            Writer.Flush();
                        }
                        else
                        {
                            //O arquivo esta indisponivel para gravação lança exceção para o catch abaixo 
                            LogException excecaoLog = new LogException("Não foi permitido efetuar gravações no arquivo de Log.");

                            throw excecaoLog;
                        }
                    }
                        //Informa que o arquivo esta indisponivel para gravação no catch abaixo que captura a exceção
                        
                    catch(Exception excecaoGeral)
                    {
                        // Every failure inside the write ends here, including I/O errors, the
                        // CanWrite case and errors from VerificarArquivo. Nothing is rethrown, so
                        // callers of the Adicionar methods never see logging errors.
                        if (OnExcecao != null)
                        {
                            foreach (ExcecaoDelegate handler in OnExcecao.GetInvocationList())
                            {
                                handler.BeginInvoke(excecaoGeral.GetType().FullName,excecaoGeral.Message, null, null);
                            }
                        }
                    }
                }
                finally
                {
                    mtx.ReleaseMutex();
                }
            }
    }
}
