/*
 * Links a COM object's IncrementaProgressoEstruturas and PreparaProgressoEstruturas events to .NET
 * handlers. The constructor stores the object as a connection point container. The first add calls
 * Init to find the connection point, and each add then advises a new sink holding its handler and
 * keeps it with its cookie. A remove unadvises the first sink with an equal handler, and the
 * connection point is released when the list empties. Every add and remove holds a lock on this
 * instance.
 */
namespace Ponto4DLL
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;

    internal sealed partial class __Ponto4WebEnvioEstruturas_EventProvider : __Ponto4WebEnvioEstruturas_Event, IDisposable
    {
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One sink per successful add, in order; null before any add and after the last sink is
        /// removed.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null signals that no sink is advised and Init must run on the next add.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        private void Init()
        {
            IConnectionPoint point = null;
            // Interface ID of the outgoing interface to connect to, built from the fixed byte
            // array.
            Guid riid = new Guid(new byte[] { 
                0x77, 0x7c, 0x1f, 0xd3, 0xff, 0xfc, 0x62, 0x4c, 0x92, 0x73, 0x40, 0xee, 0xbf, 120, 0x5b, 50
             });
            // On a failing HRESULT this throws, so m_ConnectionPoint remains null and the next add
            // retries.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out point);
            this.m_ConnectionPoint = (IConnectionPoint)point;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Every call adds a separate sink, so a handler added twice receives each event twice.
        /// </summary>
        public void add_IncrementaProgressoEstruturas(__Ponto4WebEnvioEstruturas_IncrementaProgressoEstruturasEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __Ponto4WebEnvioEstruturas_SinkHelper sink = new __Ponto4WebEnvioEstruturas_SinkHelper();
                int pdwCookie = 0;
                // Advise comes before the delegate assignment; an event arriving first meets a
                // null delegate and is skipped. A throw from Advise leaves the sink unlisted.
                this.m_ConnectionPoint.Advise(sink, out pdwCookie);
                // Unadvise needs this cookie to detach this sink only.
                sink.m_dwCookie = pdwCookie;
                sink.m_IncrementaProgressoEstruturasDelegate = handler;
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
        /// Stops at the first sink whose IncrementaProgressoEstruturas delegate equals the handler,
        /// so duplicate subscriptions need one remove each; a null or unmatched handler changes
        /// nothing.
        /// </summary>
        public void remove_IncrementaProgressoEstruturas(__Ponto4WebEnvioEstruturas_IncrementaProgressoEstruturasEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    // Taken before RemoveAt, so it counts the sink about to be removed.
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 >= count)
                    {
                        return;
                    }
                    while (true)
                    {
                        __Ponto4WebEnvioEstruturas_SinkHelper helper = (__Ponto4WebEnvioEstruturas_SinkHelper)this.m_aEventSinkHelpers[index];
                        if ((helper.m_IncrementaProgressoEstruturasDelegate != null) && helper.m_IncrementaProgressoEstruturasDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Example: with sinks for both events, the first remove sees count 2
                            // and keeps the point; the second sees 1, releases the point and nulls
                            // both fields, and the next add runs Init again.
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
        /// Mirrors add_IncrementaProgressoEstruturas; sinks for both events share one list and one
        /// connection point.
        /// </summary>
        public void add_PreparaProgressoEstruturas(__Ponto4WebEnvioEstruturas_PreparaProgressoEstruturasEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __Ponto4WebEnvioEstruturas_SinkHelper sink = new __Ponto4WebEnvioEstruturas_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(sink, out pdwCookie);
                sink.m_dwCookie = pdwCookie;
                sink.m_PreparaProgressoEstruturasDelegate = handler;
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

        public void remove_PreparaProgressoEstruturas(__Ponto4WebEnvioEstruturas_PreparaProgressoEstruturasEventHandler handler)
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
                        __Ponto4WebEnvioEstruturas_SinkHelper helper = (__Ponto4WebEnvioEstruturas_SinkHelper)this.m_aEventSinkHelpers[index];
                        // Only the PreparaProgressoEstruturas slot is compared, so sinks made for
                        // the other event are left in place.
                        if ((helper.m_PreparaProgressoEstruturasDelegate != null) && helper.m_PreparaProgressoEstruturasDelegate.Equals(handler))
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

        public __Ponto4WebEnvioEstruturas_EventProvider(object RCWref)
        {
            // The cast throws InvalidCastException if the object lacks IConnectionPointContainer;
            // nothing is connected until an add.
            this.m_ConnectionPointContainer = (IConnectionPointContainer)RCWref;
        }

        public void Dispose()
        {
            // Invoke dispatches Finalize virtually, so the object's finalizer runs now;
            // SuppressFinalize keeps the garbage collector from repeating it.
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
}
