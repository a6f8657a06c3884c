/*
 * Bridges COM connection-point events to .NET delegates for three event sources. Each
 * *_EventProvider wraps an object that must implement IConnectionPointContainer, and on the first
 * handler subscription it looks up one connection point by a fixed interface GUID. Every add_ call
 * creates a new *_SinkHelper, advises it on that connection point, keeps the returned cookie and
 * stores the handler in the helper's matching delegate field; the COM source then calls the
 * helper's interface methods, which forward to that delegate. A remove_ call unadvises the first
 * helper holding an equal delegate and, when it was the last helper, releases the connection point
 * so the next add_ starts over. All add_ and remove_ calls on one provider are serialized by a
 * lock on the provider itself.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Collections;
using System.Security.Permissions;
using Microsoft.Win32;
using Ponto4DLL;

namespace Ponto4DLL
{
    /// <summary>
    /// Receives calls from the COM source for the __Ponto4WebEnvioJustificativa interface;
    /// ClassInterfaceType.None means COM sees only that implemented interface, and FHidden keeps
    /// the type out of type-library browsing. The provider creates one instance per subscribed
    /// handler and assigns only one of the two delegate fields.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterfaceAttribute(ClassInterfaceType.None)]
    public sealed class __Ponto4WebEnvioJustificativa_SinkHelper : __Ponto4WebEnvioJustificativa
    {
        /// <summary>
        /// Cookie returned by IConnectionPoint.Advise for this helper; the provider passes it back
        /// to Unadvise on removal, so it must stay unchanged after subscription.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Assigned only by add_PreparaProgressoJustificativa; in helpers created for the other
        /// event it stays null, so those helpers ignore this callback.
        /// </summary>
        public __Ponto4WebEnvioJustificativa_PreparaProgressoJustificativaEventHandler m_PreparaProgressoJustificativaDelegate;
        /// <summary>
        /// Assigned only by add_IncrementaProgressoJustificativa; null in helpers created for the
        /// Prepara event.
        /// </summary>
        public __Ponto4WebEnvioJustificativa_IncrementaProgressoJustificativaEventHandler m_IncrementaProgressoJustificativaDelegate;

        /// <summary>
        /// The two BSTR arguments arrive as managed strings and are passed to the handler
        /// unchanged; when this helper belongs to the other event the delegate is null and the call
        /// has no effect.
        /// </summary>
        public void PreparaProgressoJustificativa([In][MarshalAs(UnmanagedType.BStr)] string path, [In][MarshalAs(UnmanagedType.BStr)] string mensagem)
        {
            if (m_PreparaProgressoJustificativaDelegate != null)
                m_PreparaProgressoJustificativaDelegate(path, mensagem);
            else
                return;
        }

        /// <summary>
        /// Parameterless callback: runs the stored handler if there is one, otherwise returns
        /// without effect.
        /// </summary>
        public void IncrementaProgressoJustificativa()
        {
            if (m_IncrementaProgressoJustificativaDelegate != null)
                m_IncrementaProgressoJustificativaDelegate();
            else
                return;
        }
    }

    /// <summary>
    /// Implements the event accessors of __Ponto4WebEnvioJustificativa_Event by advising one sink
    /// helper per handler on a single connection point that is found lazily. Both events share the
    /// helper list and the connection point, so the count that decides when to release covers
    /// helpers of both events.
    /// </summary>
    internal sealed class __Ponto4WebEnvioJustificativa_EventProvider : __Ponto4WebEnvioJustificativa_Event, IDisposable
    {
        //
        //Fields
        //
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Source object given to the constructor; Init uses it only to look up the connection
        /// point, and it is kept for the provider's lifetime.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Null before the first add_ and again after the last helper is removed; add_ methods
        /// treat null as the signal to call Init.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        //
        //Methods
        //
        private void Init()
        {
            // Runs under the provider lock whenever m_ConnectionPoint is null, including after a
            // remove_ has torn everything down, so each new subscription cycle gets a fresh
            // connection point and an empty helper list.
            IConnectionPoint tmpConnectionPoint = null;
            Guid tmpIID;
            // Interface ID of the outgoing interface whose connection point is requested; it must
            // match what the source exposes, otherwise FindConnectionPoint throws and the add_
            // call that triggered Init fails.
            tmpIID = new Guid(0xa430ffdd, 0x511c, 0x4758, 0xa2, 0x66, 0xf5, 0xdf, 0x33, 0x0c, 0x46, 0x21);
            m_ConnectionPointContainer.FindConnectionPoint(ref tmpIID, out tmpConnectionPoint);
            m_ConnectionPoint = (IConnectionPoint)tmpConnectionPoint;
            // Replacing the list here guarantees it is empty whenever a connection point is
            // (re)acquired.
            m_aEventSinkHelpers = new ArrayList();
        }


        /// <summary>
        /// Subscribes Handler to PreparaProgressoJustificativa. Every call advises a new helper,
        /// even for a handler that is already subscribed, so adding the same handler twice makes it
        /// run twice per event until it is removed twice.
        /// </summary>
        public void add_PreparaProgressoJustificativa(__Ponto4WebEnvioJustificativa_PreparaProgressoJustificativaEventHandler Handler)
        {
            // Monitor.Enter with the ref flag records whether the lock was really acquired, so the
            // finally block exits only a lock this call holds.
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                // Lazy setup: the constructor does no COM lookup, so the first subscription pays
                // for FindConnectionPoint.
                if (m_ConnectionPoint == null)
                    Init();
                __Ponto4WebEnvioJustificativa_SinkHelper tmpSinkHelper = new __Ponto4WebEnvioJustificativa_SinkHelper();
                int tmpCookie;
                // Registers the helper with the COM source and receives its cookie; if Advise
                // throws, the helper never reaches the list and nothing needs undoing.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // The delegate is set after Advise, so a callback arriving in between finds null
                // and is ignored.
                tmpSinkHelper.m_PreparaProgressoJustificativaDelegate = Handler;
                // Keeping the helper in the list holds a managed reference to it and lets remove_
                // find its cookie later.
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Unsubscribes the first helper whose Prepara delegate equals Handler. Delegate equality
        /// compares target and method, so a newly created delegate for the same method on the same
        /// object still matches. Removing a handler that was never added, or removing before any
        /// add_, changes nothing.
        /// </summary>
        public void remove_PreparaProgressoJustificativa(__Ponto4WebEnvioJustificativa_PreparaProgressoJustificativaEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                // Null means there is no subscription: either none was made or the last one has
                // already been torn down.
                if (m_aEventSinkHelpers != null)
                {
                    // Read before any removal; it counts helpers of both events, not just Prepara
                    // helpers.
                    int intCount = m_aEventSinkHelpers.Count;
                    for (int intIndex = 0; intIndex < intCount; intIndex++)
                    {
                        var tmpSinkHelper = (__Ponto4WebEnvioJustificativa_SinkHelper)m_aEventSinkHelpers[intIndex];
                        // Helpers created for IncrementaProgressoJustificativa have null here and
                        // are skipped.
                        if ((tmpSinkHelper.m_PreparaProgressoJustificativaDelegate != null) && tmpSinkHelper.m_PreparaProgressoJustificativaDelegate.Equals(Handler))
                        {
                            // Only the first match is removed and the loop breaks right after, so
                            // shrinking the list while indexing it cannot skip or misread entries.
                            m_aEventSinkHelpers.RemoveAt(intIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // Example: with two helpers listed, intCount is 2, so after one is
                            // removed the connection point stays for the other; with one helper,
                            // intCount is 1 and execution goes on to the release.
                            if (intCount > 1)
                                break;
                            // Drops the runtime wrapper's reference to the connection point;
                            // nulling both fields next makes the following add_ call Init again.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }

                }

            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Same steps as add_PreparaProgressoJustificativa, except that the helper's Incrementa
        /// delegate is filled and the Prepara delegate stays null.
        /// </summary>
        public void add_IncrementaProgressoJustificativa(__Ponto4WebEnvioJustificativa_IncrementaProgressoJustificativaEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_ConnectionPoint == null)
                    Init();
                __Ponto4WebEnvioJustificativa_SinkHelper tmpSinkHelper = new __Ponto4WebEnvioJustificativa_SinkHelper();
                int tmpCookie;
                // The source keeps a separate connection for each helper, each with its own
                // cookie, rather than one connection multiplexed over all handlers.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_IncrementaProgressoJustificativaDelegate = Handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Mirrors remove_PreparaProgressoJustificativa but matches on the Incrementa delegate; a
        /// Prepara handler equal to Handler is not touched.
        /// </summary>
        public void remove_IncrementaProgressoJustificativa(__Ponto4WebEnvioJustificativa_IncrementaProgressoJustificativaEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_aEventSinkHelpers != null)
                {
                    int intCount = m_aEventSinkHelpers.Count;
                    for (int intIndex = 0; intIndex < intCount; intIndex++)
                    {
                        var tmpSinkHelper = (__Ponto4WebEnvioJustificativa_SinkHelper)m_aEventSinkHelpers[intIndex];
                        if ((tmpSinkHelper.m_IncrementaProgressoJustificativaDelegate != null) && tmpSinkHelper.m_IncrementaProgressoJustificativaDelegate.Equals(Handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(intIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // Because intCount includes Prepara helpers, removing the last
                            // Incrementa handler keeps the connection point while any Prepara
                            // helper remains.
                            if (intCount > 1)
                                break;
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }

                }

            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Only casts and stores the source. The cast throws InvalidCastException if the object
        /// does not implement IConnectionPointContainer, and no connection point is requested until
        /// the first add_.
        /// </summary>
        public __Ponto4WebEnvioJustificativa_EventProvider(object objConnectionPointContainer_)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)objConnectionPointContainer_;
        }

        /// <summary>
        /// Does nothing except suppress finalization; helpers are unadvised and the connection
        /// point released only through remove_ calls.
        /// </summary>
        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Sink for the __Ponto4Web interface, with four Prepara callbacks taking two strings and four
    /// Incrementa callbacks taking none. __Ponto4Web_EventProvider creates one helper per handler
    /// and assigns one delegate field, so the other seven callbacks on that helper return without
    /// effect.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterfaceAttribute(ClassInterfaceType.None)]
    public sealed class __Ponto4Web_SinkHelper : __Ponto4Web
    {
        /// <summary>
        /// Cookie from Advise; the provider uses it to Unadvise exactly this helper.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Each delegate field pairs with one callback method here and one add_/remove_ pair on the
        /// provider; the rest of the fields follow the same scheme.
        /// </summary>
        public __Ponto4Web_PreparaProgressoTemporarioEventHandler m_PreparaProgressoTemporarioDelegate;
        public __Ponto4Web_PreparaProgressoPeriodoEventHandler m_PreparaProgressoPeriodoDelegate;
        public __Ponto4Web_PreparaProgressoDadosEventHandler m_PreparaProgressoDadosDelegate;
        public __Ponto4Web_PreparaProgressoConfiguracoesEventHandler m_PreparaProgressoConfiguracoesDelegate;
        public __Ponto4Web_IncrementaProgressoTemporarioEventHandler m_IncrementaProgressoTemporarioDelegate;
        public __Ponto4Web_IncrementaProgressoPeriodoEventHandler m_IncrementaProgressoPeriodoDelegate;
        public __Ponto4Web_IncrementaProgressoDadosEventHandler m_IncrementaProgressoDadosDelegate;
        public __Ponto4Web_IncrementaProgressoConfiguracoesEventHandler m_IncrementaProgressoConfiguracoesDelegate;

        /// <summary>
        /// Forwards both BSTR-marshalled strings unchanged when a Temporario handler is stored; any
        /// other helper ignores the call.
        /// </summary>
        public void PreparaProgressoTemporario([In][MarshalAs(UnmanagedType.BStr)] string path, [In][MarshalAs(UnmanagedType.BStr)] string mensagem)
        {
            if (m_PreparaProgressoTemporarioDelegate != null)
                m_PreparaProgressoTemporarioDelegate(path, mensagem);
            else
                return;
        }

        /// <summary>
        /// Same forwarding for the Periodo event.
        /// </summary>
        public void PreparaProgressoPeriodo([In][MarshalAs(UnmanagedType.BStr)] string path, [In][MarshalAs(UnmanagedType.BStr)] string mensagem)
        {
            if (m_PreparaProgressoPeriodoDelegate != null)
                m_PreparaProgressoPeriodoDelegate(path, mensagem);
            else
                return;
        }

        /// <summary>
        /// Same forwarding for the Dados event.
        /// </summary>
        public void PreparaProgressoDados([In][MarshalAs(UnmanagedType.BStr)] string path, [In][MarshalAs(UnmanagedType.BStr)] string mensagem)
        {
            if (m_PreparaProgressoDadosDelegate != null)
                m_PreparaProgressoDadosDelegate(path, mensagem);
            else
                return;
        }

        /// <summary>
        /// Same forwarding for the Configuracoes event.
        /// </summary>
        public void PreparaProgressoConfiguracoes([In][MarshalAs(UnmanagedType.BStr)] string path, [In][MarshalAs(UnmanagedType.BStr)] string mensagem)
        {
            if (m_PreparaProgressoConfiguracoesDelegate != null)
                m_PreparaProgressoConfiguracoesDelegate(path, mensagem);
            else
                return;
        }

        /// <summary>
        /// Runs the Temporario increment handler if this helper holds one.
        /// </summary>
        public void IncrementaProgressoTemporario()
        {
            if (m_IncrementaProgressoTemporarioDelegate != null)
                m_IncrementaProgressoTemporarioDelegate();
            else
                return;
        }

        /// <summary>
        /// Runs the Periodo increment handler if present.
        /// </summary>
        public void IncrementaProgressoPeriodo()
        {
            if (m_IncrementaProgressoPeriodoDelegate != null)
                m_IncrementaProgressoPeriodoDelegate();
            else
                return;
        }

        /// <summary>
        /// Runs the Dados increment handler if present.
        /// </summary>
        public void IncrementaProgressoDados()
        {
            if (m_IncrementaProgressoDadosDelegate != null)
                m_IncrementaProgressoDadosDelegate();
            else
                return;
        }

        /// <summary>
        /// Runs the Configuracoes increment handler if present.
        /// </summary>
        public void IncrementaProgressoConfiguracoes()
        {
            if (m_IncrementaProgressoConfiguracoesDelegate != null)
                m_IncrementaProgressoConfiguracoesDelegate();
            else
                return;
        }

        /// <summary>
        /// Starts with a zero cookie and every delegate null; the provider fills in the cookie and
        /// one delegate right after construction. Being internal, it can be created only within
        /// this assembly.
        /// </summary>
        internal __Ponto4Web_SinkHelper()
        {
            m_dwCookie = 0;
            m_PreparaProgressoTemporarioDelegate = null;
            m_PreparaProgressoPeriodoDelegate = null;
            m_PreparaProgressoDadosDelegate = null;
            m_PreparaProgressoConfiguracoesDelegate = null;
            m_IncrementaProgressoTemporarioDelegate = null;
            m_IncrementaProgressoPeriodoDelegate = null;
            m_IncrementaProgressoDadosDelegate = null;
            m_IncrementaProgressoConfiguracoesDelegate = null;
        }
    }

    /// <summary>
    /// Provider for the eight __Ponto4Web events. All eight share one helper list and one
    /// connection point, so whether a remove_ releases the connection depends on the total number
    /// of helpers across all events.
    /// </summary>
    internal sealed class __Ponto4Web_EventProvider : __Ponto4Web_Event, IDisposable
    {
        //
        //Fields
        //
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Source object whose connection point Init looks up; set once by the constructor.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Shared by all eight events; null means no helper is currently advised.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        //
        //Methods
        //
        private void Init()
        {
            // Called under the lock from any add_ when no connection point is held; the new list
            // means no helper from a previous cycle survives.
            IConnectionPoint tmpConnectionPoint = null;
            Guid tmpIID;
            // Interface ID of the __Ponto4Web outgoing interface; a mismatch makes
            // FindConnectionPoint throw on the first add_.
            tmpIID = new Guid(0xabe09382, 0x57e8, 0x4a8a, 0x96, 0x0e, 0x9f, 0x9d, 0x70, 0x6d, 0x83, 0x8c);
            m_ConnectionPointContainer.FindConnectionPoint(ref tmpIID, out tmpConnectionPoint);
            m_ConnectionPoint = (IConnectionPoint)tmpConnectionPoint;
            m_aEventSinkHelpers = new ArrayList();
        }


        /// <summary>
        /// Subscribes a PreparaProgressoTemporario handler by advising a new helper; duplicates are
        /// allowed and each one gets its own cookie.
        /// </summary>
        public void add_PreparaProgressoTemporario(__Ponto4Web_PreparaProgressoTemporarioEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                // The lock covers both the lazy Init and the list update, so two threads cannot
                // both find a null connection point and call Init twice.
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_ConnectionPoint == null)
                    Init();
                __Ponto4Web_SinkHelper tmpSinkHelper = new __Ponto4Web_SinkHelper();
                int tmpCookie;
                // If Advise throws, the finally block still releases the lock and the list stays
                // unchanged.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_PreparaProgressoTemporarioDelegate = Handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes the first helper whose Temporario delegate equals Handler; a handler not found
        /// leaves everything as it was.
        /// </summary>
        public void remove_PreparaProgressoTemporario(__Ponto4Web_PreparaProgressoTemporarioEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_aEventSinkHelpers != null)
                {
                    // Total helpers across all eight events, taken before removal.
                    int intCount = m_aEventSinkHelpers.Count;
                    for (int intIndex = 0; intIndex < intCount; intIndex++)
                    {
                        var tmpSinkHelper = (__Ponto4Web_SinkHelper)m_aEventSinkHelpers[intIndex];
                        if ((tmpSinkHelper.m_PreparaProgressoTemporarioDelegate != null) && tmpSinkHelper.m_PreparaProgressoTemporarioDelegate.Equals(Handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(intIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // Example: one PreparaProgressoDados and one
                            // IncrementaProgressoPeriodo handler give intCount 2, so removing
                            // either keeps the connection point; removing the remaining one then
                            // sees intCount 1 and releases it.
                            if (intCount > 1)
                                break;
                            // Released only when the list had just this one helper.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }

                }

            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Same subscription pattern, filling m_PreparaProgressoPeriodoDelegate.
        /// </summary>
        public void add_PreparaProgressoPeriodo(__Ponto4Web_PreparaProgressoPeriodoEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_ConnectionPoint == null)
                    Init();
                __Ponto4Web_SinkHelper tmpSinkHelper = new __Ponto4Web_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_PreparaProgressoPeriodoDelegate = Handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Matches on the Periodo delegate only; helpers for other events are skipped because their
        /// Periodo field is null.
        /// </summary>
        public void remove_PreparaProgressoPeriodo(__Ponto4Web_PreparaProgressoPeriodoEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_aEventSinkHelpers != null)
                {
                    int intCount = m_aEventSinkHelpers.Count;
                    for (int intIndex = 0; intIndex < intCount; intIndex++)
                    {
                        var tmpSinkHelper = (__Ponto4Web_SinkHelper)m_aEventSinkHelpers[intIndex];
                        if ((tmpSinkHelper.m_PreparaProgressoPeriodoDelegate != null) && tmpSinkHelper.m_PreparaProgressoPeriodoDelegate.Equals(Handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(intIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (intCount > 1)
                                break;
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }

                }

            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Same subscription pattern, filling m_PreparaProgressoDadosDelegate.
        /// </summary>
        public void add_PreparaProgressoDados(__Ponto4Web_PreparaProgressoDadosEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_ConnectionPoint == null)
                    Init();
                __Ponto4Web_SinkHelper tmpSinkHelper = new __Ponto4Web_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_PreparaProgressoDadosDelegate = Handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Matches on the Dados delegate and removes at most one helper per call.
        /// </summary>
        public void remove_PreparaProgressoDados(__Ponto4Web_PreparaProgressoDadosEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_aEventSinkHelpers != null)
                {
                    int intCount = m_aEventSinkHelpers.Count;
                    for (int intIndex = 0; intIndex < intCount; intIndex++)
                    {
                        var tmpSinkHelper = (__Ponto4Web_SinkHelper)m_aEventSinkHelpers[intIndex];
                        if ((tmpSinkHelper.m_PreparaProgressoDadosDelegate != null) && tmpSinkHelper.m_PreparaProgressoDadosDelegate.Equals(Handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(intIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (intCount > 1)
                                break;
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }

                }

            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Same subscription pattern, filling m_PreparaProgressoConfiguracoesDelegate.
        /// </summary>
        public void add_PreparaProgressoConfiguracoes(__Ponto4Web_PreparaProgressoConfiguracoesEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_ConnectionPoint == null)
                    Init();
                __Ponto4Web_SinkHelper tmpSinkHelper = new __Ponto4Web_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_PreparaProgressoConfiguracoesDelegate = Handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Matches on the Configuracoes delegate; teardown still depends on the count across all
        /// events.
        /// </summary>
        public void remove_PreparaProgressoConfiguracoes(__Ponto4Web_PreparaProgressoConfiguracoesEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_aEventSinkHelpers != null)
                {
                    int intCount = m_aEventSinkHelpers.Count;
                    for (int intIndex = 0; intIndex < intCount; intIndex++)
                    {
                        var tmpSinkHelper = (__Ponto4Web_SinkHelper)m_aEventSinkHelpers[intIndex];
                        if ((tmpSinkHelper.m_PreparaProgressoConfiguracoesDelegate != null) && tmpSinkHelper.m_PreparaProgressoConfiguracoesDelegate.Equals(Handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(intIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (intCount > 1)
                                break;
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }

                }

            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Subscribes an IncrementaProgressoTemporario handler; the helper's Prepara fields stay
        /// null.
        /// </summary>
        public void add_IncrementaProgressoTemporario(__Ponto4Web_IncrementaProgressoTemporarioEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_ConnectionPoint == null)
                    Init();
                __Ponto4Web_SinkHelper tmpSinkHelper = new __Ponto4Web_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_IncrementaProgressoTemporarioDelegate = Handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes one matching Temporario increment helper and unadvises it by its cookie.
        /// </summary>
        public void remove_IncrementaProgressoTemporario(__Ponto4Web_IncrementaProgressoTemporarioEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_aEventSinkHelpers != null)
                {
                    int intCount = m_aEventSinkHelpers.Count;
                    for (int intIndex = 0; intIndex < intCount; intIndex++)
                    {
                        var tmpSinkHelper = (__Ponto4Web_SinkHelper)m_aEventSinkHelpers[intIndex];
                        if ((tmpSinkHelper.m_IncrementaProgressoTemporarioDelegate != null) && tmpSinkHelper.m_IncrementaProgressoTemporarioDelegate.Equals(Handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(intIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (intCount > 1)
                                break;
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }

                }

            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Same subscription pattern, filling m_IncrementaProgressoPeriodoDelegate.
        /// </summary>
        public void add_IncrementaProgressoPeriodo(__Ponto4Web_IncrementaProgressoPeriodoEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_ConnectionPoint == null)
                    Init();
                __Ponto4Web_SinkHelper tmpSinkHelper = new __Ponto4Web_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_IncrementaProgressoPeriodoDelegate = Handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes one matching Periodo increment helper; others stay advised.
        /// </summary>
        public void remove_IncrementaProgressoPeriodo(__Ponto4Web_IncrementaProgressoPeriodoEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_aEventSinkHelpers != null)
                {
                    int intCount = m_aEventSinkHelpers.Count;
                    for (int intIndex = 0; intIndex < intCount; intIndex++)
                    {
                        var tmpSinkHelper = (__Ponto4Web_SinkHelper)m_aEventSinkHelpers[intIndex];
                        if ((tmpSinkHelper.m_IncrementaProgressoPeriodoDelegate != null) && tmpSinkHelper.m_IncrementaProgressoPeriodoDelegate.Equals(Handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(intIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (intCount > 1)
                                break;
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }

                }

            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Same subscription pattern, filling m_IncrementaProgressoDadosDelegate.
        /// </summary>
        public void add_IncrementaProgressoDados(__Ponto4Web_IncrementaProgressoDadosEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_ConnectionPoint == null)
                    Init();
                __Ponto4Web_SinkHelper tmpSinkHelper = new __Ponto4Web_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_IncrementaProgressoDadosDelegate = Handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes one matching Dados increment helper.
        /// </summary>
        public void remove_IncrementaProgressoDados(__Ponto4Web_IncrementaProgressoDadosEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_aEventSinkHelpers != null)
                {
                    int intCount = m_aEventSinkHelpers.Count;
                    for (int intIndex = 0; intIndex < intCount; intIndex++)
                    {
                        var tmpSinkHelper = (__Ponto4Web_SinkHelper)m_aEventSinkHelpers[intIndex];
                        if ((tmpSinkHelper.m_IncrementaProgressoDadosDelegate != null) && tmpSinkHelper.m_IncrementaProgressoDadosDelegate.Equals(Handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(intIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (intCount > 1)
                                break;
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }

                }

            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Same subscription pattern, filling m_IncrementaProgressoConfiguracoesDelegate.
        /// </summary>
        public void add_IncrementaProgressoConfiguracoes(__Ponto4Web_IncrementaProgressoConfiguracoesEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_ConnectionPoint == null)
                    Init();
                __Ponto4Web_SinkHelper tmpSinkHelper = new __Ponto4Web_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_IncrementaProgressoConfiguracoesDelegate = Handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes one matching Configuracoes increment helper; if it was the only helper of any
        /// event, the connection point is released.
        /// </summary>
        public void remove_IncrementaProgressoConfiguracoes(__Ponto4Web_IncrementaProgressoConfiguracoesEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_aEventSinkHelpers != null)
                {
                    int intCount = m_aEventSinkHelpers.Count;
                    for (int intIndex = 0; intIndex < intCount; intIndex++)
                    {
                        var tmpSinkHelper = (__Ponto4Web_SinkHelper)m_aEventSinkHelpers[intIndex];
                        if ((tmpSinkHelper.m_IncrementaProgressoConfiguracoesDelegate != null) && tmpSinkHelper.m_IncrementaProgressoConfiguracoesDelegate.Equals(Handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(intIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (intCount > 1)
                                break;
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }

                }

            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Stores the source after casting; a source that is not a connection point container fails
        /// here with InvalidCastException.
        /// </summary>
        public __Ponto4Web_EventProvider(object objConnectionPointContainer_)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)objConnectionPointContainer_;
        }

        /// <summary>
        /// Only suppresses finalization; advised helpers remain connected until their handlers are
        /// removed.
        /// </summary>
        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Sink for the __clsREGS_OFFLINE interface with a single Processo callback; one helper exists
    /// per subscribed handler.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterfaceAttribute(ClassInterfaceType.None)]
    public sealed class __clsREGS_OFFLINE_SinkHelper : __clsREGS_OFFLINE
    {
        /// <summary>
        /// Cookie from Advise, given back to Unadvise by remove_Processo.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Null until the provider assigns the handler just after Advise.
        /// </summary>
        public __clsREGS_OFFLINE_ProcessoEventHandler m_ProcessoDelegate;

        /// <summary>
        /// All three arguments are passed by ref, so values the handler assigns to TIPO, P1 and P2
        /// become visible to the caller of Processo; with no handler they come back unchanged.
        /// </summary>
        public void Processo(ref TipoProcessoRegOffline TIPO, ref int P1, ref int P2)
        {
            if (m_ProcessoDelegate != null)
                m_ProcessoDelegate(ref TIPO, ref P1, ref P2);
            else
                return;
        }

        /// <summary>
        /// Starts with a zero cookie and no handler, to be filled by the provider right after
        /// construction.
        /// </summary>
        internal __clsREGS_OFFLINE_SinkHelper()
        {
            m_dwCookie = 0;
            m_ProcessoDelegate = null;
        }
    }

    /// <summary>
    /// Provider for the single Processo event: the first add_ finds the connection point, each
    /// handler gets its own advised helper, and removing the last helper releases the connection
    /// point.
    /// </summary>
    internal sealed class __clsREGS_OFFLINE_EventProvider : __clsREGS_OFFLINE_Event, IDisposable
    {
        //
        //Fields
        //
        private ArrayList m_aEventSinkHelpers;
        private IConnectionPointContainer m_ConnectionPointContainer;
        private IConnectionPoint m_ConnectionPoint;

        //
        //Methods
        //
        private void Init()
        {
            // Looks up the connection point and starts an empty helper list; reached only while
            // m_ConnectionPoint is null.
            IConnectionPoint tmpConnectionPoint = null;
            Guid tmpIID;
            // Interface ID of the __clsREGS_OFFLINE outgoing interface; FindConnectionPoint throws
            // if the source does not expose it.
            tmpIID = new Guid(0x84382d74, 0x55d9, 0x489b, 0xac, 0xba, 0x65, 0xbe, 0x75, 0xa9, 0xdd, 0xb8);
            m_ConnectionPointContainer.FindConnectionPoint(ref tmpIID, out tmpConnectionPoint);
            m_ConnectionPoint = (IConnectionPoint)tmpConnectionPoint;
            m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Adds one helper per call; subscribing the same handler twice makes Processo reach it
        /// twice per event.
        /// </summary>
        public void add_Processo(__clsREGS_OFFLINE_ProcessoEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_ConnectionPoint == null)
                    Init();
                __clsREGS_OFFLINE_SinkHelper tmpSinkHelper = new __clsREGS_OFFLINE_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_ProcessoDelegate = Handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes the first helper whose delegate equals Handler; before any add_ the list is null
        /// and the call does nothing.
        /// </summary>
        public void remove_Processo(__clsREGS_OFFLINE_ProcessoEventHandler Handler)
        {
            bool _bLockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref _bLockTaken);
                if (m_aEventSinkHelpers != null)
                {
                    int intCount = m_aEventSinkHelpers.Count;
                    for (int intIndex = 0; intIndex < intCount; intIndex++)
                    {
                        var tmpSinkHelper = (__clsREGS_OFFLINE_SinkHelper)m_aEventSinkHelpers[intIndex];
                        if ((tmpSinkHelper.m_ProcessoDelegate != null) && tmpSinkHelper.m_ProcessoDelegate.Equals(Handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(intIndex);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // With one event, intCount is simply the number of Processo handlers:
                            // 3 before removal keeps the connection, 1 releases it.
                            if (intCount > 1)
                                break;
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }

                }

            }
            finally { if (_bLockTaken) System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// The cast fails with InvalidCastException for a source that is not a connection point
        /// container; no COM lookup happens here.
        /// </summary>
        public __clsREGS_OFFLINE_EventProvider(object objConnectionPointContainer_)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)objConnectionPointContainer_;
        }

        /// <summary>
        /// Only suppresses finalization; remove_Processo is the only path that unadvises and
        /// releases.
        /// </summary>
        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }
    }
}
