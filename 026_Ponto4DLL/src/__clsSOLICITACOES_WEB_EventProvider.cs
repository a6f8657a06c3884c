/*
 * Connects .NET handlers for four events, AceitouSolicacao, SolicitaEquipamento,
 * SolicitaMotivoDescarte and SolicitaMotivoInclusao, to one COM connection point found on the
 * container passed to the constructor. Every add_ method calls Init on first use, advises a new
 * __clsSOLICITACOES_WEB_SinkHelper with only its own delegate field set, and adds it to one list
 * shared by all four events. Every remove_ method looks only at its own delegate field, unadvises
 * the first match, and releases the connection point when that helper was the last in the list,
 * whichever event it served. All of these methods lock on this instance.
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

    internal sealed partial class __clsSOLICITACOES_WEB_EventProvider : __clsSOLICITACOES_WEB_Event, IDisposable
    {
        /// <summary>
        /// Assigned only in the constructor; Init relies on it being non-null.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Shared by all four events, so its Count mixes their subscriptions.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null both before the first add and after the last remove; the add_ methods use this to
        /// decide whether to call Init.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// The COM source calls the helper's AceitouSolicacao method, which invokes the delegate
        /// stored here.
        /// </summary>
        public void add_AceitouSolicacao(__clsSOLICITACOES_WEB_AceitouSolicacaoEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __clsSOLICITACOES_WEB_SinkHelper item = new __clsSOLICITACOES_WEB_SinkHelper();
                int pdwCookie = 0;
                // Advise happens before the delegate is stored; because of the helper's null
                // check, a call arriving in between is ignored rather than failing.
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_AceitouSolicacaoDelegate = value;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Identical to add_AceitouSolicacao except that the delegate goes into
        /// m_SolicitaEquipamentoDelegate, so this helper forwards only SolicitaEquipamento calls
        /// and its other three methods find null and return.
        /// </summary>
        public void add_SolicitaEquipamento(__clsSOLICITACOES_WEB_SolicitaEquipamentoEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __clsSOLICITACOES_WEB_SinkHelper item = new __clsSOLICITACOES_WEB_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_SolicitaEquipamentoDelegate = value;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribing two different events creates two sinks on the same connection point; each
        /// sink receives whatever calls the source makes, and only the one with a matching delegate
        /// acts.
        /// </summary>
        public void add_SolicitaMotivoDescarte(__clsSOLICITACOES_WEB_SolicitaMotivoDescarteEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __clsSOLICITACOES_WEB_SinkHelper item = new __clsSOLICITACOES_WEB_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_SolicitaMotivoDescarteDelegate = value;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Handlers added here are stored in m_SolicitaMotivoInclusaoDelegate, the field that
        /// remove_SolicitaMotivoInclusao searches.
        /// </summary>
        public void add_SolicitaMotivoInclusao(__clsSOLICITACOES_WEB_SolicitaMotivoInclusaoEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __clsSOLICITACOES_WEB_SinkHelper item = new __clsSOLICITACOES_WEB_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(item, out pdwCookie);
                item.m_dwCookie = pdwCookie;
                item.m_SolicitaMotivoInclusaoDelegate = value;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Creates a new empty list each time, but this is reached only when the connection point
        /// is null, so no live helpers are discarded.
        /// </summary>
        private void Init()
        {
            IConnectionPoint ppCP = null;
            Guid riid = new Guid(new byte[] { 0xb9, 0x74, 0xe5, 0x8d, 0xcb, 0x70, 0x71, 0x48, 0x87, 0x18, 0xf1, 0x86, 0x6d, 0x9e, 0x74, 14 });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out ppCP);
            this.m_ConnectionPoint = (IConnectionPoint) ppCP;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        public void remove_AceitouSolicacao(__clsSOLICITACOES_WEB_AceitouSolicacaoEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    // Count includes helpers of all four events. For example, one AceitouSolicacao
                    // and one SolicitaEquipamento handler give 2 here, so removing
                    // AceitouSolicacao keeps the connection, and a later
                    // remove_SolicitaEquipamento sees 1 and releases it.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __clsSOLICITACOES_WEB_SinkHelper helper = (__clsSOLICITACOES_WEB_SinkHelper) this.m_aEventSinkHelpers[i];
                        // Helpers for the other three events have this field null and are skipped,
                        // so this method never unadvises them.
                        if ((helper.m_AceitouSolicacaoDelegate != null) && helper.m_AceitouSolicacaoDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            // Stops after the first match, so a delegate added twice needs two
                            // calls to remove both subscriptions.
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
        /// Runs the same search as remove_AceitouSolicacao on m_SolicitaEquipamentoDelegate; if the
        /// list is null or no helper matches, nothing changes.
        /// </summary>
        public void remove_SolicitaEquipamento(__clsSOLICITACOES_WEB_SolicitaEquipamentoEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __clsSOLICITACOES_WEB_SinkHelper helper = (__clsSOLICITACOES_WEB_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_SolicitaEquipamentoDelegate != null) && helper.m_SolicitaEquipamentoDelegate.Equals(value))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // This release runs no matter which event the last helper served.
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

        /// <summary>
        /// Matches on m_SolicitaMotivoDescarteDelegate only.
        /// </summary>
        public void remove_SolicitaMotivoDescarte(__clsSOLICITACOES_WEB_SolicitaMotivoDescarteEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __clsSOLICITACOES_WEB_SinkHelper helper = (__clsSOLICITACOES_WEB_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_SolicitaMotivoDescarteDelegate != null) && helper.m_SolicitaMotivoDescarteDelegate.Equals(value))
                        {
                            // The helper is taken out of the list before Unadvise, so the list no
                            // longer holds it even if Unadvise throws.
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

        /// <summary>
        /// Matches on m_SolicitaMotivoInclusaoDelegate; when the removed helper was the last of any
        /// kind, both fields become null and the next add_ call reconnects through Init.
        /// </summary>
        public void remove_SolicitaMotivoInclusao(__clsSOLICITACOES_WEB_SolicitaMotivoInclusaoEventHandler value)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __clsSOLICITACOES_WEB_SinkHelper helper = (__clsSOLICITACOES_WEB_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_SolicitaMotivoInclusaoDelegate != null) && helper.m_SolicitaMotivoInclusaoDelegate.Equals(value))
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

        public __clsSOLICITACOES_WEB_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) container;
        }

        public void Dispose()
        {
            // A virtual reflection call to Finalize runs any finalizer of this type now;
            // SuppressFinalize then keeps the GC from repeating it.
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
}
