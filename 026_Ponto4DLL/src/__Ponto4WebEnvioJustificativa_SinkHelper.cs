/*
 * Receives the two justification-progress calls from a COM source and forwards each to its own
 * delegate field, ignoring a call whose delegate is null.
 */
namespace Ponto4DLL
{
    using System.Runtime.InteropServices;

    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class __Ponto4WebEnvioJustificativa_SinkHelper : __Ponto4WebEnvioJustificativa
    {
        /// <summary>
        /// Starts at 0 in the constructor and holds the connection cookie assigned by whoever
        /// advises this helper.
        /// </summary>
        public int m_dwCookie;

        public void IncrementaProgressoJustificativa()
        {
            // Reading the field once into a local keeps the null check and the invocation on the
            // same delegate, even if the field is reassigned in the meantime.
            __Ponto4WebEnvioJustificativa_IncrementaProgressoJustificativaEventHandler incrementaProgressoJustificativaDelegate = this.m_IncrementaProgressoJustificativaDelegate;
            if (incrementaProgressoJustificativaDelegate != null)
            {
                incrementaProgressoJustificativaDelegate();
            }
        }

        /// <summary>
        /// CaptionForm and Texto are passed through unchanged, null included.
        /// </summary>
        public void PreparaProgressoJustificativa(string CaptionForm, string Texto)
        {
            __Ponto4WebEnvioJustificativa_PreparaProgressoJustificativaEventHandler preparaProgressoJustificativaDelegate = this.m_PreparaProgressoJustificativaDelegate;
            if (preparaProgressoJustificativaDelegate != null)
            {
                preparaProgressoJustificativaDelegate(CaptionForm, Texto);
            }
        }

        public __Ponto4WebEnvioJustificativa_IncrementaProgressoJustificativaEventHandler m_IncrementaProgressoJustificativaDelegate;

        public __Ponto4WebEnvioJustificativa_PreparaProgressoJustificativaEventHandler m_PreparaProgressoJustificativaDelegate;

        internal __Ponto4WebEnvioJustificativa_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_PreparaProgressoJustificativaDelegate = null;
            this.m_IncrementaProgressoJustificativaDelegate = null;
        }
    }
}
