/*
 * Drives a time-clock device through the WatchComm library over TCP, and maps its data to and from
 * the application's people, employer, fingerprint, marking-record and configuration structures.
 * Most public operations follow the same steps: InformarDadosEquipamento loads the device data and
 * converted configuration into fields, Conectar opens a session, the exchange runs, and a finally
 * block calls Desconectar. Those fields and the session are shared instance state, so each call on
 * an instance replaces what the previous call left there. Models for which EhRepInmetro is true
 * use the library overloads that take the configured CPF. Long loops call VerificarCancelamento,
 * and progress is reported through the Mensagem event. Library failures are told apart by their
 * message text and rethrown as ComunicacaoException.
 */
using Newtonsoft.Json;
using org.cesar.dmplight.watchComm.api;
using org.cesar.dmplight.watchComm.business;
using org.cesar.dmplight.watchComm.impl;
using org.cesar.dmplight.watchComm.impl.printpoint;
using org.cesar.dmplight.watchComm.impl.printpoint.business;
using Galnelia.Comunicacao;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Text;

namespace Galnelia.Comunicacao.WatchComm
{
    public partial class WatchCommComunicacao
    {
        /// <summary>
        /// Passed as the communication key to the WatchComm constructor in both branches of
        /// Conectar, so every device contacted through this class gets the same key.
        /// </summary>
        private const string CHAVE_COMUNICACAO = "00000000-0000-0000-0000-000000000000";
        /// <summary>
        /// Session for the current operation. Conectar creates a new one on every call and
        /// Desconectar closes it. The private helpers (EnviarColaboradores, ReceberColaboradores,
        /// ReceberDigitais, ApagarDigitais and others) use it directly, so they only work between a
        /// Conectar and its matching Desconectar.
        /// </summary>
        private org.cesar.dmplight.watchComm.impl.WatchComm m_watchComm;
        /// <summary>
        /// Set by CancelarComunicacao. VerificarCancelamento throws ComunicacaoException while it
        /// is true, so running loops stop at their next check instead of right away.
        /// </summary>
        private bool m_cancelar;
        /// <summary>
        /// Device data stored by the last InformarDadosEquipamento call. Conectar reads its Ip, and
        /// its Id is the sender passed to most Mensagem events.
        /// </summary>
        private DadosEquipamento m_dadosEquipamento;
        /// <summary>
        /// Configuration converted from the device's stored configuration and model type. Its
        /// Modelo picks the protocol and the CPF-bearing overloads. ReceberConfiguracoes overwrites
        /// parts of it with what the device reports.
        /// </summary>
        private WatchCommConfiguracao m_configuracoes;

        /// <summary>
        /// Raised with the device Id, a MensagemComunicacao and optional counts. Every call site
        /// uses ?.Invoke, so having no subscribers is allowed.
        /// </summary>
        public event EquipamentoMensagemEventHandler Mensagem;

        /// <summary>
        /// Sets the device clock to this machine's local DateTime.Now. InformarDadosEquipamento
        /// runs outside the try, so its own exceptions propagate as they are. Failures after that
        /// are replaced by one of two ComunicacaoException messages, and the inner exception is not
        /// kept.
        /// </summary>
        public void EnviarDataHora(DadosEquipamento dadosEquipamento)
        {
            InformarDadosEquipamento(dadosEquipamento);

            try
            {
                Conectar();

                if (EhRepInmetro(m_configuracoes.Modelo))
                {
                    m_watchComm.SetDateTime(DateTime.Now, m_configuracoes.Cpf);
                }
                else
                {
                    m_watchComm.SetDateTime(DateTime.Now);
                }
            }
            catch (Exception ex)
            {
                // Connection failures are recognised by this substring of the exception message,
                // not by the exception type. Every other exception falls through to the generic
                // message below.
                if (ex.Message.Contains("TCPComm has been unable to stablish TCP connection"))
                {
                    throw new ComunicacaoException("Não foi possível conectar com o equipamento");
                }

                throw new ComunicacaoException("Falha ao enviar data e hora.");
            }
            finally
            {
                Desconectar();
            }
        }

        /// <summary>
        /// Writes the employer record to the device. A device that already has one answers with
        /// "EquipmentAlreadyActivated", which is reported separately from connection and generic
        /// failures.
        /// </summary>
        public void EnviarEmpregador(DadosEquipamento dadosEquipamento, DadosEmpregador dadosEmpregador)
        {
            InformarDadosEquipamento(dadosEquipamento);

            try
            {
                Conectar();

                // Only the CPF document type maps to the CPF employer type. Every other
                // TipoDocumento value is sent as CNPJ.
                EmployeerType tipoDocumento = dadosEmpregador.TipoDeDocumento == DadosEmpregador.TipoDocumento.CPF ? EmployeerType.EmployeerTypeCPF : EmployeerType.EmployeerTypeCNPJ;

                // A null CEI is replaced with an empty string on the caller's own object before
                // sending, so the caller sees this change afterwards.
                if (dadosEmpregador.Cei == null)
                {
                    dadosEmpregador.Cei = string.Empty;
                }

                if (EhRepInmetro(m_configuracoes.Modelo))
                {
                    // For REP models the CPF from the configuration goes as an extra last
                    // argument. Otherwise this call matches the one in the else branch, including
                    // the Documento passed through ModuloGeral.RetornarSomenteNumeros.
                    m_watchComm.ChangeEmployer(tipoDocumento, ModuloGeral.RetornarSomenteNumeros(dadosEmpregador.Documento), dadosEmpregador.Cei, dadosEmpregador.RazaoSocial, dadosEmpregador.Local, m_configuracoes.Cpf);
                }
                else
                {
                    m_watchComm.ChangeEmployer(tipoDocumento, ModuloGeral.RetornarSomenteNumeros(dadosEmpregador.Documento), dadosEmpregador.Cei, dadosEmpregador.RazaoSocial, dadosEmpregador.Local);
                }
            }
            catch (Exception ex)
            {
                // An exact match on the message text, checked before the connection-failure
                // substring test. Any other text reaches the generic employer failure.
                if (ex.Message == "EquipmentAlreadyActivated")
                {
                    throw new ComunicacaoException("Empregador já foi enviado.");
                }

                if (ex.Message.Contains("TCPComm has been unable to stablish TCP connection"))
                {
                    throw new ComunicacaoException("Não foi possível conectar com o equipamento");
                }

                throw new ComunicacaoException("Falha ao enviar empregador.");
            }
            finally
            {
                Desconectar();
            }
        }

        /// <summary>
        /// Reads the employer stored on the device into a new DadosEmpregador. The object is
        /// returned only when the read succeeds, because every exception in the try is rethrown as
        /// ComunicacaoException after Desconectar runs.
        /// </summary>
        public DadosEmpregador ReceberEmpregador(DadosEquipamento dadosEquipamento)
        {
            InformarDadosEquipamento(dadosEquipamento);

            DadosEmpregador dadosEmpregador = new DadosEmpregador();

            try
            {
                Conectar();

                PrintPointEmployerMessage dadosJson = m_watchComm.InquiryEmployeer();

                // Mirrors EnviarEmpregador: only the CPF employer type maps to CPF, and any other
                // value becomes CNPJ.
                dadosEmpregador.TipoDeDocumento = dadosJson.EmployerType == EmployeerType.EmployeerTypeCPF ? DadosEmpregador.TipoDocumento.CPF : DadosEmpregador.TipoDocumento.CNPJ;
                dadosEmpregador.Documento = dadosJson.CPF_CNPJ;
                // The CEI goes through ModuloGeral.TirarZerosEsquerda, while the document, address
                // and name are copied as the device returned them.
                dadosEmpregador.Cei = ModuloGeral.TirarZerosEsquerda(dadosJson.CEI);
                dadosEmpregador.Local = dadosJson.Address;
                dadosEmpregador.RazaoSocial = dadosJson.Name;
                // The equipment id comes from the argument, not from the device reply, so the
                // result is tied to the device that was asked.
                dadosEmpregador.EquipamentoId = dadosEquipamento.Id;
            }
            catch (Exception ex)
            {
                if (ex.Message.Contains("TCPComm has been unable to stablish TCP connection"))
                {
                    throw new ComunicacaoException("Não foi possível conectar com o equipamento");
                }

                throw new ComunicacaoException("Falha ao receber empregador.");
            }
            finally
            {
                Desconectar();
            }

            return dadosEmpregador;
        }

        /// <summary>
        /// Synchronises the device's people with the system list in three phases. People that exist
        /// on both sides are removed and then added again. Unless this is a maintenance run,
        /// device-only people are also removed and all credentials are cleared. Fingerprints of the
        /// re-added people are read before the removal and sent back afterwards. Example: device
        /// holds A and C; system holds A active, B active, D inactive. Removal list gets A (and C
        /// when not maintenance); re-add list gets A and B; D is skipped.
        /// </summary>
        public void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvio)
        {
            InformarDadosEquipamento(dadosEnvio.dadosEquipamento);
            // Conversion runs before Conectar and already applies VerificarCancelamento. It marks
            // inactive people and people whose level blocks this device as Exclusao, and leaves
            // everyone else with the default Inclusao value.
            List<Colaborador> listaColaboradoresNoSistema = ConverterEstruturaColaborador(dadosEnvio.listaPessoas, dadosEnvio.listaNiveis, dadosEnvio.dadosEquipamento.Id, dadosEnvio.ehManutencaoPessoas);

            try
            {
                Conectar();

                // The device list is read once, and both passes below are built from it. Changes
                // made on the device during this run are not seen here.
                List<Colaborador> listaColaboradoresNoEquipamento = ReceberColaboradores(dadosEnvio.tarefa);
                List<Colaborador> listaAlteracao = new List<Colaborador>();
                List<Colaborador> listaEnvio = new List<Colaborador>();

                foreach (Colaborador colaboradorNoSistema in listaColaboradoresNoSistema)
                {
                    VerificarCancelamento();

                    // Matching is by exact PIS string. Every system person already on the device
                    // gets a copy in the removal list, whatever their Operacao, so they can be
                    // deleted and re-created from system data.
                    if (listaColaboradoresNoEquipamento.Any(x => x.Pis == colaboradorNoSistema.Pis))
                    {
                        // A new object is used, not the system instance, so the Identificador =
                        // null step later on the removal list does not clear identifiers in
                        // listaAlteracao or in the system list.
                        listaEnvio.Add(new Colaborador
                        {
                            Identificador = colaboradorNoSistema.Identificador,
                            Master = colaboradorNoSistema.Master,
                            Nome = colaboradorNoSistema.Nome,
                            Operacao = colaboradorNoSistema.Operacao,
                            Pis = colaboradorNoSistema.Pis,
                            Senha = colaboradorNoSistema.Senha
                        });
                    }

                    // Every person not marked Exclusao is re-sent as Alteracao, even when absent
                    // from the device. Blocked and inactive people are removed from the device
                    // only if they were found there above.
                    if (colaboradorNoSistema.Operacao != TipoOperacao.Exclusao)
                    {
                        listaAlteracao.Add(new Colaborador
                        {
                            Identificador = colaboradorNoSistema.Identificador,
                            Master = colaboradorNoSistema.Master,
                            Nome = colaboradorNoSistema.Nome,
                            Operacao = TipoOperacao.Alteracao,
                            Pis = colaboradorNoSistema.Pis,
                            Senha = colaboradorNoSistema.Senha
                        });
                    }
                }

                // Maintenance runs only add or refresh the given people. They remove nobody who is
                // missing from the system list and keep the device credentials.
                if (!dadosEnvio.ehManutencaoPessoas)
                {
                    foreach (Colaborador colaboradorNoEquipamento in listaColaboradoresNoEquipamento)
                    {
                        VerificarCancelamento();

                        // All returns true for an empty system list, so in a non-maintenance run
                        // with no people every device person is queued for exclusion.
                        if (listaColaboradoresNoSistema.All(x => x.Pis != colaboradorNoEquipamento.Pis))
                        {
                            // The device-side object is changed in place. It is a fresh instance
                            // built by ReceberColaboradores and not shared with any other list.
                            colaboradorNoEquipamento.Operacao = TipoOperacao.Exclusao;
                            listaEnvio.Add(colaboradorNoEquipamento);
                        }
                    }

                    // With Identificador null, EnviarColaboradores stages no credentials for the
                    // removal pass, so only employees are excluded. Credentials are handled by
                    // ApagarCredenciais and by the later inclusion pass.
                    listaEnvio.ForEach(x => x.Identificador = null);

                    // Clears every credential on the clock. The re-add pass then stages
                    // credentials again for everyone in listaAlteracao that has an identifier.
                    ApagarCredenciais();
                }

                List<DadosPessoa> listaPessoaDigital = new List<DadosPessoa>();
                // Selects removal-list entries that are not Exclusao. These are the system people
                // found on the device, whose fingerprints must be saved before they are deleted
                // and re-created. Device-only entries were marked Exclusao and are left out.
                List<Colaborador> listaColaboradoresParaDigitais = listaEnvio.Where(x => x.Operacao == TipoOperacao.Alteracao || x.Operacao == TipoOperacao.Inclusao).ToList();

                if (listaColaboradoresParaDigitais.Any())
                {
                    foreach (Colaborador item in listaColaboradoresParaDigitais)
                    {
                        listaPessoaDigital.Add(new DadosPessoa
                        {
                            NumeroIdentificador = item.Identificador,
                            Pis = item.Pis,
                            Estado = DadosPessoa.EstadoPessoa.Ativo,
                            Nome = item.Nome,
                            Biometrias = new List<DadosPessoaBiometria>()
                        });
                    }

                    VerificarCancelamento();

                    // Reads every fingerprint on the device and keeps those whose PIS is in
                    // listaPessoaDigital. Each template gets a TemplateCodigo made of PIS, first
                    // finger and second finger joined by '-'.
                    List<DadosPessoaBiometria> digitais = ReceberDigitais(ref listaPessoaDigital);

                    foreach (DadosPessoaBiometria digital in digitais)
                    {
                        // The first '-' segment of TemplateCodigo is the PIS. For example
                        // "12345-4-5" gives "12345". First() cannot miss here, because
                        // ReceberDigitais only returns templates for PIS values in this list.
                        string[] pis = digital.TemplateCodigo.Split(new char[] { '-' });
                        DadosPessoa pessoaDigital = listaPessoaDigital.Where(x => x.Pis == pis[0]).First();
                        pessoaDigital.Biometrias.Add(digital);
                    }
                }

                // Order matters: removal first, then re-add, then fingerprints. Re-adding before
                // removal would delete the people just sent, and sending fingerprints earlier
                // would attach them to people about to be removed.
                if (listaEnvio.Any())
                {
                    EnviarColaboradores(listaEnvio, dadosEnvio.tarefa, true);
                }

                if (listaAlteracao.Any())
                {
                    EnviarColaboradores(listaAlteracao, dadosEnvio.tarefa, false);
                }

                // Skipped when no template was found. EnviarDigitais deletes existing templates
                // for these PIS values and sends only those that match the configured sensor type.
                if (listaPessoaDigital.Any(x => x.Biometrias.Count > 0))
                {
                    EnviarDigitais(listaPessoaDigital, TipoTarefa.EnvioBiometriasAutomatico);
                }
            }
            catch (Exception ex) when (ex.Message.Contains("TCPComm has been unable to stablish TCP connection"))
            {
                // Only the connection-failure message is translated. ComunicacaoException from
                // cancellation or capacity checks and PessoasException from ConsistirDados leave
                // the method unchanged.
                throw new ComunicacaoException("Não foi possível conectar com o equipamento");
            }
            finally
            {
                Desconectar();
            }
        }

