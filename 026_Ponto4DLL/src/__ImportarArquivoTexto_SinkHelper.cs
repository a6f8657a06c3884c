/*
 * Receives ProgressoImportacao calls from the COM source and passes the process type, total and
 * current values to the stored delegate, or ignores the call when no delegate is set.
 */
namespace Ponto4DLL
{
    using System.Runtime.InteropServices;

    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class __ImportarArquivoTexto_SinkHelper : __ImportarArquivoTexto
    {
        /// <summary>
        /// Cookie from Advise, kept so the provider can Unadvise this helper.
        /// </summary>
        public int m_dwCookie;

        public void ProgressoImportacao(TipoProcessoEquipamento TipoProcesso, int Total, int Atual)
        {
            // Copied to a local so the null check and the call see the same delegate.
            __ImportarArquivoTexto_ProgressoImportacaoEventHandler progressoImportacaoDelegate = this.m_ProgressoImportacaoDelegate;
            if (progressoImportacaoDelegate != null)
            {
                progressoImportacaoDelegate(TipoProcesso, Total, Atual);
            }
        }

        public __ImportarArquivoTexto_ProgressoImportacaoEventHandler m_ProgressoImportacaoDelegate;

        internal __ImportarArquivoTexto_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ProgressoImportacaoDelegate = null;
        }
    }
}
