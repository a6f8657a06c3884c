/*
 * Drives one device through the InnerRep SDK. It sends date and time, the employer, person lists
 * with the device configuration, and biometric templates. It reads back people, templates, paper
 * status and punch records, and it erases people or templates. Public operations first reach
 * Conectar, directly or through a method they call, which applies the network settings held in
 * m_configuracoes; then they stage data in lists kept by the single SDK object and run the SDK
 * call that transmits or fetches them. Person sends rebuild the whole employee list, so people
 * already on the device are read first and sent again unless the request removes them. Failures
 * surface as ComunicacaoException or PessoasException, and CancelarComunicacao stops any loop that
 * checks the cancel flag.
 */
using Newtonsoft.Json;
using Sdk_Inner_Rep;
using Galnelia.Comunicacao;
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Threading;

namespace Galnelia.Comunicacao.InnerRep
{
    /// <summary>
    /// One instance serves one device. The configuration is parsed in the constructor, and the SDK
    /// object keeps its staged employee and bio lists between calls, so every operation on the same
    /// instance works on that shared state.
    /// </summary>
    public class InnerRepComunicacao
    {
        #region Campos

        /// <summary>
        /// Set only by CancelarComunicacao and never set back to false in this class, so after a
        /// cancel every later VerificarCancelamento on this instance throws.
        /// </summary>
        private bool m_cancelar;
        /// <summary>
        /// Holds the staged lists. LimpaListaEmpregados/IncluiEmpregadoLista and
        /// LimpaListaBio/IncluiUsuarioListaBio/IncluiIdUsuarioNaListaBio fill them before the call
        /// that transmits or fetches.
        /// </summary>
        private readonly InnerRepSdk m_innerRep;
        /// <summary>
        /// Not readonly because ReceberRegistros reparses it from the device data, then advances
        /// UltimoNSRLido and sets NumeroSerial on it before writing it back.
        /// </summary>
        private InnerRepConfiguracao m_configuracoes;
        /// <summary>
        /// Supplies the device Id used in every progress event, the Ip passed in Conectar and the
        /// configuration string that ReceberRegistros reads and overwrites.
        /// </summary>
        private readonly DadosEquipamento m_dadosEquipamento;

        #endregion

        #region Eventos

        /// <summary>
        /// Raised with the device Id and a MensagemComunicacao; the extra arguments passed in this
        /// class are counts, such as the number of people or the current position and total.
        /// </summary>
        public event EquipamentoMensagemEventHandler Mensagem;

        #endregion

        #region Construtores

        /// <summary>
        /// Only parses the configuration for dadosEquipamento.Tipo; no SDK call is made until an
        /// operation runs Conectar.
        /// </summary>
        public InnerRepComunicacao(DadosEquipamento dadosEquipamento)
        {
            m_innerRep = new InnerRepSdk();
            m_dadosEquipamento = dadosEquipamento;
            m_configuracoes = new InnerRepConfiguracao().ConverterConfiguracao(dadosEquipamento.Configuracao, dadosEquipamento.Tipo);
        }

        #endregion

        #region Métodos

        /// <summary>
        /// Sets network model, bio model and address before any transfer, and throws if the step
        /// that decides the connection fails. Nested operations call it again, for example
        /// ListarPessoas inside EnviarPessoasHorarios, so the same settings are applied more than
        /// once per send.
        /// </summary>
        private void Conectar()
        {
            m_innerRep.DefineModeloRede((int)m_configuracoes.TipoRedeComunicacao);
            m_innerRep.DefineModeloBio(2);

            // ret from this call is replaced in the device-initiated mode, and in the other mode
            // when Porta is above zero; only with Porta 0 in the other mode does this value reach
            // the final check.
            var ret = m_innerRep.DefineParametrosComunicacao(m_dadosEquipamento.Ip, m_configuracoes.ChaveComunicacao);
            if (m_configuracoes.ModoConexao == InnerRepConfiguracao.TipoModoConexao.InnerRepInicia)
            {
                // In the device-initiated mode a failure here throws a message of its own; for
                // Wifi the result of EnviaConfiguracoesRepClient is the value checked at the end.
                ret = m_innerRep.DefineRepIniciaConexao(m_configuracoes.Porta, m_configuracoes.TempoEspera);
                if (ret != 0) { throw new ComunicacaoException("Não foi possível definir a porta do servidor no equipamento."); }

                if (m_configuracoes.TipoRedeComunicacao == InnerRepConfiguracao.TipoRede.Wifi)
                {
                    m_innerRep.ConfiguraInnerRepClient(true, false, m_configuracoes.IpServidor, m_configuracoes.Porta, m_configuracoes.MascaraRede, m_configuracoes.Gateway, m_configuracoes.IntervaloComunicacao, m_configuracoes.TempoEspera);
                    ret = m_innerRep.EnviaConfiguracoesRepClient();
                }
            }
            else
            {
                if (m_configuracoes.Porta > 0)
                    ret = m_innerRep.DefinePortaComunicacao(m_configuracoes.Porta);
            }

            // Any non-zero code left in ret ends the operation before data is staged or sent.
            if (ret != 0) { throw new ComunicacaoException("Não foi possível conectar com o equipamento."); }
        }

        /// <summary>
        /// Connects and sends the clock; a non-zero SDK code is the only failure signal.
        /// </summary>
        public void EnviarDataHora()
        {
            Conectar();
            if (m_innerRep.EnviaRelogio() != 0)
            {
                throw new ComunicacaoException("Falha ao enviar data e hora.");
            }
        }

        /// <summary>
        /// Converte as configurações para string e grava no equipamento
        /// </summary>
        private void EnviarConfiguracoes(DadosEmpregador dadosEmpregador)
        {
            // Runs last in EnviarPessoasHorarios and ApagarPessoas, after the employee list has
            // been staged, so the list is already built when EnviaConfiguracoes runs.
            var horarioVerao = ConverterEstruturaHorarioVerao(m_configuracoes);

            m_innerRep.ConfiguraHorarioVerao(
                                        horarioVerao.DiaInicio,
                                        horarioVerao.MesInicio,
                                        horarioVerao.AnoInicio,
                                        horarioVerao.HoraInicio,
                                        horarioVerao.MinutoInicio,

                                        horarioVerao.DiaFim,
                                        horarioVerao.MesFim,
                                        horarioVerao.AnoFim,
                                        horarioVerao.HoraFim,
                                        horarioVerao.MinutoFim);

            // Local passes through RemoverCaracteresEspeciais, and the card format comes from
            // RetornarFormatoCartao, which gives an empty string for reader types it does not
            // list. Codes 1 to 7 get a text from TratarRetornoConfiguracoes.
            var retorno = m_innerRep.ConfiguraInnerRep(
                                                    ModuloGeral.RemoverCaracteresEspeciais(dadosEmpregador.Local),
                                                    m_configuracoes.Senha,
                                                    m_configuracoes.SenhaRelogio,
                                                    m_configuracoes.SenhaBiometria,
                                                    RetornarFormatoCartao(m_configuracoes.PadraoCracha));
            if (retorno != 0)
            {
                throw new ComunicacaoException(TratarRetornoConfiguracoes(retorno));
            }

            // A failure of the transmitting call is reported with a fixed connection message, not
            // by its code.
            retorno = m_innerRep.EnviaConfiguracoes();
            if (retorno != 0)
            {
                throw new ComunicacaoException("Não foi possível conectar com o equipamento.");
            }
        }

