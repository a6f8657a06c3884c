/*
 * Connects a COM object's IncrementaProgressoEstruturasResponsaveis and
 * PreparaProgressoEstruturasResponsaveis events to .NET handlers. The object passed to the
 * constructor is used as a connection point container. Init finds the connection point on the
 * first add, or on the first add after a full release. Every add advises a new sink carrying one
 * handler and records it with its cookie. Removes unadvise the first matching sink and drop the
 * connection point once no sinks remain. A lock on this instance serializes all add and remove
 * calls.
 */
namespace Ponto4DLL
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;

    internal sealed partial class __Ponto4WebEnvioEstruRespon_EventProvider : __Ponto4WebEnvioEstruRespon_Event, IDisposable
    {
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Sinks in add order, one per add call; null until the first add and after the last
        /// remove.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means nothing is advised, and the next add must call Init first.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        private void Init()
        {
            IConnectionPoint point = null;
            // Interface ID of the event interface this provider asks the container for, built from
            // the fixed bytes.
            Guid riid = new Guid(new byte[] { 
                0xff, 0x21, 20, 0x53, 0xcc, 0x34, 0x9c, 0x44, 0xb1, 0x70, 0x91, 0x2b, 0x49, 0xfd, 0xfe, 0x31
             });
            // A failing HRESULT surfaces as an exception, so m_ConnectionPoint stays null and a
            // later add retries the lookup.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out point);
            this.m_ConnectionPoint = (IConnectionPoint)point;
            // The list is recreated only here, after a successful lookup.
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Each call advises a separate sink, so the same handler added twice fires twice per
        /// event.
        /// </summary>
        public void add_IncrementaProgressoEstruturasResponsaveis(__Ponto4WebEnvioEstruRespon_IncrementaProgressoEstruturasResponsaveisEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                // lockTaken makes the finally block release the lock only if it was acquired.
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __Ponto4WebEnvioEstruRespon_SinkHelper sink = new __Ponto4WebEnvioEstruRespon_SinkHelper();
                int pdwCookie = 0;
                // The sink is advised before its delegate is set; an event in that gap hits the
                // sink's null check and is ignored. If Advise throws, the sink is not kept.
                this.m_ConnectionPoint.Advise(sink, out pdwCookie);
                sink.m_dwCookie = pdwCookie;
                sink.m_IncrementaProgressoEstruturasResponsaveisDelegate = handler;
                this.m_aEventSinkHelpers.Add(sink);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes at most one sink, the first whose IncrementaProgressoEstruturasResponsaveis
        /// delegate equals the handler; delegates compare equal when target and method match. A
        /// null handler never matches because of the null check.
        /// </summary>
        public void remove_IncrementaProgressoEstruturasResponsaveis(__Ponto4WebEnvioEstruRespon_IncrementaProgressoEstruturasResponsaveisEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    // Read before RemoveAt, so count still includes the sink being removed.
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 >= count)
                    {
                        return;
                    }
                    while (true)
                    {
                        __Ponto4WebEnvioEstruRespon_SinkHelper helper = (__Ponto4WebEnvioEstruRespon_SinkHelper)this.m_aEventSinkHelpers[index];
                        if ((helper.m_IncrementaProgressoEstruturasResponsaveisDelegate != null) && helper.m_IncrementaProgressoEstruturasResponsaveisDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Example: with one sink left, count is 1, so after Unadvise the point
                            // is released and both fields become null; the next add then runs Init
                            // again. With count 3, only the one sink goes.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            return;
                        }
                        index++;
                        if (index >= count)
                        {
                            return;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same steps as the other add; both events share the sink list and the connection point.
        /// </summary>
        public void add_PreparaProgressoEstruturasResponsaveis(__Ponto4WebEnvioEstruRespon_PreparaProgressoEstruturasResponsaveisEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __Ponto4WebEnvioEstruRespon_SinkHelper sink = new __Ponto4WebEnvioEstruRespon_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(sink, out pdwCookie);
                sink.m_dwCookie = pdwCookie;
                sink.m_PreparaProgressoEstruturasResponsaveisDelegate = handler;
                this.m_aEventSinkHelpers.Add(sink);
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        public void remove_PreparaProgressoEstruturasResponsaveis(__Ponto4WebEnvioEstruRespon_PreparaProgressoEstruturasResponsaveisEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 >= count)
                    {
                        return;
                    }
                    while (true)
                    {
                        __Ponto4WebEnvioEstruRespon_SinkHelper helper = (__Ponto4WebEnvioEstruRespon_SinkHelper)this.m_aEventSinkHelpers[index];
                        // Only the PreparaProgressoEstruturasResponsaveis slot is compared, so
                        // sinks made for the other event are left alone.
                        if ((helper.m_PreparaProgressoEstruturasResponsaveisDelegate != null) && helper.m_PreparaProgressoEstruturasResponsaveisDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            return;
                        }
                        index++;
                        if (index >= count)
                        {
                            return;
                        }
                    }
                }
            }
            finally
            {
                if (lockTaken)
                {
                    Monitor.Exit(this);
                }
            }
        }

        public __Ponto4WebEnvioEstruRespon_EventProvider(object RCWref)
        {
            // Throws InvalidCastException if the object does not implement
            // IConnectionPointContainer; no connection is made here.
            this.m_ConnectionPointContainer = (IConnectionPointContainer)RCWref;
        }

        public void Dispose()
        {
            // Reflection's Invoke calls Finalize virtually, running the object's finalizer now;
            // SuppressFinalize stops a second run by the garbage collector.
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
}
