/*
 * Receives the COM event calls and forwards each one to its stored delegate, skipping it when that
 * delegate is null. The provider sets just one delegate per instance, so only one of the two
 * methods does anything on a given sink.
 */
namespace Ponto4DLL
{
    using System.Runtime.InteropServices;

    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class __Ponto4WebEnvioEstruturas_SinkHelper : __Ponto4WebEnvioEstruturas
    {
        public __Ponto4WebEnvioEstruturas_IncrementaProgressoEstruturasEventHandler m_IncrementaProgressoEstruturasDelegate;
        public __Ponto4WebEnvioEstruturas_PreparaProgressoEstruturasEventHandler m_PreparaProgressoEstruturasDelegate;
        /// <summary>
        /// Cookie returned by Advise and used later by Unadvise; it stays 0 until the provider sets
        /// it.
        /// </summary>
        public int m_dwCookie;

        public void IncrementaProgressoEstruturas()
        {
            if (this.m_IncrementaProgressoEstruturasDelegate != null)
            {
                this.m_IncrementaProgressoEstruturasDelegate();
            }
        }

        public void PreparaProgressoEstruturas(string texto, string detalhe)
        {
            if (this.m_PreparaProgressoEstruturasDelegate != null)
            {
                this.m_PreparaProgressoEstruturasDelegate(texto, detalhe);
            }
        }

        internal __Ponto4WebEnvioEstruturas_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_IncrementaProgressoEstruturasDelegate = null;
            this.m_PreparaProgressoEstruturasDelegate = null;
        }
    }
}