        /// <summary>
        /// Codes outside 1 to 7 give an empty string, so the ComunicacaoException built from them
        /// carries an empty message.
        /// </summary>
        private string TratarRetornoConfiguracoes(int erro)
        {
            switch (erro)
            {
                case 1: return "Local inválido.";
                case 2: return "Senha de comunicação inválida.";
                case 3: return "Senha do relógio inválida.";
                case 4: return "Senha de biometria inválida.";
                case 5: return "Formato de cartão inválido.";
                case 6: return "Erro de conversão.";
                case 7: return "Local possui caracteres inválidos.";
                default: return string.Empty;
            }
        }

        /// <summary>
        /// Replaces the device's employee list. It connects, sends the employer, converts and
        /// validates the request, appends device people the request does not mention, stages the
        /// whole list and ends with EnviarConfiguracoes. A failing step throws, and the steps after
        /// it are not run.
        /// </summary>
        public void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvioPessoas)
        {
            Conectar();

            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Enviando empregador...", dadosEnvioPessoas.tarefa, MensagemComunicacao.TipoMensagem.Mensagem));
            EnviarEmpregador(dadosEnvioPessoas.dadosEmpregador);

            var listaColaboradores = ConverterEstruturaColaborador(dadosEnvioPessoas);
            // ConsistirDados throws PessoasException on the first failing check, before the device
            // is read or its list cleared.
            ConsistirDados(listaColaboradores);

            // Device people whose PIS is not in the request are kept. Example: the device holds A
            // and B and the request holds B and a new C, so A is appended and the device ends with
            // A, B and C. A request entry marked Excluido still matches its device person here, so
            // that person is not carried over, and the entry itself is dropped in the conversion,
            // which removes the person.
            var pessoasNaoExistentesGalnelia = ListarPessoas(dadosEnvioPessoas.tarefa)
                                                            .Where(x => !dadosEnvioPessoas.listaPessoas.Any(y => y.Pis == x.Pis)).ToList();
            // This DadosEnvioPessoas has no listaNiveis, so IgnorarPessoaSemNivel drops none of
            // the carried-over device people.
            listaColaboradores.AddRange(ConverterEstruturaColaborador(new DadosEnvioPessoas { listaPessoas = pessoasNaoExistentesGalnelia }));

            // Cleared so the request plus the carried-over people form the complete new list; the
            // first non-zero inclusion code throws, and EnviarConfiguracoes is then not reached.
            m_innerRep.LimpaListaEmpregados();
            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Enviando {0} pessoa(s)...", dadosEnvioPessoas.tarefa, MensagemComunicacao.TipoMensagem.Mensagem), dadosEnvioPessoas.listaPessoas.Count);
            foreach (var item in listaColaboradores)
            {
                VerificarCancelamento();
                var resultado = m_innerRep.IncluiEmpregadoLista(item.Nome, item.Pis, item.NumeroIdentificador, item.NomeExibicao, item.Teclado, item.Senha, item.VerificaBiometria);

                if (resultado != 0)
                {
                    throw new ComunicacaoException(TratarRetornoEnvioEmpregado(resultado));
                }
            }

            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Enviando configurações...", dadosEnvioPessoas.tarefa, MensagemComunicacao.TipoMensagem.Sucesso));
            EnviarConfiguracoes(dadosEnvioPessoas.dadosEmpregador);
        }

        /// <summary>
        /// Unlike the other operations, a failed status request returns a text instead of throwing.
        /// On success both printers are described in one string, for example "Impressora 1: Com
        /// papel. Impressora 2: Sem papel. ".
        /// </summary>
        public string ReceberStatusBobina()
        {
            Conectar();
            if (m_innerRep.SolicitaStatusPapel() != 0)
            {
                return "Falha ao solicitar o status da bobina"; ;
            }
            else
            {
                var mensagem = new StringBuilder();

                mensagem.Append("Impressora 1: ");
                mensagem.Append(DescreverStatusImpressora((InnerRepPlusSDK.StatusImpressora)m_innerRep.LeStatusImpressora1()));

                mensagem.Append("Impressora 2: ");
                mensagem.Append(DescreverStatusImpressora((InnerRepPlusSDK.StatusImpressora)m_innerRep.LeStatusImpressora2()));

                return mensagem.ToString();
            }
        }

        /// <summary>
        /// The value is compared as an int: 0 means no paper, 1 means paper, and any other value
        /// gives the not-verified text. Each text ends with a space so two of them can be joined.
        /// </summary>
        internal static string DescreverStatusImpressora(InnerRepPlusSDK.StatusImpressora status)
        {
            switch ((int)status)
            {
                case 0: return "Sem papel. ";
                case 1: return "Com papel. ";
            }
            return "Status não verificado. ";
        }

