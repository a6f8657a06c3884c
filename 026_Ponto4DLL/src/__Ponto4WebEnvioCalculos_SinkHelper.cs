/*
 * Receives calls from the COM event source and forwards each one to the delegate stored for it, if
 * there is one. The provider creates one instance per subscribed handler, advises it and sets only
 * one delegate field, so the other method does nothing on that instance.
 */
namespace Ponto4DLL
{
    using System.Runtime.InteropServices;

    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __Ponto4WebEnvioCalculos_SinkHelper : __Ponto4WebEnvioCalculos
    {
        public __Ponto4WebEnvioCalculos_PreparaProgressoCalculoEventHandler m_PreparaProgressoCalculoDelegate;
        public __Ponto4WebEnvioCalculos_IncrementaProgressoCalculoEventHandler m_IncrementaProgressoCalculoDelegate;
        /// <summary>
        /// Advise cookie set by the provider and later passed to Unadvise; it is 0 until then.
        /// </summary>
        public int m_dwCookie;

        public void PreparaProgressoCalculo(string texto, string detalhe)
        {
            if (this.m_PreparaProgressoCalculoDelegate != null)
            {
                this.m_PreparaProgressoCalculoDelegate(texto, detalhe);
            }
        }

        public void IncrementaProgressoCalculo()
        {
            if (this.m_IncrementaProgressoCalculoDelegate != null)
            {
                this.m_IncrementaProgressoCalculoDelegate();
            }
        }

        internal __Ponto4WebEnvioCalculos_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_PreparaProgressoCalculoDelegate = null;
            this.m_IncrementaProgressoCalculoDelegate = null;
        }
    }
}
