/*
 * Drives a time clock through the native dllrep.dll driver: it opens a driver handle for the
 * device's IP and port and exchanges people, biometric templates, employer data, daylight-saving
 * dates, clock time and punch records, reporting progress through the Mensagem event. Each device
 * operation first rebuilds m_dadosEquipamento and m_configuracoes from the Configuracao text it
 * receives, connects on demand, and checks driver returns with TratarRetornoComunicacao. A
 * background thread started by IniciarComunicacao shares m_handle and m_estaConectado with those
 * operations, pings the device, polls status and raises EstadoConexao and EstadoBobina on changes.
 * PausarComunicacao and ContinuarComunicacao hand the handle between that loop and the operations.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Runtime.InteropServices;
using System.Text;
using System.Threading;
using System.Globalization;

namespace Galnelia.Comunicacao
{
    /// <summary>
    /// ApagarDigitais and EnviarDigitais do nothing for this device. ReceberDigitais has no
    /// dedicated driver call and reads templates out of the people listing instead.
    /// </summary>
    public class ZPMComunicacao : IEquipamentoRep, IEquipamento, IEquipamentoBiometrico
    {

        /// <summary>
        /// Last equipment passed to a device operation. RetornarIp, BuscarStatusEquipamento and the
        /// monitoring loop read its Ip, Tipo, Id and Configuracao, so it must be set before they
        /// run.
        /// </summary>
        private DadosEquipamento m_dadosEquipamento;
        /// <summary>
        /// Parsed form of m_dadosEquipamento.Configuracao, rebuilt at the start of most public
        /// methods and again by BuscarStatusEquipamento. Changes reach the caller only where the
        /// code serializes it back into a Configuracao string.
        /// </summary>
        private ZPMConfiguracao m_configuracoes;
        private Thread m_tarefaComunicacao;

        /// <summary>
        /// Set by PararComunicacao. The monitoring loop checks it once per 100 ms pass, then leaves
        /// and closes the driver.
        /// </summary>
        private bool m_pararComunicacao;
        /// <summary>
        /// Pause request read by the monitoring loop at the start of each pass; while it is set the
        /// loop does no device work.
        /// </summary>
        private bool m_pausarComunicacao;
        /// <summary>
        /// Set when Conectar succeeds. The loop clears it when a ping, a status poll or any
        /// exception fails, so the next operation or loop pass reconnects.
        /// </summary>
        private bool m_estaConectado;
        /// <summary>
        /// Set by the loop when it honours a pause. PausarComunicacao spins on it, and only
        /// ContinuarComunicacao clears it.
        /// </summary>
        private bool m_comunicacaoParado;
        /// <summary>
        /// Checked by VerificarCancelamento between steps. It stays set until ContinuarComunicacao
        /// clears it, so every later checked operation also aborts.
        /// </summary>
        private bool m_cancelar;

        /// <summary>
        /// Driver handle from DLLREP_IniciaDriver. Values above zero count as open and are closed
        /// before a new one is opened or when the loop ends; -1 means the driver failed to start.
        /// </summary>
        private int m_handle;

        /// <summary>
        /// Punch records from the last ReceberRegistros call. The list is created on the first call
        /// and cleared, not replaced, on later ones.
        /// </summary>
        private List<DadosRegistroOffline> m_registrosOffline;

        #region DLLREP

        /// <summary>
        /// The driver calls share one pattern. A Busca* or command call returns a negative value
        /// when it fails, and the reason is read with DLLREP_ObtemCodigoErro. A later Retorno* call
        /// copies results into StringBuilder buffers sized by the caller, with rows indexed from 1
        /// where there are several.
        /// </summary>
        [DllImport("dllrep.dll")]
        private static extern int DLLREP_IniciaDriver(string numFabricacao);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_EncerraDriver(int handle);

        [DllImport("dllrep.dll")]
        private static extern void DLLREP_Versao([MarshalAs(UnmanagedType.LPStr)] string versao);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_AjustaHorarioVerao(int handle, [MarshalAs(UnmanagedType.LPStr)] string dataInicio, [MarshalAs(UnmanagedType.LPStr)] string dataFim);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_BuscaHorarioVerao(int handle);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_RetornoHorarioVerao(int handle, StringBuilder dataInicio, StringBuilder dataFim);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_DefineModoIP(int handle, [MarshalAs(UnmanagedType.LPStr)] string enderecoIP, int porta);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_DefineModoArquivo(int handle, [MarshalAs(UnmanagedType.LPStr)] string unidade);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_LeModo(int handle);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_DefineTimeout(int handle, int timeout);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_LeTimeout(int handle);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_Empregador(int handle, int operacao, [MarshalAs(UnmanagedType.LPStr)] string tipo, [MarshalAs(UnmanagedType.LPStr)] string identificacao, [MarshalAs(UnmanagedType.LPStr)] string cei, [MarshalAs(UnmanagedType.LPStr)] string razaoSocial, [MarshalAs(UnmanagedType.LPStr)] string localTrabalho);
        // tipo = (J)urídica, (F)ísica

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_Funcionario_Prepara(int handle, int operacao, [MarshalAs(UnmanagedType.LPStr)] string pis, [MarshalAs(UnmanagedType.LPStr)] string matricula, [MarshalAs(UnmanagedType.LPStr)] string nomeFuncionario,
            [MarshalAs(UnmanagedType.LPStr)] string templateBiometrico, [MarshalAs(UnmanagedType.LPStr)] string pisTeclado, [MarshalAs(UnmanagedType.LPStr)] string codigoTeclado, [MarshalAs(UnmanagedType.LPStr)] string codigoBarra,
            [MarshalAs(UnmanagedType.LPStr)] string codigoMifare, [MarshalAs(UnmanagedType.LPStr)] string codigoTag); // operacao = 0 - Exclusão, 1 – Inclusão, 2 - Alteração

        /// <summary>
        /// Used to send, as one batch, the people queued by the preceding
        /// DLLREP_Funcionario_Prepara calls.
        /// </summary>
        [DllImport("dllrep.dll")]
        private static extern int DLLREP_Funcionario_Envia(int handle);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_AtualizaDataHora(int handle, [MarshalAs(UnmanagedType.LPStr)] string dataHora);
        // dataHora = dd/mm/yyyy hh:mm:ss

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_BuscaEmpregador(int handle);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_BuscaFuncionario(int handle, [MarshalAs(UnmanagedType.LPStr)] string pis);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_BuscaTodosFuncionarios(int handle);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_BuscaPonto(int handle, [MarshalAs(UnmanagedType.LPStr)] string dataInicio, [MarshalAs(UnmanagedType.LPStr)] string dataFim);
        // dataHora = dd/mm/yyyy

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_BuscaStatus(int handle);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_BuscaStatusCompleto(int handle);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_LimpaComandos(int handle);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_VerificaRetornoPenDrive(int handle, int idComando);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_ObtemCodigoErro(int handle, int idLinha);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_ObtemMensagemErro(int handle, StringBuilder mensagemErro, int idLinha);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_TotalRetornos(int handle);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_RetornoEmpregador(int handle, StringBuilder tipo, StringBuilder identificacao, StringBuilder cei, StringBuilder razaoSocial, StringBuilder localTrabalho);
        // tipo = (J)urídica, (F)ísica
        [DllImport("dllrep.dll")]
        private static extern int DLLREP_RetornoFuncionario(int handle, int indiceLinha, StringBuilder pis, StringBuilder matricula, StringBuilder nomeFuncionario,
            StringBuilder templateBiometrico, StringBuilder pisTeclado, StringBuilder codigoTeclado, StringBuilder codigoBarra, StringBuilder codigoMifare, StringBuilder codigoTag);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_RetornoPonto(int handle, int indiceLinha, StringBuilder pis, StringBuilder dataHora, StringBuilder nsr);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_RetornoStatus(int handle, StringBuilder numFabricacao, StringBuilder ultimaMarcacaoPis, StringBuilder ultimaMarcacaoDataHora, StringBuilder statusPapel, StringBuilder dataHora, StringBuilder memoriaTotalMRP, StringBuilder memoriaUsoMRP);

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_RetornoStatusCompleto(int handle, StringBuilder numFabricacao, StringBuilder ultimaMarcacaoPis, StringBuilder ultimaMarcacaoDataHora, StringBuilder statusPapel, StringBuilder dataHora, StringBuilder memoriaTotalMRP, StringBuilder memoriaUsoMRP,
            StringBuilder repVersao, StringBuilder Cutter, StringBuilder mtVersao, StringBuilder empCad, StringBuilder empCadMax, StringBuilder NSRAtual, StringBuilder NSRMax, StringBuilder bioTipo, StringBuilder bioVersao, StringBuilder bioSeg, StringBuilder bioCad, StringBuilder bioMax, StringBuilder mrpVersao,
            StringBuilder redeDHCP, StringBuilder redeIP, StringBuilder redeGateway, StringBuilder redeMask, StringBuilder redePort, StringBuilder redeMAC, StringBuilder HorarioVerao, StringBuilder HorarioVeraoInicio, StringBuilder HorarioVeraoFim);

        /// <summary>
        /// Unlike the other calls this takes no handle. EnviarListaFuncionariosParaEquipamento
        /// calls it before each upload, passing 0 or the configured badge digit count.
        /// </summary>
        [DllImport("dllrep.dll")]
        private static extern int DLLREP_ConfiguraCodigoBarra(int tamanho); // digitosAutomatico = 0, 6, 8, 10, 12, 14

        [DllImport("dllrep.dll")]
        private static extern int DLLREP_LeCodigoBarra();

        #endregion

        #region Eventos

        /// <summary>
        /// Raised on the calling thread with progress and status text. The extra arguments fill the
        /// {0} and {1} placeholders.
        /// </summary>
        public event EquipamentoMensagemEventHandler Mensagem;
        /// <summary>
        /// Raised only from the monitoring thread, and only when the connected state differs from
        /// the last value reported.
        /// </summary>
        public event EquipamentoEstadoConexaoEventHandler EstadoConexao;
        /// <summary>
        /// Raised only from the monitoring thread, with the paper status text, whenever that text
        /// changes.
        /// </summary>
        public event EquipamentoEstadoBobinaEventHandler EstadoBobina;
        #endregion

        #region Métodos Públicos

        /// <summary>
        /// Must run before PararComunicacao or PausarComunicacao, because those rely on the thread
        /// and the pause handshake started here. The thread name carries the device IP.
        /// </summary>
        public void IniciarComunicacao(DadosEquipamento dadosEquipamento)
        {
            // ZPMConfiguracao works in both directions: given configuration text it returns parsed
            // settings, and given settings it returns text.
            var converter = new ZPMConfiguracao();

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = converter.ConverterConfiguracao(dadosEquipamento.Configuracao);
            m_pararComunicacao = false;

            m_tarefaComunicacao = new Thread(MonitorarComunicacao);
            m_tarefaComunicacao.Name = "Comunicação ZPM " + dadosEquipamento.Ip;
            m_tarefaComunicacao.Start();
        }

        /// <summary>
        /// Gives the loop five seconds to see the stop flag and close the driver itself, then
        /// aborts the thread.
        /// </summary>
        public void PararComunicacao()
        {
            m_pararComunicacao = true;
            if (!m_tarefaComunicacao.Join(TimeSpan.FromSeconds(5)))
                m_tarefaComunicacao.Abort();
        }
        
        /// <summary>
        /// Blocks, polling every 100 ms, until the monitoring loop reports that it has stopped;
        /// after that the caller alone uses m_handle. If the loop is not running, the method never
        /// returns.
        /// </summary>
        public void PausarComunicacao()
        {
            m_pausarComunicacao = true;
            while (!m_comunicacaoParado)
                Thread.Sleep(100);
        }

        /// <summary>
        /// Also clears a pending cancellation, so one Cancelar call affects only the operations run
        /// before the loop resumes.
        /// </summary>
        public void ContinuarComunicacao()
        {
            m_comunicacaoParado = false;
            m_pausarComunicacao = false;
            m_cancelar = false;
        }

        /// <summary>
        /// Takes effect only at VerificarCancelamento points: between batches and rows in people
        /// transfers, and before the clock time is sent. A driver call that is already running is
        /// not interrupted.
        /// </summary>
        public void Cancelar()
        {
            m_cancelar = true;
        }

        public void EnviarDataHora(DadosEquipamento dadosEquipamento)
        {
            var converter = new ZPMConfiguracao();

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = converter.ConverterConfiguracao(dadosEquipamento.Configuracao);
            
            try
            {
                if (!m_estaConectado)
                    Conectar();

                VerificarCancelamento();

                // Sends this computer's local time as day/month/year with a 24-hour clock.
                // Invariant culture keeps the separators independent of the system locale.
                var retorno = DLLREP_AtualizaDataHora(m_handle, DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture));
                TratarRetornoComunicacao(retorno);
            }
            catch (Exception ex) when (!(ex is ComunicacaoException))
            {
                // Only errors that are not already ComunicacaoException are wrapped with the
                // operation's message, so driver and cancellation errors keep their own text. The
                // same filter guards the other device operations.
                throw new ComunicacaoException("Falha ao enviar data e hora.", ex);
            }
        }

        /// <summary>
        /// The additional-settings argument is not used. The method connects if needed and returns
        /// the status pairs built by BuscarStatusEquipamento.
        /// </summary>
        public List<KeyValuePair<string, string>> EnviarReceberConfiguracoesAdicionais(DadosEquipamento dadosEquipamento, DadosConfiguracoesAdicionais dados)
        {
            var converter = new ZPMConfiguracao();

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = converter.ConverterConfiguracao(dadosEquipamento.Configuracao);

            try
            {
                if (!m_estaConectado)
                    Conectar();

                return BuscarStatusEquipamento(); 
            }
            catch (Exception ex) when (!(ex is ComunicacaoException))
            {
                throw new ComunicacaoException("Falha ao receber status.", ex);
            }
        }

        /// <summary>
        /// Reads the daylight-saving period from the device and writes it into
        /// dadosEquipamento.Configuracao. A date that does not parse as day/month/year keeps the
        /// value already stored.
        /// </summary>
        public void ReceberConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            var converter = new ZPMConfiguracao();

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = converter.ConverterConfiguracao(dadosEquipamento.Configuracao);

            try
            {
                if (!m_estaConectado)
                    Conectar();

                StringBuilder dataInicioVerao = new StringBuilder(10);
                StringBuilder dataFimVerao = new StringBuilder(10);
                
                // Only the lookup's return is checked, not the following
                // DLLREP_RetornoHorarioVerao call, so unfilled buffers simply fail the parses
                // below.
                var retorno = DLLREP_BuscaHorarioVerao(m_handle);
                TratarRetornoComunicacao(retorno);
                DLLREP_RetornoHorarioVerao(m_handle, dataInicioVerao, dataFimVerao);
                if (DateTime.TryParseExact(dataInicioVerao.ToString(), "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, out DateTime veraoInicio))
                    m_configuracoes.VeraoInicio = veraoInicio;
                if (DateTime.TryParseExact(dataFimVerao.ToString(), "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, out DateTime veraoFim))
                    m_configuracoes.VeraoFim = veraoFim;

                // Serializes the updated settings back into the caller's object; this is the only
                // way the dates read here leave the method.
                dadosEquipamento.Configuracao = converter.ConverterConfiguracao(m_configuracoes);
            }
            catch (Exception ex) when (!(ex is ComunicacaoException))
            {
                throw new ComunicacaoException("Falha ao receber configurações.", ex);
            }
        }


        /// <summary>
        /// Lists everyone on the device together with their template text and keeps those whose PIS
        /// equals a PIS in listaPessoas. Each template text is converted into byte arrays tagged
        /// with the device's biometry type and the selected person's Id.
        /// </summary>
        public List<DadosPessoaBiometria> ReceberDigitais(DadosEquipamento dadosEquipamento, ref List<DadosPessoa> listaPessoas, TipoTarefa tarefa)
        {
            int posicaoAtual = 0;
            var listaRetorno = new List<DadosPessoaBiometria>();

            var converter = new ZPMConfiguracao();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = converter.ConverterConfiguracao(dadosEquipamento.Configuracao);

            // The join compares PIS strings exactly. ListarPessoasDoEquipamento strips leading
            // zeros on the device side, so listaPessoas must hold PIS values in that form for
            // people to match.
            var pessoasIntersecao = (from pessoasEquipamento in ListarPessoasDoEquipamento(tarefa)
                                     join pessoasSelecionadas in listaPessoas on pessoasEquipamento.Pis equals pessoasSelecionadas.Pis
                                     select new { pessoasEquipamento, pessoasSelecionadas }).ToList();

            // Only people with non-empty template text count here, yet the progress messages below
            // count every matched person, with or without templates.
            int quantidadePessoasComBiometria = pessoasIntersecao.Where(s => s.pessoasEquipamento.Biometria != "").Count();

            if (quantidadePessoasComBiometria == 0)
            {
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há digitais a receber.", tarefa));
                return listaRetorno;
            }

            Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Recebendo digitais de {0} pessoas...", tarefa), quantidadePessoasComBiometria);
            Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, 0, pessoasIntersecao.Count()), 0, pessoasIntersecao.Count());

            // Queries device status once. It throws unless the status reports one of the five
            // known biometry codes, which the code reads only on ZPMR100, where the full status is
            // fetched.
            var tipoBiometria = BuscarTipoBiometria(dadosEquipamento);

            foreach (var itemPessoa in pessoasIntersecao)
            {

                posicaoAtual++;
                foreach (var template in ExtrairTemplatesBuffer(itemPessoa.pessoasEquipamento.Biometria))
                {                    
                    var dadosPessoaBiometria = new DadosPessoaBiometria();
                    dadosPessoaBiometria.Tipo = tipoBiometria;
                    dadosPessoaBiometria.Template = template.Template;
                    dadosPessoaBiometria.PessoaId = itemPessoa.pessoasSelecionadas.Id;
                    // Each code combines the person's identifier with the template's position. For
                    // example, identifier 42 with three templates gives 42-0, 42-1 and 42-2.
                    dadosPessoaBiometria.TemplateCodigo = itemPessoa.pessoasSelecionadas.NumeroIdentificador + "-" + template.Indice.ToString();
                    listaRetorno.Add(dadosPessoaBiometria);
                }

                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, posicaoAtual, pessoasIntersecao.Count()), posicaoAtual, pessoasIntersecao.Count());
            }

            return listaRetorno;
        }
        
        public void ApagarDigitais(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            //ZPM não tem essa funcionalidade.
            return;
        }

        public void EnviarDigitais(DadosEquipamento dadosEquipamento, List<DadosPessoa> pessoas, TipoTarefa tarefa)
        {
            //ZPM não tem essa funcionalidade.
            return;
        }

        public void EnviarConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            var converter = new ZPMConfiguracao();

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = converter.ConverterConfiguracao(dadosEquipamento.Configuracao);

            try
            {
                if (!m_estaConectado)
                    Conectar();

                var dataInicioVeraoStr = "#";
                var dataFimVeraoStr = "#";
                // A date left at DateTime.MinValue is sent as '#' in place of a date.
                if (m_configuracoes.VeraoInicio.Date > DateTime.MinValue)
                {
                    dataInicioVeraoStr = m_configuracoes.VeraoInicio.Date.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture);
                }
                if (m_configuracoes.VeraoFim.Date > DateTime.MinValue)
                {
                    dataFimVeraoStr = m_configuracoes.VeraoFim.Date.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture);
                }

                var retorno = DLLREP_AjustaHorarioVerao(m_handle, dataInicioVeraoStr, dataFimVeraoStr);
                TratarRetornoComunicacao(retorno);
            }
            catch (Exception ex) when (!(ex is ComunicacaoException))
            {
                throw new ComunicacaoException("Falha ao enviar configurações.", ex);
            }
        }

        public List<DadosPessoa> ListarPessoas(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var converter = new ZPMConfiguracao();

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = converter.ConverterConfiguracao(dadosEquipamento.Configuracao);
            
            var lista = ListarPessoasDoEquipamento(tarefa);
            if (lista.Count == 0)
            {
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há pessoas no equipamento.", tarefa),null);
            }

            // Drops template data and marks everyone Livre. The PIS keeps the form without leading
            // zeros produced by ListarPessoasDoEquipamento.
            return lista.Select(x => new DadosPessoa
            {
                Pis = x.Pis,
                NumeroIdentificador = x.Matricula,
                Nome = x.Nome,
                Estado = DadosPessoa.EstadoPessoa.Livre
            }).ToList();
        }

        /// <summary>
        /// Compares the system's people with the device and uploads in three passes: exclusions,
        /// then alterations, then inclusions. Each pass is a separate batched upload that can throw
        /// PessoasException listing the rejected PIS values.
        /// </summary>
        public void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvio)
        {
            var converter = new ZPMConfiguracao();

            m_dadosEquipamento = dadosEnvio.dadosEquipamento;
            m_configuracoes = converter.ConverterConfiguracao(dadosEnvio.dadosEquipamento.Configuracao);

            List<Funcionario> pessoasElegeveis = ConverterListaFuncionariosParaEnvio(dadosEnvio);
            var pessoasNoEquipamento = ListarPessoasDoEquipamento(dadosEnvio.tarefa);
            var pessoasIncluir = new List<Funcionario>();
            var pessoasAlterar = new List<Funcionario>();
            var pessoasExcluir = new List<Funcionario>();

            foreach (var pessoaNoSistema in pessoasElegeveis)
            {
                VerificarCancelamento();

                // True when the PIS is already on the device. Such people are altered, or excluded
                // when they are marked for exclusion.
                var ehNovaPessoa = pessoasNoEquipamento.Any(x => x.Pis == pessoaNoSistema.Pis);

                if (ehNovaPessoa)
                {
                    if (pessoaNoSistema.Operacao == OperacaoEnvio.Exclusao)
                        pessoasExcluir.Add(pessoaNoSistema);
                    else
                    {
                        pessoaNoSistema.Operacao = OperacaoEnvio.Alteracao;
                        pessoasAlterar.Add(pessoaNoSistema);
                    }
                }
                else
                {
                    // A person who is absent from the device and marked for exclusion is skipped,
                    // since there is nothing to remove.
                    if (pessoaNoSistema.Operacao != OperacaoEnvio.Exclusao)
                        pessoasIncluir.Add(pessoaNoSistema);
                }
            }

            // Outside people maintenance the system list is taken as complete, so any device PIS
            // missing from it is excluded. In maintenance mode, device people not in the list are
            // left alone.
            if (!dadosEnvio.ehManutencaoPessoas)
            {
                foreach (var pessoaNoEquipamento in pessoasNoEquipamento)
                {
                    var ehExcluida = !pessoasElegeveis.Any(x => x.Pis == pessoaNoEquipamento.Pis);
                    if (ehExcluida)
                    {
                        pessoaNoEquipamento.Operacao = OperacaoEnvio.Exclusao;
                        pessoasExcluir.Add(pessoaNoEquipamento);
                    }
                }
            }
            if (pessoasExcluir.Any())
                EnviarListaFuncionariosParaEquipamento(pessoasExcluir, dadosEnvio.tarefa, OperacaoEnvio.Exclusao);

            if (pessoasAlterar.Any())
                EnviarListaFuncionariosParaEquipamento(pessoasAlterar, dadosEnvio.tarefa, OperacaoEnvio.Alteracao);

            if (pessoasIncluir.Any())
                EnviarListaFuncionariosParaEquipamento(pessoasIncluir, dadosEnvio.tarefa, OperacaoEnvio.Inclusao);
        }

        /// <summary>
        /// Builds minimal entries that carry only the PIS. Matricula and Nome keep their empty
        /// defaults, and the null template is sent as '#'. An empty list sends nothing.
        /// </summary>
        public void ApagarPessoas(DadosEquipamento dadosEquipamento, List<string> listaPis, TipoTarefa tarefa)
        {
            var converter = new ZPMConfiguracao();

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = converter.ConverterConfiguracao(dadosEquipamento.Configuracao);

            var lista = listaPis.Select(x => new Funcionario
            {
                Operacao = OperacaoEnvio.Exclusao,
                Pis = x
            }).ToList();
            


            if (lista.Any())
                EnviarListaFuncionariosParaEquipamento(lista, tarefa, OperacaoEnvio.Exclusao);
        }

        /// <summary>
        /// Chooses between inclusion and alteration by asking the device for its current employer;
        /// a positive return counts as an existing employer.
        /// </summary>
        public void EnviarEmpregador(DadosEquipamento dadosEquipamento, DadosEmpregador dadosEmpregador)
        {
            var converter = new ZPMConfiguracao();

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = converter.ConverterConfiguracao(dadosEquipamento.Configuracao);

            try
            {
                if (!m_estaConectado)
                    Conectar();

                var resp = DLLREP_BuscaEmpregador(m_handle);

                var operacao = OperacaoEnvio.Inclusao;
                // A zero or negative lookup result falls through to inclusion; the lookup is not
                // checked as an error here.
                if (resp > 0)
                    operacao = OperacaoEnvio.Alteracao;

                var tipoDoc = dadosEmpregador.TipoDeDocumento == DadosEmpregador.TipoDocumento.CNPJ ? "J" : "F";
                var cei = dadosEmpregador.Cei ?? "";

                // The driver receives the enum's integer value as the operation. The document
                // keeps only its digits through ModuloGeral.RetornarSomenteNumeros, and a null CEI
                // becomes an empty string.
                var retorno = DLLREP_Empregador(m_handle, (int)operacao, tipoDoc, ModuloGeral.RetornarSomenteNumeros(dadosEmpregador.Documento), cei, dadosEmpregador.RazaoSocial, dadosEmpregador.Local);
                TratarRetornoComunicacao(retorno);
            }
            catch (Exception ex) when (!(ex is ComunicacaoException))
            {
                throw new ComunicacaoException("Falha ao enviar empregador.", ex);
            }
        }

        public DadosEmpregador ReceberEmpregador(DadosEquipamento dadosEquipamento)
        {
            var resultado = new DadosEmpregador();
            var converter = new ZPMConfiguracao();

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = converter.ConverterConfiguracao(dadosEquipamento.Configuracao);

            try
            {
                if (!m_estaConectado)
                    Conectar();

                var resposta = DLLREP_BuscaEmpregador(m_handle);
                // A negative lookup result is rejected with its own message here, so
                // TratarRetornoComunicacao below only ever sees non-negative values.
                if (resposta < 0)
                    throw new ComunicacaoException("Erro inesperado ao receber empregador.");
                
                TratarRetornoComunicacao(resposta);

                StringBuilder tipo = new StringBuilder(1);
                StringBuilder documento = new StringBuilder(14);
                StringBuilder cei = new StringBuilder(12);
                StringBuilder razaoSocial = new StringBuilder(150);
                StringBuilder local = new StringBuilder(100);

                DLLREP_RetornoEmpregador(m_handle, tipo, documento, cei, razaoSocial, local);
                // Any type other than J, including an empty buffer, is read as CPF.
                resultado.TipoDeDocumento = tipo.ToString() == "J" ? DadosEmpregador.TipoDocumento.CNPJ : DadosEmpregador.TipoDocumento.CPF;
                resultado.Documento = documento.ToString();
                resultado.Cei = cei.ToString();
                resultado.RazaoSocial = razaoSocial.ToString();
                resultado.Local = local.ToString();
                resultado.EquipamentoId = dadosEquipamento.Id;
            }
            catch (Exception ex) when (!(ex is ComunicacaoException))
            {
                throw new ComunicacaoException("Falha ao receber empregador.", ex);
            }

            return resultado;
        }

        /// <summary>
        /// Turns queued automatic-send items into device exclusions, alterations and inclusions,
        /// compared against the device's current people. It then uploads them in that order and
        /// reports the counts. Progress messages are suppressed because the task is
        /// EnviarAutomaticoPessoas.
        /// </summary>
        public void ProcessarListaEnvioAutomatico(DadosEnvioAutomaticoGeral dadosEnvio)
        {
            var converter = new ZPMConfiguracao();

            m_dadosEquipamento = dadosEnvio.dadosEquipamento;
            m_configuracoes = converter.ConverterConfiguracao(dadosEnvio.dadosEquipamento.Configuracao);

            // Both queries are lazy; they run when the loops below enumerate them.
            var pessoasParaEnvio = dadosEnvio.listaEnvios.Where(x => x.Tipo == DadosEnvioAutomatico.TipoTarefa.Pessoa);
            // Selects pending biometry uploads: every Biometria item, plus each non-deleted Pessoa
            // item that has no Biometria item for the same PIS.
            var enviosBiometrias = dadosEnvio.listaEnvios.Where(itemEnvio =>
             (itemEnvio.Tipo == DadosEnvioAutomatico.TipoTarefa.Pessoa && !itemEnvio.Excluido && !dadosEnvio.listaEnvios.Any(x => x.Pessoa?.Pis == itemEnvio.Pessoa.Pis && x.Tipo == DadosEnvioAutomatico.TipoTarefa.Biometria))
            || itemEnvio.Tipo == DadosEnvioAutomatico.TipoTarefa.Biometria);
            
            var pessoasNoEquipamento = ListarPessoasDoEquipamento(TipoTarefa.EnviarAutomaticoPessoas);
            TipoBiometria? tipoBiometriaEquipamento = null;

            // Only ZPMR100 gets a biometry type. On other models the type stays null, so the type
            // filters below match no template and those people get empty template text.
            if (dadosEnvio.dadosEquipamento.Tipo == EquipamentoModelo.TipoEquipamento.ZPMR100)
            {
                tipoBiometriaEquipamento = BuscarTipoBiometria(m_dadosEquipamento);
            }
                
            var itensApagar = new List<Funcionario>();
            var itensAlterar = new List<Funcionario>();
            var itensIncluir = new List<Funcionario>();

            foreach (var itemEnvio in pessoasParaEnvio)
            {
                if (itemEnvio.Excluido)
                {
                    // A deleted item removes the person under ChaveAnterior, the PIS it had on the
                    // device, but only when that PIS is actually present.
                    if (pessoasNoEquipamento.Any(x => x.Pis == itemEnvio.ChaveAnterior))
                        itensApagar.Add(new Funcionario { Operacao = OperacaoEnvio.Exclusao, Pis = itemEnvio.ChaveAnterior, EnvioAutomaticoId = itemEnvio.Id });
                    continue;
                }

                // When the PIS changed, the entry under the old PIS is removed too, so the person
                // is not left under both keys.
                if (!string.IsNullOrEmpty(itemEnvio.ChaveAnterior) && itemEnvio.ChaveAnterior != itemEnvio.Pessoa.Pis && pessoasNoEquipamento.Any(x => x.Pis == itemEnvio.ChaveAnterior))
                        itensApagar.Add(new Funcionario { Operacao = OperacaoEnvio.Exclusao, Pis = itemEnvio.ChaveAnterior, EnvioAutomaticoId = itemEnvio.Id});
            

                var ehPessoaAlterada = pessoasNoEquipamento.Any(x => x.Pis == itemEnvio.Pessoa.Pis);
                // ConcatenarTemplateBiometrico filters by the device type on its own, calling
                // BuscarTipoBiometria for each template, so each template here costs one status
                // query.
                var bio = ConcatenarTemplateBiometrico(itemEnvio.Pessoa.Biometrias ?? new List<DadosPessoaBiometria>());
                var dadosEnvioNovo = new Funcionario()
                {
                    Pis = itemEnvio.Pessoa.Pis,
                    Matricula = itemEnvio.Pessoa.NumeroIdentificador,
                    Nome = itemEnvio.Pessoa.Nome,
                    EnvioAutomaticoId = itemEnvio.Id,
                    Biometria = bio
                };
                
                // Inactive people, and people whose level excludes this device, become exclusions;
                // automatic sending never assumes maintenance mode.
                if (itemEnvio.Pessoa.Estado == DadosPessoa.EstadoPessoa.Inativo || EhPessoaNivelBloqueado(dadosEnvio.listaNiveis, itemEnvio.Pessoa.NivelId, dadosEnvio.dadosEquipamento.Id, false))    
                {
                    dadosEnvioNovo.Operacao = OperacaoEnvio.Exclusao;
                }
                else if (ehPessoaAlterada)
                {
                    dadosEnvioNovo.Operacao = OperacaoEnvio.Alteracao;
                }
                else
                {
                    dadosEnvioNovo.Operacao = OperacaoEnvio.Inclusao;
                }
                // Inclusion is chosen only when ehPessoaAlterada is false, so an inclusion never
                // passes this test. People new to the device are added only by the biometry loop
                // below, and only when they have templates.
                if (dadosEnvioNovo.Operacao != OperacaoEnvio.Inclusao || ehPessoaAlterada)
                {
                    switch (dadosEnvioNovo.Operacao)
                    {
                        case OperacaoEnvio.Exclusao:
                            itensApagar.Add(dadosEnvioNovo);
                            break;
                        case OperacaoEnvio.Alteracao:
                            itensAlterar.Add(dadosEnvioNovo);
                            break;
                        case OperacaoEnvio.Inclusao:
                            itensIncluir.Add(dadosEnvioNovo);
                            break;
                    }
                }

            }
            foreach (var envioBiometrias in enviosBiometrias)
            {
                // True when the old key is on the device. The person is then re-sent as an
                // alteration with empty template text, unless an alteration for the new PIS is
                // already queued.
                var ehExcluir = pessoasNoEquipamento.Any(x => x.Pis == envioBiometrias.ChaveAnterior);
                if (ehExcluir)
                {
                    if (!itensAlterar.Any(x => x.Pis == envioBiometrias.Pessoa.Pis))
                    {
                        itensAlterar.Add(new Funcionario
                        {
                            Operacao = OperacaoEnvio.Alteracao,
                            Pis = envioBiometrias.Pessoa.Pis,
                            Matricula = envioBiometrias.Pessoa.NumeroIdentificador,
                            Nome = envioBiometrias.Pessoa.Nome,
                            EnvioAutomaticoId = envioBiometrias.Id,
                            Biometria = ""
                        });
                    }
                }
                else
                {
                    // A person in the else branch is included only when they are not already
                    // queued and have at least one template of the device type. Their templates
                    // are filtered by the nullable device type before being joined.
                    if (!itensIncluir.Any(x => x.Pis == envioBiometrias.Pessoa.Pis) && !itensAlterar.Any(x => x.Pis == envioBiometrias.Pessoa.Pis) && ConcatenarTemplateBiometrico(envioBiometrias.Pessoa.Biometrias ?? new List<DadosPessoaBiometria>()).Length > 0)
                    {
                        var biometrias = envioBiometrias.Pessoa.Biometrias.Where(x => x.Tipo == tipoBiometriaEquipamento).ToList();
                        var bio = ConcatenarTemplateBiometrico(biometrias);
                        itensIncluir.Add(new Funcionario
                        {
                            Operacao = OperacaoEnvio.Inclusao,
                            Pis = envioBiometrias.Pessoa.Pis,
                            Matricula = envioBiometrias.Pessoa.NumeroIdentificador,
                            Nome = envioBiometrias.Pessoa.Nome,
                            EnvioAutomaticoId = envioBiometrias.Id,
                            Biometria = bio
                        });
                    }
                }
              
            }

            if (itensApagar.Any())
                EnviarListaFuncionariosParaEquipamento(itensApagar, TipoTarefa.EnviarAutomaticoPessoas, OperacaoEnvio.Exclusao);

            if (itensAlterar.Any())
                EnviarListaFuncionariosParaEquipamento(itensAlterar, TipoTarefa.EnviarAutomaticoPessoas, OperacaoEnvio.Alteracao);

            if (itensIncluir.Any())
                EnviarListaFuncionariosParaEquipamento(itensIncluir, TipoTarefa.EnviarAutomaticoPessoas, OperacaoEnvio.Inclusao);

            // The sent count adds alterations and inclusions. Both messages come after all three
            // uploads, so a PessoasException from any upload skips them.
            var qtdeItensApagados = itensApagar.Count();
            var qtdeItensAlterados = itensAlterar.Count() + itensIncluir.Count();

            if (qtdeItensApagados > 0)
                Mensagem?.Invoke(dadosEnvio.dadosEquipamento.Id, new MensagemComunicacao("{0} pessoa(s) apagada(s).", TipoTarefa.EnviarAutomaticoPessoas), qtdeItensApagados);

            if (qtdeItensAlterados > 0)
                Mensagem?.Invoke(dadosEnvio.dadosEquipamento.Id, new MensagemComunicacao("{0} pessoa(s) enviada(s).", TipoTarefa.EnviarAutomaticoPessoas), qtdeItensAlterados);
        }

        public void ReceberRegistros(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            var converter = new ZPMConfiguracao();

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = converter.ConverterConfiguracao(dadosEquipamento.Configuracao);

            // Starts at the stored cursor, so it stays unchanged when nothing new arrives.
            var ultimoNSR = m_configuracoes.UltimoNsr;

            if (m_registrosOffline == null)
                m_registrosOffline = new List<DadosRegistroOffline>();
            else
                m_registrosOffline.Clear();

            try
            {
                if (!m_estaConectado)
                    Conectar();
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Listando registro(s)...", tarefa, MensagemComunicacao.TipoMensagem.Aviso), null);

                var dataInicial = m_configuracoes.DataUltimaColeta.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture);
                var dataFinal = DateTime.Now.Date.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture);

                // An unset last-collection date formats the same as default(DateTime). It is
                // replaced by the fixed early date below so the whole history is requested.
                if (dataInicial == default(DateTime).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture))
                {
                    dataInicial = new DateTime(2000, 1, 1).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture);
                }

                var retorno = DLLREP_BuscaPonto(m_handle, dataInicial, dataFinal);
                
                // A return of -4 gets a timeout message; other negative codes go through the
                // generic error mapping.
                if (retorno == -4)
                {
                    throw new ComunicacaoException("Tempo de espera excedido");
                }
                else
                {
                    TratarRetornoComunicacao(retorno);
                }

                // Rows are 1-based, and the total is read again from the driver on each pass.
                for (int i = 1; i <= DLLREP_TotalRetornos(m_handle); i++)
                {
                    StringBuilder pis = new StringBuilder(12);
                    StringBuilder dataHora = new StringBuilder(19);
                    StringBuilder nsr = new StringBuilder(20);

                    if (DLLREP_RetornoPonto(m_handle, i, pis, dataHora, nsr) >= 0)
                    {
                        // CorrigirStringZPM cuts the NSR text at the first character that
                        // ModuloGeral.Asc maps to 0, before Convert.ToInt64 parses it.
                        var nsrCorrigido = CorrigirStringZPM(nsr.ToString());
                        var registro = new DadosRegistroOffline();
                        registro.Nsr = Convert.ToInt64(nsrCorrigido);
                        registro.PIS = ModuloGeral.TirarZerosEsquerda(pis.ToString());
                        registro.DataHora = DateTime.ParseExact(dataHora.ToString(), "dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture);
                        registro.EquipamentoId = m_dadosEquipamento.Id;
                        registro.Tipo = DadosRegistroOffline.TipoAcesso.Liberado;
                        registro.Sentido = DadosRegistroOffline.TipoSentido.Registro;

                        // Keeps only records newer than the stored cursor, or all of them when no
                        // cursor is stored. Example: cursor 150 with returned NSRs 149, 150, 151
                        // and 152 keeps 151 and 152, and ultimoNSR ends at 152, the last record
                        // kept in driver order.
                        if (string.IsNullOrWhiteSpace(m_configuracoes.UltimoNsr) || registro.Nsr > Convert.ToInt64(m_configuracoes.UltimoNsr))
                        {
                            m_registrosOffline.Add(registro);
                            ultimoNSR = nsrCorrigido;
                        }
                    }
                }
            }
            catch (Exception ex) when (!(ex is ComunicacaoException))
            {
                throw new ComunicacaoException("Falha ao receber registros.", ex);
            }
            finally
            {
                // Runs even after a failure. Records collected before it still advance the cursor
                // and the collection date in m_dadosEquipamento.Configuracao, and they are
                // announced.
                if (m_registrosOffline.Count > 0)
                {
                    m_configuracoes.UltimoNsr = ultimoNSR;
                    m_configuracoes.DataUltimaColeta = DateTime.Now.Date;
                    m_dadosEquipamento.Configuracao = m_configuracoes.ConverterConfiguracao(m_configuracoes);
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} registros recebido(s).", tarefa), m_registrosOffline.Count);
                }
                else
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há registros para receber.", tarefa), null);
            }
        }

        /// <summary>
        /// Returns the field itself. It is null before the first ReceberRegistros; after that,
        /// later collections and LimparListaRegistrosOffline change the very list the caller holds.
        /// </summary>
        public List<DadosRegistroOffline> BuscarListaRegistros()
        {
            return m_registrosOffline;
        }

        /// <summary>
        /// Needs ReceberRegistros to have created the list first.
        /// </summary>
        public void LimparListaRegistrosOffline()
        {
            m_registrosOffline.Clear();
        }

        /// <summary>
        /// Reads the serial stored in the configuration text, without contacting the device.
        /// </summary>
        public string BuscarNumeroSerial(DadosEquipamento dadosEquipamento)
        {
            var converter = new ZPMConfiguracao();

            var configuracao = converter.ConverterConfiguracao(dadosEquipamento.Configuracao);
            return configuracao.NumeroSerial;
        }

        /// <summary>
        /// Returns the configuration text with the cursor replaced; the device and the passed
        /// object are left untouched, so the caller must store the result.
        /// </summary>
        public string AtualizarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento, int ultimoNSR)
        {
            var converter = new ZPMConfiguracao();

            var configuracao = converter.ConverterConfiguracao(dadosEquipamento.Configuracao);
            configuracao.UltimoNsr = ultimoNSR.ToString();

            return converter.ConverterConfiguracao(configuracao);
        }

        /// <summary>
        /// An empty cursor reads as 0; any other value is parsed with Convert.ToInt32.
        /// </summary>
        public int BuscarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento)
        {
            var converter = new ZPMConfiguracao();

            var configuracao = converter.ConverterConfiguracao(dadosEquipamento.Configuracao);
            if (String.IsNullOrEmpty(configuracao.UltimoNsr))
            {
                return 0;
            }
            return Convert.ToInt32(configuracao.UltimoNsr);
        }

        /// <summary>
        /// Maps the status field TipoBiometria: digits 1 to 5 select a type, and anything else
        /// throws, including the empty value from the basic status. Needs an open handle, because
        /// the status is queried without connecting.
        /// </summary>
        public TipoBiometria BuscarTipoBiometria(DadosEquipamento dadosEquipamento)
        {
            var dicionarioStatus = BuscarStatusEquipamento();
            var tipoBiometria = dicionarioStatus.FirstOrDefault(x => x.Key == "TipoBiometria");

            switch(tipoBiometria.Value)
            {
                case "1":
                    return TipoBiometria.ZPMFingerprint;
                case "2":
                    return TipoBiometria.ZPMSuprema;
                case "3":
                    return TipoBiometria.ZPMNitgen;
                case "4":
                    return TipoBiometria.ZPMCAMA;
                case "5":
                    return TipoBiometria.ZPMSagem;
                default:
                    throw new ComunicacaoException("Não foi possível identificar o tipo de biometria.");
            }

        }

        #endregion

        #region Métodos Privados

        /// <summary>
        /// Lists every person on the device with PIS, Matricula, Nome and template text, connecting
        /// first if needed. Leading zeros are removed from the PIS. The same buffers are reused for
        /// each row and read right after each fill.
        /// </summary>
        private List<Funcionario> ListarPessoasDoEquipamento(TipoTarefa tarefa)
        {
            try
            {
                StringBuilder pis = new StringBuilder(11);
                StringBuilder matricula = new StringBuilder(20);
                StringBuilder nome = new StringBuilder(52);
                StringBuilder template = new StringBuilder(20000);
                StringBuilder pisTeclado = new StringBuilder(1);
                StringBuilder codigoTeclado = new StringBuilder(16);
                StringBuilder codigoBarra = new StringBuilder(20);
                StringBuilder codigoMifare = new StringBuilder(20);
                StringBuilder codigoTag = new StringBuilder(20);

                if (!m_estaConectado)
                    Conectar();

                var resposta = DLLREP_BuscaTodosFuncionarios(m_handle);
                TratarRetornoComunicacao(resposta);

                var pessoas = new List<Funcionario>();

                var quantidadeRegistros = DLLREP_TotalRetornos(m_handle);
                if (quantidadeRegistros == 0)
                {
                    return pessoas;
                }
                // Row 1 is read once up front. A result whose first row has an empty PIS is
                // treated as an empty device, even when the row count is not zero.
                DLLREP_RetornoFuncionario(m_handle, 1, pis, matricula, nome, template, pisTeclado, codigoTeclado, codigoBarra, codigoMifare, codigoTag);
                if (string.IsNullOrEmpty(pis.ToString()))
                {
                    return pessoas;                    
                }
                // Automatic sending suppresses progress messages here and in the uploads.
                if (tarefa != TipoTarefa.EnviarAutomaticoPessoas)
                {
                    Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Conferindo lista de pessoas ({0}) ...", tarefa), quantidadeRegistros);
                    Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, 0, quantidadeRegistros), 0, quantidadeRegistros);
                }
                for (var i = 1; i <= quantidadeRegistros; i++)
                {
                    VerificarCancelamento();
                    DLLREP_RetornoFuncionario(m_handle, i, pis, matricula, nome, template, pisTeclado, codigoTeclado, codigoBarra, codigoMifare, codigoTag);
                    pessoas.Add(new Funcionario { Pis = ModuloGeral.TirarZerosEsquerda(pis.ToString()), Matricula = matricula.ToString(), Nome = nome.ToString(), Biometria = template.ToString() });
                    if (tarefa != TipoTarefa.EnviarAutomaticoPessoas)
                        Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, i, quantidadeRegistros), i, quantidadeRegistros);
                }

                return pessoas;
            }
            catch (Exception ex) when (!(ex is ComunicacaoException))
            {
                throw new ComunicacaoException("Falha ao listar pessoas.", ex);
            }
        }

        /// <summary>
        /// Uploads people in batches with one operation per call. People the device rejects are
        /// collected across all batches and reported together in a single PessoasException at the
        /// end.
        /// </summary>
        private void EnviarListaFuncionariosParaEquipamento(List<Funcionario> lista, TipoTarefa tarefa, OperacaoEnvio operacao)
        {
            if (tarefa != TipoTarefa.EnviarAutomaticoPessoas)
            {
                var mensagem = "";
                switch (operacao)
                {
                    case OperacaoEnvio.Inclusao:
                        mensagem = "Incluindo {0} pessoa(s)...";
                        break;
                    case OperacaoEnvio.Alteracao:
                        mensagem = "Alterando {0} pessoa(s)...";
                        break;
                    case OperacaoEnvio.Exclusao:
                        mensagem = "Excluindo {0} pessoa(s)...";
                        break;
                }

                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao(mensagem, tarefa), lista.Count);
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, 0, lista.Count), 0, lista.Count);
            }

            try
            {
                if (!m_estaConectado)
                    Conectar();

                // Passes 0 when automatic digit detection is on, otherwise the configured badge
                // length. A failure here aborts before any person is sent.
                var retorno = DLLREP_ConfiguraCodigoBarra(m_configuracoes.DigitosAutomatico ? 0 : m_configuracoes.DigitosCracha);
                TratarRetornoComunicacao(retorno);

                // ModuloGeral.DividirLista with 100 yields the batches. Each batch goes through
                // one cycle of LimpaComandos, one Prepara call per person, then Envia.
                var listasCortadas = ModuloGeral.DividirLista(lista, 100);
                var listaComErro = new List<Funcionario>();
                var habilitarCrachaTeclado = m_configuracoes.HabilitarTeclado ? "S" : "N";
                var quantidadeProcessada = 0;
                for (int indiceLista = 0; indiceLista < listasCortadas.Count; indiceLista++)
                {
                    VerificarCancelamento();
                    // Clears the previous batch's queued commands, so the Prepara ids and error
                    // lookups refer only to this batch.
                    DLLREP_LimpaComandos(m_handle);
                    // Holds, in batch order, the command id that DLLREP_Funcionario_Prepara
                    // returned for each person. These ids are used after sending to read each
                    // person's error code.
                    var ordemRetornoLote = new int[listasCortadas[indiceLista].Count];

                    for (var indicePessoa = 0; indicePessoa < listasCortadas[indiceLista].Count; indicePessoa++)
                    {
                        var pessoa = listasCortadas[indiceLista][indicePessoa];
                        // Accents are removed and the name is cut to 52 characters, the same
                        // length the listing buffer uses.
                        var nomePessoa = (ModuloGeral.TirarAcentos(pessoa.Nome) ?? "");
                        if (nomePessoa.Length > 52)
                            nomePessoa = nomePessoa.Substring(0, 52);
                        // Exclusions send an empty keyboard flag; other operations send S or N
                        // from HabilitarTeclado.
                        var habilitarCrachaTecladoPessoa = pessoa.Operacao == OperacaoEnvio.Exclusao ? "" : habilitarCrachaTeclado;
                        // Pads Matricula with zeros to 20 characters, so 123 becomes seventeen
                        // zeros followed by 123. An empty Matricula stays empty.
                        var pisTeclado = string.IsNullOrEmpty(pessoa.Matricula) ? "" : pessoa.Matricula.PadLeft(20, '0');
                        var biometria = string.IsNullOrEmpty(pessoa.Biometria) ? "#" : pessoa.Biometria;
                        // Arguments follow the import's order. The S/N flag fills the pisTeclado
                        // slot and the padded Matricula fills codigoBarra. Matricula itself fills
                        // the registration, keyboard, Mifare and tag codes. The PIS is zero-padded
                        // to 11, so 1234 becomes 00000001234.
                        ordemRetornoLote[indicePessoa] = DLLREP_Funcionario_Prepara(m_handle, (int)pessoa.Operacao, pessoa.Pis.PadLeft(11, '0'), pessoa.Matricula, nomePessoa, biometria, habilitarCrachaTecladoPessoa, pessoa.Matricula, pisTeclado, pessoa.Matricula, pessoa.Matricula);
                    }
                    // A failed send throws and abandons the remaining batches; people sent in
                    // earlier batches stay on the device.
                    var resposta = DLLREP_Funcionario_Envia(m_handle);
                    TratarRetornoComunicacao(resposta);
                    for (int indicePessoa = 0; indicePessoa < listasCortadas[indiceLista].Count; indicePessoa++)
                    {
                        // A positive per-command error marks only that person as failed, and
                        // processing continues.
                        if (DLLREP_ObtemCodigoErro(m_handle, ordemRetornoLote[indicePessoa]) > 0)
                            listaComErro.Add(listasCortadas[indiceLista][indicePessoa]);
                    }
                    quantidadeProcessada += listasCortadas[indiceLista].Count;
                    if (tarefa != TipoTarefa.EnviarAutomaticoPessoas)
                        Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, quantidadeProcessada, lista.Count), quantidadeProcessada, lista.Count);
                    // Pauses for one second after each batch before the next one is prepared.
                    System.Threading.Thread.Sleep(1000);
                }

                if (listaComErro.Count > 0)
                {
                    var pids = listaComErro.Select(x => x.Pis);
                    // Raised after all batches, listing the rejected PIS values; the filter below
                    // lets it through without wrapping.
                    throw new PessoasException("Falha ao processar pessoas: " + string.Join(", ", pids));
                }
            }
            catch (Exception ex) when (!(ex is ComunicacaoException) && !(ex is PessoasException))
            {
                throw new ComunicacaoException("Falha ao enviar pessoas.", ex);
            }
        }
        
        /// <summary>
        /// Queries device status over the current handle without connecting. It uses the full
        /// status call on ZPMR100 and the basic one otherwise, and returns eight name/value pairs.
        /// Only the full call fills bioTipo, so TipoBiometria is empty on other models.
        /// </summary>
        private List<KeyValuePair<string, string>> BuscarStatusEquipamento()
        {
            var converter = new ZPMConfiguracao();

            // Reloads the settings from m_dadosEquipamento, which discards unsaved in-memory
            // changes. The serial read below is stored only in this in-memory copy.
            m_configuracoes = converter.ConverterConfiguracao(m_dadosEquipamento.Configuracao);
            
            try
            {
                var retorno = m_dadosEquipamento.Tipo == EquipamentoModelo.TipoEquipamento.ZPMR100 ? DLLREP_BuscaStatusCompleto(m_handle) : DLLREP_BuscaStatus(m_handle);
                TratarRetornoComunicacao(retorno);
                StringBuilder numeroSerial = new StringBuilder(17);
                StringBuilder ultimaMarcacaoPis = new StringBuilder(12);
                StringBuilder ultimaMarcacaoDataHora = new StringBuilder(19);
                StringBuilder statusPapel = new StringBuilder(1);
                StringBuilder dataHora = new StringBuilder(20);
                StringBuilder memoriaTotalMrp = new StringBuilder(20);
                StringBuilder memoriaUsoMrp = new StringBuilder(20);

                StringBuilder repVersao = new StringBuilder(20);
                StringBuilder cutter = new StringBuilder(2);
                StringBuilder mtVersao = new StringBuilder(20);
                StringBuilder empCad = new StringBuilder(10);
                StringBuilder empCadMax = new StringBuilder(10);
                StringBuilder NSRAtual = new StringBuilder(10);
                StringBuilder NSRMax = new StringBuilder(10);
                StringBuilder bioTipo = new StringBuilder(2);
                StringBuilder bioVersao = new StringBuilder(10);
                StringBuilder bioSeg = new StringBuilder(3);
                StringBuilder bioCad = new StringBuilder(10);
                StringBuilder bioMax = new StringBuilder(10);
                StringBuilder mrpVersao = new StringBuilder(20);
                StringBuilder redeDHCP = new StringBuilder(1);                
                StringBuilder redeIP = new StringBuilder(16);
                StringBuilder redeGateway = new StringBuilder(16);
                StringBuilder redeMask = new StringBuilder(16);
                StringBuilder redePort = new StringBuilder(10);
                StringBuilder redeMAC = new StringBuilder(24);
                StringBuilder HorarioVerao = new StringBuilder(1);
                StringBuilder HorarioVeraoInicio = new StringBuilder(10);
                StringBuilder HorarioVeraoFim = new StringBuilder(10);

                if (m_dadosEquipamento.Tipo == EquipamentoModelo.TipoEquipamento.ZPMR100)
                {
                    DLLREP_RetornoStatusCompleto(m_handle, numeroSerial, ultimaMarcacaoPis, ultimaMarcacaoDataHora, statusPapel, dataHora, memoriaTotalMrp, memoriaUsoMrp, repVersao, cutter, mtVersao, empCad, empCadMax, NSRAtual, NSRMax, bioTipo, bioVersao, bioSeg, bioCad, bioMax, mrpVersao, redeDHCP, redeIP, redeGateway, redeMask, redePort, redeMAC, HorarioVerao, HorarioVeraoInicio, HorarioVeraoFim);
                }
                else
                {
                    DLLREP_RetornoStatus(m_handle, numeroSerial, ultimaMarcacaoPis, ultimaMarcacaoDataHora, statusPapel, dataHora, memoriaTotalMrp, memoriaUsoMrp);
                }

                m_configuracoes.NumeroSerial = numeroSerial.ToString();
            
                var status = "";
                // The paper digit maps through StatusBobina to its Description text. A non-numeric
                // value leaves the status empty.
                if (int.TryParse(statusPapel.ToString(), out int intStatus))
                    status = ModuloGeral.RetornarDescricaoValorEnum(((StatusBobina)intStatus));

                return new Dictionary<string,string>
                {
                    { "NumeroSerial", m_configuracoes.NumeroSerial },
                    { "UltimaMarcacaoPis", ultimaMarcacaoPis.ToString() },
                    { "UltimaMarcacaoDataHora", ultimaMarcacaoDataHora.ToString() },
                    { "StatusPapel", status },
                    { "DataHora", dataHora.ToString() },
                    { "MemoriaTotalMrp", memoriaTotalMrp.ToString() },
                    { "MemoriaUsoMrp", memoriaUsoMrp.ToString() },
                    { "TipoBiometria", bioTipo.ToString() }
                }.ToList();
            }
            catch (Exception ex) when (!(ex is ComunicacaoException))
            {
                throw new ComunicacaoException("Falha ao receber status da bobina.", ex);
            }
        }

        /// <summary>
        /// Public so that values can be cast from the device's paper digit. BuscarStatusEquipamento
        /// reports the Description text, not the member name.
        /// </summary>
        public enum StatusBobina
        {
            [System.ComponentModel.Description("Sem papel")]
            Normal = 0,
            [System.ComponentModel.Description("Presença de papel")]
            PresencaPapel = 1,
            [System.ComponentModel.Description("Pouco papel")]
            SemPapel = 2
        }

        /// <summary>
        /// Splits template text on ';' and numbers the parts from 0. Text ending in ';', as
        /// ConcatenarTemplateBiometrico produces, yields a final empty part, so 'A;B;' gives three
        /// entries, the last with an empty array. Empty text gives no entries.
        /// </summary>
        private List<DadosTemplate> ExtrairTemplatesBuffer(string bufferComunicacao)
        {
            var retorno = new List<DadosTemplate>();
            var splitTemplate = bufferComunicacao.Split(';').ToList();

            var indice = 0;

            if (!string.IsNullOrEmpty(bufferComunicacao))
            {
                foreach (string templateConvertido in splitTemplate)
                {
                    DadosTemplate dadosTemplate = new DadosTemplate();
                    dadosTemplate.Template = this.StringParaBytes(templateConvertido);
                    dadosTemplate.Indice = indice;
                    retorno.Add(dadosTemplate);
                    indice++;
                }
            }
            
            return retorno;
        }

        /// <summary>
        /// Joins templates of the device's biometry type as text, each followed by ';'. The Where
        /// predicate calls BuscarTipoBiometria for every element, so each template costs a status
        /// query. On models that report no type, it throws as soon as the list is non-empty.
        /// </summary>
        private string ConcatenarTemplateBiometrico(List<DadosPessoaBiometria> listaBiometrias)
        {
            var ret = "";

            foreach (var item in listaBiometrias.Where(x => x.Tipo == BuscarTipoBiometria(m_dadosEquipamento)))
            {
                ret += BytesParaString(item.Template) + ";";
            }

            return ret;
        }
                
        /// <summary>
        /// Turns each character into one byte by an unchecked cast, which keeps the low 8 bits.
        /// BytesParaString does the reverse, so text made only of characters 0 to 255 round-trips.
        /// </summary>
        private byte[] StringParaBytes(string str)
        {
            return str.ToCharArray().Select(c => (byte)c).ToArray();
        }

        /// <summary>
        /// Builds the string by repeated concatenation, one character per byte.
        /// </summary>
        private string BytesParaString(byte[] bytes)
        {
            return bytes.Select(b => (char)b).Aggregate("", (acc, x) => acc + x);
        }

        /// <summary>
        /// Background loop that runs every 100 ms until stopped. It reconnects when the link is
        /// down, pings every three seconds, reads status every sixty, and raises events only when
        /// the connection or paper state changes.
        /// </summary>
        private void MonitorarComunicacao()
        {
            // Default timestamps lie far in the past, so the first connected pass pings and polls
            // status at once.
            DateTime ultimoBuscaStatus = new DateTime();
            DateTime ultimoPing = new DateTime();

            bool jaEstavaConectado = false;
            string statusBobina = "";
            string statusBobinaAnterior = "";

            while (!m_pararComunicacao)
            {
                try
                {
                    if (m_pausarComunicacao)
                    {
                        // Acknowledges the pause and skips all device work, which lets
                        // PausarComunicacao return.
                        m_comunicacaoParado = true;
                        Thread.Sleep(100);
                        continue;
                    }

                    if (!m_estaConectado)
                    {
                        Conectar();
                        m_estaConectado = true;
                    }

                    if (m_estaConectado)
                    {
                        // A failed ping marks the link down, and the next pass reconnects.
                        if (DateTime.Now.Subtract(ultimoPing).TotalSeconds > 3)
                        {
                            if (!ModuloGeral.Pingar(RetornarIp()))
                                m_estaConectado = false;
                            ultimoPing = DateTime.Now;
                        }
                    }

                    if (m_estaConectado)
                    {
                        if (DateTime.Now.Subtract(ultimoBuscaStatus).TotalSeconds > 60)
                        {
                            ultimoBuscaStatus = DateTime.Now;
                            // The basic status call decides connectivity, and the status read
                            // right after it supplies the paper state.
                            m_estaConectado = DLLREP_BuscaStatus(m_handle) >= 0;

                            var dadosDicionario = BuscarStatusEquipamento();
                            statusBobina = dadosDicionario.FirstOrDefault(x => x.Key == "StatusPapel").Value;
                        }
                    }

                    // Reports the paper state only when it changes. It starts as an empty string,
                    // so nothing is raised until a status read produces text.
                    if (statusBobina != statusBobinaAnterior)
                    {
                        EstadoBobina?.Invoke(m_dadosEquipamento.Id, statusBobina);
                        statusBobinaAnterior = statusBobina;                      
                    }
                }
                catch (Exception)
                {
                    // Any error, including a failed reconnect, marks the link down. The loop keeps
                    // running and retries on the next pass.
                    m_estaConectado = false;
                }
                // Checked after every pass, so a drop and a recovery each raise EstadoConexao
                // once.
                if (jaEstavaConectado != m_estaConectado)
                {
                    EstadoConexao?.Invoke(m_dadosEquipamento.Id, m_estaConectado);
                    jaEstavaConectado = m_estaConectado;
                }                

                Thread.Sleep(100);
            }

            // Closes the driver once the loop has been stopped through PararComunicacao.
            if (m_handle > 0)
                DLLREP_EncerraDriver(m_handle);
        }

        /// <summary>
        /// Opens a fresh driver handle, closing any previous one, then points it at the device's IP
        /// and port, sets the timeout, and confirms the link with a status call. m_estaConectado is
        /// set only when all of these succeed.
        /// </summary>
        private void Conectar()
        {
            try
            {
                if (m_handle > 0)
                    DLLREP_EncerraDriver(m_handle);

                // Zero-pads the serial to 17 characters. With no serial, '1' is used, giving
                // sixteen zeros followed by 1.
                m_handle = DLLREP_IniciaDriver((m_configuracoes.NumeroSerial ?? "1").PadLeft(17, '0'));
                if (m_handle == -1)
                    throw new ComunicacaoException("Erro na inicialização do Driver.");

                // RetornarIp may resolve a host name through DNS, and a failure there is wrapped
                // below as a connection error.
                DLLREP_DefineModoIP(m_handle, RetornarIp(), m_configuracoes.Porta);
                DLLREP_DefineTimeout(m_handle, 2400000); // 40 minutos

                var resposta = DLLREP_BuscaStatus(m_handle);
                TratarRetornoComunicacao(resposta);
            }
            catch (Exception ex) when (!(ex is ComunicacaoException))
            {
                throw new ComunicacaoException("Não foi possível conectar com o equipamento.", ex);
            }

            m_estaConectado = true;
        }

        private void VerificarCancelamento()
        {
            if (m_cancelar)
                throw new ComunicacaoException("Comunicação cancelada pelo usuário.");
        }

        private void TratarRetornoComunicacao(int resposta)
        {
            if (resposta >= 0)
                return;

            switch ((CodigoErro)DLLREP_ObtemCodigoErro(m_handle, 1))
            {
                case CodigoErro.OK:
                    return;
                case CodigoErro.RegistroMalInformado:
                    throw new ComunicacaoException("Registro mal informado");
                case CodigoErro.ValorInvalido:
                    throw new ComunicacaoException("Valor inválido");
                case CodigoErro.FalhaDuranteOperacao:
                    throw new ComunicacaoException("Falha durante operação");
                case CodigoErro.ComandoInvalido:
                    throw new ComunicacaoException("Comando inválido");
                case CodigoErro.RegistroNaoEncontrado:
                    throw new ComunicacaoException("Registro não encontrado");
                case CodigoErro.ComandosViaPendriveDesativado:
                    throw new ComunicacaoException("Comandos via PenDrive desativado");
                case CodigoErro.ArquivoComandosExcedeTamanhoPermitido:
                    throw new ComunicacaoException("Arquivo de comandos excede o tamanho permitido");
                case CodigoErro.EspacoMemoriaTrabalhoEsgotado:
                    throw new ComunicacaoException("Espaço da memória de trabalho esgotado");
                case CodigoErro.EspacoMrpEsgotado:
                    throw new ComunicacaoException("Espaço da MRP esgotado");
                default:
                    throw new ComunicacaoException("Falha ao processar comunicação.");
            
            }
        }

        /// <summary>
        /// Device error codes read through DLLREP_ObtemCodigoErro; 0 means no error.
        /// </summary>
        private enum CodigoErro
        {
            OK = 0,
            RegistroMalInformado = 1,
            ValorInvalido = 2,
            FalhaDuranteOperacao = 3,
            ComandoInvalido = 4,
            RegistroNaoEncontrado = 5,
            ComandosViaPendriveDesativado = 6,
            ArquivoComandosExcedeTamanhoPermitido = 7,
            EspacoMemoriaTrabalhoEsgotado = 8,
            EspacoMrpEsgotado = 9
        }

        /// <summary>
        /// These values go to the driver's operacao parameter as integers, for both people and the
        /// employer, so they must keep these numbers.
        /// </summary>
        private enum OperacaoEnvio
        {
            Exclusao = 0,
            Inclusao = 1,
            Alteracao = 2,
        }

        /// <summary>
        /// Converts system people into upload entries. Inactive or level-blocked people become
        /// exclusions and all others inclusions. Template text of the device's type is added on
        /// ZPMR100; other models get empty text.
        /// </summary>
        private List<Funcionario> ConverterListaFuncionariosParaEnvio(DadosEnvioPessoas dadosEnvio)
        {
            TipoBiometria? tipoBiometriaEquipamento = null;

            if (dadosEnvio.dadosEquipamento.Tipo == EquipamentoModelo.TipoEquipamento.ZPMR100)
            {
                tipoBiometriaEquipamento = BuscarTipoBiometria(m_dadosEquipamento);
            }
            
            return dadosEnvio.listaPessoas.Select(dadosPessoa => 
            {
                var operacao = OperacaoEnvio.Inclusao;
                var biometria = "";
                
                if (dadosPessoa.Estado == DadosPessoa.EstadoPessoa.Inativo || EhPessoaNivelBloqueado(dadosEnvio.listaNiveis, dadosPessoa.NivelId, dadosEnvio.dadosEquipamento.Id, dadosEnvio.ehManutencaoPessoas))
                {
                    operacao = OperacaoEnvio.Exclusao;
                }
                // On models other than ZPMR100 the filter compares against null and keeps nothing,
                // so the text stays empty.
                if (dadosPessoa.Biometrias != null)
                {
                    var biometrias = dadosPessoa.Biometrias.Where(x => x.Tipo == tipoBiometriaEquipamento).ToList();
                    biometria = ConcatenarTemplateBiometrico(biometrias);
                    
                }
                return new Funcionario()
                {
                    Pis = dadosPessoa.Pis,
                    Matricula = dadosPessoa.NumeroIdentificador,
                    Nome = dadosPessoa.Nome,
                    Operacao = operacao,
                    Biometria = biometria
                };
            }).ToList();
        }

        /// <summary>
        /// A person is blocked when their level exists but lists no item for this equipment.
        /// Maintenance mode never blocks, and a person with no matching level, including a null
        /// level id, is allowed everywhere. Example: level 7 with items for equipment 3 and 5
        /// blocks its people on equipment 4.
        /// </summary>
        private bool EhPessoaNivelBloqueado(List<DadosNiveis> listaNiveis, int? pessoaNivelId, int equipamentoId, bool ehManutencaoPessoas)
        {
            if (ehManutencaoPessoas) return false;

            var nivelPessoa = listaNiveis.FirstOrDefault(x => x.Id == pessoaNivelId);
            if (nivelPessoa == null) // Pessoas sem vínculo de níveis para todos os equipamentos
                return false;
            return nivelPessoa.Itens.FirstOrDefault(x => x.EquipamentoId == equipamentoId) == null;
        }

        /// <summary>
        /// Working record for one device entry. Pis and Biometria default to null, so a null
        /// Biometria is later sent as '#', and Operacao defaults to inclusion.
        /// </summary>
        private class Funcionario
        {           
            public string Pis { get; set; }
            public string Matricula { get; set; } = "";
            public string Nome { get; set; } = "";
            /// <summary>
            /// Set only during automatic sending, to tie the entry to its queued item.
            /// </summary>
            public int? EnvioAutomaticoId { get; set; } = null;
            public string Biometria { get; set; }
            public OperacaoEnvio Operacao { get; set; } = OperacaoEnvio.Inclusao;
        }

        /// <summary>
        /// Keeps the characters before the first one that ModuloGeral.Asc maps to 0, or the whole
        /// text when there is no such character.
        /// </summary>
        private string CorrigirStringZPM(string texto)
        {
            var contadorNumerico = 0;
            for (int i = 0; i < texto.Length; i++)
            {                
                if (ModuloGeral.Asc(texto[i]) == 0)                
                    break;
                contadorNumerico++;                
            }            
            return texto.Substring(0, contadorNumerico);
        }
        
        /// <summary>
        /// Uses the stored address as it is when it parses as an IP. Otherwise it resolves the
        /// address as a host name and takes the first address returned; the lookup throws if the
        /// name cannot be resolved.
        /// </summary>
        private string RetornarIp()
        {
            var endereco = m_dadosEquipamento.Ip;
            if (!IPAddress.TryParse(endereco, out IPAddress ipAddress))
                endereco = Dns.GetHostEntry(endereco).AddressList.First().ToString();

            return endereco;
        }

        /// <summary>
        /// Always returns a new empty list.
        /// </summary>
        public List<DadosHorario> ReceberDadosHorarios()
        {
            return new List<DadosHorario>();
        }

        /// <summary>
        /// Pairs a template's bytes with its position in the text it came from; ReceberDigitais
        /// uses that position in TemplateCodigo.
        /// </summary>
        private class DadosTemplate
        {
            public int Indice { get; set; }
            public byte[] Template { get; set; }
        }

        #endregion

    }
}