        /// <summary>
        /// Connects, asks the device for its employee data, then reads each person by index,
        /// checking for cancel and raising a progress event after each one. The device count bounds
        /// the loop.
        /// </summary>
        public List<DadosPessoa> ListarPessoas(TipoTarefa tarefa)
        {
            Conectar();

            if (m_innerRep.SolicitarDadosEmpregados() != 0)
            {
                throw new ComunicacaoException("Falha ao ler pessoas.");
            }

            var listaPessoas = new List<DadosPessoa>();
            var qtdPessoas = m_innerRep.QuantidadeEmpregadosNoRep();
            // With no people, no progress event is raised and an empty list is returned.
            if (qtdPessoas == 0)
            {
                return listaPessoas;
            }

            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Conferindo lista de pessoas ({0}) ...", tarefa, MensagemComunicacao.TipoMensagem.Mensagem), qtdPessoas);
            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, 0, qtdPessoas), 0, qtdPessoas);
            for (int i = 0; i < qtdPessoas; i++)
            {
                VerificarCancelamento();
                m_innerRep.LeDadosEmpregados(i);
                // Failed parses leave 0 and false. For example, a password text "abc" becomes 0,
                // and a biometry text "1" becomes false because bool.TryParse only accepts "true"
                // or "false".
                int.TryParse(m_innerRep.LeSenha(), out int senha);
                bool.TryParse(m_innerRep.LeVerificarBiometria(), out bool verificaBiometria);

                // Each device person has Excluido false and is marked Atualizar, so
                // ConverterEstruturaColaborador keeps it when it is sent back.
                listaPessoas.Add(new DadosPessoa
                {
                    Nome = m_innerRep.LeNome(),
                    Pis = m_innerRep.LePis().TirarZerosEsquerda(),
                    Senha = senha,
                    VerificarBiometria = verificaBiometria,
                    NumeroIdentificador = m_innerRep.LeCartao(),
                    Estado = DadosPessoa.EstadoPessoa.Atualizar,
                });

                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, i + 1, qtdPessoas), i + 1, qtdPessoas);
            }

            return listaPessoas;
        }

        /// <summary>
        /// Removes people by rewriting the list. It reads the device people, keeps those not named,
        /// sends the employer, stages the survivors, sends the configuration, and finally erases
        /// the templates of the removed people. It has no Conectar call of its own; the one in
        /// ListarPessoas serves the calls that follow.
        /// </summary>
        public void ApagarPessoas(DadosExclusaoPessoas dadosExclusao)
        {
            var pessoas = ListarPessoas(dadosExclusao.Tarefa);
            // ListaIdentificadores is matched against Pis here, while the templates below are
            // erased by the NumeroIdentificador of the same people.
            var pessoasParaManter = pessoas.Where(x => !dadosExclusao.ListaIdentificadores.Contains(x.Pis)).ToList();
            var listaColaboradores = ConverterEstruturaColaborador(new DadosEnvioPessoas { listaPessoas = pessoasParaManter });
            ConsistirDados(listaColaboradores);

            EnviarEmpregador(dadosExclusao.DadosEmpregador);

            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Apagando {0} pessoa(s)...", dadosExclusao.Tarefa, MensagemComunicacao.TipoMensagem.Mensagem), dadosExclusao.ListaIdentificadores.Count);

            // The staged list holds only the survivors, so a person left out here is gone from the
            // device once EnviarConfiguracoes succeeds.
            m_innerRep.LimpaListaEmpregados();
            foreach (var item in listaColaboradores)
            {
                VerificarCancelamento();
                var resultado = m_innerRep.IncluiEmpregadoLista(item.Nome, item.Pis, item.NumeroIdentificador, item.NomeExibicao, item.Teclado, item.Senha, item.VerificaBiometria);

                if (resultado != 0)
                {
                    throw new ComunicacaoException(TratarRetornoEnvioEmpregado(resultado));
                }
            }

            EnviarConfiguracoes(dadosExclusao.DadosEmpregador);

            // Runs only after the list was sent, so a failed send leaves the templates in place.
            // ApagarDigitais returns at once when none of the listed PIS values were on the
            // device.
            var listaDeIdentificadoresGalnelia = pessoas.Where(x => dadosExclusao.ListaIdentificadores.Contains(x.Pis)).Select(x => x.NumeroIdentificador).ToList();
            ApagarDigitais(listaDeIdentificadoresGalnelia, dadosExclusao.Tarefa);
        }

        /// <summary>
        /// Builds SDK entries from DadosPessoa, skipping deleted, NaoIncluido and level-filtered
        /// people. Names are cut to 52 characters and the display name to 16. Keyboard and biometry
        /// follow the device configuration, and biometry is on only if both the device and the
        /// person enable it.
        /// </summary>
        private List<Colaborador> ConverterEstruturaColaborador(DadosEnvioPessoas dadosEnvioPessoas)
        {
            var listaColaboradores = new List<Colaborador>();
            foreach (var item in dadosEnvioPessoas.listaPessoas)
            {
                VerificarCancelamento();

                // Excluido entries and people marked NaoIncluido are left off, and because each
                // send rebuilds the list, leaving them off removes them from the device.
                if (item.Excluido || item.Estado == DadosPessoa.EstadoPessoa.NaoIncluido)
                {
                    continue;
                }

                if (IgnorarPessoaSemNivel(dadosEnvioPessoas, item.NivelId))
                {
                    continue;
                }

                // Senha is left-padded to four digits: 7 becomes "0007", null becomes "0000", and
                // 12345 stays "12345", which ConsistirDados then rejects.
                listaColaboradores.Add(new Colaborador
                {
                    Pis = item.Pis,
                    NumeroIdentificador = item.NumeroIdentificador,
                    Cartao = item.NumeroIdentificador,
                    Teclado = m_configuracoes.HabilitarTeclado,
                    Nome = ModuloGeral.Left(item.Nome, 52),
                    NomeExibicao = ModuloGeral.Left(item.Nome, 16),
                    Senha = item.Senha?.ToString().PadLeft(4, '0') ?? "0000",
                    VerificaBiometria = m_configuracoes.HabilitarBiometria && item.VerificarBiometria
                });
            }
            return listaColaboradores;
        }

        /// <summary>
        /// Returns true only when the person's level is found in listaNiveis, has no item for this
        /// device, and the send is not a person maintenance. A null NivelId is looked up as Id 0.
        /// With no listaNiveis or no matching level, the person is kept.
        /// </summary>
        internal static bool IgnorarPessoaSemNivel(DadosEnvioPessoas dadosEnvioPessoas, int? pessoaNivelId)
        {
            var nivel = dadosEnvioPessoas.listaNiveis?.FirstOrDefault(x => x.Id == pessoaNivelId.GetValueOrDefault());
            if (nivel != null)
            {
                var nivelItem = nivel.Itens.FirstOrDefault(x => x.EquipamentoId == dadosEnvioPessoas.dadosEquipamento.Id);
                if (nivelItem == null && !dadosEnvioPessoas.ehManutencaoPessoas)
                {
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Codes outside 1 to 16 fall back to the generic employer-send failure text.
        /// </summary>
        private string TratarRetornoEnvioEmpregado(int erro)
        {
            switch (erro)
            {
                case 1: return "Nome inválido.";
                case 2: return "PIS inválido.";
                case 3: return "Cartão inválido.";
                case 4: return "Nome de exibição inválido.";
                case 5: return "Erro na configuração de entrada via teclado.";
                case 6: return "Senha inválida.";
                case 7: return "Erro no cadastro para verificação de biometria.";
                case 8: return "PIS já existente.";
                case 9: return "Cartão já existente.";
                case 10: return "Limite de empregados atingido.";
                case 11: return "Erro de Conversão.";
                case 12: return "Erro de caracteres inválidos no nome.";
                case 13: return "Erro de caracteres inválidos no nome.";
                case 14: return "Cartão já existente.";
                case 15: return "Nome possui caracteres inválidos.";
                case 16: return "Nome possui caracteres inválidos.";
                default: return "Falha ao enviar empregador.";
            }
        }

        /// <summary>
        /// Validates the list before anything is staged: PIS must pass ValidarPis, the identifier
        /// must be present (except for Exclusao) and at most 16 characters long, and a non-empty
        /// Senha must have exactly 4 characters.
        /// </summary>
        private void ConsistirDados(List<Colaborador> listaColaboradores)
        {
            var stringBuilder = new StringBuilder();
            var pisInvalido = listaColaboradores.Where(fonte => !fonte.Pis.ValidarPis());
            if (pisInvalido.Any())
            {
                stringBuilder.AppendLine("Pessoas com PIS inválido ou inexistente:");
                MontarMensagemConsistencia(pisInvalido, stringBuilder);
            }
            // Each later check runs only if the earlier ones found nothing, because
            // MontarMensagemConsistencia always throws.
            var numeroIdentificadorInexistente = listaColaboradores.Where(fonte => string.IsNullOrEmpty(fonte.NumeroIdentificador) && fonte.Operacao != TipoOperacao.Exclusao);
            if (numeroIdentificadorInexistente.Any())
            {
                stringBuilder.AppendLine("Pessoas com Nº Identificador inexistente:");
                MontarMensagemConsistencia(numeroIdentificadorInexistente, stringBuilder);
            }
            var numeroIdentificadorInvalido = listaColaboradores.Where(fonte => fonte.NumeroIdentificador.Length > 16);
            if (numeroIdentificadorInvalido.Any())
            {
                stringBuilder.AppendLine("Pessoas com número identificador acima de 16 dígitos:");
                MontarMensagemConsistencia(numeroIdentificadorInvalido, stringBuilder);
            }
            // An empty Senha passes; ConverterEstruturaColaborador always fills one, so only
            // values longer than four digits fail here.
            var senhaInvalida = listaColaboradores.Where(fonte => !string.IsNullOrEmpty(fonte.Senha) && fonte.Senha.Length != 4);
            if (senhaInvalida.Any())
            {
                stringBuilder.AppendLine("Pessoas com campo senha diferente de 4 dígitos:");
                MontarMensagemConsistencia(senhaInvalida, stringBuilder);
            }
        }

        /// <summary>
        /// Appends the names of the failing people to the heading already in the builder, then
        /// throws PessoasException with the text. Indices 0 to 10 are written, so at most eleven
        /// names appear. On the eleventh it adds "Entre outros..." and stops.
        /// </summary>
        private void MontarMensagemConsistencia(IEnumerable<Colaborador> listaColaboradores, StringBuilder mensagem)
        {
            for (int i = 0; i <= listaColaboradores.Count() - 1; i++)
            {
                var item = listaColaboradores.ElementAt(i);
                mensagem.AppendLine(item.Nome);
                if (i >= 10)
                {
                    mensagem.Append("Entre outros...");
                    break;
                }
            }
            throw new PessoasException(mensagem.ToString());
        }

        /// <summary>
        /// Splits the daylight-saving bounds into the day, month, two-digit year, hour and minute
        /// that ConfiguraHorarioVerao takes. Hour and minute stay 0 when the time text is empty.
        /// </summary>
        private HorarioVerao ConverterEstruturaHorarioVerao(InnerRepConfiguracao configuracoes)
        {
            var horarioVerao = new HorarioVerao
            {
                DiaInicio = configuracoes.VeraoDataInicio.Day,
                MesInicio = configuracoes.VeraoDataInicio.Month,

                DiaFim = configuracoes.VeraoDataFim.Day,
                MesFim = configuracoes.VeraoDataFim.Month,
            };

            // Years from 2000 up are sent as the offset from 2000, so 2000 becomes 0; earlier
            // years pass unchanged.
            if (configuracoes.VeraoDataInicio.Year >= 2000)
                horarioVerao.AnoInicio = configuracoes.VeraoDataInicio.Year - 2000;
            else
                horarioVerao.AnoInicio = configuracoes.VeraoDataInicio.Year;

            // Reads hour from characters 0-1 and minute from 3-4, so "02:30" gives 2 and 30. A
            // non-empty text shorter than five characters makes Substring throw.
            if (!string.IsNullOrEmpty(configuracoes.VeraoHoraInicio))
            {
                horarioVerao.HoraInicio = Convert.ToInt32(configuracoes.VeraoHoraInicio.Substring(0, 2));
                horarioVerao.MinutoInicio = Convert.ToInt32(configuracoes.VeraoHoraInicio.Substring(3, 2));
            }

            if (configuracoes.VeraoDataFim.Year >= 2000)
                horarioVerao.AnoFim = configuracoes.VeraoDataFim.Year - 2000;
            else
                horarioVerao.AnoFim = configuracoes.VeraoDataFim.Year;

            if (!string.IsNullOrEmpty(configuracoes.VeraoHoraFim))
            {
                horarioVerao.HoraFim = Convert.ToInt32(configuracoes.VeraoHoraFim.Substring(0, 2));
                horarioVerao.MinutoFim = Convert.ToInt32(configuracoes.VeraoHoraFim.Substring(3, 2));
            }

            return horarioVerao;
        }

        /// <summary>
        /// Maps the reader type to the fixed card format string given to ConfiguraInnerRep. A type
        /// not listed gives an empty string.
        /// </summary>
        private string RetornarFormatoCartao(InnerRepConfiguracao.TipoLeitor leitor)
        {
            switch (leitor)
            {
                case InnerRepConfiguracao.TipoLeitor.hid_iclass_padrao:
                    return "01 02 03 04 05 06 07 08 09 10 11 12 13 14 15 16";

                case InnerRepConfiguracao.TipoLeitor.Nova_Padrao:
                    return "00 00 00 00 00 00 00 00 00 00 00 16 07 08 09 10";

                case InnerRepConfiguracao.TipoLeitor.Rp_senha:
                    return "00 00 00 00 00 00 00 00 00 00 00 00 00 13 14 15";

                case InnerRepConfiguracao.TipoLeitor.Galnelia:
                    return "00 00 00 00 00 00 00 00 00 00 00 12 13 14 15 16";

                case InnerRepConfiguracao.TipoLeitor.Wiegand_64bits:
                    return "00 00 00 00 00 00 00 00 09 10 11 12 13 14 15 16";

                default:
                    return "";
            }
        }

        /// <summary>
        /// Replaces the templates of the given people on the device. It keeps only biometrics of
        /// the configured type, erases what the device holds for those identifiers, stages up to
        /// two templates per person, and transmits.
        /// </summary>
        public void EnviarDigitais(List<DadosPessoa> listaPessoas, TipoTarefa tarefa)
        {
            // Biometric types from two enums are compared by numeric value. People left with no
            // matching template are dropped, so they keep whatever the device holds.
            var pessoasComDigitais = listaPessoas
                                 .Select(p => new
                                 {
                                     p.NumeroIdentificador,
                                     Biometrias = p.Biometrias.Where(b => (int)b.Tipo == (int)m_configuracoes.TipoBiometria).ToList(),
                                 })
                                 .Where(x => x.Biometrias.Any()).ToList();
            // With nothing to send, it returns before connecting, so neither the erase nor the
            // transmission runs.
            if (pessoasComDigitais.Count == 0)
            {
                return;
            }

            Conectar();

            //Remove digitais existentes na memória do equipamento
            var listaIdentificadores = pessoasComDigitais.Select(x => x.NumeroIdentificador).ToList();
            // Templates are erased first, so a person sent with one template does not keep a
            // second, older one on the device.
            ApagarDigitais(listaIdentificadores, tarefa);

            //Insere todos os PIS com suas respectivas digitais na memória do equipamento
            var qtdDigitais = pessoasComDigitais.Sum(x => x.Biometrias.Count);
            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Enviando {0} digitais...", tarefa, MensagemComunicacao.TipoMensagem.Mensagem), qtdDigitais);
            // Cleared again because ApagarDigitais leaves the erased identifiers staged in the bio
            // list.
            m_innerRep.LimpaListaBio();
            int resultado;
            foreach (var item in pessoasComDigitais)
            {
                // Only the first two matching templates per person are used; a third is not
                // staged.
                var digital1 = item.Biometrias.ElementAtOrDefault(0);
                var digital2 = item.Biometrias.ElementAtOrDefault(1);

                string template1 = null;
                if (digital1 != null) template1 = ConverterTemplateParaTexto(digital1.Template);

                string template2 = null;
                if (digital2 != null) template2 = ConverterTemplateParaTexto(digital2.Template);

                // A missing second template is passed as null. The result code is checked by
                // ValidarInclusaoUsuarioListaBio, which throws on the listed errors.
                resultado = m_innerRep.IncluiUsuarioListaBio(item.NumeroIdentificador, template1, template2);
                ValidarInclusaoUsuarioListaBio(resultado);
            }

            //Envia para o InnerRep a lista de digitais
            do
            {
                // The call is repeated for as long as it returns 4; any other non-zero value then
                // fails in VerificarEnvioDigitais.
                resultado = m_innerRep.GerenciamentoBio(1);
            } while (resultado == 4);

            VerificarEnvioDigitais(resultado);
        }

        /// <summary>
        /// Only 0 counts as success.
        /// </summary>
        internal static void VerificarEnvioDigitais(int resultado)
        {
            if (resultado != 0)
            {
                throw new ComunicacaoException("Falha ao enviar digitais");
            }
        }

        /// <summary>
        /// Converte o template para string
        /// </summary>
        internal static string ConverterTemplateParaTexto(byte[] template)
        {
            // A 404-byte template becomes 808 hexadecimal characters without separators, for
            // example bytes 0x0A 0xFF become "0AFF". Any other length is read as ASCII text byte
            // by byte.
            if (template.Length == 404)
            {
                //converte o código bioface (404 bytes) em string
                return BitConverter.ToString(template).Replace("-", "");
            }
            else
            {
                //converte o código hit em string
                return Encoding.ASCII.GetString(template);
            }
        }

        /// <summary>
        /// Reads templates from the device for the given people. It asks which identifiers have
        /// templates, stages those identifiers, fetches, then walks the returned list and turns
        /// each non-empty template into a DadosPessoaBiometria with PessoaId taken from the
        /// matching person.
        /// </summary>
        public List<DadosPessoaBiometria> ReceberDigitais(ref List<DadosPessoa> listaPessoas, TipoTarefa tarefa)
        {
            var listaDigitais = new List<DadosPessoaBiometria>();
            //Envia barras de progresso inicial
            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Recebendo digitais de {0} pessoas...", tarefa, MensagemComunicacao.TipoMensagem.Mensagem), listaPessoas.Count);

            Conectar();

            var listaPessoasComDigitais = ListarPessoasComDigitais();

            // Only people whose identifier the device reports as having templates are requested,
            // each identifier once: the templates go to the first person holding it.
            var listaPessoasTemplates = listaPessoas.Where(x => listaPessoasComDigitais.Contains(x.NumeroIdentificador))
                                                    .GroupBy(x => x.NumeroIdentificador).Select(x => x.First());
            // If none of the people have templates on the device, the bio list is neither cleared
            // nor fetched.
            if (listaPessoasTemplates.Count() == 0)
            {
                return listaDigitais;
            }

            //Insere todos os PIS com suas respectivas digitais da memória do equipamento em sua respectiva lista
            m_innerRep.LimpaListaBio();
            int resultado;
            // Only identifiers are staged here; the templates themselves come back from the device
            // after the fetch below.
            foreach (var item in listaPessoasTemplates)
            {
                resultado = m_innerRep.IncluiIdUsuarioNaListaBio(item.NumeroIdentificador);
                ValidarInclusaoUsuarioListaBio(resultado);
            }

            // The fetch is retried for as long as it returns 4; any other non-zero value throws in
            // VerificarRecebimentoDigitais.
            do
            {
                resultado = m_innerRep.GerenciamentoBio(2);
            } while (resultado == 4);

            VerificarRecebimentoDigitais(resultado);

            //Recupera o DICIONARIO [NumeroIdentificador, PessoaId]
            var dicPessoaNumeroIdentificador = listaPessoasTemplates.ToDictionary(chave => chave.NumeroIdentificador, valor => valor.Id);
            //Identifica os PIS existentes na memória do equipamento
            var quantidadeBiometriasTemplates = m_innerRep.LeituraTamanhoListaBio();
            // The dictionary keys are unique because of the GroupBy above. Entries whose id is not
            // among the requested people are skipped, and a failed position change throws.
            for (int i = 0; i < quantidadeBiometriasTemplates; i++)
            {
                resultado = m_innerRep.DefinePosicaoLeituraListaBio(i);
                VerificarRecebimentoDigitais(resultado);

                var idBiometria = m_innerRep.LeIdBiometria();
                if (!dicPessoaNumeroIdentificador.ContainsKey(idBiometria))
                {
                    continue;
                }

                // Templates are kept as the ASCII bytes of the text the SDK returns.
                // TemplateCodigo joins the id with the slot, so id "123" yields "123-1" and
                // "123-2".
                var template1 = m_innerRep.LeTemplate1();
                if (!string.IsNullOrEmpty(template1))
                {
                    listaDigitais.Add(new DadosPessoaBiometria
                    {
                        PessoaId = dicPessoaNumeroIdentificador[idBiometria],
                        TemplateCodigo = string.Format("{0}-{1}", idBiometria, 1),
                        Template = Encoding.ASCII.GetBytes(template1),
                        Dedo = TipoDedo.BioFace,
                        Tipo = TipoBiometria.BioFaceInnerFace,
                    });
                }

                var template2 = m_innerRep.LeTemplate2();
                if (!string.IsNullOrEmpty(template2))
                {
                    listaDigitais.Add(new DadosPessoaBiometria
                    {
                        PessoaId = dicPessoaNumeroIdentificador[idBiometria],
                        TemplateCodigo = string.Format("{0}-{1}", idBiometria, 2),
                        Template = Encoding.ASCII.GetBytes(template2),
                        Dedo = TipoDedo.BioFace2,
                        Tipo = TipoBiometria.BioFaceInnerFace
                    });
                }

                // The total in this progress event is the size of the input list, not the number
                // of device entries walked.
                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} de {1}", tarefa, i + 1, listaPessoas.Count), i + 1, listaPessoas.Count);
            }

            return listaDigitais;
        }

        /// <summary>
        /// Clears the SDK bio list first, so only these identifiers are erased and none left there
        /// by an earlier bio operation of this instance.
        /// </summary>
        public void ApagarDigitais(List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            // An empty list returns before any message or SDK call, so the bio list keeps its
            // staged entries.
            if (listaIdentificadores.Count == 0)
            {
                return;
            }

            Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Apagando digitais de {0} pessoa(s)...", tarefa, MensagemComunicacao.TipoMensagem.Mensagem), listaIdentificadores.Count);
            // Every id is staged before the erase runs, and any failed inclusion throws before
            // anything is erased.
            m_innerRep.LimpaListaBio();
            int resultado;
            foreach (var identificador in listaIdentificadores)
            {
                resultado = m_innerRep.IncluiIdUsuarioNaListaBio(identificador);
                VerificarApagarDigitais(resultado);
            }

            // Retried for as long as it returns 4; any other non-zero result throws "Falha ao
            // apagar digitais".
            do
            {
                resultado = m_innerRep.GerenciamentoBio(3);
            } while (resultado == 4);

            VerificarApagarDigitais(resultado);
        }

        /// <summary>
        /// Erases the templates of these biometric ids as an operation of its own, so it connects
        /// first.
        /// </summary>
        public void ApagarDigitaisPessoas(List<string> listaIdentificadores, TipoTarefa tarefa)
        {
            Conectar();
            ApagarDigitais(listaIdentificadores, tarefa);
        }

        /// <summary>
        /// The person entries go out as one people send: a person deleted, or sent under another PIS,
        /// takes the earlier PIS off the clock; then the templates of the people sent.
        /// </summary>
        public void ProcessarListaEnvioAutomatico(DadosEnvioAutomaticoGeral dadosEnvio)
        {
            var envios = dadosEnvio.listaEnvios.Where(x => x.Tipo == DadosEnvioAutomatico.TipoTarefa.Pessoa).ToList();
            var pessoas = new List<DadosPessoa>();
            foreach (var item in envios)
            {
                // Example: an entry whose earlier key gives PIS A while the person now has PIS B
                // adds a deleted A and the person with B. EnviarPessoasHorarios then drops A from
                // the device and sends B. When the PIS is unchanged and the entry is not deleted,
                // only the person is added.
                var pisAnterior = string.IsNullOrEmpty(item.ChaveAnterior) ? null : ModuloGeral.RetornarPisChaveAnterior(item.ChaveAnterior);
                if (pisAnterior != null && (item.Excluido || pisAnterior != item.Pessoa?.Pis))
                    pessoas.Add(new DadosPessoa { Pis = pisAnterior, Excluido = true });
                if (!item.Excluido && item.Pessoa != null)
                    pessoas.Add(item.Pessoa);
            }

            // With no person entries, the people send and its Conectar are skipped; templates may
            // still be sent below.
            if (pessoas.Count > 0)
            {
                EnviarPessoasHorarios(new DadosEnvioPessoas
                {
                    dadosEquipamento = dadosEnvio.dadosEquipamento,
                    dadosEmpregador = dadosEnvio.dadosEmpregador,
                    listaHorarios = dadosEnvio.listaHorarios,
                    listaNiveis = dadosEnvio.listaNiveis,
                    listaPessoas = pessoas,
                    tarefa = TipoTarefa.EnvioAutomaticoDados
                });
            }

            // Deleted entries are left out, and for an identifier that appears more than once the
            // last entry's person is the one sent.
            var pessoasComDigitais = dadosEnvio.listaEnvios.Where(x => !x.Excluido && x.Pessoa?.Biometrias?.Count > 0).Select(x => x.Pessoa)
                                                       .GroupBy(x => x.NumeroIdentificador).Select(x => x.Last()).ToList();
            if (pessoasComDigitais.Count > 0)
            {
                EnviarDigitais(pessoasComDigitais, TipoTarefa.EnvioAutomaticoBiometrias);
            }
        }

        /// <summary>
        /// Asks the device for every biometric id it stores, retrying while the call returns 4,
        /// then reads each id by position. A failed position change throws "Falha ao listar pessoas
        /// com digitais".
        /// </summary>
        private List<string> ListarPessoasComDigitais()
        {
            var listaRetorno = new List<string>();

            int resultado;
            do
            {
                resultado = m_innerRep.GerenciamentoBio(4);
            } while (resultado == 4);

            var quantidadeIdentificadores = m_innerRep.LeituraTamanhoListaBio();
            for (int i = 0; i < quantidadeIdentificadores; i++)
            {
                resultado = m_innerRep.DefinePosicaoLeituraListaBio(i);
                VerificarListagemDigitais(resultado);

                var idBiometria = m_innerRep.LeIdBiometria();

                listaRetorno.Add(idBiometria);
            }

            return listaRetorno;
        }

        /// <summary>
        /// Liberado, and any value not named in the switch, return without throwing. Every named
        /// error throws a ComunicacaoException with its own text.
        /// </summary>
        private void ValidarInclusaoUsuarioListaBio(int resultado)
        {
            switch ((InnerRepSdk.InclusaoUsuarioListaBio)resultado)
            {
                case InnerRepSdk.InclusaoUsuarioListaBio.Liberado:
                    break;
                case InnerRepSdk.InclusaoUsuarioListaBio.ErroStringCartaoCom16Caracteres:
                    throw new ComunicacaoException("Erro no tamanho da string do cartão");
                case InnerRepSdk.InclusaoUsuarioListaBio.ErroStringTemplate1Com404Caracteres:
                    throw new ComunicacaoException("Erro no tamanho da string do template 1");
                case InnerRepSdk.InclusaoUsuarioListaBio.ErroStringTemplate2Com404Caracteres:
                    throw new ComunicacaoException("Erro no tamanho da string do template 2");
                case InnerRepSdk.InclusaoUsuarioListaBio.JaExisteNaLista:
                    throw new ComunicacaoException("Cartão já informado na lista");
                case InnerRepSdk.InclusaoUsuarioListaBio.ApenasMilUsuariosFace:
                    throw new ComunicacaoException("Mais de 100 usuários na lista para modelo de equipamento para até 100 usuários");
                case InnerRepSdk.InclusaoUsuarioListaBio.ApenasQuatroMilUsuariosFace:
                    throw new ComunicacaoException("Mais de 4000 usuários na lista para modelo de equipamento para até 4000 usuários");
                case InnerRepSdk.InclusaoUsuarioListaBio.ErroModeloBioInvalido:
                    throw new ComunicacaoException("Erro modelo bio inválido");
                case InnerRepSdk.InclusaoUsuarioListaBio.ErroConverterParaNumeroOuHexadecimal:
                    throw new ComunicacaoException("Erro ao converter idBiometria para número (decimal), ou os templates para sequência de números (hexadecimais)");
            }
        }

        /// <summary>
        /// Only 0 passes; any other code throws "Falha ao receber digitais".
        /// </summary>
        internal static void VerificarRecebimentoDigitais(int resultado)
        {
            switch (resultado)
            {
                case 0:
                    break;
                default:
                    throw new ComunicacaoException("Falha ao receber digitais");
            }
        }

        /// <summary>
        /// Only 0 passes; any other code throws "Falha ao apagar digitais".
        /// </summary>
        internal static void VerificarApagarDigitais(int resultado)
        {
            switch (resultado)
            {
                case 0:
                    break;
                default:
                    throw new ComunicacaoException("Falha ao apagar digitais");
            }
        }

        /// <summary>
        /// Only 0 passes; any other code throws "Falha ao listar pessoas com digitais".
        /// </summary>
        internal static void VerificarListagemDigitais(int resultado)
        {
            switch (resultado)
            {
                case 0:
                    break;
                default:
                    throw new ComunicacaoException("Falha ao listar pessoas com digitais");
            }
        }

        /// <summary>
        /// Sends the employer before the person list in both person operations. A null employer
        /// throws before any SDK call.
        /// </summary>
        private void EnviarEmpregador(DadosEmpregador dadosEmpregador)
        {
            if (dadosEmpregador == null)
            {
                throw new ComunicacaoException("Empregador não configurado.");
            }

            // Document and CEI are reduced to their digits; if the CEI result is null, an empty
            // string is sent. The document type is sent as its enum value plus one, so value 0 is
            // sent as 1.
            var resultado = m_innerRep.ConfiguraEmpregador(
                                    ModuloGeral.RemoverCaracteresEspeciais(dadosEmpregador.RazaoSocial),
                                    ModuloGeral.RetornarSomenteNumeros(dadosEmpregador.Documento),
                                    ModuloGeral.RetornarSomenteNumeros(dadosEmpregador.Cei) ?? string.Empty,
                                    (int)dadosEmpregador.TipoDeDocumento + 1);
            if (resultado != 0)
            {
                throw new ComunicacaoException(TratarRetornoEnvioEmpregador(resultado));
            }
        }

        /// <summary>
        /// Codes outside 1 to 6 fall back to the generic employer-send failure text.
        /// </summary>
        private string TratarRetornoEnvioEmpregador(int erro)
        {
            switch (erro)
            {
                case 1: return "Razão Social inválido.";
                case 2: return "CNPJ/CPF inválido.";
                case 3: return "CEI inválido.";
                case 4: return "Tipo de documento inválido.";
                case 5: return "Erro de conversão.";
                case 6: return "Razão Social possui caracteres inválidos.";
                default: return "Falha ao enviar empregador.";
            }
        }

        /// <summary>
        /// Reads punch records one NSR at a time, starting after the stored last NSR. For each NSR
        /// it polls the read status, and at the end it saves the last NSR actually read, plus the
        /// serial number, into the device configuration, even when reading fails.
        /// </summary>
        public List<DadosRegistroOffline> ReceberRegistros(TipoTarefa tarefa)
        {
            var listaRetorno = new List<DadosRegistroOffline>();

            // TryParseExact leaves DateTime.MinValue when the text does not match ddMMyyyy HHmm.
            Func<string, string, DateTime> converterData = (data, hora) =>
            {
                DateTime retorno;
                DateTime.TryParseExact($"{data} {hora}", "ddMMyyyy HHmm", CultureInfo.InvariantCulture, DateTimeStyles.None, out retorno);
                return retorno;
            };

            // Reparsed from the device data so the counter starts from the value saved by the
            // previous read, not from what was parsed in the constructor.
            m_configuracoes = m_configuracoes.ConverterConfiguracao(m_dadosEquipamento.Configuracao, m_dadosEquipamento.Tipo);

            int UltimoNsrLido = m_configuracoes.UltimoNSRLido;
            // Set when the loop ends on status 3, whose record was read, so the finally block
            // keeps that NSR.
            bool ultimoRegistroLido = false;
            try
            {
                Conectar();

                Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Listando registro(s)...", tarefa, MensagemComunicacao.TipoMensagem.Sucesso));
                while (true)
                {
                    VerificarCancelamento();

                    // The pre-increment advances UltimoNSRLido before each request, so it always
                    // holds the NSR just asked for; the finally block steps it back by one if the
                    // loop moved it and the last NSR asked for was not read.
                    if (m_innerRep.SolicitaRegistroDoNsr(++m_configuracoes.UltimoNSRLido) != 0)
                    {
                        throw new ComunicacaoException("Falha ao receber registros.");
                    }

                    // cont caps the polling at about 1000 tries of 100 ms (roughly 100 s) while
                    // the status stays at 1; a clock still busy after that fails the reading, so
                    // the NSR asked for is not passed over.
                    int statusLeitura = 0, cont = 0;
                    do
                    {
                        statusLeitura = m_innerRep.RecebeStatusLeitura();
                        Thread.Sleep(100);
                        VerificarCancelamento();
                    } while (statusLeitura == 1 && cont++ < 1000);

                    if (statusLeitura == 1)
                    {
                        throw new ComunicacaoException("Falha ao receber registros.");
                    }

                    // Status 2 and 3 carry a record; 3 and 4 end the loop. Any other status, such
                    // as 0, reads nothing and the loop asks for the next NSR.
                    if (statusLeitura == 3 ||
                        statusLeitura == 2)
                    {
                        // Result 3 or 4 throws, and the finally block then steps the counter back
                        // past this NSR.
                        int resultado = m_innerRep.RecebeResultadoLeitura();
                        if (resultado == 3)
                        {
                            throw new ComunicacaoException("NSR solicitado não existe na memória do equipamento.");
                        }

                        if (resultado == 4)
                        {
                            throw new ComunicacaoException("Falha ao receber registros.");
                        }

                        var linhaRegistro = m_innerRep.LeLinhaDoRegistro();
                        // Only lines with "3" at index 9 become records. The NSR comes from
                        // characters 0-8, so "000000123" gives 123; the date comes from characters
                        // 10-17, the time from 18-21 and the PIS from 22-33.
                        if (linhaRegistro.Substring(9, 1) == "3")
                        {
                            var DataMarcacao = linhaRegistro.Substring(10, 8);
                            var HoraMarcacao = linhaRegistro.Substring(18, 4);
                            listaRetorno.Add(new DadosRegistroOffline
                            {
                                Nsr = Convert.ToInt32(linhaRegistro.Substring(0, 9)),
                                DataHora = converterData(DataMarcacao, HoraMarcacao),
                                EquipamentoId = m_dadosEquipamento.Id,
                                PIS = linhaRegistro.Substring(22, 12).TirarZerosEsquerda(),
                                Tipo = DadosRegistroOffline.TipoAcesso.Automatica,
                                Sentido = DadosRegistroOffline.TipoSentido.Ambos,
                            });
                        }
                        // The serial number is refreshed after every record read and saved with
                        // the configuration in the finally block.
                        m_configuracoes.NumeroSerial = m_innerRep.LeNumeroSerialDoInnerRep();
                    }
                    if (statusLeitura == 3 ||
                        statusLeitura == 4)
                    {
                        ultimoRegistroLido = statusLeitura == 3;
                        break;
                    }
                }

                // This message is raised only when the loop ended normally; if it threw, only the
                // finally block runs.
                if (listaRetorno.Count == 0)
                {
                    Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("Não há registros a receber.", tarefa, MensagemComunicacao.TipoMensagem.Mensagem), null);
                }
            }
            finally
            {
                m_innerRep.FinalizaLeitura();
                // The counter was incremented for the request that ended the loop (status 4 or an
                // exception), so one is taken off. Example: start at 10, read 11 and 12, request
                // 13 and stop; the counter ends at 13 and is saved as 12. Status 3 carried the
                // record of the NSR asked for, so that NSR stays as read. If nothing was
                // requested, it still equals the starting value and is left unchanged.
                if (m_configuracoes.UltimoNSRLido != UltimoNsrLido && !ultimoRegistroLido) { --m_configuracoes.UltimoNSRLido; }
                // The updated counter and serial are written back to the device data whether the
                // read succeeded or not.
                m_dadosEquipamento.Configuracao = new InnerRepConfiguracao().ConverterConfiguracao(m_configuracoes);

                if (listaRetorno.Count > 0)
                {
                    Mensagem?.Invoke(m_dadosEquipamento.Id, new MensagemComunicacao("{0} registros recebido(s).", tarefa, MensagemComunicacao.TipoMensagem.Mensagem), listaRetorno.Count);
                }
            }

            return listaRetorno;
        }

        /// <summary>
        /// Only sets the flag; the running operation stops at its next VerificarCancelamento.
        /// </summary>
        public void CancelarComunicacao()
        {
            m_cancelar = true;
        }

        /// <summary>
        /// Called inside the list, conversion and record loops, so a cancel takes effect between
        /// items, not in the middle of an SDK call.
        /// </summary>
        private void VerificarCancelamento()
        {
            if (m_cancelar)
            {
                throw new ComunicacaoException("Comunicação cancelada pelo usuário.");
            }
        }
        #endregion

        #region Classes

        /// <summary>
        /// One staged employee entry. Operacao is not set by ConverterEstruturaColaborador, so it
        /// stays Inclusao. Cartao copies NumeroIdentificador, and the inclusion calls pass
        /// NumeroIdentificador.
        /// </summary>
        public class Colaborador
        {
            public TipoOperacao Operacao { get; set; }
            public string Pis { get; set; }
            public string Nome { get; set; }
            public string NomeExibicao { get; set; }
            public string NumeroIdentificador { get; set; }
            public string Cartao { get; set; }
            public string Senha { get; set; }
            public bool Teclado { get; set; }
            public bool VerificaBiometria { get; set; }
        }

        /// <summary>
        /// Holds the values passed to ConfiguraHorarioVerao: years as two digits for years from
        /// 2000 up, and hour and minute at 0 when no time text was given.
        /// </summary>
        public class HorarioVerao
        {
            public int DiaInicio { get; set; }

            public int MesInicio { get; set; }

            public int AnoInicio { get; set; }

            public int HoraInicio { get; set; }

            public int MinutoInicio { get; set; }

            public int DiaFim { get; set; }

            public int MesFim { get; set; }

            public int AnoFim { get; set; }

            public int HoraFim { get; set; }

            public int MinutoFim { get; set; }
        }

        /// <summary>
        /// Inclusao is the default value of Colaborador.Operacao.
        /// </summary>
        public enum TipoOperacao : byte
        {
            Inclusao,
            Alteracao,
            Exclusao,
            LimparLista,
        }
        #endregion
    }
}
