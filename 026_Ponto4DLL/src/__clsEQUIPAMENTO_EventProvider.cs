/*
 * Connects a COM object's Processo, MudaEstado and TemRejeitados events to .NET handlers. The
 * constructor holds the object as a connection point container. Init, run by the first add or the
 * first add after a full release, finds the connection point. Each add advises a new sink carrying
 * one handler and stores it with its cookie in a list shared by all three events. A remove
 * unadvises the first sink whose matching slot equals the handler and releases the connection
 * point when that was the last sink. A lock on this instance covers every add and remove.
 */
namespace Ponto4DLL
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;

    internal sealed partial class __clsEQUIPAMENTO_EventProvider : __clsEQUIPAMENTO_Event, IDisposable
    {
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Sinks for all three events mixed in add order; null before the first add and after the
        /// last remove.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means no sink is advised, so the next add calls Init.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        private void Init()
        {
            IConnectionPoint point = null;
            // Interface ID of the event interface requested from the container, built from the
            // fixed byte array.
            Guid riid = new Guid(new byte[] { 
                0xa4, 0x94, 0x43, 0x9d, 0x2e, 0xae, 0x97, 0x48, 0xb0, 0x9a, 30, 0x9f, 0x35, 0x5c, 0xf5, 0x1c
             });
            // A failing HRESULT becomes an exception, so m_ConnectionPoint stays null and a later
            // add tries the lookup again.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out point);
            this.m_ConnectionPoint = (IConnectionPoint)point;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Each call advises a separate sink, so adding the same handler twice makes it run twice
        /// per Processo event.
        /// </summary>
        public void add_Processo(__clsEQUIPAMENTO_ProcessoEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                // lockTaken ensures the finally block exits only a lock that was actually entered.
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __clsEQUIPAMENTO_SinkHelper sink = new __clsEQUIPAMENTO_SinkHelper();
                int pdwCookie = 0;
                // The sink is advised before its delegate is set, so an event arriving in between
                // hits the sink's null check and is dropped. If Advise throws, the sink never
                // reaches the list.
                this.m_ConnectionPoint.Advise(sink, out pdwCookie);
                // Unadvise needs this cookie to detach exactly this sink.
                sink.m_dwCookie = pdwCookie;
                sink.m_ProcessoDelegate = handler;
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
        /// Removes only the first sink whose Processo delegate equals the handler; delegates are
        /// equal when target and method match. A null handler never matches, and a null or empty
        /// list returns at once.
        /// </summary>
        public void remove_Processo(__clsEQUIPAMENTO_ProcessoEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_aEventSinkHelpers != null)
                {
                    // Read before RemoveAt, so count includes the sink being removed.
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 >= count)
                    {
                        return;
                    }
                    while (true)
                    {
                        __clsEQUIPAMENTO_SinkHelper helper = (__clsEQUIPAMENTO_SinkHelper)this.m_aEventSinkHelpers[index];
                        if ((helper.m_ProcessoDelegate != null) && helper.m_ProcessoDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // count <= 1 means the removed sink was the last one. Example: with
                            // one sink per event, a remove sees count 3 and keeps the point. Once
                            // two are gone, the third remove sees 1, releases the point and nulls
                            // both fields, so the next add runs Init again.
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
        /// Same steps as add_Processo, storing the handler in the MudaEstado slot.
        /// </summary>
        public void add_MudaEstado(__clsEQUIPAMENTO_MudaEstadoEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __clsEQUIPAMENTO_SinkHelper sink = new __clsEQUIPAMENTO_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(sink, out pdwCookie);
                sink.m_dwCookie = pdwCookie;
                sink.m_MudaEstadoDelegate = handler;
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

        public void remove_MudaEstado(__clsEQUIPAMENTO_MudaEstadoEventHandler handler)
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
                        __clsEQUIPAMENTO_SinkHelper helper = (__clsEQUIPAMENTO_SinkHelper)this.m_aEventSinkHelpers[index];
                        // Example: with sinks [Processo, MudaEstado], index 0 has a null
                        // MudaEstado slot and is skipped, and index 1 matches and is removed.
                        if ((helper.m_MudaEstadoDelegate != null) && helper.m_MudaEstadoDelegate.Equals(handler))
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
        /// Same steps as add_Processo, storing the handler in the TemRejeitados slot.
        /// </summary>
        public void add_TemRejeitados(__clsEQUIPAMENTO_TemRejeitadosEventHandler handler)
        {
            bool lockTaken = false;
            try
            {
                Monitor.Enter(this, ref lockTaken);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                __clsEQUIPAMENTO_SinkHelper sink = new __clsEQUIPAMENTO_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(sink, out pdwCookie);
                sink.m_dwCookie = pdwCookie;
                sink.m_TemRejeitadosDelegate = handler;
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

        public void remove_TemRejeitados(__clsEQUIPAMENTO_TemRejeitadosEventHandler handler)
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
                        __clsEQUIPAMENTO_SinkHelper helper = (__clsEQUIPAMENTO_SinkHelper)this.m_aEventSinkHelpers[index];
                        // Only the TemRejeitados slot is compared, so sinks made for Processo or
                        // MudaEstado are skipped.
                        if ((helper.m_TemRejeitadosDelegate != null) && helper.m_TemRejeitadosDelegate.Equals(handler))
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

        public __clsEQUIPAMENTO_EventProvider(object RCWref)
        {
            // Throws InvalidCastException if the object does not implement
            // IConnectionPointContainer; no connection is made until the first add.
            this.m_ConnectionPointContainer = (IConnectionPointContainer)RCWref;
        }

        public void Dispose()
        {
            // Reflection's Invoke calls Finalize virtually, running the object's finalizer now;
            // SuppressFinalize prevents the garbage collector from running it again.
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
}
