/*
 * Acts as the COM-callable sink for one handler: the event source calls these methods and each one
 * forwards to its delegate when it is set. The provider sets only the delegate for the event being
 * subscribed, so the other method is a no-op on that instance.
 */
namespace Ponto4DLL
{
    using System.Runtime.InteropServices;

    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class __Ponto4WebEnvioEstruRespon_SinkHelper : __Ponto4WebEnvioEstruRespon
    {
        public __Ponto4WebEnvioEstruRespon_IncrementaProgressoEstruturasResponsaveisEventHandler m_IncrementaProgressoEstruturasResponsaveisDelegate;
        public __Ponto4WebEnvioEstruRespon_PreparaProgressoEstruturasResponsaveisEventHandler m_PreparaProgressoEstruturasResponsaveisDelegate;
        /// <summary>
        /// Cookie from Advise, kept so the provider can Unadvise this exact sink; 0 before Advise.
        /// </summary>
        public int m_dwCookie;

        public void IncrementaProgressoEstruturasResponsaveis()
        {
            if (this.m_IncrementaProgressoEstruturasResponsaveisDelegate != null)
            {
                this.m_IncrementaProgressoEstruturasResponsaveisDelegate();
            }
        }

        public void PreparaProgressoEstruturasResponsaveis(string texto, string detalhe)
        {
            if (this.m_PreparaProgressoEstruturasResponsaveisDelegate != null)
            {
                this.m_PreparaProgressoEstruturasResponsaveisDelegate(texto, detalhe);
            }
        }

        internal __Ponto4WebEnvioEstruRespon_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_IncrementaProgressoEstruturasResponsaveisDelegate = null;
            this.m_PreparaProgressoEstruturasResponsaveisDelegate = null;
        }
    }
}
