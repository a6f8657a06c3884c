/*
 * Acts as the COM-callable sink for one handler: the event source calls Processo, MudaEstado or
 * TemRejeitados, and each forwards its arguments to the matching delegate only if that delegate is
 * set. The provider fills a single delegate field per instance, so the other two methods are
 * no-ops on that sink.
 */
namespace Ponto4DLL
{
    using System.Runtime.InteropServices;

    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __clsEQUIPAMENTO_SinkHelper : __clsEQUIPAMENTO
    {
        public __clsEQUIPAMENTO_ProcessoEventHandler m_ProcessoDelegate;
        public __clsEQUIPAMENTO_MudaEstadoEventHandler m_MudaEstadoDelegate;
        public __clsEQUIPAMENTO_TemRejeitadosEventHandler m_TemRejeitadosDelegate;
        /// <summary>
        /// Advise cookie stored by the provider for Unadvise; 0 until the sink has been advised.
        /// </summary>
        public int m_dwCookie;

        public void Processo(ref TipoProcessoEquipamento tipo, ref int valor1, ref int valor2)
        {
            if (this.m_ProcessoDelegate != null)
            {
                // tipo, valor1 and valor2 are passed by reference, so values the handler assigns
                // are seen by whoever called Processo.
                this.m_ProcessoDelegate(ref tipo, ref valor1, ref valor2);
            }
        }

        public void MudaEstado(TipoEstadoEquipamento estado)
        {
            if (this.m_MudaEstadoDelegate != null)
            {
                this.m_MudaEstadoDelegate(estado);
            }
        }

        public void TemRejeitados(clsREGS_OFFLINE registros)
        {
            if (this.m_TemRejeitadosDelegate != null)
            {
                this.m_TemRejeitadosDelegate(registros);
            }
        }

        internal __clsEQUIPAMENTO_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ProcessoDelegate = null;
            this.m_MudaEstadoDelegate = null;
            this.m_TemRejeitadosDelegate = null;
        }
    }
}
