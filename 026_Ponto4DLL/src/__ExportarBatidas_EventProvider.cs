/*
 * Connects .NET handlers of the single Processo event to a COM connection point. add_Processo
 * finds the connection point on first use, advises a new __ExportarBatidas_SinkHelper and keeps it
 * with its cookie. remove_Processo unadvises the first helper whose delegate equals the argument
 * and releases the connection point once the list empties. Both methods lock on this instance.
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

    internal sealed partial class __ExportarBatidas_EventProvider : __ExportarBatidas_Event, IDisposable
    {
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one helper per added handler; it is null before the first add and after the last
        /// removal, and remove_Processo checks for that.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        private IConnectionPoint m_ConnectionPoint;

        public void add_Processo(__ExportarBatidas_ProcessoEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                // A null connection point means there is no live subscription, so Init runs again
                // after the connection was released.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __ExportarBatidas_SinkHelper item = new __ExportarBatidas_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_ProcessoDelegate = value;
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
            Guid riid = new Guid(new byte[] { 190, 0xe9, 0x55, 10, 8, 0xdf, 0xf3, 0x44, 0x83, 0xcc, 0x33, 0x71, 0x1c, 0x48, 0x24, 0xbc });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out ppCP);
            this.m_ConnectionPoint = (IConnectionPoint) ppCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        public void remove_Processo(__ExportarBatidas_ProcessoEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    // With only one event here, a count of 1 before removal means the list is now
                    // empty. For example, two handlers added and then one removed gives a count of
                    // 2, so the connection stays.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __ExportarBatidas_SinkHelper helper = (__ExportarBatidas_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_ProcessoDelegate != null) && helper.m_ProcessoDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                // Releasing the connection point and nulling both fields returns
                                // the object to its initial state for a later add_Processo.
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

        public __ExportarBatidas_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) container;
        }

        public void Dispose()
        {
            // Runs any finalizer of this type now through a virtual reflection call, then stops
            // the GC from running it a second time.
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
}
