/*
 * Drives a card-access controller through the imported EasyInner.dll: it opens a port, stages
 * settings, schedules, cards or clock values with the imported calls, transmits them with one send
 * per batch and then closes the port. Each public operation parses the equipment's configuration
 * string with InnerAcessoConfiguracao, calls Conectar, does its work and calls Desconectar. A
 * background loop started by IniciarComunicacao probes reachability and raises EstadoConexao, and
 * it can be paused, resumed or stopped through shared boolean flags. Cancelar sets a flag that
 * VerificarCancelamento turns into a ComunicacaoException at fixed checkpoints. Collected access
 * records build up in an instance list until a caller clears it.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text;
using System.Threading;
using System.Threading.Tasks;

namespace Galnelia.Comunicacao
{
    /// <summary>
    /// Implements IEquipamento for the controller. Every public send or receive operation opens the
    /// port itself with Conectar and closes it with Desconectar, so callers do not manage the
    /// connection. The monitor loop and these operations share the same instance fields.
    /// </summary>
    public class InnerAcessoComunicacao : IEquipamento
    {
        /// <summary>
        /// Raised during sends and receives with the equipment Id, a message template with a {0}
        /// placeholder and the count that fills it, or null when there is no count. It reads
        /// m_dadosEquipamento, so it is only raised after Conectar has set that field.
        /// </summary>
        public event EquipamentoMensagemEventHandler Mensagem;
        /// <summary>
        /// Raised only by the monitor loop, and only when the reachability it has worked out
        /// differs from the value it last reported.
        /// </summary>
        public event EquipamentoEstadoConexaoEventHandler EstadoConexao;

        #region Constantes e Variaveis de Instancia

        /// <summary>
        /// Set by IniciarComunicacao and again by every Conectar call. The monitor loop and the
        /// message events read their Id from it, so it always holds the equipment used most
        /// recently.
        /// </summary>
        private DadosEquipamento m_dadosEquipamento;
        /// <summary>
        /// Task that runs MonitorarEquipamento. PararComunicacao waits on it.
        /// </summary>
        private Task m_tarefaComunicacao;
        /// <summary>
        /// Loop condition of MonitorarEquipamento. IniciarComunicacao sets it to false and
        /// PararComunicacao sets it to true.
        /// </summary>
        private bool m_pararComunicacaoEquipamento;

        //Vai ser usado quando precisar pausar a comunicação pra fazer ajuste de hora etc
        private bool m_pausarComunicacao;
        /// <summary>
        /// Set to true by the monitor loop once it sees m_pausarComunicacao, and PausarComunicacao
        /// waits for that. Only ContinuarComunicacao resets it.
        /// </summary>
        private bool m_comunicacaoParado;
        /// <summary>
        /// Reachability as the monitor loop sees it. A successful Conectar sets it to true; a
        /// failed ping or any exception in the loop sets it to false.
        /// </summary>
        private bool m_estaConectado;
        /// <summary>
        /// Set by Cancelar and checked by VerificarCancelamento. It stays set, so later checkpoints
        /// keep throwing until ContinuarComunicacao clears it.
        /// </summary>
        private bool m_cancelar;

        /// <summary>
        /// Compared against the Seconds component of an elapsed TimeSpan in TestarConexao and
        /// ReceberRegistros.
        /// </summary>
        private const int TIMEOUT_COMUNICACAO = 20;
        /// <summary>
        /// Used in three ways: as the schedule cap in ConsistirLimiteHorarios, as the sleep length
        /// in milliseconds (100) for the polling loops, and as the offset subtracted from record
        /// types above 99.
        /// </summary>
        private const int LIMITE_HORARIOS = 100;

        //Constantes traduzidas do .h original da Inner
        private const byte RETORNO_COMANDO_OK = 0;
        private const byte RETORNO_COMANDO_ERRO = 1;
        private const byte RETORNO_PORTA_NAOABERTA = 2;
        private const byte RETORNO_PORTA_JAABERTA = 3;
        private const byte RETORNO_DLL_INNER2K_NAO_ENCONTRADA = 4;
        private const byte RETORNO_DLL_INNERTCP_NAO_ENCONTRADA = 5;
        private const byte RETORNO_DLL_INNERTCP2_NAO_ENCONTRADA = 6;
        private const byte RETORNO_ERRO_GPF = 8;
        private const byte RETORNO_TIPO_CONEXAO_INVALIDA = 9;
        private const byte RETORNO_USUARIO_INVALIDO = 128;

        #endregion

        #region DLLImports        
        
        /// <summary>
        /// Imports from EasyInner.dll. Most return a byte status that is compared with
        /// RETORNO_COMANDO_OK. None of the port functions take a handle. In this class the
        /// Configurar, Definir, Inserir and Incluir calls come before a single Enviar call that
        /// takes the Inner number and transmits the batch.
        /// </summary>
        [DllImport("EasyInner.dll")]
        private static extern byte DefinirTipoConexao(byte Tipo);

        [DllImport("EasyInner.dll")]
        private static extern byte AbrirPortaComunicacao(int Porta);

        [DllImport("EasyInner.dll")]
        private static extern void FecharPortaComunicacao();

        [DllImport("EasyInner.dll")]
        private static extern byte DefinirPadraoCartao(byte Padrao);

        [DllImport("EasyInner.dll")]
        private static extern byte ConfigurarLeitorProximidadeHIDAbaTrack2();

        [DllImport("EasyInner.dll")]
        private static extern byte ConfigurarLeitorProximidadeMotorolaAbaTrack2();

        [DllImport("EasyInner.dll")]
        private static extern byte ConfigurarLeitorProximidadeWiegand();

        [DllImport("EasyInner.dll")]
        private static extern byte ConfigurarLeitorProximidadeSmartCard();

        [DllImport("EasyInner.dll")]
        private static extern byte ConfigurarLeitorProximidadeAcura();

        [DllImport("EasyInner.dll")]
        private static extern byte ConfigurarLeitorProximidadeWiegandFacilityCode();

        [DllImport("EasyInner.dll")]
        private static extern byte ConfigurarLeitorProximidadeSmartCardAcura();

        [DllImport("EasyInner.dll")]
        private static extern byte ConfigurarInnerOffLine();

        [DllImport("EasyInner.dll")]
        private static extern byte ConfigurarInnerOnLine();

        [DllImport("EasyInner.dll")]
        private static extern byte HabilitarTeclado(byte Habilita, byte Ecoar);

        [DllImport("EasyInner.dll")]
        private static extern byte ConfigurarAcionamento1(byte Funcao, byte Tempo);

        [DllImport("EasyInner.dll")]
        private static extern byte ConfigurarAcionamento2(byte Funcao, byte Tempo);

        [DllImport("EasyInner.dll")]
        private static extern byte ConfigurarTipoLeitor(byte Tipo);

        [DllImport("EasyInner.dll")]
        private static extern byte ConfigurarLeitor1(byte Operacao);

        [DllImport("EasyInner.dll")]
        private static extern byte ConfigurarLeitor2(byte Operacao);

        [DllImport("EasyInner.dll")]
        private static extern byte DefinirCodigoEmpresa(int Codigo);

        [DllImport("EasyInner.dll")]
        private static extern byte DefinirTipoListaAcesso(byte Tipo);

        [DllImport("EasyInner.dll")]
        private static extern byte DefinirQuantidadeDigitosCartao(byte Quantidade);

        [DllImport("EasyInner.dll")]
        private static extern byte RegistrarAcessoNegado(byte TipoRegistro);

        [DllImport("EasyInner.dll")]
        private static extern byte CartaoMasterLiberaAcesso(byte Libera);

        /// <summary>
        /// The master card number is passed as a string. EnviarConfiguracoes replaces an empty or
        /// blank value with "0" before calling this.
        /// </summary>
        [DllImport("EasyInner.dll")]
        private static extern byte DefinirNumeroCartaoMaster(String Master);

        /// <summary>
        /// EnviarConfiguracoes(DadosEquipamento) calls this with an int, and overload resolution
        /// then binds to this import rather than to the public method.
        /// </summary>
        [DllImport("EasyInner.dll")]
        private static extern byte EnviarConfiguracoes(int Inner);

        [DllImport("EasyInner.dll")]
        private static extern byte EnviarRelogio(int Inner, byte Dia, byte Mes, byte Ano, byte Hora, byte Minuto, byte Segundo);

        /// <summary>
        /// Used here only as a liveness probe in TestarConexao. The returned clock values are
        /// discarded.
        /// </summary>
        [DllImport("EasyInner.dll")]
        private static extern byte ReceberRelogio(int Inner, ref byte Dia, ref byte Mes, ref byte Ano, ref byte Hora, ref byte Minuto, ref byte Segundo);

        [DllImport("EasyInner.dll")]
        private static extern byte InserirHorarioAcesso(byte Horario, byte DiaSemana, byte FaixaDia, byte Hora, byte Minuto);

        [DllImport("EasyInner.dll")]
        private static extern byte EnviarHorariosAcesso(int Inner);

        [DllImport("EasyInner.dll")]
        private static extern byte InserirUsuarioListaAcesso(string Cartao, byte Horario);

        [DllImport("EasyInner.dll")]
        private static extern byte EnviarListaAcesso(int Inner);

        /// <summary>
        /// Fills the caller's StringBuilder with the card text. ReceberRegistros gives it a
        /// capacity of 100 before calling.
        /// </summary>
        [DllImport("EasyInner.dll")]
        private static extern byte ColetarBilhete(int Inner, ref byte Tipo, ref byte Dia, ref byte Mes, ref byte Ano, ref byte Hora, ref byte Minuto, StringBuilder Cartao);

        [DllImport("EasyInner.dll")]
        private static extern byte SolicitarModeloBio(int Inner);

        [DllImport("EasyInner.dll")]
        private static extern byte ReceberModeloBio(int Inner, byte OnLine, ref int Modelo);

        [DllImport("EasyInner.dll")]
        private static extern byte InserirUsuarioLeitorBio(int Inner, byte Tipo, string Usuario);

        [DllImport("EasyInner.dll")]
        private static extern byte ConfigurarBio(int Inner, byte HabilitaIdentificacao, byte HabilitaVerificacao);

        [DllImport("EasyInner.dll")]
        private static extern byte IncluirUsuarioSemDigitalBio(string Cartao);

        [DllImport("EasyInner.dll")]
        private static extern byte EnviarListaUsuariosSemDigitalBio(int Inner);

        #endregion            

        #region Métodos Públicos

        /// <summary>
        /// Writes the local clock to the controller. Each field is read from DateTime.Now
        /// separately; the year goes as two digits ("yy") and the hour in 24-hour form ("HH").
        /// </summary>
        public void EnviarDataHora(DadosEquipamento dadosEquipamento)
        {
            //Converter string para objeto
            var inner = new InnerAcessoConfiguracao();
            var dados = inner.ConverterConfiguracao(dadosEquipamento.Configuracao);

            Conectar(dadosEquipamento);

            Byte dia = Convert.ToByte(DateTime.Now.Day);
            Byte mes = Convert.ToByte(DateTime.Now.Month);
            Byte ano = Convert.ToByte(DateTime.Now.ToString("yy"));
            Byte hora = Convert.ToByte(DateTime.Now.ToString("HH"));
            Byte minuto = Convert.ToByte(DateTime.Now.Minute);
            Byte segundo = Convert.ToByte(DateTime.Now.Second);          

            // The status is kept and checked only after Desconectar, so the port is closed before
            // any exception is thrown.
            Byte retorno = EnviarRelogio(dados.NumeroInner, dia, mes, ano, hora, minuto, segundo);

            Desconectar();

            if (retorno != RETORNO_COMANDO_OK)
            {
                throw new ComunicacaoException("Não foi possível enviar data e hora.");
            }
        }

        /// <summary>
        /// Stages each setting from the parsed configuration and then transmits them with one call.
        /// The staging calls' return values are not checked; only the final send decides whether an
        /// exception is thrown.
        /// </summary>
        public void EnviarConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            var inner = new InnerAcessoConfiguracao();
            var dados = inner.ConverterConfiguracao(dadosEquipamento.Configuracao);

            Conectar(dadosEquipamento);

            // A true PadraoTopdata is negated to 0 and false becomes 1. The same mapping is used
            // in ReceberRegistros and EnviarPessoas, so reads and writes use the same card format.
            DefinirPadraoCartao(Convert.ToByte(!dados.PadraoTopdata));

            // Mode values other than Offline and Online stage no mode call.
            switch (dados.ModoDeComunicao)
            {
                case InnerAcessoConfiguracao.ModoComunicacao.Offline:
                {
                    ConfigurarInnerOffLine();
                    break;
                }
                case InnerAcessoConfiguracao.ModoComunicacao.Online:
                {
                    ConfigurarInnerOnLine();
                    break;
                }
            }

            ConfigurarTipoLeitor(Convert.ToByte(dados.TipoDeLeitor));

            // Maps each specific reader type to its own import. An unmatched value configures no
            // specific reader.
            switch (dados.TipoDeLeitorEspecifico)
            {
                case InnerAcessoConfiguracao.TipoLeitorEspecifico.Wiegand:
                {
                    ConfigurarLeitorProximidadeWiegand();
                    break;
                }
                case InnerAcessoConfiguracao.TipoLeitorEspecifico.HidAbatrack2:
                {
                    ConfigurarLeitorProximidadeHIDAbaTrack2();
                    break;
                }
                case InnerAcessoConfiguracao.TipoLeitorEspecifico.MotorolaAbatrack2:
                {
                    ConfigurarLeitorProximidadeMotorolaAbaTrack2();
                    break;
                }
                case InnerAcessoConfiguracao.TipoLeitorEspecifico.SmartCardSerial:
                {
                    ConfigurarLeitorProximidadeSmartCard();
                    break;
                }
                case InnerAcessoConfiguracao.TipoLeitorEspecifico.AcuraAbatrack2:
                {
                    ConfigurarLeitorProximidadeAcura();
                    break;
                }
                case InnerAcessoConfiguracao.TipoLeitorEspecifico.WiegandFacilityCode:
                {
                    ConfigurarLeitorProximidadeWiegandFacilityCode();
                    break;
                }
                case InnerAcessoConfiguracao.TipoLeitorEspecifico.SmartCardAbatrack2:
                {
                    ConfigurarLeitorProximidadeSmartCardAcura();
                    break;
                }
            }
                        
            ConfigurarLeitor1(Convert.ToByte(dados.Leitor1));

            ConfigurarLeitor2(Convert.ToByte(dados.Leitor2));

            HabilitarTeclado(Convert.ToByte(dados.HabilitarTeclado), Convert.ToByte(dados.OcultarDigitos));

            ConfigurarAcionamento1(Convert.ToByte(dados.Rele1.Acionar), dados.Rele1.Tempo);

            ConfigurarAcionamento2(Convert.ToByte(dados.Rele2.Acionar), dados.Rele2.Tempo);

            DefinirTipoListaAcesso(Convert.ToByte(dados.Acesso));

            RegistrarAcessoNegado(Convert.ToByte(dados.RegistroNegado));

            DefinirQuantidadeDigitosCartao(dados.QuantidadeDigitos);

            // The company code is staged only for the PadraoTopdata card format.
            if (dados.PadraoTopdata)
            {
                DefinirCodigoEmpresa(dados.CodigoEmpresa);
            }
          
            CartaoMasterLiberaAcesso(Convert.ToByte(dados.MasterLibera));

            // A missing or blank master number is changed to "0" on the parsed object before it is
            // passed to the DLL.
            if (string.IsNullOrWhiteSpace(dados.Master))
            {
                dados.Master = "0";
            }

            DefinirNumeroCartaoMaster(dados.Master);

            // Identification is always enabled (1) when fingerprints are on. Verification is the
            // negation of LeitorasNaoVerificamDigital: true sends 0.
            if (dados.HabilitarDigitais)
            {
                ConfigurarBio(dados.NumeroInner, 1, Convert.ToByte(!dados.LeitorasNaoVerificamDigital));
            }

            Byte retorno = EnviarConfiguracoes(dados.NumeroInner);        
        
            Desconectar();

            if (retorno != RETORNO_COMANDO_OK)
            {
                throw new ComunicacaoException("Não foi possível enviar configurações.");
            }
        }

        /// <summary>
        /// Sends schedules and the access list in a fixed order: check the schedule count, resolve
        /// access levels into person state, convert both lists, connect, send the schedules, send
        /// the cards, send the list of cards without fingerprint check, then disconnect.
        /// Cancellation is checked before each send.
        /// </summary>
        public void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvioPessoas)
        {
            ConsistirLimiteHorarios(dadosEnvioPessoas.listaHorarios);

            // Has to run before ConverterEstruturaPessoas, because it writes the Estado and
            // HorarioId values that the conversion reads.
            VerificarPessoasNiveisAcesso(dadosEnvioPessoas.dadosEquipamento, dadosEnvioPessoas.listaNiveis, dadosEnvioPessoas.listaPessoas, dadosEnvioPessoas.listaHorarios);

            List<Horario> horarios = ConverterEstruturaHorarios(dadosEnvioPessoas.listaHorarios);

            List<Pessoa> pessoas = ConverterEstruturaPessoas(dadosEnvioPessoas.listaPessoas, horarios);

            // Conectar sets m_dadosEquipamento, which the Mensagem calls below read.
            Conectar(dadosEnvioPessoas.dadosEquipamento);            

            // The schedules are sent before the cards, so the schedule numbers the cards refer to
            // are already on the controller.
            if (dadosEnvioPessoas.listaHorarios.Count > 0)
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Enviando {0} horários.", dadosEnvioPessoas.tarefa), dadosEnvioPessoas.listaHorarios.Count);
                VerificarCancelamento();
                EnviarHorarios(dadosEnvioPessoas.dadosEquipamento, horarios);
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} horários enviados.", dadosEnvioPessoas.tarefa), dadosEnvioPessoas.listaHorarios.Count);
            }

            if (dadosEnvioPessoas.listaPessoas.Count > 0)
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Enviando {0} pessoas.", dadosEnvioPessoas.tarefa), dadosEnvioPessoas.listaPessoas.Count);
                VerificarCancelamento();
                EnviarPessoas(dadosEnvioPessoas.dadosEquipamento, pessoas);
                VerificarCancelamento();
                // Runs after the access list has been sent and adds only the cards whose
                // VerificarBiometria is false.
                EnviarPessoasVerificarBiometriaDesmarcado(dadosEnvioPessoas.dadosEquipamento, pessoas);
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} pessoas enviadas.", dadosEnvioPessoas.tarefa), dadosEnvioPessoas.listaPessoas.Count);
            }
            else
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Não há pessoas para enviar.", dadosEnvioPessoas.tarefa), null);
            }

            Desconectar();
        }

        /// <summary>
        /// Polls ColetarBilhete and turns each successful read into a DadosRegistroOffline that is
        /// added to the instance list. The list is not cleared here, so records from earlier calls
        /// stay until LimparListaRegistrosOffline is called.
        /// </summary>
        public void ReceberRegistros(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var inner = new InnerAcessoConfiguracao();
            var dados = inner.ConverterConfiguracao(dadosEquipamento.Configuracao);

            Conectar(dadosEquipamento);

            Byte retornoInner = 0;
            Byte tipo = 0;
            Byte dia = 0;
            Byte mes = 0;
            Byte ano = 0;
            Byte hora = 0;
            Byte minuto = 0;
            StringBuilder cartao = new StringBuilder();
            // Gives the DLL a buffer of 100 characters to write the card number into.
            cartao.Capacity = 100;
            DateTime inicio = DateTime.Now;

            // Card format and digit count are set to match the configuration before records are
            // collected.
            DefinirPadraoCartao(Convert.ToByte(!dados.PadraoTopdata));
            DefinirQuantidadeDigitosCartao(dados.QuantidadeDigitos);

            // The loop ends only through the break below or through an exception from
            // VerificarCancelamento. A successful read never ends it.
            while (true)
            {
                retornoInner = ColetarBilhete(dados.NumeroInner, ref tipo, ref dia, ref mes, ref ano, ref hora, ref minuto, cartao);
                VerificarCancelamento();

                #region tipo

                //a1 e 1: 10 -> Entrada de acesso correto
                //a1 e 0: 11 -> Saída de acesso correto
                //a2 e 1: 12 -> Entrada por teclado
                //a2 e 0: 13 -> Saída por teclado                
                //a3: 15 -> Clicou na saída

                //1 – Um cartão registrado foi apresentado corretamente e o acesso foi liberado.
                //2 – Um cartão não registrado foi apresentado e o acesso não foi liberado.
                //3 – Entrada de dados pelo usuário através do teclado e o acesso foi liberado.
                //4 – Um cartão registrado foi apresentado corretamente e o acesso foi liberado e mudou de estado.
                //5 - Clicou na saída.
                //6 - O cartão foi apresentado com PIN correto.
                //7 - O PIN do cartão informado está incorreto.

                #endregion

                if (retornoInner == RETORNO_COMANDO_OK)
                {
                    DadosRegistroOffline registro = new DadosRegistroOffline();
                    registro.EquipamentoId = dadosEquipamento.Id;
                    // Keeps at most the first 16 characters of the card text and passes them to
                    // ModuloGeral.TirarZerosEsquerda. Shorter text is used whole.
                    registro.Matricula = ModuloGeral.TirarZerosEsquerda(cartao.ToString().Substring(0, Math.Min(16, cartao.Length)));
                    int hr = Convert.ToInt32(hora.ToString("00"));
                    int mi = Convert.ToInt32(minuto.ToString("00"));
                    // The two-digit year becomes 2000 + ano, and seconds are set to 0.
                    // Out-of-range parts make the DateTime constructor throw.
                    registro.DataHora = new DateTime(2000 + ano, mes, dia, hr, mi, 0);

                    // Types above 99 are brought back down by 100. For example, 110 becomes 10 and
                    // maps to Entrada.
                    if (tipo > 99)
                    {
                        tipo -= Convert.ToByte(LIMITE_HORARIOS);
                    }

                    // 10 and 12 become Entrada, 11 and 13 become Saida, and every other value
                    // becomes Registro.
                    switch (tipo)
                    {
                        case 10:
                        case 12:
                        {
                            registro.Sentido = DadosRegistroOffline.TipoSentido.Entrada;
                            break;
                        }
                        case 11:
                        case 13:
                        {
                            registro.Sentido = DadosRegistroOffline.TipoSentido.Saida;
                            break;
                        }
                        default:
                        {
                            registro.Sentido = DadosRegistroOffline.TipoSentido.Registro;
                            break;
                        }
                    }

                    // Any adjusted type above 11 is marked Negado, which includes the keyboard
                    // types 12 and 13 as well as every higher value.
                    if (tipo > 11)
                    {
                        registro.Tipo = DadosRegistroOffline.TipoAcesso.Negado;
                    }

                    m_registrosOffline.Add(registro);
                }

                // Time is checked only after a failed read. The start time is never reset, so this
                // compares against the start of the whole call.
                if (retornoInner != RETORNO_COMANDO_OK)
                {
                    if ((DateTime.Now - inicio).Seconds > TIMEOUT_COMUNICACAO)
                    {
                        break;
                    }
                }
            }

            Desconectar();

            if (m_registrosOffline.Count > 0)
            {
                // Reports the total in the instance list, which includes records left from earlier
                // calls that were not cleared.
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} registros recebidos.", tarefa), m_registrosOffline.Count);
            }
            else
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Não há registros para receber.", tarefa), null);
            }
        }

        /// <summary>
        /// Returns the live instance list itself. Later receives and clears affect what the caller
        /// holds.
        /// </summary>
        public List<DadosRegistroOffline> BuscarListaRegistros()
        {
            return m_registrosOffline;
        }

        public void LimparListaRegistrosOffline()
        {
            m_registrosOffline.Clear();
        }

        //Métodos para gerenciar a comunicação com o equipamento
        public void IniciarComunicacao(DadosEquipamento dadosEquipamento)
        {
            m_dadosEquipamento = dadosEquipamento;
            m_pararComunicacaoEquipamento = false;
            m_tarefaComunicacao = Task.Run(() =>
            {
                MonitorarEquipamento();
            });
        }

        /// <summary>
        /// Asks the loop to stop and waits up to 5 seconds. Wait returns after the timeout even if
        /// the task is still running.
        /// </summary>
        public void PararComunicacao()
        {
            m_pararComunicacaoEquipamento = true;
            m_tarefaComunicacao.Wait(TimeSpan.FromSeconds(5));
        }

        /// <summary>
        /// Blocks, checking every 100 ms, until the monitor loop has seen the pause flag and set
        /// m_comunicacaoParado. It only returns if the loop started by IniciarComunicacao is
        /// running.
        /// </summary>
        public void PausarComunicacao()
        {
            m_pausarComunicacao = true;
            while (!m_comunicacaoParado)
            {
                Thread.Sleep(LIMITE_HORARIOS);
            }
        }

        /// <summary>
        /// Clears the pause flags and also the cancel flag, so an earlier Cancelar stops taking
        /// effect.
        /// </summary>
        public void ContinuarComunicacao()
        {
            m_comunicacaoParado = false;
            m_pausarComunicacao = false;
            m_cancelar = false;
        }

        /// <summary>
        /// Only raises the flag. The running operation stops at its next VerificarCancelamento
        /// checkpoint with a ComunicacaoException.
        /// </summary>
        public void Cancelar()
        {
            m_cancelar = true;
        }

        #endregion

        #region Métodos Privados

        //Métodos para fazer Conexão TCP/IP com o equipamento
        private void Conectar(DadosEquipamento dadosEquipamento)
        {
            //Converter string para objeto
            var inner = new InnerAcessoConfiguracao();
            var dados = inner.ConverterConfiguracao(dadosEquipamento.Configuracao);

            m_dadosEquipamento = dadosEquipamento;

            Byte tipoConexao = 0;
            int porta = 0;

            //0 - PORTA FIXA 
            //1 - DEFINIDO PELO WINDOWS 
            //2 - PORTA CADASTRADA

            switch (dados.TipoPorta)
            {
                case InnerAcessoConfiguracao.TipoPortaTcp.Windows:
                {
                    tipoConexao = 1;
                    porta = 0;
                    break;
                }
                case InnerAcessoConfiguracao.TipoPortaTcp.Fixa:
                {
                    tipoConexao = 2;
                    porta = dados.PortaTcp;
                    break;
                }
                default:
                {
                    tipoConexao = 0;
                    break;
                }
            }

            Byte retornoInner = DefinirTipoConexao(tipoConexao);

            if(retornoInner != RETORNO_COMANDO_OK)
            {
                throw new ComunicacaoException("Não foi possível conectar com o equipamento.");
            }

            // Closes any port still open from an earlier call before opening a new one.
            Desconectar();

            retornoInner = AbrirPortaComunicacao(porta);

            if (retornoInner != RETORNO_COMANDO_OK)
            {
                throw new ComunicacaoException("Não foi possível conectar com o equipamento.");
            }

            //Verifica se realmente conseguiu conectar, porque mesmo desconectado conseguia abrir a porta
            bool estaConectado = TestarConexao(dadosEquipamento);

            if (!estaConectado)
            {
                throw new ComunicacaoException("Não foi possível conectar com o equipamento.");
            }
        }

        /// <summary>
        /// Calls ReceberRelogio repeatedly until it returns OK or the Seconds component of the
        /// elapsed time goes above TIMEOUT_COMUNICACAO. Cancellation is checked before each
        /// attempt.
        /// </summary>
        private bool TestarConexao(DadosEquipamento dadosEquipamento)
        {
            var inner = new InnerAcessoConfiguracao();
            var dados = inner.ConverterConfiguracao(dadosEquipamento.Configuracao);

            byte retornoInner = 0;
            DateTime? inicio = DateTime.Now;

            do
            {
                byte dia = 0, mes = 0, ano = 0, hora = 0, minuto = 0, segundo = 0;
                VerificarCancelamento();
                retornoInner = ReceberRelogio(dados.NumeroInner, ref dia, ref mes, ref ano, ref hora, ref minuto, ref segundo);
            } while ((DateTime.Now - inicio).Value.Seconds <= TIMEOUT_COMUNICACAO && retornoInner != RETORNO_COMANDO_OK);

            return retornoInner == RETORNO_COMANDO_OK;
        }

        private void Desconectar()
        {
            FecharPortaComunicacao();
        }

        /// <summary>
        /// Stages every converted schedule row and then sends them with one call. Convert.ToByte
        /// throws OverflowException for values outside 0 to 255.
        /// </summary>
        private void EnviarHorarios(DadosEquipamento dadosEquipamento, List<Horario> horarios)
        {
            var inner = new InnerAcessoConfiguracao();
            var dados = inner.ConverterConfiguracao(dadosEquipamento.Configuracao);

            foreach (Horario horario in horarios)
            {
                InserirHorarioAcesso(Convert.ToByte(horario.Numero), Convert.ToByte(horario.Dia), Convert.ToByte(horario.Faixa), Convert.ToByte(horario.Hora), Convert.ToByte(horario.Minuto));
            }
            if (EnviarHorariosAcesso(dados.NumeroInner) != RETORNO_COMANDO_OK)
            {
                throw new ComunicacaoException("Não foi possível enviar horários.");
            }
        }

        /// <summary>
        /// Stages each card with its schedule number, or with the codes 101 and 102 assigned in
        /// ConverterEstruturaPessoas. It waits about one second and then sends the list.
        /// </summary>
        private void EnviarPessoas(DadosEquipamento dadosEquipamento, List<Pessoa> pessoas)
        {
            var inner = new InnerAcessoConfiguracao();
            var dados = inner.ConverterConfiguracao(dadosEquipamento.Configuracao);

            DefinirPadraoCartao(Convert.ToByte(!dados.PadraoTopdata));

            DefinirQuantidadeDigitosCartao(dados.QuantidadeDigitos);

            foreach (Pessoa pessoa in pessoas)
            {
                InserirUsuarioListaAcesso(pessoa.Cartao, Convert.ToByte(pessoa.Horario));
            }

            AguardarEquipamento();         

            if (EnviarListaAcesso(dados.NumeroInner) != RETORNO_COMANDO_OK)
            {
                throw new ComunicacaoException("Não foi possível enviar lista de pessoas.");
            }
        }

        /// <summary>
        /// Returns without sending anything when the list is empty or every person has
        /// VerificarBiometria set to true. Otherwise it stages the cards without fingerprint check,
        /// waits, and sends them.
        /// </summary>
        private void EnviarPessoasVerificarBiometriaDesmarcado(DadosEquipamento dadosEquipamento, List<Pessoa> pessoas)
        {
            var inner = new InnerAcessoConfiguracao();
            var dados = inner.ConverterConfiguracao(dadosEquipamento.Configuracao);

            if (!pessoas.Any(x => !x.VerificarBiometria))
            {
                return;
            }

            foreach (Pessoa pessoa in pessoas)
            {
                if (!pessoa.VerificarBiometria)
                {
                    IncluirUsuarioSemDigitalBio(pessoa.Cartao);
                }
            }

            AguardarEquipamento();

            if (EnviarListaUsuariosSemDigitalBio(dados.NumeroInner) != RETORNO_COMANDO_OK)
            {
                throw new ComunicacaoException("Não foi possível enviar lista de pessoas.");
            }      
        }

        /// <summary>
        /// Counts are halved because each schedule is expected to give two rows. For example, 202
        /// entries gives 101 &gt; 100 and throws, while 200 gives exactly 100 and passes.
        /// </summary>
        private void ConsistirLimiteHorarios(List<DadosHorario> horarios)
        {
            if (horarios.Count / 2d > LIMITE_HORARIOS)
            {
                throw new ComunicacaoException("O número de horários cadastrados é maior do que o suportado pelo equipamento.");
            }
        }

        /// <summary>
        /// Ten steps of 100 ms, about one second in total, with a cancellation check before each
        /// sleep.
        /// </summary>
        private void AguardarEquipamento()
        {
            //Tempo de espera para performance de comunicação com o equipamento
            for (int x = 1; x <= 10; x++)
            {
                VerificarCancelamento();
                Thread.Sleep(LIMITE_HORARIOS);
            }
        }

        /// <summary>
        /// Expands each schedule item into a start row (Faixa 1 or 3) and an end row (Faixa 2 or 4)
        /// for each weekday flag, Monday = 1 to Sunday = 7. Two items share one Numero, and a third
        /// item moves on to the next Numero. For example, schedule Id 5 with three items gives item
        /// 1 as Numero 1 with Faixa 1/2, item 2 as Numero 1 with Faixa 3/4, and item 3 as Numero 2
        /// with Faixa 1/2. The next Id then starts Numero 3.
        /// </summary>
        private List<Horario> ConverterEstruturaHorarios(List<DadosHorario> horarios)
        {
            List<Horario> horariosProcessados = new List<Horario>();
            int numero = 0;
            int horarioId = 0;
            Byte primeiroSegundo = 0;

            foreach (DadosHorario horario in horarios)
            {
                foreach (var dadosItem in horario.Itens)
                {
                    // A new schedule Id starts a new Numero and goes back to the first pair of
                    // bands. The tracker starts at 0, so only Ids other than 0 trigger this.
                    if (horario.Id != horarioId)
                    {
                        horarioId = horario.Id;
                        numero++;
                        primeiroSegundo = 0;
                    }

                    // HoraInicio and HoraFim are parsed with Convert.ToDateTime, and text that
                    // cannot be parsed throws FormatException.
                    int horaInicio = Convert.ToDateTime(dadosItem.HoraInicio).Hour;
                    int minutoInicio = Convert.ToDateTime(dadosItem.HoraInicio).Minute;
                    int horaFim = Convert.ToDateTime(dadosItem.HoraFim).Hour;
                    int minutoFim = Convert.ToDateTime(dadosItem.HoraFim).Minute;

                    if (dadosItem.Seg)
                    {
                        horariosProcessados.Add(new Horario { Id = horario.Id, Dia = 1, Numero = numero, Faixa = 1 + primeiroSegundo, Hora = horaInicio, Minuto = minutoInicio });
                        horariosProcessados.Add(new Horario { Id = horario.Id, Dia = 1, Numero = numero, Faixa = 2 + primeiroSegundo, Hora = horaFim, Minuto = minutoFim });
                    }
                    
                    if (dadosItem.Ter)
                    {
                        horariosProcessados.Add(new Horario { Id = horario.Id, Dia = 2, Numero = numero, Faixa = 1 + primeiroSegundo, Hora = horaInicio, Minuto = minutoInicio });
                        horariosProcessados.Add(new Horario { Id = horario.Id, Dia = 2, Numero = numero, Faixa = 2 + primeiroSegundo, Hora = horaFim, Minuto = minutoFim });
                    }

                    if (dadosItem.Qua)
                    {
                        horariosProcessados.Add(new Horario { Id = horario.Id, Dia = 3, Numero = numero, Faixa = 1 + primeiroSegundo, Hora = horaInicio, Minuto = minutoInicio });
                        horariosProcessados.Add(new Horario { Id = horario.Id, Dia = 3, Numero = numero, Faixa = 2 + primeiroSegundo, Hora = horaFim, Minuto = minutoFim });
                    }

                    if (dadosItem.Qui)
                    {
                        horariosProcessados.Add(new Horario { Id = horario.Id, Dia = 4, Numero = numero, Faixa = 1 + primeiroSegundo, Hora = horaInicio, Minuto = minutoInicio });
                        horariosProcessados.Add(new Horario { Id = horario.Id, Dia = 4, Numero = numero, Faixa = 2 + primeiroSegundo, Hora = horaFim, Minuto = minutoFim });
                    }

                    if (dadosItem.Sex)
                    {
                        horariosProcessados.Add(new Horario { Id = horario.Id, Dia = 5, Numero = numero, Faixa = 1 + primeiroSegundo, Hora = horaInicio, Minuto = minutoInicio });
                        horariosProcessados.Add(new Horario { Id = horario.Id, Dia = 5, Numero = numero, Faixa = 2 + primeiroSegundo, Hora = horaFim, Minuto = minutoFim });
                    }

                    if (dadosItem.Sab)
                    {
                        horariosProcessados.Add(new Horario { Id = horario.Id, Dia = 6, Numero = numero, Faixa = 1 + primeiroSegundo, Hora = horaInicio, Minuto = minutoInicio });
                        horariosProcessados.Add(new Horario { Id = horario.Id, Dia = 6, Numero = numero, Faixa = 2 + primeiroSegundo, Hora = horaFim, Minuto = minutoFim });
                    }

                    if (dadosItem.Dom)
                    {
                        horariosProcessados.Add(new Horario { Id = horario.Id, Dia = 7, Numero = numero, Faixa = 1 + primeiroSegundo, Hora = horaInicio, Minuto = minutoInicio });
                        horariosProcessados.Add(new Horario { Id = horario.Id, Dia = 7, Numero = numero, Faixa = 2 + primeiroSegundo, Hora = horaFim, Minuto = minutoFim });
                    }

                    // Switches between the first band pair (offset 0) and the second pair (offset
                    // 2). After the second pair it moves on to the next Numero.
                    if (primeiroSegundo == 0)
                    {
                        primeiroSegundo = 2;
                    }
                    else if (primeiroSegundo == 2)
                    {
                        primeiroSegundo = 0;
                        numero++;
                    }
                }
            }

            return horariosProcessados;
        }

        /// <summary>
        /// Gives Livre people the fixed code 101 and Bloqueado people 102. PorHorario people get
        /// one entry for each new Numero in their schedule's rows, so a schedule with three items
        /// gives two entries with the same card. People in any other state are left out.
        /// </summary>
        private List<Pessoa> ConverterEstruturaPessoas(List<DadosPessoa> pessoas, List<InnerAcessoComunicacao.Horario> horarios)
        {
            List<Pessoa> listaPessoas = new List<Pessoa>();

            foreach (var pessoa in pessoas)
            {
                switch (pessoa.Estado)
                {
                    case DadosPessoa.EstadoPessoa.Livre:
                    {
                        listaPessoas.Add(new Pessoa { Cartao = pessoa.NumeroIdentificador, Horario = 101, VerificarBiometria = pessoa.VerificarBiometria });
                        break;
                    }
                    case DadosPessoa.EstadoPessoa.Bloqueado:
                    {
                        listaPessoas.Add(new Pessoa { Cartao = pessoa.NumeroIdentificador, Horario = 102, VerificarBiometria = pessoa.VerificarBiometria });
                        break;
                    }
                    case DadosPessoa.EstadoPessoa.PorHorario:
                    {
                        // HorarioId.Value throws InvalidOperationException when a PorHorario
                        // person has no schedule. An Id that matches no rows gives no entries for
                        // that person.
                        var dadosHorario = horarios.Where(x => x.Id == pessoa.HorarioId.Value);
                        int horarioNumeroControle = 0;
                        
                        foreach (var dado in dadosHorario)
                        {
                            // Rows with the same Id come out of ConverterEstruturaHorarios grouped
                            // by Numero, so comparing each row with the previous Numero is enough
                            // to add each number once.
                            if (horarioNumeroControle != dado.Numero)
                            {
                                horarioNumeroControle = dado.Numero;
                                listaPessoas.Add(new Pessoa { Cartao = pessoa.NumeroIdentificador, Horario = dado.Numero, VerificarBiometria = pessoa.VerificarBiometria });
                            }
                        }
                        break;
                    }
                }
            }

            return listaPessoas;
        }

        /// <summary>
        /// Changes each person in place using the level item for this equipment. Estado follows the
        /// item's Liberacao, and HorarioId is replaced only when the item names a schedule found in
        /// the list. People with no level, an unknown level or no item for this equipment are left
        /// unchanged.
        /// </summary>
        private void VerificarPessoasNiveisAcesso(DadosEquipamento dadosEquipamento, List<DadosNiveis> listaNiveis, List<DadosPessoa> listaPessoas, List<DadosHorario> listaHorarios)
        {
            foreach (var pessoa in listaPessoas)
            {
                DadosHorario horario = null;

                if (pessoa.NivelId.HasValue)
                {
                    DadosNiveis nivel = listaNiveis.FirstOrDefault(x => x.Id == pessoa.NivelId.Value);

                    if (nivel != null)
                    {
                        DadosNivelItem nivelItem = nivel.Itens.FirstOrDefault(x => x.EquipamentoId == dadosEquipamento.Id);

                        if (nivelItem != null)
                        {
                            if (nivelItem.Liberacao == TipoLiberacao.Livre)
                            {
                                pessoa.Estado = DadosPessoa.EstadoPessoa.Livre;
                            }
                            else if (nivelItem.Liberacao == TipoLiberacao.Bloqueado)
                            {
                                pessoa.Estado = DadosPessoa.EstadoPessoa.Bloqueado;
                            }
                            else if (nivelItem.Liberacao == TipoLiberacao.PorHorario)
                            {
                                pessoa.Estado = DadosPessoa.EstadoPessoa.PorHorario;
                            }

                            if(nivelItem.HorarioId.HasValue)
                            {
                                horario = listaHorarios.FirstOrDefault(x => x.Id == nivelItem.HorarioId.Value);
                            }

                            if (horario != null)
                            {
                                pessoa.HorarioId = horario.Id;
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Runs every 100 ms until it is asked to stop. When it is not connected it probes with
        /// Conectar and Desconectar. Once connected it pings at most every 3 seconds and does a
        /// full Conectar and Desconectar at most every minute. Both timestamps start at
        /// DateTime.MinValue, so the first checks run at once.
        /// </summary>
        private void MonitorarEquipamento()
        {
            DateTime conexaoVerificada = new DateTime();
            DateTime conferenciaDataHora = new DateTime();
            bool stConectado = false;

            while (!m_pararComunicacaoEquipamento)
            {
                try
                {
                    Thread.Sleep(LIMITE_HORARIOS);

                    if (m_pausarComunicacao)
                    {
                        // Reports that it has paused so PausarComunicacao can return. No device
                        // calls are made while paused.
                        m_comunicacaoParado = true;
                        continue;
                    }

                    if (!m_estaConectado)
                    {
                        // If this throws, the catch below marks the device disconnected, and the
                        // next pass tries again.
                        Conectar(m_dadosEquipamento);
                        m_estaConectado = true;
                        Desconectar();
                    }

                    if (m_estaConectado)
                    {
                        if (DateTime.Now.Subtract(conexaoVerificada).TotalSeconds > 3)
                        {
                            if (!ModuloGeral.Pingar(m_dadosEquipamento.Ip))
                            {
                                m_estaConectado = false;
                            }

                            conexaoVerificada = DateTime.Now;
                        }
                    }

                    if (m_estaConectado)
                    {
                        if (DateTime.Now.Subtract(conferenciaDataHora).TotalMinutes > 1)
                        {
                            conferenciaDataHora = DateTime.Now;
                            Conectar(m_dadosEquipamento);
                            Desconectar();
                        }
                    }
                }
                catch (Exception)
                {
                    m_estaConectado = false;
                    Desconectar();
                }
                // stConectado starts as false, so the first event is only raised when a connection
                // first succeeds.
                if (stConectado != m_estaConectado)
                {
                    EstadoConexao?.Invoke(m_dadosEquipamento.Id, m_estaConectado);
                    stConectado = m_estaConectado;
                }
            }
            Desconectar();
        }

        /// <summary>
        /// The checkpoint used by every long operation. It throws while m_cancelar is set.
        /// </summary>
        private void VerificarCancelamento()
        {
            if (m_cancelar)
            {
                throw new ComunicacaoException("Comunicação cancelada pelo usuário.");
            }
        }

        #endregion

        #region Estruturas

        /// <summary>
        /// One converted schedule row. Numero is the controller schedule number, Dia runs from 1
        /// (Monday) to 7 (Sunday), Faixa runs from 1 to 4, and Id is the source schedule Id.
        /// </summary>
        public class Horario
        {
            public int Id { set; get; }
            public int Numero { set; get; }
            public int Dia { set; get; }
            public int Faixa { set; get; }
            public int Hora { set; get; }
            public int Minuto { set; get; }
        }

        /// <summary>
        /// One access-list entry. Horario is either a schedule Numero or one of the codes 101 and
        /// 102.
        /// </summary>
        public class Pessoa
        {
            public string Cartao { set; get; }
            public int Horario { set; get; }
            public bool VerificarBiometria { get; set; }
        }

        /// <summary>
        /// Shared by ReceberRegistros, BuscarListaRegistros and LimparListaRegistrosOffline. It
        /// keeps growing until it is cleared.
        /// </summary>
        private List<DadosRegistroOffline> m_registrosOffline = new List<DadosRegistroOffline>();

        #endregion

        /// <summary>
        /// Does nothing for this equipment.
        /// </summary>
        public void ReceberConfiguracoes(DadosEquipamento dadosEquipamento)
        {
        }

        /// <summary>
        /// Returns null, not an empty list, so callers have to check for null.
        /// </summary>
        public List<KeyValuePair<string, string>> EnviarReceberConfiguracoesAdicionais(DadosEquipamento dadosEquipamento, DadosConfiguracoesAdicionais dados)
        {
            return null;
        }

        /// <summary>
        /// Does nothing: no card is removed from the controller.
        /// </summary>
        public void ApagarPessoas(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
        }

        /// <summary>
        /// Does nothing for this equipment.
        /// </summary>
        public void ProcessarListaEnvioAutomatico(DadosEnvioAutomaticoGeral dadosEnvio)
        {
        }
        /// <summary>
        /// Always returns a new empty list.
        /// </summary>
        public List<DadosHorario> ReceberDadosHorarios()
        {
            return new List<DadosHorario>();
        }

        /// <summary>
        /// Returns null, not an empty list.
        /// </summary>
        public List<DadosPessoa> ListarPessoas(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            return null;
        }
    }
}
