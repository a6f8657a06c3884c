/*
 * Serves as the COM sink for the four request events. Each method forwards its arguments to the
 * matching delegate field and does nothing when that field is null. The event provider sets one of
 * the four fields per helper, so each instance acts on one event only.
 */
namespace Ponto4DLL
{
    using System.Runtime.InteropServices;

    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class __clsSOLICITACOES_WEB_SinkHelper : __clsSOLICITACOES_WEB
    {
        public int m_dwCookie;

        /// <summary>
        /// Copying the field to a local keeps the check and the call on the same delegate.
        /// </summary>
        public void AceitouSolicacao(int IdSolicitacao)
        {
            __clsSOLICITACOES_WEB_AceitouSolicacaoEventHandler aceitouSolicacaoDelegate = this.m_AceitouSolicacaoDelegate;
            if (aceitouSolicacaoDelegate != null)
            {
                aceitouSolicacaoDelegate(IdSolicitacao);
            }
        }

        /// <summary>
        /// NumeroSerie, Funcao and idSolicitacao reach the handler unchanged and in the same order.
        /// </summary>
        public void SolicitaEquipamento(string NumeroSerie, int Funcao, int idSolicitacao)
        {
            __clsSOLICITACOES_WEB_SolicitaEquipamentoEventHandler solicitaEquipamentoDelegate = this.m_SolicitaEquipamentoDelegate;
            if (solicitaEquipamentoDelegate != null)
            {
                solicitaEquipamentoDelegate(NumeroSerie, Funcao, idSolicitacao);
            }
        }

        public void SolicitaMotivoDescarte(string Chave, string Descricao)
        {
            __clsSOLICITACOES_WEB_SolicitaMotivoDescarteEventHandler solicitaMotivoDescarteDelegate = this.m_SolicitaMotivoDescarteDelegate;
            if (solicitaMotivoDescarteDelegate != null)
            {
                solicitaMotivoDescarteDelegate(Chave, Descricao);
            }
        }

        public void SolicitaMotivoInclusao(string Chave, string Descricao)
        {
            __clsSOLICITACOES_WEB_SolicitaMotivoInclusaoEventHandler solicitaMotivoInclusaoDelegate = this.m_SolicitaMotivoInclusaoDelegate;
            if (solicitaMotivoInclusaoDelegate != null)
            {
                solicitaMotivoInclusaoDelegate(Chave, Descricao);
            }
        }

        /// <summary>
        /// Set by add_AceitouSolicacao after Advise, and compared by remove_AceitouSolicacao to
        /// find this helper.
        /// </summary>
        public __clsSOLICITACOES_WEB_AceitouSolicacaoEventHandler m_AceitouSolicacaoDelegate;

        public __clsSOLICITACOES_WEB_SolicitaEquipamentoEventHandler m_SolicitaEquipamentoDelegate;

        public __clsSOLICITACOES_WEB_SolicitaMotivoDescarteEventHandler m_SolicitaMotivoDescarteDelegate;

        public __clsSOLICITACOES_WEB_SolicitaMotivoInclusaoEventHandler m_SolicitaMotivoInclusaoDelegate;

        /// <summary>
        /// Starts with cookie 0 and all four delegates null; the constructor is internal, so only
        /// code in this assembly creates helpers.
        /// </summary>
        internal __clsSOLICITACOES_WEB_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_SolicitaMotivoDescarteDelegate = null;
            this.m_SolicitaMotivoInclusaoDelegate = null;
            this.m_SolicitaEquipamentoDelegate = null;
            this.m_AceitouSolicacaoDelegate = null;
        }
    }
}
