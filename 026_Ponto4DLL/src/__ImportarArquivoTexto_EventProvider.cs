/*
 * Connects .NET handlers of the ProgressoImportacao event to a COM connection point found on the
 * container given to the constructor. The first add_ProgressoImportacao looks up the connection
 * point, and each add advises its own __ImportarArquivoTexto_SinkHelper and records its cookie.
 * remove_ProgressoImportacao unadvises the first matching helper and drops the connection point
 * when none remain. Both methods lock on this instance.
 */
namespace Ponto4DLL
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;

    internal sealed partial class __ImportarArquivoTexto_EventProvider : __ImportarArquivoTexto_Event, IDisposable
    {
        /// <summary>
        /// Cast in the constructor, so a container lacking IConnectionPointContainer fails there
        /// rather than at the first add.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        private ArrayList m_aEventSinkHelpers;
        private IConnectionPoint m_ConnectionPoint;

        public void add_ProgressoImportacao(__ImportarArquivoTexto_ProgressoImportacaoEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                // A fresh helper per call means the same delegate added twice is advised twice and
                // needs two removals.
                __ImportarArquivoTexto_SinkHelper item = new __ImportarArquivoTexto_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_ProgressoImportacaoDelegate = value;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        private void Init()
        {
            IConnectionPoint ppCP = null;
            // This is the interface identifier of the outgoing event interface looked up on the
            // container.
            Guid riid = new Guid(new byte[] { 0xaf, 0x10, 0x9f, 0x69, 0x70, 0xb1, 0x93, 0x42, 0x84, 9, 0xa3, 0xfd, 0x81, 0xca, 0x76, 0xe8 });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out ppCP);
            this.m_ConnectionPoint = (IConnectionPoint) ppCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        public void remove_ProgressoImportacao(__ImportarArquivoTexto_ProgressoImportacaoEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __ImportarArquivoTexto_SinkHelper helper = (__ImportarArquivoTexto_SinkHelper) this.m_aEventSinkHelpers[i];
                        // Equals compares delegates by target and method, so a removal must pass
                        // an equivalent delegate, not necessarily the same instance.
                        if ((helper.m_ProgressoImportacaoDelegate != null) && helper.m_ProgressoImportacaoDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // count was read before RemoveAt, so a value of 1 means the helper
                            // just removed was the last one.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            return;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        public __ImportarArquivoTexto_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) container;
        }

        public void Dispose()
        {
            // Invokes finalization now through reflection; SuppressFinalize then prevents a second
            // run by the GC.
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
}
