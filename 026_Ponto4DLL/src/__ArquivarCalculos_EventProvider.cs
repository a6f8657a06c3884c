/*
 * Bridges a COM event source to .NET delegates for the ProcessoParcial and ProcessoTotal events.
 * Each add_ call finds the connection point on the container passed to the constructor if it is
 * not already held, advises a new __ArquivarCalculos_SinkHelper and keeps it with its cookie in a
 * list shared by both events; the COM source then calls the helper, which forwards to the stored
 * delegate. Each remove_ call unadvises the first helper whose matching delegate equals the
 * argument, and releases the connection point when that helper was the last one. All add and
 * remove calls lock on this instance.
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

    internal sealed partial class __ArquivarCalculos_EventProvider : __ArquivarCalculos_Event, IDisposable
    {
        /// <summary>
        /// Set once by the constructor and used only by Init to look up the connection point.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one helper per subscription across both events; it is null until the first add_
        /// and becomes null again after the last helper is removed.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Each call makes its own helper and cookie, so adding the same delegate twice gives two
        /// COM subscriptions that need two removals.
        /// </summary>
        public void add_ProcessoParcial(__ArquivarCalculos_ProcessoParcialEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __ArquivarCalculos_SinkHelper item = new __ArquivarCalculos_SinkHelper();
                int pdwCookie = 0;
                // The cookie returned here is the only handle Unadvise accepts, so it is kept on
                // the helper.
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_ProcessoParcialDelegate = value;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        public void add_ProcessoTotal(__ArquivarCalculos_ProcessoTotalEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __ArquivarCalculos_SinkHelper item = new __ArquivarCalculos_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_ProcessoTotalDelegate = value;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// If FindConnectionPoint throws, m_ConnectionPoint stays null and the next add_ retries
        /// the lookup; the list is created only after the lookup succeeds.
        /// </summary>
        private void Init()
        {
            IConnectionPoint ppCP = null;
            Guid riid = new Guid(new byte[] { 0xab, 0xef, 0x2c, 0x15, 0x1d, 0x1c, 0xa7, 0x41, 0xba, 0x31, 0x34, 0x70, 0xf7, 0x56, 0x62, 0x71 });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out ppCP);
            this.m_ConnectionPoint = (IConnectionPoint) ppCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        public void remove_ProcessoParcial(__ArquivarCalculos_ProcessoParcialEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    // Count is taken before RemoveAt and covers helpers of both events. For
                    // example, one ProcessoParcial and one ProcessoTotal handler give a count of
                    // 2, so removing the first keeps the connection, and removing the second then
                    // sees 1 and releases it.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __ArquivarCalculos_SinkHelper helper = (__ArquivarCalculos_SinkHelper) this.m_aEventSinkHelpers[i];
                        // Helpers made for ProcessoTotal have this field null and are skipped.
                        if ((helper.m_ProcessoParcialDelegate != null) && helper.m_ProcessoParcialDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            // Returning right after RemoveAt means only the first match is removed
                            // and the shifted indexes are never read.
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

        /// <summary>
        /// Follows the same steps as remove_ProcessoParcial but matches on m_ProcessoTotalDelegate;
        /// a delegate that is not found leaves everything unchanged.
        /// </summary>
        public void remove_ProcessoTotal(__ArquivarCalculos_ProcessoTotalEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __ArquivarCalculos_SinkHelper helper = (__ArquivarCalculos_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_ProcessoTotalDelegate != null) && helper.m_ProcessoTotalDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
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

        public __ArquivarCalculos_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) container;
        }

        public void Dispose()
        {
            // MethodInfo.Invoke dispatches virtually, so any finalizer defined for this type runs
            // now; SuppressFinalize then keeps the GC from running it again.
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
}
