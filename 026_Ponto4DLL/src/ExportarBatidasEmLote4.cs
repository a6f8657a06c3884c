/*
 * Bridges COM connection-point events to .NET delegates. Sink helpers implement COM source
 * interfaces and pass each incoming call to a stored delegate. Event providers map .NET event add
 * and remove onto Advise and Unadvise on a COM object. The first add on a provider looks up the
 * connection point for a fixed event interface GUID. Every add then advises a new sink and stores
 * it in one list shared by all events of that provider. Removing the only remaining sink releases
 * the connection point, so the next add looks it up again. A lock on the provider serializes all
 * add and remove work.
 */
#pragma warning disable 1591

namespace Ponto4DLL
{
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;

    /// <summary>
    /// Receives calls from the COM source through the implemented event interface and passes them
    /// to whichever delegate the provider stored. ClassInterfaceType.None exposes only the
    /// implemented interfaces to COM, and FHidden keeps the type out of type library browsers. The
    /// provider's add accessors fill in only one delegate field per instance.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __clsIMP_FUNCIONARIOS_SinkHelper : __clsIMP_FUNCIONARIOS
    {
        /// <summary>
        /// Cookie returned by IConnectionPoint.Advise for this sink, kept so the provider can hand
        /// it back to Unadvise when the matching handler is removed; it stays zero until the
        /// provider writes it after a successful Advise.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Target for Progresso calls; it stays null when this sink was advised for
        /// PerguntaSobrescrever, and Progresso calls reaching such a sink are then dropped.
        /// </summary>
        public __clsIMP_FUNCIONARIOS_ProgressoEventHandler m_ProgressoDelegate;

        /// <summary>
        /// Invoked by the COM source. The delegate is copied to a local before the null check, so a
        /// change to the field between the check and the call cannot make it invoke null.
        /// </summary>
        public void Progresso(short Tipo, int Valor)
        {
            __clsIMP_FUNCIONARIOS_ProgressoEventHandler handler = this.m_ProgressoDelegate;
            if (handler != null)
            {
                handler(Tipo, Valor);
            }
        }

        /// <summary>
        /// Target for PerguntaSobrescrever calls, filled in only when the sink was created by that
        /// event's add accessor.
        /// </summary>
        public __clsIMP_FUNCIONARIOS_PerguntaSobrescreverEventHandler m_PerguntaSobrescreverDelegate;

        /// <summary>
        /// Passes both strings through unchanged; with no delegate set the call does nothing and
        /// simply returns to the COM caller.
        /// </summary>
        public void PerguntaSobrescrever(string NomeArquivo, string Valor)
        {
            __clsIMP_FUNCIONARIOS_PerguntaSobrescreverEventHandler handler = this.m_PerguntaSobrescreverDelegate;
            if (handler != null)
            {
                handler(NomeArquivo, Valor);
            }
        }

        /// <summary>
        /// Internal, so sinks are only created inside this assembly. The resets restate the default
        /// field values, leaving a new sink inert until the provider fills in the cookie and one
        /// delegate.
        /// </summary>
        internal __clsIMP_FUNCIONARIOS_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ProgressoDelegate = null;
            this.m_PerguntaSobrescreverDelegate = null;
        }
    }

    /// <summary>
    /// Implements the clsIMP_FUNCIONARIOS event interface on top of a COM connection point. The
    /// connection point and the sink list are null until the first add, and both become null again
    /// after the last sink is removed. The list holds sinks of both events together.
    /// </summary>
    internal sealed class __clsIMP_FUNCIONARIOS_EventProvider : __clsIMP_FUNCIONARIOS_Event, IDisposable
    {
        /// <summary>
        /// Source object cast in the constructor and kept for every later Init, because the
        /// connection point is looked up again after a full teardown.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Sinks currently advised for either event of this provider. Its Count, taken during a
        /// remove, decides whether the connection point is released as well.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Connection point found by Init; a null value here tells the next add that Init must run
        /// first.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point for the event interface ID below and starts an empty sink
        /// list. It is only called from add accessors that already hold the lock on this instance,
        /// so two first subscriptions cannot both run the lookup.
        /// </summary>
        private void Init()
        {
            IConnectionPoint pConnectionPoint = null;

            // FindConnectionPoint looks the connection point up by this interface ID, so it has to
            // match the event interface the COM source fires on.
            Guid EventInterfaceID = new Guid("f5658a24-92f2-483a-a1bf-5e41882aa27a");
            this.m_ConnectionPointContainer.FindConnectionPoint(ref EventInterfaceID, out pConnectionPoint);
            this.m_ConnectionPoint = pConnectionPoint;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Each handler added gets its own sink and its own Advise, so adding the same delegate
        /// twice produces two sinks and two callbacks per event.
        /// </summary>
        public event __clsIMP_FUNCIONARIOS_ProgressoEventHandler Progresso
        {
            add
            {
                bool lockTaken = false;
                try
                {
                    // The lockTaken form of Monitor.Enter lets the finally block release the lock
                    // only when it was really acquired, even if an exception interrupts the
                    // acquisition.
                    Monitor.Enter(this, ref lockTaken);
                    if (this.m_ConnectionPoint == null)
                    {
                        // Lazy setup: nothing is requested from the COM object until someone
                        // subscribes, and the lookup runs again after a teardown.
                        Init();
                    }
                    __clsIMP_FUNCIONARIOS_SinkHelper EventSinkHelper = new __clsIMP_FUNCIONARIOS_SinkHelper();
                    int cookie = 0;
                    // Advise registers the sink with the COM source and returns the cookie needed
                    // to disconnect it later; if Advise throws, the sink is never added to the
                    // list.
                    this.m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                    EventSinkHelper.m_dwCookie = cookie;
                    // The delegate is stored after Advise, so an event fired in between reaches a
                    // sink whose handler is still null and is dropped by the sink's null check.
                    EventSinkHelper.m_ProgressoDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSinkHelper);
                }
                finally
                {
                    if (lockTaken)
                    {
                        Monitor.Exit(this);
                    }
                }
            }
            // Finds the first sink whose Progresso delegate equals value (delegate equality
            // compares targets and methods), removes it and unadvises its cookie. Removing a
            // handler that was never added, or removing before any add, changes nothing.
            remove
            {
                bool lockTaken = false;
                try
                {
                    Monitor.Enter(this, ref lockTaken);
                    if (this.m_aEventSinkHelpers != null)
                    {
                        // Count is read before RemoveAt, so it includes the sink that is about to
                        // be removed.
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            __clsIMP_FUNCIONARIOS_SinkHelper helper = (__clsIMP_FUNCIONARIOS_SinkHelper)this.m_aEventSinkHelpers[i];
                            if ((helper.m_ProgressoDelegate != null) && helper.m_ProgressoDelegate.Equals(value))
                            {
                                // The loop exits right after this removal, so the indices that
                                // RemoveAt shifted are never visited.
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Example: one Progresso and one PerguntaSobrescrever handler give
                                // count 2, so removing the Progresso handler leaves one sink and
                                // keeps the connection point. Removing the other handler then sees
                                // count 1 and falls through to the teardown.
                                if (count > 1)
                                {
                                    break;
                                }
                                // Last sink gone: the connection point's COM reference is released
                                // and both fields are nulled, so the next add calls Init again and
                                // later removes do nothing.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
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
        }

        /// <summary>
        /// Same scheme as Progresso, except the new sink carries only the PerguntaSobrescrever
        /// delegate; it shares the connection point and the sink list with Progresso subscriptions.
        /// </summary>
        public event __clsIMP_FUNCIONARIOS_PerguntaSobrescreverEventHandler PerguntaSobrescrever
        {
            add
            {
                bool lockTaken = false;
                try
                {
                    Monitor.Enter(this, ref lockTaken);
                    if (this.m_ConnectionPoint == null)
                    {
                        Init();
                    }
                    __clsIMP_FUNCIONARIOS_SinkHelper EventSinkHelper = new __clsIMP_FUNCIONARIOS_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                    EventSinkHelper.m_dwCookie = cookie;
                    // Only this field is set, so the sink's Progresso method stays a no-op for
                    // this subscription.
                    EventSinkHelper.m_PerguntaSobrescreverDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSinkHelper);
                }
                finally
                {
                    if (lockTaken)
                    {
                        Monitor.Exit(this);
                    }
                }
            }
            // Matches only on the PerguntaSobrescrever delegate; a Progresso sink is not matched
            // here, because its PerguntaSobrescrever field stays null.
            remove
            {
                bool lockTaken = false;
                try
                {
                    Monitor.Enter(this, ref lockTaken);
                    if (this.m_aEventSinkHelpers != null)
                    {
                        // Counts sinks of both events, so a Progresso subscription still present
                        // keeps this remove from tearing the connection point down.
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            __clsIMP_FUNCIONARIOS_SinkHelper helper = (__clsIMP_FUNCIONARIOS_SinkHelper)this.m_aEventSinkHelpers[i];
                            if ((helper.m_PerguntaSobrescreverDelegate != null) && helper.m_PerguntaSobrescreverDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                // Reached only when this was the only sink in the list; the next
                                // add of either event starts over with Init.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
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
        }

        /// <summary>
        /// Only stores the container, with no COM call until the first add; the cast throws
        /// InvalidCastException when the object does not implement IConnectionPointContainer.
        /// </summary>
        public __clsIMP_FUNCIONARIOS_EventProvider(object ConnectionPointContainer)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)ConnectionPointContainer;
        }

        /// <summary>
        /// Only suppresses finalization. Advised sinks and the connection point are released solely
        /// through the remove accessors.
        /// </summary>
        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }

    }

    /// <summary>
    /// Sink with a single method, Processo; like the other sinks, it passes calls to the delegate
    /// in its field and ignores them while that field is null.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __ExportarBatidas_SinkHelper : __ExportarBatidas
    {
        /// <summary>
        /// Cookie from Advise for this sink, needed to unadvise it; zero until assigned.
        /// </summary>
        public int m_dwCookie;
        public __ExportarBatidas_ProcessoEventHandler m_ProcessoDelegate;

        /// <summary>
        /// Both arguments are int here, unlike the short Tipo of Progresso above, and are passed
        /// through unchanged.
        /// </summary>
        public void Processo(int Tipo, int Valor)
        {
            __ExportarBatidas_ProcessoEventHandler handler = this.m_ProcessoDelegate;
            if (handler != null)
            {
                handler(Tipo, Valor);
            }
        }

        internal __ExportarBatidas_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ProcessoDelegate = null;
        }
    }

    /// <summary>
    /// Sink for the Ponto4WebEnvioConfiguracoes interface: one parameterless callback and one
    /// taking two strings, each sent to its own delegate field.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __Ponto4WebEnvioConfiguracoes_SinkHelper : __Ponto4WebEnvioConfiguracoes
    {
        public int m_dwCookie;
        public __Ponto4WebEnvioConfiguracoes_IncrementaProgressoConfiguracoesEventHandler m_IncrementaProgressoConfiguracoesDelegate;

        /// <summary>
        /// The parameterless callback simply invokes the stored delegate when one is present.
        /// </summary>
        public void IncrementaProgressoConfiguracoes()
        {
            __Ponto4WebEnvioConfiguracoes_IncrementaProgressoConfiguracoesEventHandler handler = this.m_IncrementaProgressoConfiguracoesDelegate;
            if (handler != null)
            {
                handler();
            }
        }

        public __Ponto4WebEnvioConfiguracoes_PreparaProgressoConfiguracoesEventHandler m_PreparaProgressoConfiguracoesDelegate;

        /// <summary>
        /// Passes NomeProgresso and Detalhe through unchanged; with no delegate set the call is
        /// ignored.
        /// </summary>
        public void PreparaProgressoConfiguracoes(string NomeProgresso, string Detalhe)
        {
            __Ponto4WebEnvioConfiguracoes_PreparaProgressoConfiguracoesEventHandler handler = this.m_PreparaProgressoConfiguracoesDelegate;
            if (handler != null)
            {
                handler(NomeProgresso, Detalhe);
            }
        }

        /// <summary>
        /// Starts with a zero cookie and both delegates null; the provider fills in the cookie and
        /// exactly one delegate per subscription.
        /// </summary>
        internal __Ponto4WebEnvioConfiguracoes_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_IncrementaProgressoConfiguracoesDelegate = null;
            this.m_PreparaProgressoConfiguracoesDelegate = null;
        }
    }

    /// <summary>
    /// Same connection-point scheme as the provider above, for the Ponto4WebEnvioConfiguracoes
    /// source. Its lock, sink list and connection point are separate from those of the other
    /// providers.
    /// </summary>
    internal sealed class __Ponto4WebEnvioConfiguracoes_EventProvider : __Ponto4WebEnvioConfiguracoes_Event, IDisposable
    {
        private IConnectionPointContainer m_ConnectionPointContainer;
        private ArrayList m_aEventSinkHelpers;
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Runs under the caller's lock on the first add, or on the first add after the last sink
        /// was removed.
        /// </summary>
        private void Init()
        {
            IConnectionPoint pConnectionPoint = null;

            // A different interface ID from the other providers; the container must expose a
            // connection point for exactly this ID.
            Guid EventInterfaceID = new Guid("fecce0cf-07d9-48c0-a720-e88979be80fb");
            this.m_ConnectionPointContainer.FindConnectionPoint(ref EventInterfaceID, out pConnectionPoint);
            this.m_ConnectionPoint = pConnectionPoint;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Each add creates one sink holding only the IncrementaProgressoConfiguracoes delegate and
        /// advises it separately.
        /// </summary>
        public event __Ponto4WebEnvioConfiguracoes_IncrementaProgressoConfiguracoesEventHandler IncrementaProgressoConfiguracoes
        {
            add
            {
                bool lockTaken = false;
                try
                {
                    Monitor.Enter(this, ref lockTaken);
                    if (this.m_ConnectionPoint == null)
                    {
                        Init();
                    }
                    __Ponto4WebEnvioConfiguracoes_SinkHelper EventSinkHelper = new __Ponto4WebEnvioConfiguracoes_SinkHelper();
                    int cookie = 0;
                    // The cookie from this call is the only way to disconnect this sink later,
                    // which is why it is stored on the sink.
                    this.m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                    EventSinkHelper.m_dwCookie = cookie;
                    EventSinkHelper.m_IncrementaProgressoConfiguracoesDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSinkHelper);
                }
                finally
                {
                    if (lockTaken)
                    {
                        Monitor.Exit(this);
                    }
                }
            }
            remove
            {
                bool lockTaken = false;
                try
                {
                    Monitor.Enter(this, ref lockTaken);
                    // A null list means nothing is subscribed, or the last sink was already torn
                    // down, so the remove does nothing.
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            __Ponto4WebEnvioConfiguracoes_SinkHelper helper = (__Ponto4WebEnvioConfiguracoes_SinkHelper)this.m_aEventSinkHelpers[i];
                            if ((helper.m_IncrementaProgressoConfiguracoesDelegate != null) && helper.m_IncrementaProgressoConfiguracoesDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Example: three sinks across both events give count 3; removing
                                // one leaves two and exits here without touching the connection
                                // point.
                                if (count > 1)
                                {
                                    break;
                                }
                                // Releases the connection point's COM reference and clears both
                                // fields, so the next add runs the lookup again.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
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
        }

        /// <summary>
        /// Shares the connection point and the sink list with IncrementaProgressoConfiguracoes;
        /// only the delegate field set on the new sink differs.
        /// </summary>
        public event __Ponto4WebEnvioConfiguracoes_PreparaProgressoConfiguracoesEventHandler PreparaProgressoConfiguracoes
        {
            add
            {
                bool lockTaken = false;
                try
                {
                    Monitor.Enter(this, ref lockTaken);
                    if (this.m_ConnectionPoint == null)
                    {
                        Init();
                    }
                    __Ponto4WebEnvioConfiguracoes_SinkHelper EventSinkHelper = new __Ponto4WebEnvioConfiguracoes_SinkHelper();
                    int cookie = 0;
                    // If Advise throws, the finally block still releases the lock, and the list is
                    // left unchanged.
                    this.m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                    EventSinkHelper.m_dwCookie = cookie;
                    EventSinkHelper.m_PreparaProgressoConfiguracoesDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSinkHelper);
                }
                finally
                {
                    if (lockTaken)
                    {
                        Monitor.Exit(this);
                    }
                }
            }
            remove
            {
                bool lockTaken = false;
                try
                {
                    Monitor.Enter(this, ref lockTaken);
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            __Ponto4WebEnvioConfiguracoes_SinkHelper helper = (__Ponto4WebEnvioConfiguracoes_SinkHelper)this.m_aEventSinkHelpers[i];
                            // Only the first matching sink is removed, so a delegate added twice
                            // needs two removes.
                            if ((helper.m_PreparaProgressoConfiguracoesDelegate != null) && helper.m_PreparaProgressoConfiguracoesDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                // Reached only when count was 1, meaning the removed sink was the
                                // last one for either event.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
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
        }

        /// <summary>
        /// Only stores the container; the cast throws InvalidCastException if the object lacks
        /// IConnectionPointContainer.
        /// </summary>
        public __Ponto4WebEnvioConfiguracoes_EventProvider(object ConnectionPointContainer)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)ConnectionPointContainer;
        }

        /// <summary>
        /// Only suppresses finalization; it does not unadvise sinks or release the connection
        /// point.
        /// </summary>
        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }

    }

    /// <summary>
    /// Sink for the Ponto4WebEnvioEmpresas interface, with one parameterless callback and one
    /// two-string callback, each forwarded to its own delegate field.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __Ponto4WebEnvioEmpresas_SinkHelper : __Ponto4WebEnvioEmpresas
    {
        public int m_dwCookie;
        public __Ponto4WebEnvioEmpresas_IncrementaProgressoEmpresaEventHandler m_IncrementaProgressoEmpresaDelegate;

        /// <summary>
        /// Invokes the stored delegate if present; otherwise the call from the COM source has no
        /// effect.
        /// </summary>
        public void IncrementaProgressoEmpresa()
        {
            __Ponto4WebEnvioEmpresas_IncrementaProgressoEmpresaEventHandler handler = this.m_IncrementaProgressoEmpresaDelegate;
            if (handler != null)
            {
                handler();
            }
        }

        public __Ponto4WebEnvioEmpresas_PreparaProgressoEmpresaEventHandler m_PreparaProgressoEmpresaDelegate;

        /// <summary>
        /// The two strings are passed through unchanged; without a delegate the call is ignored.
        /// </summary>
        public void PreparaProgressoEmpresa(string NomeProgresso, string Detalhe)
        {
            __Ponto4WebEnvioEmpresas_PreparaProgressoEmpresaEventHandler handler = this.m_PreparaProgressoEmpresaDelegate;
            if (handler != null)
            {
                handler(NomeProgresso, Detalhe);
            }
        }

        /// <summary>
        /// New sinks are inert until the provider stores the cookie and one delegate.
        /// </summary>
        internal __Ponto4WebEnvioEmpresas_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_IncrementaProgressoEmpresaDelegate = null;
            this.m_PreparaProgressoEmpresaDelegate = null;
        }
    }

    /// <summary>
    /// Same connection-point scheme again, for the Ponto4WebEnvioEmpresas source. Both of its
    /// events share one lock, one sink list and one connection point.
    /// </summary>
    internal sealed class __Ponto4WebEnvioEmpresas_EventProvider : __Ponto4WebEnvioEmpresas_Event, IDisposable
    {
        private IConnectionPointContainer m_ConnectionPointContainer;
        private ArrayList m_aEventSinkHelpers;
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Called from add accessors only while the connection point is null, under the lock on
        /// this instance.
        /// </summary>
        private void Init()
        {
            IConnectionPoint pConnectionPoint = null;

            // This interface ID selects the connection point; it must be one the container
            // exposes.
            Guid EventInterfaceID = new Guid("e725d8d0-f14b-4667-8eb5-da914edda865");
            this.m_ConnectionPointContainer.FindConnectionPoint(ref EventInterfaceID, out pConnectionPoint);
            this.m_ConnectionPoint = pConnectionPoint;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Each add creates a sink holding only the IncrementaProgressoEmpresa delegate, so the
        /// sink's other callback stays a no-op.
        /// </summary>
        public event __Ponto4WebEnvioEmpresas_IncrementaProgressoEmpresaEventHandler IncrementaProgressoEmpresa
        {
            add
            {
                bool lockTaken = false;
                try
                {
                    Monitor.Enter(this, ref lockTaken);
                    if (this.m_ConnectionPoint == null)
                    {
                        Init();
                    }
                    __Ponto4WebEnvioEmpresas_SinkHelper EventSinkHelper = new __Ponto4WebEnvioEmpresas_SinkHelper();
                    int cookie = 0;
                    // Registers the sink before its delegate is stored, so callbacks fired in
                    // between are dropped by the sink's null check.
                    this.m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                    EventSinkHelper.m_dwCookie = cookie;
                    EventSinkHelper.m_IncrementaProgressoEmpresaDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSinkHelper);
                }
                finally
                {
                    if (lockTaken)
                    {
                        Monitor.Exit(this);
                    }
                }
            }
            remove
            {
                bool lockTaken = false;
                try
                {
                    Monitor.Enter(this, ref lockTaken);
                    // Nothing is done when no sink list exists, whether because nothing was added
                    // or because everything was already removed.
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            __Ponto4WebEnvioEmpresas_SinkHelper helper = (__Ponto4WebEnvioEmpresas_SinkHelper)this.m_aEventSinkHelpers[i];
                            if ((helper.m_IncrementaProgressoEmpresaDelegate != null) && helper.m_IncrementaProgressoEmpresaDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // With a single sink, count is 1, so this branch is skipped and
                                // the teardown below runs.
                                if (count > 1)
                                {
                                    break;
                                }
                                // Releases the connection point's COM reference; the nulled fields
                                // make the next add start again with Init.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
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
        }

        /// <summary>
        /// Same add and remove scheme as IncrementaProgressoEmpresa, keyed on the
        /// PreparaProgressoEmpresa delegate field.
        /// </summary>
        public event __Ponto4WebEnvioEmpresas_PreparaProgressoEmpresaEventHandler PreparaProgressoEmpresa
        {
            add
            {
                bool lockTaken = false;
                try
                {
                    Monitor.Enter(this, ref lockTaken);
                    if (this.m_ConnectionPoint == null)
                    {
                        Init();
                    }
                    __Ponto4WebEnvioEmpresas_SinkHelper EventSinkHelper = new __Ponto4WebEnvioEmpresas_SinkHelper();
                    int cookie = 0;
                    // Each call gets a fresh cookie, even when the same delegate was added before.
                    this.m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                    EventSinkHelper.m_dwCookie = cookie;
                    EventSinkHelper.m_PreparaProgressoEmpresaDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSinkHelper);
                }
                finally
                {
                    if (lockTaken)
                    {
                        Monitor.Exit(this);
                    }
                }
            }
            remove
            {
                bool lockTaken = false;
                try
                {
                    Monitor.Enter(this, ref lockTaken);
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            __Ponto4WebEnvioEmpresas_SinkHelper helper = (__Ponto4WebEnvioEmpresas_SinkHelper)this.m_aEventSinkHelpers[i];
                            // Sinks created for IncrementaProgressoEmpresa have this field null
                            // and are skipped here.
                            if ((helper.m_PreparaProgressoEmpresaDelegate != null) && helper.m_PreparaProgressoEmpresaDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                // Runs only after the last sink of either event has been
                                // unadvised.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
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
        }

        /// <summary>
        /// Stores the container without contacting it; the cast fails with InvalidCastException for
        /// an object lacking IConnectionPointContainer.
        /// </summary>
        public __Ponto4WebEnvioEmpresas_EventProvider(object ConnectionPointContainer)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)ConnectionPointContainer;
        }

        /// <summary>
        /// Only suppresses finalization; subscriptions end only through the remove accessors.
        /// </summary>
        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }

    }

    /// <summary>
    /// Sink for the Ponto4WebFuncionarios interface, holding one delegate per callback; the
    /// provider sets only one of the two for each subscription.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __Ponto4WebFuncionarios_SinkHelper : __Ponto4WebFuncionarios
    {
        /// <summary>
        /// Cookie from Advise, passed back to Unadvise when this sink's handler is removed.
        /// </summary>
        public int m_dwCookie;
        public __Ponto4WebFuncionarios_PreparaProgressoFuncionarioEventHandler m_PreparaProgressoFuncionarioDelegate;
        public __Ponto4WebFuncionarios_IncrementaProgressoFuncionarioEventHandler m_IncrementaProgressoFuncionarioDelegate;

        /// <summary>
        /// Passes NomeProgresso and Detalhe through unchanged when a delegate is stored.
        /// </summary>
        public void PreparaProgressoFuncionario(string NomeProgresso, string Detalhe)
        {
            __Ponto4WebFuncionarios_PreparaProgressoFuncionarioEventHandler handler = this.m_PreparaProgressoFuncionarioDelegate;
            if (handler != null)
            {
                handler(NomeProgresso, Detalhe);
            }
        }

        /// <summary>
        /// Parameterless callback that invokes the stored delegate if there is one.
        /// </summary>
        public void IncrementaProgressoFuncionario()
        {
            __Ponto4WebFuncionarios_IncrementaProgressoFuncionarioEventHandler handler = this.m_IncrementaProgressoFuncionarioDelegate;
            if (handler != null)
            {
                handler();
            }
        }

        /// <summary>
        /// Starts with a zero cookie and no delegates, so calls arriving before setup are ignored.
        /// </summary>
        internal __Ponto4WebFuncionarios_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_PreparaProgressoFuncionarioDelegate = null;
            this.m_IncrementaProgressoFuncionarioDelegate = null;
        }
    }

    /// <summary>
    /// Same connection-point scheme for the Ponto4WebFuncionarios source, with its own lock, sink
    /// list and connection point.
    /// </summary>
    internal sealed class __Ponto4WebFuncionarios_EventProvider : __Ponto4WebFuncionarios_Event, IDisposable
    {
        private IConnectionPointContainer m_ConnectionPointContainer;
        private ArrayList m_aEventSinkHelpers;
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point and starts an empty sink list; it runs under the caller's
        /// lock.
        /// </summary>
        private void Init()
        {
            IConnectionPoint pConnectionPoint = null;

            // The connection point is looked up by this interface ID on the container passed to
            // the constructor.
            Guid EventInterfaceID = new Guid("c23eb157-3434-4f18-b6b5-fb65a3d4be98");
            this.m_ConnectionPointContainer.FindConnectionPoint(ref EventInterfaceID, out pConnectionPoint);
            this.m_ConnectionPoint = pConnectionPoint;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Each add creates and advises a sink that holds only the PreparaProgressoFuncionario
        /// delegate.
        /// </summary>
        public event __Ponto4WebFuncionarios_PreparaProgressoFuncionarioEventHandler PreparaProgressoFuncionario
        {
            add
            {
                bool lockTaken = false;
                try
                {
                    Monitor.Enter(this, ref lockTaken);
                    if (this.m_ConnectionPoint == null)
                    {
                        Init();
                    }
                    __Ponto4WebFuncionarios_SinkHelper EventSinkHelper = new __Ponto4WebFuncionarios_SinkHelper();
                    int cookie = 0;
                    // The returned cookie is the handle later given to Unadvise for this sink.
                    this.m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                    EventSinkHelper.m_dwCookie = cookie;
                    EventSinkHelper.m_PreparaProgressoFuncionarioDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSinkHelper);
                }
                finally
                {
                    if (lockTaken)
                    {
                        Monitor.Exit(this);
                    }
                }
            }
            remove
            {
                bool lockTaken = false;
                try
                {
                    Monitor.Enter(this, ref lockTaken);
                    // Removing with no list present, before any add or after a full teardown, does
                    // nothing.
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            __Ponto4WebFuncionarios_SinkHelper helper = (__Ponto4WebFuncionarios_SinkHelper)this.m_aEventSinkHelpers[i];
                            // Equality is delegate equality, so a new delegate built from the same
                            // target and method matches the one that was added.
                            if ((helper.m_PreparaProgressoFuncionarioDelegate != null) && helper.m_PreparaProgressoFuncionarioDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Sinks still remain for either event, so the connection point is
                                // kept.
                                if (count > 1)
                                {
                                    break;
                                }
                                // The last sink has been unadvised, so the COM reference is
                                // released and both fields are reset for a later Init.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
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
        }

        /// <summary>
        /// Shares the connection point and the sink list with PreparaProgressoFuncionario; the new
        /// sink carries only the IncrementaProgressoFuncionario delegate.
        /// </summary>
        public event __Ponto4WebFuncionarios_IncrementaProgressoFuncionarioEventHandler IncrementaProgressoFuncionario
        {
            add
            {
                bool lockTaken = false;
                try
                {
                    Monitor.Enter(this, ref lockTaken);
                    if (this.m_ConnectionPoint == null)
                    {
                        Init();
                    }
                    __Ponto4WebFuncionarios_SinkHelper EventSinkHelper = new __Ponto4WebFuncionarios_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                    EventSinkHelper.m_dwCookie = cookie;
                    // The delegate is assigned after Advise, so an event fired in between finds it
                    // null and is dropped.
                    EventSinkHelper.m_IncrementaProgressoFuncionarioDelegate = value;
                    this.m_aEventSinkHelpers.Add(EventSinkHelper);
                }
                finally
                {
                    if (lockTaken)
                    {
                        Monitor.Exit(this);
                    }
                }
            }
            remove
            {
                bool lockTaken = false;
                try
                {
                    Monitor.Enter(this, ref lockTaken);
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            __Ponto4WebFuncionarios_SinkHelper helper = (__Ponto4WebFuncionarios_SinkHelper)this.m_aEventSinkHelpers[i];
                            // PreparaProgressoFuncionario sinks have this field null and are not
                            // matched here.
                            if ((helper.m_IncrementaProgressoFuncionarioDelegate != null) && helper.m_IncrementaProgressoFuncionarioDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count > 1)
                                {
                                    break;
                                }
                                // Reached only when count was 1, meaning the list held only the
                                // sink just removed.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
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
        }

        /// <summary>
        /// Only stores the container; the cast throws InvalidCastException for an object lacking
        /// IConnectionPointContainer.
        /// </summary>
        public __Ponto4WebFuncionarios_EventProvider(object ConnectionPointContainer)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)ConnectionPointContainer;
        }

        /// <summary>
        /// Only suppresses finalization; sinks and the connection point are released solely through
        /// the remove accessors.
        /// </summary>
        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }

    }
}

#pragma warning restore 1591
