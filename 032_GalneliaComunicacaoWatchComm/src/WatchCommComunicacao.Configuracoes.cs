/*
 * Sends the clock settings held in m_configuracoes to the device through m_watchComm. It can send
 * either the full set or only daylight saving, print advance and paper cut. Both entry points pass
 * a lambda to ExecutarEnvioConfiguracoes, which connects, runs it, turns any exception into a
 * ComunicacaoException and disconnects in every case. Inside each lambda the items are added one
 * by one, and a single send call comes last. Whether the CPF goes with each item depends on
 * EhRepInmetro for the configured model.
 */
using org.cesar.dmplight.watchComm.business;
using org.cesar.dmplight.watchComm.impl.printpoint;
using System;

namespace Galnelia.Comunicacao.WatchComm
{
    /// <summary>
    /// Sending the settings of m_configuracoes to the clock, as 021's Comunicacao does with AddConfiguration and
    /// AddParcialConfiguration. The REP Inmetro models send the CPF of the configuration with each item. The numbers of
    /// WatchCommConfiguracao's enums are those of the SDK's.
    /// </summary>
    public partial class WatchCommComunicacao
    {
        /// <summary>
        /// Daylight saving, print advance, paper cut, keyboard, card, biometric authentication and 1:N identification.
        /// Access type and authentication go only for an input that is enabled, and the 1:N authentication only with 1:N on.
        /// </summary>
        private void EnviarConfiguracoesCompleto()
        {
            // Every item below is added in the same connection, and SendSettings runs last, after
            // all of them.
            ExecutarEnvioConfiguracoes(() =>
            {
                Configurar(EConfigurationType.DST_TimeStartDate, m_configuracoes.VeraoInicio, m_configuracoes.VeraoFim);
                // An int-to-enum cast keeps the number unchanged and does not reject values
                // outside the enum, so an Avanco of 2 reaches the SDK as the member numbered 2.
                Configurar(EConfigurationType.PRN_AdvanceSize, (EPrintPointAdvanceSizeType)m_configuracoes.Avanco);
                Configurar(EConfigurationType.PRN_PaperCut, (EPrintPointCutType)m_configuracoes.Corte);

                // The enabled flag is sent whether it is true or false, so turning an input off is
                // also sent to the clock; only its access and authentication items are skipped.
                Configurar(EConfigurationType.AuthEnabled_Keyboard_Cracha_Biometria, m_configuracoes.HabilitarTeclado);
                if (m_configuracoes.HabilitarTeclado)
                {
                    Configurar(EConfigurationType.Auth_Keyboard_Cracha_Biometria_Access, (EPrintPointAccessType)m_configuracoes.TecladoCodigo);
                    Configurar(EConfigurationType.Auth_Keyboard_Cracha_Biometria_Authentication, (EPrintPointAuthenticationType)m_configuracoes.TecladoAutenticacao);
                }

                Configurar(EConfigurationType.AuthEnabled_Card_Cracha_Biometria, m_configuracoes.HabilitarCracha);
                if (m_configuracoes.HabilitarCracha)
                {
                    Configurar(EConfigurationType.Auth_Card_Cracha_Biometria_Access, (EPrintPointAccessType)m_configuracoes.CrachaCodigo);
                    Configurar(EConfigurationType.Auth_Card_Cracha_Biometria_Authentication, (EPrintPointAuthenticationType)m_configuracoes.CrachaAutenticacao);
                }

                // The biometric module type is sent whatever HabilitarBiometria1N holds, unlike
                // the 1:N authentication type below.
                Configurar(EConfigurationType.AUTH_BiometricModule_Type, (EPrintPointBiometricAuthenticationType)m_configuracoes.TipoAutenticacaoBiometria);

                Configurar(EConfigurationType.AuthEnabled_Identification_Biometric, m_configuracoes.HabilitarBiometria1N);
                if (m_configuracoes.HabilitarBiometria1N)
                {
                    Configurar(EConfigurationType.AUTH_Identification_Biometric_Set_Authentication_Type, (EPrintPointAuthenticationTypeIdentification)m_configuracoes.AutenticacaoBiometria1N);
                }

                // This must stay after every Configurar call inside the lambda, because items
                // added after the send would not be part of it.
                m_watchComm.SendSettings();
            });
        }

