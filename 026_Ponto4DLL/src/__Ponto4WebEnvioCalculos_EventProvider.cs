/*
 * Bridges a COM object's PreparaProgressoCalculo and IncrementaProgressoCalculo events to .NET
 * handlers. The constructor keeps the object as a connection point container. The first add looks
 * up the connection point, and each add wraps its handler in a new sink that is registered with
 * Advise and listed with its cookie. A remove detaches the first sink holding an equal handler and
 * releases the connection point when the last sink goes. All add and remove work runs under a lock
 * on this instance.
 */
namespace Ponto4DLL
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;

    internal sealed partial class __Ponto4WebEnvioCalculos_EventProvider : __Ponto4WebEnvioCalculos_Event, IDisposable
    {
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One sink per add call, in add order; null before the first add and again after the last
        /// sink is removed.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means no sink is advised, which tells the add methods to call Init.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        private void Init()
        {
            IConnectionPoint point = null;
            // Interface ID of the outgoing event interface to subscribe to, built from the fixed
            // byte array.
            Guid riid = new Guid(new byte[] { 
                0xb1, 0xcf, 240, 180, 0x48, 0xdd, 0x4c, 0x47, 0x9a, 3, 0x7f, 190, 0xe8, 0xcb, 230, 0xa6
             });
            // A failing HRESULT becomes an exception here, leaving m_ConnectionPoint null so the
            // next add tries the lookup again.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out point);
            this.m_ConnectionPoint = (IConnectionPoint)point;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Each call makes its own sink and cookie, so adding the same handler twice gives two
        /// sinks and two calls per event.
        /// </summary>
        public void add_PreparaProgressoCalculo(__Ponto4WebEnvioCalculos_PreparaProgressoCalculoEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __Ponto4WebEnvioCalculos_SinkHelper sink = new __Ponto4WebEnvioCalculos_SinkHelper();
                int pdwCookie = 0;
                // Advise runs before the delegate is stored, so an event arriving in between finds
                // a null delegate and the sink drops it. If Advise throws, the sink is never
                // listed.
                this.m_ConnectionPoint.Advise(sink, out pdwCookie);
                // Unadvise needs this cookie to detach exactly this sink.
                sink.m_dwCookie = pdwCookie;
                sink.m_PreparaProgressoCalculoDelegate = handler;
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
        /// Only the first sink whose PreparaProgressoCalculo delegate equals the handler is
        /// removed, so a handler added twice needs two removes; a null or unknown handler changes
        /// nothing.
        /// </summary>
        public void remove_PreparaProgressoCalculo(__Ponto4WebEnvioCalculos_PreparaProgressoCalculoEventHandler handler)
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
                        __Ponto4WebEnvioCalculos_SinkHelper helper = (__Ponto4WebEnvioCalculos_SinkHelper)this.m_aEventSinkHelpers[index];
                        if ((helper.m_PreparaProgressoCalculoDelegate != null) && helper.m_PreparaProgressoCalculoDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // count was read before RemoveAt, so 1 means the list is now empty.
                            // Example: with two sinks, the first remove sees count 2 and keeps the
                            // point; the second sees 1, releases it and clears both fields, so the
                            // next add runs Init again.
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
        /// Same steps as add_PreparaProgressoCalculo; sinks for both events share one list and one
        /// connection point.
        /// </summary>
        public void add_IncrementaProgressoCalculo(__Ponto4WebEnvioCalculos_IncrementaProgressoCalculoEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __Ponto4WebEnvioCalculos_SinkHelper sink = new __Ponto4WebEnvioCalculos_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(sink, out pdwCookie);
                sink.m_dwCookie = pdwCookie;
                sink.m_IncrementaProgressoCalculoDelegate = handler;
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

        public void remove_IncrementaProgressoCalculo(__Ponto4WebEnvioCalculos_IncrementaProgressoCalculoEventHandler handler)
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
                        __Ponto4WebEnvioCalculos_SinkHelper helper = (__Ponto4WebEnvioCalculos_SinkHelper)this.m_aEventSinkHelpers[index];
                        // Checks only the IncrementaProgressoCalculo slot, so sinks made for the
                        // other event are never removed here.
                        if ((helper.m_IncrementaProgressoCalculoDelegate != null) && helper.m_IncrementaProgressoCalculoDelegate.Equals(handler))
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

        /// <summary>
        /// The cast throws InvalidCastException if the object lacks IConnectionPointContainer;
        /// nothing is connected until the first add.
        /// </summary>
        public __Ponto4WebEnvioCalculos_EventProvider(object RCWref)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)RCWref;
        }

        public void Dispose()
        {
            // Invoke dispatches Finalize virtually, so the object's finalizer runs now;
            // SuppressFinalize keeps the garbage collector from running it again.
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
}
