/*
 * Receives COM event calls for the two archiving progress events and forwards each one to the
 * delegate stored by the event provider, doing nothing when that delegate is null.
 */
namespace Ponto4DLL
{
    using System.Runtime.InteropServices;

    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class __ArquivarCalculos_SinkHelper : __ArquivarCalculos
    {
        public int m_dwCookie;

        /// <summary>
        /// The field is copied to a local before the null check, so a change to it between check
        /// and call cannot cause a null invocation; Total and Atual are passed by ref, so a
        /// handler's changes flow back to the caller.
        /// </summary>
        public void ProcessoParcial(ref int Total, ref int Atual)
        {
            __ArquivarCalculos_ProcessoParcialEventHandler processoParcialDelegate = this.m_ProcessoParcialDelegate;
            if (processoParcialDelegate != null)
            {
                processoParcialDelegate(ref Total, ref Atual);
            }
        }

        public void ProcessoTotal(ref int Total, ref int Atual)
        {
            __ArquivarCalculos_ProcessoTotalEventHandler processoTotalDelegate = this.m_ProcessoTotalDelegate;
            if (processoTotalDelegate != null)
            {
                processoTotalDelegate(ref Total, ref Atual);
            }
        }

        public __ArquivarCalculos_ProcessoParcialEventHandler m_ProcessoParcialDelegate;

        public __ArquivarCalculos_ProcessoTotalEventHandler m_ProcessoTotalDelegate;

        internal __ArquivarCalculos_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ProcessoTotalDelegate = null;
            this.m_ProcessoParcialDelegate = null;
        }
    }
}