        /// <summary>
        /// Reads the device status, copies it into m_configuracoes, and writes the result back to
        /// dadosEquipamento.Configuracao. When the status is null, nothing is changed and no error
        /// is raised.
        /// </summary>
        public void ReceberConfiguracoes(DadosEquipamento dadosEquipamento)
        {
            InformarDadosEquipamento(dadosEquipamento);

            try
            {
                Conectar();

                PrintPointStatusMessage dadosRetorno = m_watchComm.GetPrintPointStatus();

                if (dadosRetorno != null)
                {
                    m_configuracoes.NumeroSerial = dadosRetorno.SerialNumber;
                    m_configuracoes.VeraoInicio = dadosRetorno.DSTStart;
                    m_configuracoes.VeraoFim = dadosRetorno.DSTEnd;
                    // These casts convert library enums to configuration enums by their numeric
                    // value, so both enums must keep matching numbering.
                    m_configuracoes.Avanco = (WatchCommConfiguracao.TipoAvanco)dadosRetorno.PrinterAdvanceSize;
                    m_configuracoes.Corte = (WatchCommConfiguracao.TipoCorte)dadosRetorno.PrinterCutType;
                    m_configuracoes.HabilitarTeclado = dadosRetorno.KeyBoard_Enabled;

                    // Key access and authentication are only read when the keyboard is enabled.
                    // Otherwise the values from the stored configuration remain. The card block
                    // below follows the same rule.
                    if (m_configuracoes.HabilitarTeclado)
                    {
                        m_configuracoes.TecladoCodigo = (WatchCommConfiguracao.TipoCredencial)dadosRetorno.KeyBoard_AccessType;
                        m_configuracoes.TecladoAutenticacao = (WatchCommConfiguracao.TipoAutenticacao)dadosRetorno.KeyBoard_AuthenticationType;
                    }

                    m_configuracoes.HabilitarCracha = dadosRetorno.Card_Enabled;

                    if (m_configuracoes.HabilitarCracha)
                    {
                        m_configuracoes.CrachaCodigo = (WatchCommConfiguracao.TipoCredencial)dadosRetorno.Card_AccessType;
                        m_configuracoes.CrachaAutenticacao = (WatchCommConfiguracao.TipoAutenticacao)dadosRetorno.Card_AuthenticationType;
                    }

                    // MiniPonto and MiniPontoMXP take their sensor type from FirmwareType. Every
                    // other model uses BiometricSensor.
                    if (m_configuracoes.Modelo == WatchCommConfiguracao.TipoModelo.MiniPonto || m_configuracoes.Modelo == WatchCommConfiguracao.TipoModelo.MiniPontoMXP)
                    {
                        m_configuracoes.TipoBiometria = RetornarTipoBiometria(dadosRetorno.FirmwareType);
                    }
                    else
                    {
                        m_configuracoes.TipoBiometria = RetornarTipoBiometria(dadosRetorno.BiometricSensor);
                    }

                    m_configuracoes.TipoAutenticacaoBiometria = (WatchCommConfiguracao.TipoAutenticacaoBio)dadosRetorno.Authentication;
                    m_configuracoes.HabilitarBiometria1N = dadosRetorno.Identification_Enabled;

                    if (m_configuracoes.HabilitarBiometria1N)
                    {
                        m_configuracoes.AutenticacaoBiometria1N = (WatchCommConfiguracao.TipoAutenticacaoBio1N)dadosRetorno.Identification_AuthenticationTypeIdentification;
                    }

                    // HabilitarHorarioVerao is only set to true here. When either date equals
                    // default(DateTime), it keeps the stored value, while the two dates copied
                    // above are still overwritten.
                    if (dadosRetorno.DSTStart != default(DateTime) && dadosRetorno.DSTEnd != default(DateTime))
                    {
                        m_configuracoes.HabilitarHorarioVerao = true;
                        m_configuracoes.VeraoInicio = dadosRetorno.DSTStart;
                        m_configuracoes.VeraoFim = dadosRetorno.DSTEnd;
                    }

                    if (!string.IsNullOrEmpty(dadosRetorno.FirmwareVersion))
                    {
                        // Splits the firmware string into two characters, two more, and the rest.
                        // For example "010203" becomes "01.02.03". A string shorter than four
                        // characters makes Substring throw, and that is reported as the generic
                        // configuration failure.
                        m_configuracoes.VersaoFirmware = string.Format("{0}.{1}.{2}", dadosRetorno.FirmwareVersion.Substring(0, 2), dadosRetorno.FirmwareVersion.Substring(2, 2), dadosRetorno.FirmwareVersion.Substring(4));
                    }

                    // The one-argument ConverterConfiguracao converts the updated working object
                    // back to the stored configuration form.
                    dadosEquipamento.Configuracao = new WatchCommConfiguracao().ConverterConfiguracao(m_configuracoes);
                }
            }
            catch (Exception ex)
            {
                if (ex.Message.Contains("TCPComm has been unable to stablish TCP connection"))
                {
                    throw new ComunicacaoException("Não foi possível conectar com o equipamento");
                }

                throw new ComunicacaoException("Falha ao receber configurações.");
            }
            finally
            {
                Desconectar();
            }
        }

        /// <summary>
        /// Chooses between the full and the partial configuration send. The choice depends only on
        /// the two argument objects, which is why the comparison can run before
        /// InformarDadosEquipamento fills the fields.
        /// </summary>
        public void EnviarConfiguracoes(DadosEquipamento dadosEquipamento, DadosEquipamento dadosAntigo)
        {
            // True when any of the nine credential, authentication or enable settings checked by
            // VerificarAlteracaoConfiguracoes differs between the new and old data.
            bool ehConfiguracaoCompleto = VerificarAlteracaoConfiguracoes(dadosEquipamento, dadosAntigo);

            InformarDadosEquipamento(dadosEquipamento);

            if (ehConfiguracaoCompleto)
            {
                EnviarConfiguracoesCompleto();
            }
            else
            {
                EnviarConfiguracoesParciais();
            }
        }

        /// <summary>
        /// Runs a single device action chosen by dados.Operacao: 1 clears all credentials, 2
        /// repositions the record pointer, and any other value returns the status as label–value
        /// pairs. Actions 1 and 2 return an empty list. Returning inside the try still runs the
        /// finally, so the connection is closed in every case.
        /// </summary>
        public List<KeyValuePair<string, string>> EnviarReceberConfiguracoesAdicionais(DadosEquipamento dadosEquipamento, DadosConfiguracoesAdicionais dados)
        {
            InformarDadosEquipamento(dadosEquipamento);

            try
            {
                Conectar();

                if (dados.Operacao == 1)
                {
                    ApagarCredenciais();

                    return new List<KeyValuePair<string, string>>();
                }
                else if (dados.Operacao == 2)
                {
                    ReposicionarMemoria(dados);

                    return new List<KeyValuePair<string, string>>();
                }
                else
                {
                    return ReceberStatus();
                }
            }
            catch (Exception ex) when (ex.Message.Contains("TCPComm has been unable to stablish TCP connection"))
            {
                throw new ComunicacaoException("Não foi possível conectar com o equipamento");
            }
            finally
            {
                Desconectar();
            }
        }