        /// <summary>
        /// Only daylight saving, print advance and paper cut, the settings that may change without the others.
        /// </summary>
        private void EnviarConfiguracoesParciais()
        {
            ExecutarEnvioConfiguracoes(() =>
            {
                // The model is checked once here to pick one signature for all three items, while
                // Configurar checks it again for each item.
                if (EhRepInmetro(m_configuracoes.Modelo))
                {
                    m_watchComm.AddParcialConfiguration(ParcialConfigurationType.ADV_TimeStartDate, m_configuracoes.VeraoInicio, m_configuracoes.VeraoFim, m_configuracoes.Cpf);
                    m_watchComm.AddParcialConfiguration(ParcialConfigurationType.ADV_AdvanceSize, (EPrintPointAdvanceSizeType)m_configuracoes.Avanco, m_configuracoes.Cpf);
                    m_watchComm.AddParcialConfiguration(ParcialConfigurationType.ADV_PaperCut, (EPrintPointCutType)m_configuracoes.Corte, m_configuracoes.Cpf);
                }
                else
                {
                    m_watchComm.AddParcialConfiguration(ParcialConfigurationType.ADV_TimeStartDate, m_configuracoes.VeraoInicio, m_configuracoes.VeraoFim);
                    m_watchComm.AddParcialConfiguration(ParcialConfigurationType.ADV_AdvanceSize, (EPrintPointAdvanceSizeType)m_configuracoes.Avanco);
                    m_watchComm.AddParcialConfiguration(ParcialConfigurationType.ADV_PaperCut, (EPrintPointCutType)m_configuracoes.Corte);
                }

                // This must follow the three AddParcialConfiguration calls, just as SendSettings
                // does in the full send.
                m_watchComm.SendParcialSettings();
            });
        }

        /// <summary>
        /// Wraps one send: it connects, runs the lambda, maps failures to user messages and
        /// disconnects.
        /// </summary>
        private void ExecutarEnvioConfiguracoes(Action envio)
        {
            try
            {
                Conectar();

                envio();
            }
            catch (Exception ex)
            {
                // Failures are told apart only by this message text, so a connection error with
                // any other wording falls through to the generic message below.
                if (ex.Message.Contains("TCPComm has been unable to stablish TCP connection"))
                {
                    throw new ComunicacaoException("Não foi possível conectar com o equipamento");
                }

                throw new ComunicacaoException("Falha ao enviar configurações.");
            }
            finally
            {
                // This runs on success and on failure, including when Conectar itself threw.
                Desconectar();
            }
        }

        /// <summary>
        /// The value is a bool or an SDK enum boxed as object, and it is passed on unchanged.
        /// </summary>
        private void Configurar(EConfigurationType tipo, object valor)
        {
            if (EhRepInmetro(m_configuracoes.Modelo))
            {
                m_watchComm.AddConfiguration(tipo, valor, m_configuracoes.Cpf);
            }
            else
            {
                m_watchComm.AddConfiguration(tipo, valor);
            }
        }

        /// <summary>
        /// This overload handles the two-date daylight-saving item, with start first and end
        /// second.
        /// </summary>
        private void Configurar(EConfigurationType tipo, DateTime inicio, DateTime fim)
        {
            if (EhRepInmetro(m_configuracoes.Modelo))
            {
                m_watchComm.AddConfiguration(tipo, inicio, fim, m_configuracoes.Cpf);
            }
            else
            {
                m_watchComm.AddConfiguration(tipo, inicio, fim);
            }
        }
    }
}