        /// <summary>
        /// Collects the pending marking records page by page, turning each into a
        /// DadosRegistroOffline. A "PPIII_MRPError" message ends the collection quietly and returns
        /// what was gathered so far. Other failures become ComunicacaoException.
        /// </summary>
        public List<DadosRegistroOffline> ReceberRegistros(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            InformarDadosEquipamento(dadosEquipamento);

            List<DadosRegistroOffline> listaRegistrosRetorno = new List<DadosRegistroOffline>();

            try
            {
                Conectar();

                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Listando registro(s)...", tarefa, MensagemComunicacao.TipoMensagem.Progressivo));

                PrintPointStatusMessage dadosMsg = m_watchComm.GetPrintPointStatus();

                // The pending count is a string. Only the exact text "0" returns early, and the
                // finally block still sends the "no records" message and disconnects.
                if (dadosMsg.RecordsPointToCollect == "0")
                {
                    return listaRegistrosRetorno;
                }

                // The first page comes from this inquiry. Each later page comes from
                // ConfirmationReceiptMRPRecords, which acknowledges the previous one, until it
                // returns null.
                MRPRecord[] listaRegistros = m_watchComm.InquiryMRPRecords(false, false, true, false);

                while (listaRegistros != null)
                {
                    foreach (MRPRecord mrp in listaRegistros)
                    {
                        VerificarCancelamento();

                        // Every record is cast to MRPRecord_RegistrationMarkingPoint, so any other
                        // record type throws InvalidCastException and ends as "Falha ao receber
                        // registros". Tipo and Sentido are fixed values, not read from the record.
                        listaRegistrosRetorno.Add(new DadosRegistroOffline
                        {
                            Nsr = Convert.ToInt32(mrp.NSR),
                            DataHora = ((MRPRecord_RegistrationMarkingPoint)mrp).DateTimeMarkingPoint,
                            PIS = ModuloGeral.TirarZerosEsquerda(((MRPRecord_RegistrationMarkingPoint)mrp).Pis),
                            EquipamentoId = m_dadosEquipamento.Id,
                            Tipo = DadosRegistroOffline.TipoAcesso.Biometria,
                            Sentido = DadosRegistroOffline.TipoSentido.Entrada,
                        });
                    }

                    // Asking for the next page is also what acknowledges the page just stored, so
                    // a failure before this line leaves that page unacknowledged.
                    listaRegistros = m_watchComm.ConfirmationReceiptMRPRecords();

                    // Reports the running total against the count read before the loop. For
                    // example, 250 gathered out of "600" gives 250 and 600.
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, listaRegistrosRetorno.Count, int.Parse(dadosMsg.RecordsPointToCollect)), listaRegistrosRetorno.Count, int.Parse(dadosMsg.RecordsPointToCollect));
                }
            }
            catch (Exception ex)
            {
                if (ex.Message.Contains("TCPComm has been unable to stablish TCP connection"))
                {
                    throw new ComunicacaoException("Não foi possível conectar com o equipamento");
                }

                // This message is treated as the end of the records, not as an error: the catch
                // falls through and the list built so far is returned.
                if (ex.Message != "PPIII_MRPError")
                {
                    throw new ComunicacaoException("Falha ao receber registros");
                }
            }
            finally
            {
                // This runs on success and on failure alike, so a caller whose connection failed
                // still gets the "no records" message before the exception arrives.
                if (listaRegistrosRetorno.Count > 0)
                {
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} registros recebido(s).", tarefa, MensagemComunicacao.TipoMensagem.Sucesso), listaRegistrosRetorno.Count);
                }
                else
                {
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há registros para receber.", tarefa, MensagemComunicacao.TipoMensagem.Sucesso), null);
                }

                Desconectar();
            }

            return listaRegistrosRetorno;
        }

        /// <summary>
        /// Lists the device's people as active DadosPessoa entries with leading zeros removed from
        /// PIS and identifier, and fingerprint checking turned off. When the device holds nobody, a
        /// message is raised and an empty list is returned.
        /// </summary>
        public List<DadosPessoa> ListarPessoas(DadosEquipamento dadosEquipamento, TipoTarefa tarefa)
        {
            InformarDadosEquipamento(dadosEquipamento);
            List<DadosPessoa> retorno = new List<DadosPessoa>();

            try
            {
                Conectar();

                List<Colaborador> listaColaboradores = ReceberColaboradores(tarefa);

                if (listaColaboradores.Count == 0)
                {
                    Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("Não há pessoas no equipamento.", tarefa, MensagemComunicacao.TipoMensagem.Sucesso), null);
                }

                foreach (Colaborador item in listaColaboradores)
                {
                    VerificarCancelamento();

                    DadosPessoa pessoa = new DadosPessoa
                    {
                        Nome = item.Nome,
                        Estado = DadosPessoa.EstadoPessoa.Ativo,
                        Pis = ModuloGeral.TirarZerosEsquerda(item.Pis),
                        NumeroIdentificador = ModuloGeral.TirarZerosEsquerda(item.Identificador),
                        VerificarBiometria = false
                    };

                    // ReceberColaboradores has already turned a device password of "0" into an
                    // empty string, so that person has no Senha. A non-numeric password makes
                    // int.Parse throw FormatException, which the catch filter does not match.
                    if (!string.IsNullOrEmpty(item.Senha))
                    {
                        pessoa.Senha = int.Parse(item.Senha);
                    }

                    retorno.Add(pessoa);
                }
            }
            catch (Exception ex) when (ex.Message.Contains("TCPComm has been unable to stablish TCP connection"))
            {
                throw new ComunicacaoException("Não foi possível conectar com o equipamento");
            }
            finally
            {
                Desconectar();
            }

            return retorno;
        }

        /// <summary>
        /// Removes the given PIS values from the device without reading it first. Each entry uses
        /// the PIS as name and as identifier, so EnviarColaboradores stages a credential with the
        /// PIS value and excludes credentials as well as employees. An empty list makes no device
        /// call beyond connecting.
        /// </summary>
        public void ApagarPessoas(DadosEquipamento dadosEquipamento, List<string> listaPis, TipoTarefa tarefa)
        {
            InformarDadosEquipamento(dadosEquipamento);

            try
            {
                Conectar();

                List<Colaborador> listaColaboradores = new List<Colaborador>();

                foreach (string pis in listaPis)
                {
                    VerificarCancelamento();

                    listaColaboradores.Add(new Colaborador
                    {
                        Pis = pis,
                        Nome = pis,
                        Identificador = pis,
                        Operacao = TipoOperacao.Exclusao
                    });
                }

                if (listaColaboradores.Any())
                {
                    EnviarColaboradores(listaColaboradores, tarefa, true);
                }
            }
            catch (Exception ex) when (ex.Message.Contains("TCPComm has been unable to stablish TCP connection"))
            {
                throw new ComunicacaoException("Não foi possível conectar com o equipamento");
            }
            finally
            {
                Desconectar();
            }
        }

        /// <summary>
        /// Connects, reads the fingerprints of the given people through the private overload, and
        /// disconnects. listaPessoas is passed by ref, but the private overload only reads it.
        /// </summary>
        public List<DadosPessoaBiometria> ReceberDigitais(DadosEquipamento dadosEquipamento, ref List<DadosPessoa> listaPessoas, TipoTarefa tarefa)
        {
            InformarDadosEquipamento(dadosEquipamento);

            List<DadosPessoaBiometria> listaDigitais = new List<DadosPessoaBiometria>();

            try
            {
                Conectar();

                listaDigitais = ReceberDigitais(ref listaPessoas);
            }
            catch (Exception ex) when (ex.Message.Contains("TCPComm has been unable to stablish TCP connection"))
            {
                throw new ComunicacaoException("Não foi possível conectar com o equipamento");
            }
            finally
            {
                Desconectar();
            }

            return listaDigitais;
        }

        /// <summary>
        /// Connects and sends the given people's fingerprints through the private overload. That
        /// overload deletes each person's existing templates first, and its failures other than
        /// connection failures arrive as its own ComunicacaoException.
        /// </summary>
        public void EnviarDigitais(DadosEquipamento dadosEquipamento, List<DadosPessoa> listaPessoas, TipoTarefa tarefa)
        {
            InformarDadosEquipamento(dadosEquipamento);

            try
            {
                Conectar();

                EnviarDigitais(listaPessoas, tarefa);
            }
            catch (Exception ex) when (ex.Message.Contains("TCPComm has been unable to stablish TCP connection"))
            {
                throw new ComunicacaoException("Não foi possível conectar com o equipamento");
            }
            finally
            {
                Desconectar();
            }
        }

        /// <summary>
        /// Connects and deletes the templates of the given PIS values. Every failure other than a
        /// connection failure is replaced by one generic message.
        /// </summary>
        public void ApagarDigitais(DadosEquipamento dadosEquipamento, List<string> listaPis, TipoTarefa tarefa)
        {
            InformarDadosEquipamento(dadosEquipamento);

            try
            {
                Conectar();

                ApagarDigitais(listaPis, tarefa);
            }
            catch (Exception ex)
            {
                if (ex.Message.Contains("TCPComm has been unable to stablish TCP connection"))
                {
                    throw new ComunicacaoException("Não foi possível conectar com o equipamento");
                }

                throw new ComunicacaoException("Houve um erro ao apagar digitais.");
            }
            finally
            {
                Desconectar();
            }
        }

        /// <summary>
        /// Returns a Portuguese label for the paper-roll state. There is no catch, so library
        /// exceptions reach the caller unchanged, while the finally still disconnects. Unlike
        /// RetornarEstadoBobina, this mapping also names the very-small-paper state.
        /// </summary>
        public string ReceberStatusBobina(DadosEquipamento dadosEquipamento)
        {
            InformarDadosEquipamento(dadosEquipamento);

            try
            {
                Conectar();

                PrintPointStatusMessage dadosMsg = m_watchComm.GetPrintPointStatus();

                switch (dadosMsg.BobbinState)
                {
                    case BobbinStateType.BobbinStateTypeNormal:
                        return "Normal";
                    case BobbinStateType.BobbinStateTypeSmallPaper:
                        return "Pouco papel";
                    case BobbinStateType.BobbinStateTypeWithoutPaper:
                        return "Sem papel";
                    case BobbinStateType.BobbinStateTypeVerySmallPaper:
                        return "Muito pouco papel";
                    default:
                        return "Desconhecido";
                }
            }
            finally
            {
                Desconectar();
            }
        }

        /// <summary>
        /// Processes a batch of queued automatic tasks over a single connection: person tasks
        /// first, then fingerprint sends, so templates go to people who are already on the device.
        /// There is no catch, so every exception, including PessoasException carrying the task id,
        /// reaches the caller.
        /// </summary>
        public void ProcessarListaEnvioAutomatico(DadosEnvioAutomaticoGeral dadosEnvio)
        {
            InformarDadosEquipamento(dadosEnvio.dadosEquipamento);

            // Where is lazy: both queries are run when the helpers enumerate them, after Conectar.
            IEnumerable<DadosEnvioAutomatico> listaEnviosPessoas = dadosEnvio.listaEnvios.Where(x => x.Tipo == DadosEnvioAutomatico.TipoTarefa.Pessoa);
            // Fingerprints are sent for every DigitalPessoa task and for each active person task
            // whose PIS has no DigitalPessoa task. For example, tasks Pessoa A, DigitalPessoa A,
            // Pessoa B and deleted Pessoa C select DigitalPessoa A and Pessoa B. Short-circuiting
            // means itemEnvio.Pessoa is only read for non-deleted person tasks.
            IEnumerable<DadosEnvioAutomatico> listaEnviosBiometrias = dadosEnvio.listaEnvios.Where(itemEnvio => (itemEnvio.Tipo == DadosEnvioAutomatico.TipoTarefa.Pessoa && !itemEnvio.Excluido && !dadosEnvio.listaEnvios.Any(x => x.Pessoa?.Pis == itemEnvio.Pessoa.Pis && x.Tipo == DadosEnvioAutomatico.TipoTarefa.DigitalPessoa)) || itemEnvio.Tipo == DadosEnvioAutomatico.TipoTarefa.DigitalPessoa);

            try
            {
                Conectar();

                ProcessarPessoasEnvioAutomatico(dadosEnvio.dadosEquipamento, listaEnviosPessoas, dadosEnvio.listaNiveis);
                ProcessarBiometriasEnvioAutomatico(listaEnviosBiometrias);
            }
            finally
            {
                Desconectar();
            }
        }

        /// <summary>
        /// Only sets the flag. Work stops at the next VerificarCancelamento, which throws
        /// ComunicacaoException from whichever loop is running.
        /// </summary>
        public void CancelarComunicacao()
        {
            m_cancelar = true;
        }

        /// <summary>
        /// Opens a new session to m_dadosEquipamento.Ip on the configured port, so
        /// InformarDadosEquipamento must have run first. A value that does not parse as an IP
        /// address is resolved through DNS, and the first address returned is used.
        /// </summary>
        private void Conectar()
        {
            string ipDestino = m_dadosEquipamento.Ip;
            IPAddress ip;

            if (!IPAddress.TryParse(ipDestino, out ip))
            {
                ipDestino = Dns.GetHostEntry(ipDestino).AddressList.First().ToString();
            }

            TCPComm tcp = new TCPComm(ipDestino, m_configuracoes.Porta);
            // Timeout passed to TCPComm before the session is built, so it applies to this
            // connection's traffic.
            tcp.SetTimeOut(7000);

            // REP models also get the firmware version, RSA key, RSA exponent, user and password
            // from the configuration. Other models get only the firmware version. The protocol
            // comes from RetornarProcotolo in both cases.
            if (EhRepInmetro(m_configuracoes.Modelo))
            {
                m_watchComm = new org.cesar.dmplight.watchComm.impl.WatchComm(RetornarProcotolo(), tcp, 1, CHAVE_COMUNICACAO, WatchConnectionType.RepTcpipConnectionServer, m_configuracoes.VersaoFirmware, m_configuracoes.RsaChave, m_configuracoes.RsaExpoente, m_configuracoes.Usuario, m_configuracoes.Senha);
            }
            else
            {
                m_watchComm = new org.cesar.dmplight.watchComm.impl.WatchComm(RetornarProcotolo(), tcp, 1, CHAVE_COMUNICACAO, WatchConnectionType.RepTcpipConnectionServer, m_configuracoes.VersaoFirmware);
            }

            m_watchComm.OpenConnection();
        }

        /// <summary>
        /// Used in finally blocks. ?. skips the call when this instance has never created a
        /// session.
        /// </summary>
        private void Desconectar()
        {
            m_watchComm?.CloseConnection();
        }

        /// <summary>
        /// Sends fingerprint templates. It first deletes the existing templates of every listed
        /// PIS, then sends only the templates whose Tipo matches the configured sensor type.
        /// Templates of inactive people do not count toward the progress total. An "OutOfMemory"
        /// reply is reported as a missing biometric module, and any other failure becomes one
        /// generic ComunicacaoException.
        /// </summary>
        private void EnviarDigitais(List<DadosPessoa> pessoas, TipoTarefa tarefa)
        {
            if (!VerificarEquipamentoPossuiBiometria())
            {
                return;
            }

            // É necessário apagar as digitais da pessoa o equipamento antes de enviar

            List<string> listaPisEnvio = pessoas.Select(x => x.Pis).ToList();

            // Deletion comes before the early returns below, so a person's old templates are
            // removed even when none of theirs remain to send.
            ApagarDigitais(listaPisEnvio, tarefa);

            // The list is rebuilt with new DadosPessoa objects, so filtering by sensor type leaves
            // the caller's objects and their Biometrias unchanged.
            pessoas = pessoas.Select(x => new DadosPessoa
            {
                NumeroIdentificador = x.NumeroIdentificador,
                Estado = x.Estado,
                Nome = x.Nome,
                Pis = x.Pis,
                Biometrias = x.Biometrias.Where(y => y.Tipo == m_configuracoes.TipoBiometria).ToList()
            })
            .ToList();

            // Contabiliza as digitais caso a pessoa esteja ativa
            int somaDigitais = pessoas.Where(x => x.Estado != DadosPessoa.EstadoPessoa.Inativo).Sum(b => b.Biometrias.Count);

            if (somaDigitais == 0)
            {
                return;
            }

            // Automatic runs skip the start messages and send one summary message after the loop.
            if (tarefa != TipoTarefa.EnvioBiometriasAutomatico)
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Enviando {0} digitais...", tarefa, MensagemComunicacao.TipoMensagem.Sucesso), somaDigitais);
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, 0, somaDigitais), 0, somaDigitais);
            }

            int atual = 0;

            try
            {
                foreach (DadosPessoa pessoa in pessoas)
                {
                    for (int i = 0; i <= pessoa.Biometrias.Count - 1; i++)
                    {
                        VerificarCancelamento();

                        atual++;

                        if (EhRepInmetro(m_configuracoes.Modelo))
                        {
                            // TemplateCodigo segments 1 and 2 are the TipoDedo numbers of the two
                            // fingers. For example "12345-4-5" sends TipoDedo 4 and 5, each mapped
                            // to the library finger value. Template bytes are decoded as ASCII,
                            // the reverse of the encoding in ReceberDigitais.
                            m_watchComm.IncludeFingerPrint(pessoa.Pis, Encoding.ASCII.GetString(pessoa.Biometrias[i].Template), RetornarTipoDedo((TipoDedo)Convert.ToInt32(DividirTemplateCodigo(pessoa.Biometrias[i].TemplateCodigo)[1])), RetornarTipoDedo((TipoDedo)Convert.ToInt32(DividirTemplateCodigo(pessoa.Biometrias[i].TemplateCodigo)[2])), RetornarTipoBiometria(pessoa.Biometrias[i].Tipo), m_configuracoes.Cpf);
                        }
                        else
                        {
                            m_watchComm.IncludeFingerPrint(pessoa.Pis, Encoding.ASCII.GetString(pessoa.Biometrias[i].Template), RetornarTipoDedo((TipoDedo)Convert.ToInt32(DividirTemplateCodigo(pessoa.Biometrias[i].TemplateCodigo)[1])), RetornarTipoDedo((TipoDedo)Convert.ToInt32(DividirTemplateCodigo(pessoa.Biometrias[i].TemplateCodigo)[2])), RetornarTipoBiometria(pessoa.Biometrias[i].Tipo));
                        }

                        Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, atual, somaDigitais), atual, somaDigitais);
                    }
                }

                if (tarefa == TipoTarefa.EnvioBiometriasAutomatico)
                {
                    Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} biometria(s) enviada(s).", tarefa, MensagemComunicacao.TipoMensagem.Sucesso), atual);
                }
            }
            catch (Exception ex)
            {
                // The ComunicacaoException thrown by VerificarCancelamento inside the loop is also
                // caught here, and it leaves as the generic send error.
                if (ex.Message == "OutOfMemory")
                {
                    Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Equipamento não possui módulo biométrico.", tarefa, MensagemComunicacao.TipoMensagem.Sucesso), null);
                }
                else
                {
                    throw new ComunicacaoException("Houve um erro ao enviar digitais.");
                }
            }
        }

        /// <summary>
        /// Deletes device templates only for PIS values that have at least one template. It reads
        /// the fingerprints first and collects the matching PIS. REP models delete by PIS,
        /// configured sensor type and CPF; other models delete by PIS only.
        /// </summary>
        private void ApagarDigitais(List<string> listaPis, TipoTarefa tarefa)
        {
            if (!VerificarEquipamentoPossuiBiometria())
            {
                return;
            }

            // Recebe as digitais para apagar somente as pessoas que possuem digitais
            List<string> listaParaApagar = new List<string>();
            List<DadosPessoa> listaPesquisa = new List<DadosPessoa>();

            foreach (var pis in listaPis)
            {
                listaPesquisa.Add(new DadosPessoa
                {
                    Pis = pis
                });
            }

            // listaPesquisa holds only PIS values, so the PessoaId of the returned templates is
            // whatever a bare DadosPessoa holds by default. Only TemplateCodigo is used below.
            List<DadosPessoaBiometria> digitais = ReceberDigitais(ref listaPesquisa);

            foreach (var pis in listaPis)
            {
                foreach (var digital in digitais)
                {
                    // Segment 0 of TemplateCodigo is the PIS, compared exactly with the requested
                    // value.
                    if (DividirTemplateCodigo(digital.TemplateCodigo)[0] == pis)
                    {
                        listaParaApagar.Add(pis);
                    }
                }
            }

            // Manual runs announce the number of people and a 0-of-N start. Automatic runs only
            // send the summary after the loop, and only when something was deleted.
            if (tarefa != TipoTarefa.EnvioBiometriasAutomatico && listaParaApagar.Count() > 0)
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Apagando digitais de {0} pessoa(s)...", tarefa, MensagemComunicacao.TipoMensagem.Sucesso), listaParaApagar.Count());
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, 0, listaParaApagar.Count()), 0, listaParaApagar.Count());
            }

            int atual = 0;

            foreach (var pis in listaParaApagar)
            {
                VerificarCancelamento();
                if (EhRepInmetro(m_configuracoes.Modelo))
                {
                    m_watchComm.ExcludeFingerPrint(pis, RetornarTipoBiometria(m_configuracoes.TipoBiometria), m_configuracoes.Cpf);
                }
                else
                {
                    m_watchComm.ExcludeFingerPrint(pis);
                }

                atual++;
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, atual, listaParaApagar.Count()), atual, listaParaApagar.Count());
            }

            if (tarefa == TipoTarefa.EnvioBiometriasAutomatico && listaParaApagar.Count() > 0)
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Biometrias de {0} pessoa(s) apagada(s).", tarefa, MensagemComunicacao.TipoMensagem.Sucesso), listaParaApagar.Count());
            }
        }

        /// <summary>
        /// Reads every template on the device page by page. Each page is acknowledged with
        /// ConfirmationReceiptFingerPrint until it returns null. Templates whose PIS is not in
        /// listaPessoas are skipped but still acknowledged. With no biometric module, or no
        /// templates at all, the list is empty.
        /// </summary>
        private List<DadosPessoaBiometria> ReceberDigitais(ref List<DadosPessoa> listaPessoas)
        {
            List<DadosPessoaBiometria> listaDigitais = new List<DadosPessoaBiometria>();

            if (!VerificarEquipamentoPossuiBiometria())
            {
                return listaDigitais;
            }

            PrintPointFingerPrintMessage digital = m_watchComm.InquiryFingerPrint(InquiryFingerPrintType.InquiryFingerPrintTypeAll);

            if (digital == null)
            {
                return listaDigitais;
            }

            while (digital != null)
            {
                VerificarCancelamento();

                DadosPessoa pessoa = listaPessoas.Where(x => x.Pis == digital.PIS).FirstOrDefault();

                if (pessoa != null)
                {
                    // The template string is stored as ASCII bytes. TemplateCodigo records PIS and
                    // both fingers so EnviarDigitais and ApagarDigitais can split them again.
                    listaDigitais.Add(new DadosPessoaBiometria
                    {
                        Template = Encoding.ASCII.GetBytes(digital.FingerPrint),
                        Tipo = RetornarTipoBiometria(digital.FingerPrintSensor),
                        PessoaId = pessoa.Id,
                        TemplateCodigo = RetornarTemplateCodigo(pessoa.Pis, RetornarTipoDedo(digital.FingerprintTypeOne), RetornarTipoDedo(digital.FingerprintTypeTwo))
                    });
                }

                digital = m_watchComm.ConfirmationReceiptFingerPrint();
            }

            return listaDigitais;
        }

        /// <summary>
        /// Picks the wire protocol from the configured model. Every model for which EhRepInmetro is
        /// true gets REPPrintPointIIITypeMXP, and that is the protocol ReceberColaboradores checks
        /// before reading credentials. PontoMXP and unlisted models share PrintPointIIType with
        /// Ponto.
        /// </summary>
        private WatchProtocolType RetornarProcotolo()
        {
            switch (m_configuracoes.Modelo)
            {
                case WatchCommConfiguracao.TipoModelo.Ponto:
                    return WatchProtocolType.PrintPointIIType;
                case WatchCommConfiguracao.TipoModelo.MiniPonto:
                    return WatchProtocolType.PrintPointIIITypeMXP;
                case WatchCommConfiguracao.TipoModelo.RepInmetro:
                case WatchCommConfiguracao.TipoModelo.RepInmetroBio5:
                case WatchCommConfiguracao.TipoModelo.RepInmetroBio5MXP:
                case WatchCommConfiguracao.TipoModelo.RepInmetroBio102:
                case WatchCommConfiguracao.TipoModelo.RepInmetroBio102MXP:
                case WatchCommConfiguracao.TipoModelo.MiniPontoBio102MXP:
                    return WatchProtocolType.REPPrintPointIIITypeMXP;
                case WatchCommConfiguracao.TipoModelo.PontoMXP:
                    return WatchProtocolType.PrintPointIIType;
                case WatchCommConfiguracao.TipoModelo.MiniPontoMXP:
                    return WatchProtocolType.PrintPointIIITypeMXP;
                default:
                    return WatchProtocolType.PrintPointIIType;
            }
        }

        /// <summary>
        /// Check point for CancelarComunicacao. It is placed in loops and before the batch list
        /// sends, so a cancel stops the work between device calls rather than during one.
        /// </summary>
        private void VerificarCancelamento()
        {
            if (m_cancelar)
            {
                throw new ComunicacaoException("Comunicação cancelada pelo usuário.");
            }
        }

        /// <summary>
        /// Lists the six models that take the CPF-bearing library overloads and the extra Conectar
        /// credentials. The same six are grouped in RetornarProcotolo.
        /// </summary>
        private bool EhRepInmetro(WatchCommConfiguracao.TipoModelo modelo)
        {
            return modelo == WatchCommConfiguracao.TipoModelo.RepInmetro
                || modelo == WatchCommConfiguracao.TipoModelo.RepInmetroBio5
                || modelo == WatchCommConfiguracao.TipoModelo.RepInmetroBio5MXP
                || modelo == WatchCommConfiguracao.TipoModelo.RepInmetroBio102
                || modelo == WatchCommConfiguracao.TipoModelo.RepInmetroBio102MXP
                || modelo == WatchCommConfiguracao.TipoModelo.MiniPontoBio102MXP;
        }

        /// <summary>
        /// The label mappers from here on feed ReceberStatus. Values they do not list give an empty
        /// string, "Desconhecido", or the enum name, depending on the mapper.
        /// </summary>
        private string RetornarValorSmartCard(EPrintPointSmartCardUseType tipoSmartcard)
        {
            switch (tipoSmartcard)
            {
                case EPrintPointSmartCardUseType.EPrintPointSmartCardUseTypeNo:
                    return "Não Utiliza";
                case EPrintPointSmartCardUseType.EPrintPointSmartCardUseTypeReadID:
                    return "Utiliza - Leitura do ID";
                case EPrintPointSmartCardUseType.EPrintPointSmartCardUseTypeReadRegistration:
                    return "Utiliza - Leitura da Matrícula";
                default:
                    return string.Empty;
            }
        }

        private string RetornarTipoCriptografia(EPrintPointEncryptionType tipoCriptografia)
        {
            switch (tipoCriptografia)
            {
                case EPrintPointEncryptionType.EPrintPointEncryptionType8Cipher:
                    return "Utiliza criptografia de 8 dígitos";
                case EPrintPointEncryptionType.EPrintPointEncryptionTypeNO:
                    return "Não utiliza criptografia";
                case EPrintPointEncryptionType.EPrintPointEncryptionType12Cipher:
                    return "Utiliza criptografia de 12 dígitos";
                default:
                    return string.Empty;
            }
        }

        private string RetornarTipoPersonalizacao(EPrintPointPersonalizationType tipoPersonalizacao)
        {
            switch (tipoPersonalizacao)
            {
                case EPrintPointPersonalizationType.EPrintPointPersonalizationTypeMegaPoint:
                    return "Megapoint";
                case EPrintPointPersonalizationType.EPrintPointPersonalizationTypeMicroPoint:
                    return "Micropoint";
                case EPrintPointPersonalizationType.EPrintPointPersonalizationTypeNO:
                    return "Não utiliza";
                default:
                    return string.Empty;
            }
        }

        private string RetornarTipoAutenticacao(EPrintPointAuthenticationType tipoAutenticacao)
        {
            switch (tipoAutenticacao)
            {
                case EPrintPointAuthenticationType.EPrintPointAuthenticationTypeBioPlus:
                    return "Biometria e Senha";
                case EPrintPointAuthenticationType.EPrintPointAuthenticationTypeBioPasswordOr:
                    return "Biometria ou Senha";
                case EPrintPointAuthenticationType.EPrintPointAuthenticationTypeNo:
                    return "Sem autenticação";
                case EPrintPointAuthenticationType.EPrintPointAuthenticationTypeOnlyBio:
                    return "Apenas Biometria";
                case EPrintPointAuthenticationType.EPrintPointAuthenticationTypeOnlyPassword:
                    return "Apenas Senha";
                default:
                    return string.Empty;
            }
        }

        private string RetornarTipoIdentificacaoAutenticacao(EPrintPointAuthenticationTypeIdentification tipoAutenticacaoIdentificacao)
        {
            switch (tipoAutenticacaoIdentificacao)
            {
                case EPrintPointAuthenticationTypeIdentification.EPrintPointAuthenticationTypeIdentificationNo:
                    return "Não pede autenticação";
                case EPrintPointAuthenticationTypeIdentification.EPrintPointAuthenticationTypeIdentificationOnlyPassword:
                    return "Apenas senha";
            }

            return string.Empty;
        }

        private string RetornarTipoAutenticacaoBiometrica(EPrintPointBiometricAuthenticationType tipoAutenticacaoBio)
        {
            switch (tipoAutenticacaoBio)
            {
                case EPrintPointBiometricAuthenticationType.EPrintPointBiometricAuthenticationTypeFull:
                    return "Sempre";
                case EPrintPointBiometricAuthenticationType.EPrintPointBiometricAuthenticationTypePartial:
                    return "Parcial";
            }

            return string.Empty;
        }

        private string RetornarTamanhoAvancoImpressao(EPrintPointAdvanceSizeType tipoAvanco)
        {
            switch (tipoAvanco)
            {
                case EPrintPointAdvanceSizeType.EPrintPointAdvanceSizeTypeLarge:
                    return "Longo";
                case EPrintPointAdvanceSizeType.EPrintPointAdvanceSizeTypeMedium:
                    return "Médio";
                case EPrintPointAdvanceSizeType.EPrintPointAdvanceSizeTypeShort:
                    return "Pequeno";
                default:
                    return string.Empty;
            }
        }

        /// <summary>
        /// Values other than the two listed cut types return the enum's own name, not an empty
        /// label.
        /// </summary>
        private string RetornarTipoCorte(EPrintPointCutType tipoCorte)
        {
            switch (tipoCorte)
            {
                case EPrintPointCutType.EPrintPointCutTypeCOC:
                    return "Parcial";
                case EPrintPointCutType.EPrintPointCutTypeTC:
                    return "Total";
            }

            return tipoCorte.ToString();
        }

        /// <summary>
        /// Used by ReceberStatus. It labels the normal state "OK" and leaves the very-small-paper
        /// state as "Desconhecido", unlike ReceberStatusBobina.
        /// </summary>
        private string RetornarEstadoBobina(BobbinStateType estadoBobina)
        {
            switch (estadoBobina)
            {
                case BobbinStateType.BobbinStateTypeSmallPaper:
                    return "Pouco Papel";
                case BobbinStateType.BobbinStateTypeWithoutPaper:
                    return "Sem Papel";
                case BobbinStateType.BobbinStateTypeNormal:
                    return "OK";
                default:
                    return "Desconhecido";
            }
        }

        private string RetornarEstadoMRP(MRPStateType estadoMRP)
        {
            switch (estadoMRP)
            {
                case MRPStateType.MRPStateTypeError:
                    return "Erro";
                case MRPStateType.MRPStateTypeInitializing:
                    return "Inicializando";
                case MRPStateType.MRPStateTypeNormal:
                    return "Operação normal";
                case MRPStateType.MRPStateTypeWithoutEmployer:
                    return "Sem empregador";
                case MRPStateType.MRPStayeTypeWithoutReal:
                    return "Sem ativação inicial";
                default:
                    return "Desconhecido";
            }
        }

        private string RetornarEstadoREP(REPStateType estadoREP)
        {
            switch (estadoREP)
            {
                case REPStateType.REPStateTypeMaintenance:
                    return "Em manutenção";
                case REPStateType.REPStateTypeNormal:
                    return "Operação Normal";
            }

            return "Desconhecido";
        }

        /// <summary>
        /// Values other than AC and battery return the enum's own name.
        /// </summary>
        private string RetornarTipoAlimentacao(AlimentationType estadoREP)
        {
            switch (estadoREP)
            {
                case AlimentationType.AlimentationTypeAC:
                    return "Alimentação AC";
                case AlimentationType.AlimentationTypeBattery:
                    return "Alimentação por Bateria";
            }

            return estadoREP.ToString();
        }

        /// <summary>
        /// Sensor reported with a fingerprint, used by ReceberDigitais. Unlisted values fall back
        /// to the same type as the last return.
        /// </summary>
        private TipoBiometria RetornarTipoBiometria(EfingerPrintSensor tipoBiometria)
        {
            switch (tipoBiometria)
            {
                case EfingerPrintSensor.EfingerPrintSensorDigitalPersona:
                    return TipoBiometria.Digitalpersona;
                case EfingerPrintSensor.EfingerPrintSensorSuprema:
                    return TipoBiometria.Suprema;
            }

            return TipoBiometria.Digitalpersona;
        }

        /// <summary>
        /// Sensor reported in the status message, used by ReceberConfiguracoes for models other
        /// than the mini ones. Unlisted values, including the no-sensor value, fall back to the
        /// default type.
        /// </summary>
        private TipoBiometria RetornarTipoBiometria(EBiometricSensorType tipoBiometria)
        {
            switch (tipoBiometria)
            {
                case EBiometricSensorType.EBiometricSensorTypeDigitalPersona:
                    return TipoBiometria.Digitalpersona;
                case EBiometricSensorType.EBiometricSensorTypeSuprema:
                    return TipoBiometria.Suprema;
            }

            return TipoBiometria.Digitalpersona;
        }


        /// <summary>
        /// Used only for MiniPonto and MiniPontoMXP in ReceberConfiguracoes. Any firmware type
        /// whose name is not the one tested gets the default sensor type.
        /// </summary>
        private TipoBiometria RetornarTipoBiometria(EFirmwareType tipoFirmware)
        {
            if (tipoFirmware.ToString() == "MiniREPSuprema") // O enum do WatchComm não tem o valor do mini ponto Suprema. O enum é EFirmwareTypeMiniREPSuprema
            {
                return TipoBiometria.Suprema;
            }
            else
            {
                return TipoBiometria.Digitalpersona;
            }
        }

        /// <summary>
        /// Reverse of the sensor mapping, used when sending or excluding templates. Unlisted values
        /// fall back to the same library sensor as the last return.
        /// </summary>
        private EfingerPrintSensor RetornarTipoBiometria(TipoBiometria tipobiometria)
        {
            switch (tipobiometria)
            {
                case TipoBiometria.Suprema:
                    return EfingerPrintSensor.EfingerPrintSensorSuprema;
                case TipoBiometria.Digitalpersona:
                    return EfingerPrintSensor.EfingerPrintSensorDigitalPersona;
            }

            return EfingerPrintSensor.EfingerPrintSensorDigitalPersona;
        }

        /// <summary>
        /// Library finger to application finger, used when reading templates. Unlisted values
        /// become DedoAnelarDireito.
        /// </summary>
        private TipoDedo RetornarTipoDedo(EFingerPrintType tipoDedo)
        {
            switch (tipoDedo)
            {
                case EFingerPrintType.EFingerPrintTypeLeftFront1:
                    return TipoDedo.DedoPolegarEsquerdo;
                case EFingerPrintType.EFingerPrintTypeLeftFront2:
                    return TipoDedo.DedoIndicadorEsquerdo;
                case EFingerPrintType.EFingerPrintTypeLeftFront3:
                    return TipoDedo.DedoMedioEsquerdo;
                case EFingerPrintType.EFingerPrintTypeRightFront4:
                    return TipoDedo.DedoPolegarDireito;
                case EFingerPrintType.EFingerPrintTypeRightFront5:
                    return TipoDedo.DedoIndicadorDireito;
                case EFingerPrintType.EFingerPrintTypeRightFront6:
                    return TipoDedo.DedoMedioDireito;
                case EFingerPrintType.EFingerPrintTypeLeftLat7:
                    return TipoDedo.DedoLateralEsquerdo;
                case EFingerPrintType.EFingerPrintTypeLeftLat8:
                    return TipoDedo.DedoAnelarEsquerdo;
                case EFingerPrintType.EFingerPrintTypeRightLat9:
                    return TipoDedo.DedoLateralDireito;
                case EFingerPrintType.EFingerPrintTypeRightLat10:
                    return TipoDedo.DedoAnelarDireito;
                default:
                    return TipoDedo.DedoAnelarDireito;
            }
        }

        /// <summary>
        /// Application finger to library finger, used when sending templates. Each of the ten
        /// fingers maps back to the value the other RetornarTipoDedo gives it, so a template read
        /// and then resent keeps its fingers. Unlisted values become EFingerPrintTypeLeftLat7.
        /// </summary>
        private EFingerPrintType RetornarTipoDedo(TipoDedo tipoDedo)
        {
            switch (tipoDedo)
            {
                case TipoDedo.DedoMedioEsquerdo:
                    return EFingerPrintType.EFingerPrintTypeLeftFront3;
                case TipoDedo.DedoIndicadorDireito:
                    return EFingerPrintType.EFingerPrintTypeRightFront5;
                case TipoDedo.DedoPolegarEsquerdo:
                    return EFingerPrintType.EFingerPrintTypeLeftFront1;
                case TipoDedo.DedoMedioDireito:
                    return EFingerPrintType.EFingerPrintTypeRightFront6;
                case TipoDedo.DedoIndicadorEsquerdo:
                    return EFingerPrintType.EFingerPrintTypeLeftFront2;
                case TipoDedo.DedoPolegarDireito:
                    return EFingerPrintType.EFingerPrintTypeRightFront4;
                case TipoDedo.DedoLateralDireito:
                    return EFingerPrintType.EFingerPrintTypeRightLat9;
                case TipoDedo.DedoLateralEsquerdo:
                    return EFingerPrintType.EFingerPrintTypeLeftLat7;
                case TipoDedo.DedoAnelarDireito:
                    return EFingerPrintType.EFingerPrintTypeRightLat10;
                case TipoDedo.DedoAnelarEsquerdo:
                    return EFingerPrintType.EFingerPrintTypeLeftLat8;
                default:
                    return EFingerPrintType.EFingerPrintTypeLeftLat7;
            }
        }

        /// <summary>
        /// Builds the key "PIS-finger1-finger2" from the numeric TipoDedo values. For example PIS
        /// "12345" with fingers 4 and 5 gives "12345-4-5".
        /// </summary>
        private string RetornarTemplateCodigo(string identificador, TipoDedo dedo1, TipoDedo dedo2)
        {
            return string.Format("{0}-{1}-{2}", identificador, Convert.ToInt32(dedo1), Convert.ToInt32(dedo2));
        }

        /// <summary>
        /// Split on '-' into PIS and two finger numbers. An identifier that itself contains '-'
        /// would shift the segments read by position.
        /// </summary>
        private string[] DividirTemplateCodigo(string templateCodigo)
        {
            return templateCodigo.Split(Convert.ToChar("-"));
        }

        /// <summary>
        /// Returns true as soon as one of nine settings differs: keyboard and card access type,
        /// keyboard and card authentication, the two biometric authentication settings, and the
        /// 1:N, card and keyboard enable flags. Changes elsewhere, such as daylight saving or
        /// printer settings, give false and lead to the partial send.
        /// </summary>
        private bool VerificarAlteracaoConfiguracoes(DadosEquipamento dadosEquipamento, DadosEquipamento dadosAntigo)
        {
            WatchCommConfiguracao config = new WatchCommConfiguracao();

            WatchCommConfiguracao objEquipamento = config.ConverterConfiguracao(dadosEquipamento.Configuracao, dadosEquipamento.Tipo);
            WatchCommConfiguracao objSistema = config.ConverterConfiguracao(dadosAntigo.Configuracao, dadosAntigo.Tipo);

            if (objSistema.TecladoCodigo != objEquipamento.TecladoCodigo)
            {
                return true;
            }

            if (objSistema.TecladoAutenticacao != objEquipamento.TecladoAutenticacao)
            {
                return true;
            }

            if (objSistema.CrachaCodigo != objEquipamento.CrachaCodigo)
            {
                return true;
            }

            if (objSistema.CrachaAutenticacao != objEquipamento.CrachaAutenticacao)
            {
                return true;
            }

            if (objSistema.TipoAutenticacaoBiometria != objEquipamento.TipoAutenticacaoBiometria)
            {
                return true;
            }

            if (objSistema.AutenticacaoBiometria1N != objEquipamento.AutenticacaoBiometria1N)
            {
                return true;
            }

            if (objSistema.HabilitarBiometria1N != objEquipamento.HabilitarBiometria1N)
            {
                return true;
            }

            if (objSistema.HabilitarCracha != objEquipamento.HabilitarCracha)
            {
                return true;
            }

            if (objSistema.HabilitarTeclado != objEquipamento.HabilitarTeclado)
            {
                return true;
            }

            return false;
        }

        /// <summary>
        /// Clears the clock's whole credential list, with the CPF for REP models. Any exception,
        /// including a connection failure, becomes "Falha ao apagar credenciais.", so callers
        /// cannot tell these cases apart.
        /// </summary>
        private void ApagarCredenciais()
        {
            try
            {
                if (EhRepInmetro(m_configuracoes.Modelo))
                {
                    m_watchComm.ClearClockCredentialsList(m_configuracoes.Cpf);
                }
                else
                {
                    m_watchComm.ClearClockCredentialsList();
                }
            }
            catch
            {
                throw new ComunicacaoException("Falha ao apagar credenciais.");
            }
        }

        /// <summary>
        /// Non-REP models are assumed to have biometrics without asking the device. REP models
        /// query the status on every call, which adds a round trip each time the fingerprint
        /// helpers run.
        /// </summary>
        private bool VerificarEquipamentoPossuiBiometria()
        {
            if (!EhRepInmetro(m_configuracoes.Modelo))
            {
                return true;
            }

            PrintPointStatusMessage status = m_watchComm.GetPrintPointStatus();

            EBiometricSensorType sensor = status.BiometricSensor;

            return sensor != EBiometricSensorType.EBiometricSensorTypeNoSensor;
        }

        /// <summary>
        /// Sends one batch of people, either as removals (ehListaExclusao true) or as inclusions.
        /// Only inclusion lists are validated here, with task id 0 so no id is attached. The device
        /// must have an employer, the list size must not exceed EmployeesCapacity, and the master
        /// count must not exceed MasterCapacity. Example: capacity 100 with 101 entries throws
        /// before any change.
        /// </summary>
        private void EnviarColaboradores(List<Colaborador> listaColaboradores, TipoTarefa tarefa, bool ehListaExclusao)
        {
            if (!ehListaExclusao)
            {
                ConsistirDados(listaColaboradores, 0);
            }

            string mensagem = (ehListaExclusao) ? "Apagando {0} pessoa(s)..." : "Enviando {0} pessoa(s)...";
            PrintPointStatusMessage statusMessage = m_watchComm.GetPrintPointStatus();

            if (statusMessage.MRPState == MRPStateType.MRPStateTypeWithoutEmployer)
            {
                throw new ComunicacaoException("Não é possível enviar funcionários pois não há empregador cadastrado no equipamento.");
            }

            if (statusMessage.EmployeesCapacity < listaColaboradores.Count)
            {
                throw new ComunicacaoException(string.Format("O limite máximo de {0} funcionários foi atingido.", statusMessage.EmployeesCapacity));
            }

            if (statusMessage.MasterCapacity < listaColaboradores.Where(x => x.Master).Count())
            {
                throw new ComunicacaoException(string.Format("O limite máximo de {0} supervisores (Master) foi atingido.", statusMessage.MasterCapacity));
            }

            if (tarefa != TipoTarefa.EnvioPessoasAutomatico)
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao(mensagem, tarefa, MensagemComunicacao.TipoMensagem.Progressivo), listaColaboradores.Count);
            }

            bool existeRegistros = false;

            // The two lists filled below by AddEmployee and AddCredential are emptied first. They
            // are then sent as one batch by the Exclude or Include list calls.
            m_watchComm.ClearCredencialList();
            m_watchComm.ClearEmployeeList();

            try
            {
                if (ehListaExclusao)
                {
                    // Non-REP models delete the templates of entries marked Exclusao before
                    // removing them. Entries with another Operacao, such as system people found on
                    // the device, keep their templates through this step.
                    if (!EhRepInmetro(m_configuracoes.Modelo))
                    {
                        //Apagar digitais antes de excluir a pessoa.
                        List<string> pisExclusao = listaColaboradores.Where(x => x.Operacao == TipoOperacao.Exclusao).Select(x => x.Pis).ToList();
                        ApagarDigitais(pisExclusao, tarefa);
                    }

                    foreach (Colaborador Item in listaColaboradores)
                    {
                        VerificarCancelamento();

                        m_watchComm.AddEmployee(Item.Pis);

                        // A credential is staged only for entries with an identifier.
                        // existeRegistros then decides whether the credential list is sent at all.
                        if (Item.Identificador != null)
                        {
                            m_watchComm.AddCredential(Item.Identificador, Item.Pis, 0);
                            existeRegistros = true;
                        }
                    }

                    if (listaColaboradores.Count > 0)
                    {
                        // Credentials are excluded before employees in both branches, each with
                        // the CPF on REP models.
                        if (EhRepInmetro(m_configuracoes.Modelo))
                        {
                            if (existeRegistros)
                            {
                                VerificarCancelamento();
                                m_watchComm.ExcludeCredentialList(m_configuracoes.Cpf);
                            }

                            m_watchComm.ExcludeEmployeesList(m_configuracoes.Cpf);
                        }
                        else
                        {
                            if (existeRegistros)
                            {
                                VerificarCancelamento();
                                m_watchComm.ExcludeCredentialList();
                            }

                            m_watchComm.ExcludeEmployeesList();
                        }
                    }
                }
                else
                {
                    int qtdMaster = 0;

                    foreach (Colaborador item in listaColaboradores)
                    {
                        VerificarCancelamento();

                        if (item.Master)
                        {
                            qtdMaster++;
                        }

                        m_watchComm.AddEmployee(item.Pis, item.Nome, item.Senha);

                        // Only the exact RepInmetro model passes the CPF to AddMaster. Every other
                        // model, including the other REP variants, uses the overload without it.
                        if (item.Master && m_configuracoes.Modelo == WatchCommConfiguracao.TipoModelo.RepInmetro)
                        {
                            m_watchComm.AddMaster(item.Pis, item.Identificador, item.Senha, true, true, true, true, m_configuracoes.Cpf);
                        }
                        else if (item.Master)
                        {
                            m_watchComm.AddMaster(item.Pis, item.Identificador, item.Senha, true, true, true, true);
                        }

                        if (item.Identificador != null)
                        {
                            m_watchComm.AddCredential(item.Identificador, item.Pis, 0);
                            existeRegistros = true;
                        }
                    }

                    if (listaColaboradores.Count > 0)
                    {
                        // The master list is cleared and sent again only when the batch contains a
                        // master. It is sent before employees, and credentials go last.
                        if (qtdMaster > 0)
                        {
                            m_watchComm.ClearMasterList();
                            m_watchComm.SendMasterList();
                        }

                        if (EhRepInmetro(m_configuracoes.Modelo))
                        {
                            m_watchComm.IncludeEmployeesList(true, false, m_configuracoes.Cpf);

                            if (existeRegistros)
                            {
                                VerificarCancelamento();
                                m_watchComm.IncludeCredentialList(false, m_configuracoes.Cpf);
                            }
                        }
                        else
                        {
                            m_watchComm.IncludeEmployeesList(true, false);

                            if (existeRegistros)
                            {
                                VerificarCancelamento();
                                m_watchComm.IncludeCredentialList(false);
                            }
                        }
                    }
                }

                if (tarefa != TipoTarefa.EnvioPessoasAutomatico)
                {
                    string msgConcluido = (ehListaExclusao) ? "{0} pessoas excluídas." : "{0} pessoas enviadas.";
                    Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao(msgConcluido, tarefa, MensagemComunicacao.TipoMensagem.Sucesso), listaColaboradores.Count);
                }
            }
            catch (Exception ex) when (ex.Message == "OutOfMemory")
            {
                // A library "OutOfMemory" message during staging or sending is reported as
                // reaching the employee limit. Other exceptions pass through unchanged.
                throw new ComunicacaoException("O limite máximo de funcionários foi atingido.");
            }
        }

        /// <summary>
        /// Reads all device people page by page, acknowledging each page with
        /// ConfirmationReceiptEmployeeList until it returns null. Names are right-trimmed, PIS
        /// values lose leading zeros, and a password of "0" becomes empty. Credentials are only
        /// read for the REP protocol, so on other protocols Identificador stays null.
        /// </summary>
        private List<Colaborador> ReceberColaboradores(TipoTarefa tarefa)
        {
            List<Colaborador> listaRetorno = new List<Colaborador>();

            PrintPointEmployee[] listaRepEmployee = m_watchComm.InquiryEmployeeList();

            if (listaRepEmployee == null)
            {
                return listaRetorno;
            }

            List<PrintPointCredential> listaRepCredentials = new List<PrintPointCredential>();

            if (m_watchComm.Protocol.Type == WatchProtocolType.REPPrintPointIIITypeMXP)
            {
                listaRepCredentials = m_watchComm.InquiryCredentialsList(InquiryCredentialListSearchType.InquiryCredentialListSearchTypeAll);
            }

            // The status is read only to show the occupation count in the progress message.
            PrintPointStatusMessage statusMessage = m_watchComm.GetPrintPointStatus();

            if (tarefa != TipoTarefa.EnvioPessoasAutomatico)
            {
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Conferindo lista de pessoas ({0}) ...", tarefa, MensagemComunicacao.TipoMensagem.Sucesso), statusMessage.EmployeesOccupation);
            }

            while (listaRepEmployee != null)
            {
                foreach (PrintPointEmployee funcionario in listaRepEmployee)
                {
                    VerificarCancelamento();

                    // The credential is matched on the raw device PIS, before leading zeros are
                    // removed, and the first match wins.
                    listaRetorno.Add(new Colaborador
                    {
                        Nome = funcionario.Name.TrimEnd(),
                        Pis = ModuloGeral.TirarZerosEsquerda(funcionario.Pis),
                        Identificador = (listaRepCredentials != null) ? listaRepCredentials.Where(x => x.Pis == funcionario.Pis).Select(x => x.Credential).FirstOrDefault() : null,
                        Senha = (funcionario.Password != "0") ? funcionario.Password : string.Empty
                    });
                }

                //Recebe a próxima lista
                listaRepEmployee = m_watchComm.ConfirmationReceiptEmployeeList();
            }

            return listaRetorno;
        }

        /// <summary>
        /// Turns system people into Colaborador entries with accents removed from the name.
        /// Inactive people, and people whose level blocks this device, get Exclusao. Everyone else
        /// keeps the default Inclusao. A password, when present, is stored as its decimal text.
        /// </summary>
        private List<Colaborador> ConverterEstruturaColaborador(List<DadosPessoa> listaPessoas, List<DadosNiveis> listaNiveis, int equipamentoId, bool ehManutencaoPessoas)
        {
            List<Colaborador> listaColaboradores = new List<Colaborador>();

            foreach (DadosPessoa pessoa in listaPessoas)
            {
                VerificarCancelamento();

                Colaborador colaborador = new Colaborador
                {
                    Pis = pessoa.Pis,
                    Nome = ModuloGeral.TirarAcentos(pessoa.Nome),
                    Identificador = pessoa.NumeroIdentificador,
                    Master = pessoa.Master
                };

                // Caso a pessoa esteja inativa
                if (pessoa.Estado == DadosPessoa.EstadoPessoa.Inativo)
                {
                    colaborador.Operacao = TipoOperacao.Exclusao;
                }

                if (EhPessoaNivelBloqueado(listaNiveis, pessoa.NivelId, equipamentoId, ehManutencaoPessoas))
                {
                    colaborador.Operacao = TipoOperacao.Exclusao;
                }

                if (pessoa.Senha.HasValue)
                {
                    colaborador.Senha = pessoa.Senha.Value.ToString();
                }

                listaColaboradores.Add(colaborador);
            }

            return listaColaboradores;
        }

        /// <summary>
        /// A person with no level, or with a level id missing from listaNiveis, is never blocked.
        /// Otherwise they are blocked when their level has no item for this equipment, unless this
        /// is a maintenance run. Example: level 5 covers equipments 1 and 2, so on equipment 3 the
        /// person is blocked.
        /// </summary>
        private bool EhPessoaNivelBloqueado(List<DadosNiveis> listaNiveis, int? pessoaNivelId, int equipamentoId, bool ehManutencaoPessoas)
        {
            DadosNiveis dadosNivel = listaNiveis.FirstOrDefault(x => pessoaNivelId.HasValue && x.Id == pessoaNivelId.Value);

            if (dadosNivel == null)
            {
                return false;
            }

            DadosNivelItem itemEquipamentoPonto = dadosNivel.Itens.FirstOrDefault(x => x.EquipamentoId == equipamentoId);

            return itemEquipamentoPonto == null && !ehManutencaoPessoas;
        }

        /// <summary>
        /// Checks five rules per person: valid PIS, identifier of at most 20 characters, identifier
        /// present unless Exclusao, identifier of digits only, and password present for masters.
        /// The loop stops once any one category reaches 10 entries. The categories are then checked
        /// in that order, and the first one with entries throws, so one call reports at most one
        /// category.
        /// </summary>
        private void ConsistirDados(List<Colaborador> listaColaboradores, int envioAutomaticoId)
        {
            // Valida problemas com os dados da pessoa

            StringBuilder errosPIs = new StringBuilder();
            StringBuilder errosIdentificador = new StringBuilder();
            StringBuilder errosSemIdentificador = new StringBuilder();
            StringBuilder errosCaracteresIdentificador = new StringBuilder();
            StringBuilder errosSemSenha = new StringBuilder();

            int contadorErrosPis = 0;
            int contadorErrosIdentificador = 0;
            int contadorErrosSemIdentificador = 0;
            int contadorErrosCaracteresIdentificador = 0;
            int contadorErrosSemSenha = 0;

            foreach (Colaborador colaborador in listaColaboradores)
            {
                if (!ModuloGeral.ValidarPis(colaborador.Pis))
                {
                    errosPIs.AppendLine("Pessoas com PIS inválido ou inexistente:");
                    errosPIs.AppendLine(colaborador.Nome);
                    contadorErrosPis++;
                }

                if (contadorErrosPis >= 10)
                {
                    errosPIs.Append("Entre outros...");
                    break;
                }

                if (colaborador.Identificador != null && colaborador.Identificador.Length > 20)
                {
                    errosIdentificador.AppendLine("Pessoas com número identificador acima de 20 dígitos:");
                    errosIdentificador.AppendLine(colaborador.Nome);
                    contadorErrosIdentificador++;
                }

                if (contadorErrosIdentificador >= 10)
                {
                    errosIdentificador.Append("Entre outros...");
                    break;
                }

                // Removal entries may lack an identifier, because they are removed by PIS.
                if (string.IsNullOrEmpty(colaborador.Identificador) && colaborador.Operacao != TipoOperacao.Exclusao)
                {
                    errosSemIdentificador.AppendLine("Pessoas com número identificador inexistente:");
                    errosSemIdentificador.AppendLine(colaborador.Nome);
                    contadorErrosSemIdentificador++;
                }

                if (contadorErrosSemIdentificador >= 10)
                {
                    errosSemIdentificador.Append("Entre outros...");
                    break;
                }

                if (colaborador.Identificador != null && colaborador.Identificador.ToCharArray().Any(x => !char.IsNumber(x)))
                {
                    errosCaracteresIdentificador.AppendLine("Pessoas com número identificador inválido:");
                    errosCaracteresIdentificador.AppendLine(colaborador.Nome);
                    contadorErrosCaracteresIdentificador++;
                }

                if (contadorErrosCaracteresIdentificador >= 10)
                {
                    errosCaracteresIdentificador.Append("Entre outros...");
                    break;
                }

                // Master accounts need a non-blank password, because AddMaster sends Senha.
                if (string.IsNullOrWhiteSpace(colaborador.Senha) && colaborador.Master)
                {
                    errosSemSenha.AppendLine("Pessoa configurada como Master e com Senha no Equipamento inexistente:");
                    errosSemSenha.AppendLine(colaborador.Nome);
                    contadorErrosSemSenha++;
                }

                if (contadorErrosSemSenha >= 10)
                {
                    errosSemSenha.Append("Entre outros...");
                    break;
                }
            }

            VerificarMensagemErro(errosPIs, envioAutomaticoId);
            VerificarMensagemErro(errosIdentificador, envioAutomaticoId);
            VerificarMensagemErro(errosSemIdentificador, envioAutomaticoId);
            VerificarMensagemErro(errosCaracteresIdentificador, envioAutomaticoId);
            VerificarMensagemErro(errosSemSenha, envioAutomaticoId);
        }

        /// <summary>
        /// Throws PessoasException with the collected text. A positive task id is stored in Data
        /// under "envioAutomaticoId" so the caller can link the failure to that queued task. Zero
        /// leaves Data empty.
        /// </summary>
        private void VerificarMensagemErro(StringBuilder mensagem, int envioAutomaticoId)
        {
            if (mensagem.Length > 0)
            {
                PessoasException ex = new PessoasException(mensagem.ToString());

                if (envioAutomaticoId > 0)
                {
                    ex.Data.Add("envioAutomaticoId", envioAutomaticoId);
                }

                throw ex;
            }
        }

        /// <summary>
        /// Handles person tasks one at a time, each with its own EnviarColaboradores call.
        /// ChaveAnterior holds the previous PIS and identifier. Example: previous PIS 111 and new
        /// PIS 222 first removes 111 under its old identifier, then sends 222. The device list is
        /// read once before the loop and is not refreshed after the sends.
        /// </summary>
        private void ProcessarPessoasEnvioAutomatico(DadosEquipamento dadosEquipamento, IEnumerable<DadosEnvioAutomatico> listaEnviosPessoas, List<DadosNiveis> listaNiveis)
        {
            int contadorEnvio = 0;
            int contadorExclusao = 0;
            List<Colaborador> listaEnvioAutomatico = new List<Colaborador>();

            List<Colaborador> listaColaboradoresNoEquipamento = ReceberColaboradores(TipoTarefa.EnvioPessoasAutomatico);

            foreach (DadosEnvioAutomatico envioAutomatico in listaEnviosPessoas)
            {
                bool pisAnteriorExisteNaMemoria = false;
                Colaborador envioColaborador = new Colaborador();

                // The list is reused, so it is emptied for each task. Each EnviarColaboradores
                // call below sees only the current person.
                listaEnvioAutomatico.Clear();

                string pisAnterior = ModuloGeral.RetornarPisChaveAnterior(envioAutomatico.ChaveAnterior);
                string identificadorAnterior = ModuloGeral.RetornarIdentificadorChaveAnterior(envioAutomatico.ChaveAnterior);

                if (!string.IsNullOrWhiteSpace(pisAnterior))
                {
                    pisAnteriorExisteNaMemoria = listaColaboradoresNoEquipamento.Any(x => x.Pis == pisAnterior);
                }

                // Previous PIS absent from the device, or no previous PIS at all, together with a
                // deleted task means nothing is sent.
                if (!pisAnteriorExisteNaMemoria && envioAutomatico.Excluido)
                {
                    // Usuário cadastrou e excluiu antes de enviar. Entende que o usuário nunca foi para o rep. Logo não faz nada
                    continue;
                }

                if (!envioAutomatico.Excluido)
                {
                    envioColaborador.Pis = envioAutomatico.Pessoa.Pis;
                    envioColaborador.Nome = ModuloGeral.TirarAcentos(envioAutomatico.Pessoa.Nome);
                    envioColaborador.Identificador = envioAutomatico.Pessoa.NumeroIdentificador;
                    envioColaborador.Master = envioAutomatico.Pessoa.Master;

                    if (envioAutomatico.Pessoa.Senha.HasValue)
                    {
                        envioColaborador.Senha = envioAutomatico.Pessoa.Senha.Value.ToString();
                    }

                    // A blocked level removes the person under the current PIS and identifier, not
                    // under ChaveAnterior.
                    if (EhPessoaNivelBloqueado(listaNiveis, envioAutomatico.Pessoa.NivelId, dadosEquipamento.Id, false))
                    {
                        //Caso o equipamento tenha sido excluído no nivel, a pessoa sera enviada como exclusão.
                        envioColaborador.Operacao = TipoOperacao.Exclusao;
                        listaEnvioAutomatico.Add(envioColaborador);

                        ConsistirDados(listaEnvioAutomatico, envioAutomatico.Id);

                        EnviarColaboradores(listaEnvioAutomatico, TipoTarefa.EnvioPessoasAutomatico, true);
                        contadorExclusao++;
                    }
                    else if (envioAutomatico.Pessoa.Estado == DadosPessoa.EstadoPessoa.Inativo)
                    {
                        envioColaborador.Operacao = TipoOperacao.Exclusao;
                        listaEnvioAutomatico.Add(envioColaborador);

                        ConsistirDados(listaEnvioAutomatico, envioAutomatico.Id);

                        EnviarColaboradores(listaEnvioAutomatico, TipoTarefa.EnvioPessoasAutomatico, true);
                        contadorExclusao++;
                    }
                    else
                    {
                        // Alteracao when the previous PIS was found on the device, Inclusao
                        // otherwise. EnviarColaboradores stages both the same way.
                        envioColaborador.Operacao = pisAnteriorExisteNaMemoria ? TipoOperacao.Alteracao : TipoOperacao.Inclusao;

                        EquipamentoModelo modelo = new EquipamentoModelo();

                        // The old key is removed first when the PIS changed, or when the
                        // identifier changed and the model type keeps identifiers for exclusion. A
                        // missing ChaveAnterior skips this step.
                        if (!string.IsNullOrEmpty(envioAutomatico.ChaveAnterior) && (envioAutomatico.Pessoa.Pis != pisAnterior || (envioAutomatico.Pessoa.NumeroIdentificador != identificadorAnterior && modelo.GuardaIdentificadorParaExclusao(dadosEquipamento.Tipo))))
                        {
                            //Pis alterado ou Identificador Alterado sendo necessario guardar o identificador

                            envioColaborador.Pis = pisAnterior;
                            envioColaborador.Identificador = identificadorAnterior;

                            listaEnvioAutomatico.Add(envioColaborador);

                            ConsistirDados(listaEnvioAutomatico, envioAutomatico.Id);

                            EnviarColaboradores(listaEnvioAutomatico, TipoTarefa.EnvioPessoasAutomatico, true);
                            contadorExclusao++;

                            // The same object is reused for the inclusion. It is taken out of the
                            // list, and its PIS and identifier are reset to the current values
                            // below.
                            listaEnvioAutomatico.Remove(envioColaborador);
                        }

                        envioColaborador.Pis = envioAutomatico.Pessoa.Pis;
                        envioColaborador.Identificador = envioAutomatico.Pessoa.NumeroIdentificador;

                        listaEnvioAutomatico.Add(envioColaborador);

                        ConsistirDados(listaEnvioAutomatico, envioAutomatico.Id);

                        EnviarColaboradores(listaEnvioAutomatico, TipoTarefa.EnvioPessoasAutomatico, false);
                        contadorEnvio++;
                    }
                }
                else
                {
                    // A deleted task removes the person by the previous PIS and identifier.
                    // ChaveAnterior itself is used as the name, so this person is never read from
                    // Pessoa.
                    envioColaborador.Operacao = TipoOperacao.Exclusao;
                    envioColaborador.Pis = pisAnterior;
                    envioColaborador.Nome = envioAutomatico.ChaveAnterior;
                    envioColaborador.Identificador = identificadorAnterior;
                    listaEnvioAutomatico.Add(envioColaborador);

                    ConsistirDados(listaEnvioAutomatico, envioAutomatico.Id);
                    EnviarColaboradores(listaEnvioAutomatico, TipoTarefa.EnvioPessoasAutomatico, true);
                    contadorExclusao++;
                }
            }

            //Informa o total de envios, pois a tela não irá atualizar a contagem automaticamente
            if (contadorExclusao > 0)
            {
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} pessoa(s) apagada(s).", TipoTarefa.EnvioPessoasAutomatico, MensagemComunicacao.TipoMensagem.Sucesso), contadorExclusao);
            }

            if (contadorEnvio > 0)
            {
                Mensagem?.Invoke(dadosEquipamento.Id, new MensagemComunicacao("{0} pessoa(s) enviada(s).", TipoTarefa.EnvioPessoasAutomatico, MensagemComunicacao.TipoMensagem.Sucesso), contadorEnvio);
            }
        }

        /// <summary>
        /// Validates every person before sending anything, using each task's id so PessoasException
        /// points at the right task. It then sends all templates in one EnviarDigitais call. The
        /// entries carry the default Inclusao value, so an identifier is required. Every selected
        /// task must have a non-null Pessoa.
        /// </summary>
        private void ProcessarBiometriasEnvioAutomatico(IEnumerable<DadosEnvioAutomatico> listaEnviosBiometrias)
        {
            List<DadosPessoa> pessoas = new List<DadosPessoa>();

            foreach (DadosEnvioAutomatico envio in listaEnviosBiometrias)
            {
                pessoas.Add(envio.Pessoa);

                List<Colaborador> listaColaborador = new List<Colaborador>()
                {
                    new Colaborador
                    {
                        Pis = envio.Pessoa.Pis,
                        Nome = envio.Pessoa.Nome,
                        Identificador = envio.Pessoa.NumeroIdentificador
                    }
                };

                ConsistirDados(listaColaborador, envio.Id);
            }

            EnviarDigitais(pessoas, TipoTarefa.EnvioBiometriasAutomatico);
        }

        /// <summary>
        /// Builds label–value pairs for display from a single status read. Smart-card sector
        /// details appear only for the read-registration mode, and personalization size and code
        /// only when personalization is used. A null status returns an empty list.
        /// </summary>
        private List<KeyValuePair<string, string>> ReceberStatus()
        {
            List<KeyValuePair<string, string>> status = new List<KeyValuePair<string, string>>();

            PrintPointStatusMessage dadosMsg = m_watchComm.GetPrintPointStatus();

            if (dadosMsg != null)
            {
                status.Add(new KeyValuePair<string, string>("Data e Hora", dadosMsg.DataAndTime.ToString()));
                status.Add(new KeyValuePair<string, string>("Utiliza 2 de 5 Intercalado", dadosMsg.Enabled_2Of5Intercalary ? "Sim" : "Não"));
                status.Add(new KeyValuePair<string, string>("Utiliza 2 de 5 Dimep", dadosMsg.Enabled_2of5Dimep ? "Sim" : "Não"));
                status.Add(new KeyValuePair<string, string>("Utiliza 3 de 9", dadosMsg.Enabled_3Of9 ? "Sim" : "Não"));
                status.Add(new KeyValuePair<string, string>("Utiliza Magnético Dimep", dadosMsg.Enabled_MagneticDIMEP ? "Sim" : "Não"));
                status.Add(new KeyValuePair<string, string>("Utiliza ABA", dadosMsg.Enabled_ABA ? "Sim" : "Não"));
                status.Add(new KeyValuePair<string, string>("Utiliza Wiegand 26 Bits", dadosMsg.Enabled_Wiegand26Bits ? "Sim" : "Não"));
                status.Add(new KeyValuePair<string, string>("Utiliza Wiegand 35 Bits", dadosMsg.Enabled_Wiegand35Bits ? "Sim" : "Não"));
                status.Add(new KeyValuePair<string, string>("Utiliza Wiegand 32 Bits Especial", dadosMsg.Enabled_SpecialWiegand32Bits ? "Sim" : "Não"));
                status.Add(new KeyValuePair<string, string>("SmartCard", RetornarValorSmartCard(dadosMsg.SmartCardUseType)));

                if (dadosMsg.SmartCardUseType == EPrintPointSmartCardUseType.EPrintPointSmartCardUseTypeReadRegistration)
                {
                    status.Add(new KeyValuePair<string, string>("Setor", dadosMsg.SmartCardSector.ToString()));
                    status.Add(new KeyValuePair<string, string>("Bloco", dadosMsg.SmartCardBlock.ToString()));
                    status.Add(new KeyValuePair<string, string>("OffSet", dadosMsg.SmartCardOffSet.ToString()));
                    status.Add(new KeyValuePair<string, string>("Quantidade de Dígitos", dadosMsg.SmartCardDigitsNumber.ToString()));
                }

                status.Add(new KeyValuePair<string, string>("Formato 2 de 5 Intercalado", dadosMsg.Format_2Of5Intercalary));
                status.Add(new KeyValuePair<string, string>("Formato 2 de 5 Dimep", dadosMsg.Format_2of5Dimep));
                status.Add(new KeyValuePair<string, string>("Formato 3 de 9", dadosMsg.Format_3Of9));
                status.Add(new KeyValuePair<string, string>("Formato Magnético Dimep", dadosMsg.Format_MagneticDIMEP));
                status.Add(new KeyValuePair<string, string>("Formato ABA", dadosMsg.Format_ABA));
                status.Add(new KeyValuePair<string, string>("Formato Wiegand 26 Bits", dadosMsg.Format_Wiegand26Bits));
                status.Add(new KeyValuePair<string, string>("Formato Wiegand 35 Bits", dadosMsg.Format_Wiegand35Bits));
                status.Add(new KeyValuePair<string, string>("Formato Wiegand 37 Bits Especial", dadosMsg.Format_Wiegand37Bits));
                status.Add(new KeyValuePair<string, string>("Formato SmartCard", dadosMsg.Format_SmartCard));
                status.Add(new KeyValuePair<string, string>("Tipo Criptografia", RetornarTipoCriptografia(dadosMsg.EncryptionType)));
                status.Add(new KeyValuePair<string, string>("Vetor 1", dadosMsg.Vector1));
                status.Add(new KeyValuePair<string, string>("Vetor 2", dadosMsg.Vector2));
                status.Add(new KeyValuePair<string, string>("Verificador 1", dadosMsg.Checker1));
                status.Add(new KeyValuePair<string, string>("Verificador 2", dadosMsg.Checker2));
                status.Add(new KeyValuePair<string, string>("Utiliza formato especial magnético", dadosMsg.SpecialFormatMagneticDimep1 ? "Sim" : "Não"));
                status.Add(new KeyValuePair<string, string>("Utiliza formato especial ABA", dadosMsg.SpecialFormatABA1 ? "Sim" : "Não"));
                status.Add(new KeyValuePair<string, string>("Tipo de Personalização", RetornarTipoPersonalizacao(dadosMsg.PersonalizationType)));

                if (dadosMsg.PersonalizationType != EPrintPointPersonalizationType.EPrintPointPersonalizationTypeNO)
                {
                    status.Add(new KeyValuePair<string, string>("Tamanho do cartão personalizado", dadosMsg.PersonalizationDigitsNumber.ToString()));
                    status.Add(new KeyValuePair<string, string>("Código de personalização", dadosMsg.PersonalizationCode.ToString()));
                }

                status.Add(new KeyValuePair<string, string>("Cartão - Habilitado", dadosMsg.Card_Enabled ? "Sim" : "Não"));
                // Any access type other than Credential is labelled "PIS". The keyboard line below
                // follows the same rule.
                status.Add(new KeyValuePair<string, string>("Cartão - Credencial ou PIS", dadosMsg.Card_AccessType == EPrintPointAccessType.EPrintPointAccessTypeCredential ? "Credencial" : "PIS"));
                status.Add(new KeyValuePair<string, string>("Cartão - Autenticação", RetornarTipoAutenticacao(dadosMsg.Card_AuthenticationType)));
                status.Add(new KeyValuePair<string, string>("Teclado - Habilitado", dadosMsg.KeyBoard_Enabled ? "Sim" : "Não"));
                status.Add(new KeyValuePair<string, string>("Teclado - Credencial ou PIS", dadosMsg.KeyBoard_AccessType == EPrintPointAccessType.EPrintPointAccessTypeCredential ? "Credencial" : "PIS"));
                status.Add(new KeyValuePair<string, string>("Teclado - Autenticação", RetornarTipoAutenticacao(dadosMsg.KeyBoard_AuthenticationType)));
                status.Add(new KeyValuePair<string, string>("Identificação - 1 para N Habilitado", dadosMsg.Identification_Enabled ? "Sim" : "Não"));
                status.Add(new KeyValuePair<string, string>("Identificação - Autenticação", RetornarTipoIdentificacaoAutenticacao(dadosMsg.Identification_AuthenticationTypeIdentification)));
                status.Add(new KeyValuePair<string, string>("Autenticação biométrica", RetornarTipoAutenticacaoBiometrica(dadosMsg.Authentication)));
                status.Add(new KeyValuePair<string, string>("Capacidade de Funcionários", dadosMsg.EmployeesCapacity.ToString()));
                status.Add(new KeyValuePair<string, string>("Ocupação de Funcionários", dadosMsg.EmployeesOccupation.ToString()));
                status.Add(new KeyValuePair<string, string>("Capacidade de Credenciais", dadosMsg.CredentialsCapacity.ToString()));
                status.Add(new KeyValuePair<string, string>("Capacidade do Módulo Biométrico", dadosMsg.BiometricModuleCapacity.ToString()));
                status.Add(new KeyValuePair<string, string>("Ocupação de Credenciais", dadosMsg.CredentialsOccupation.ToString()));
                status.Add(new KeyValuePair<string, string>("Capacidade de Templates", dadosMsg.FingerPrintCapacity.ToString()));
                status.Add(new KeyValuePair<string, string>("Ocupação de Templates", dadosMsg.FingerPrintOccupation.ToString()));
                status.Add(new KeyValuePair<string, string>("Ocupação da MRP em % de Cluster", dadosMsg.MRPOccupationInClustersPercentage.ToString()));
                status.Add(new KeyValuePair<string, string>("Último NSR", dadosMsg.FinallyNSR));
                status.Add(new KeyValuePair<string, string>("Total de registros de ponto", dadosMsg.TotalRecordsPoint));
                status.Add(new KeyValuePair<string, string>("Quantidade de registros de ponto não recolhidos", dadosMsg.RecordsPointToCollect));
                status.Add(new KeyValuePair<string, string>("Capacidade de Supervisores", dadosMsg.MasterCapacity.ToString()));
                status.Add(new KeyValuePair<string, string>("Ocupação de Supervisores", dadosMsg.MasterOccupation.ToString()));
                status.Add(new KeyValuePair<string, string>("Nº de Série do REP", dadosMsg.SerialNumber));
                status.Add(new KeyValuePair<string, string>("Nº de Série da Placa", dadosMsg.SerialNumberPlate));
                status.Add(new KeyValuePair<string, string>("Nº de Série da MRP", dadosMsg.MRPSerialNumber));
                status.Add(new KeyValuePair<string, string>("Nº de Lacre da MRP", dadosMsg.MRPSealNumber));
                status.Add(new KeyValuePair<string, string>("Versão do Firmware", dadosMsg.FirmwareVersion));
                status.Add(new KeyValuePair<string, string>("Versão do Firmware da MRP", dadosMsg.MRPFirmwareVersion));
                status.Add(new KeyValuePair<string, string>("MAC Address", dadosMsg.MACAddress));
                status.Add(new KeyValuePair<string, string>("Tamanho do Avanço de Impressão", RetornarTamanhoAvancoImpressao(dadosMsg.PrinterAdvanceSize)));
                status.Add(new KeyValuePair<string, string>("Tipo do Corte", RetornarTipoCorte(dadosMsg.PrinterCutType)));
                status.Add(new KeyValuePair<string, string>("Estado da Bobina", RetornarEstadoBobina(dadosMsg.BobbinState)));
                status.Add(new KeyValuePair<string, string>("Estado da MRP", RetornarEstadoMRP(dadosMsg.MRPState)));
                status.Add(new KeyValuePair<string, string>("Estado do REP", RetornarEstadoREP(dadosMsg.REPState)));
                status.Add(new KeyValuePair<string, string>("Possui marcações?", dadosMsg.HasMarkingPoints ? "Sim" : "Não"));
                status.Add(new KeyValuePair<string, string>("Possui novos templates ?", dadosMsg.HasNewFingerprints ? "Sim" : "Não"));
                status.Add(new KeyValuePair<string, string>("Gerando AFD?", dadosMsg.AFDGeneration == AFDGenerationType.AFDGenerationYes ? "Sim" : "Não"));
                status.Add(new KeyValuePair<string, string>("Gerando RIM?", dadosMsg.RIMGeneration == RIMGenerationType.RIMGenerationYes ? "Sim" : "Não"));
                status.Add(new KeyValuePair<string, string>("Tipo de Alimentação", RetornarTipoAlimentacao(dadosMsg.AlimentationType)));
            }

            return status;
        }

        /// <summary>
        /// Reads "tipoReposicionamentoMemoria" from dados.Dados. "1" repositions to the date in
        /// "dataMrp", and "2" to the NSR in "nsrMrp" plus one, sent as text (for example "150"
        /// becomes "151"). Any other value uses the parameterless overload.
        /// </summary>
        private void ReposicionarMemoria(DadosConfiguracoesAdicionais dados)
        {
            string tipoReposicionamento = dados.Dados.Find(x => x.Key == "tipoReposicionamentoMemoria").Value;

            switch (tipoReposicionamento)
            {
                case "1":
                    DateTime dataMRP = Convert.ToDateTime(dados.Dados.Find(x => x.Key == "dataMrp").Value);
                    m_watchComm.RepositioningMRPRecordsPointer(dataMRP);
                    break;
                case "2":
                    string nsrPonto = (Convert.ToInt32(dados.Dados.Find(x => x.Key == "nsrMrp").Value) + 1).ToString();
                    m_watchComm.RepositioningMRPRecordsPointer(nsrPonto);
                    break;
                default:
                    m_watchComm.RepositioningMRPRecordsPointer();
                    break;
            }
        }

        /// <summary>
        /// Must run before Conectar, because Conectar and every model test read the two fields set
        /// here. The configuration is converted from the stored form using the device type.
        /// </summary>
        private void InformarDadosEquipamento(DadosEquipamento dadosEquipamento)

        {
            WatchCommConfiguracao configModelo = new WatchCommConfiguracao();

            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = configModelo.ConverterConfiguracao(dadosEquipamento.Configuracao, dadosEquipamento.Tipo);
        }

        /// <summary>
        /// Working record shared by the people methods. Operacao decides which pass handles an
        /// entry and which validations apply in ConsistirDados. Identificador null means no
        /// credential is staged, and Master means the entry also goes to AddMaster.
        /// </summary>
        public class Colaborador
        {
            public TipoOperacao Operacao { get; set; }
            public string Pis { get; set; }
            public string Nome { get; set; }
            public string Identificador { get; set; }
            public string Senha { get; set; }
            public bool Master { get; set; }
        }

        public enum TipoOperacao : byte
        {
            Inclusao = 0,
            Alteracao = 1,
            Exclusao = 2,
            LimparLista = 3
        }
    }
}
