#pragma warning disable 1591

namespace Ponto4DLL
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;
    using VBRUN;


    /// <summary>
    /// Receives event calls from the COM source. It is hidden from type library browsers and
    /// exposes no class interface, so COM reaches it only through the event interface it
    /// implements.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __Ponto4WebEnvioHorarios_SinkHelper : __Ponto4WebEnvioHorarios
    {
        /// <summary>
        /// Each helper is created for a single subscription, so only one of the two delegate fields
        /// is set and the other stays null.
        /// </summary>
        public __Ponto4WebEnvioHorarios_IncrementaProgressoHorarioEventHandler m_IncrementaProgressoHorarioDelegate;
        public __Ponto4WebEnvioHorarios_PreparaProgressoHorarioEventHandler m_PreparaProgressoHorarioDelegate;
        /// <summary>
        /// Cookie returned by Advise for this helper. The remove methods pass it to Unadvise, so it
        /// must match the value the connection point handed out.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Called by the COM source through the connection point. A helper created for the other
        /// event has a null delegate here and silently ignores the call.
        /// </summary>
        public void IncrementaProgressoHorario()
        {
            if (m_IncrementaProgressoHorarioDelegate != null)
            {
                m_IncrementaProgressoHorarioDelegate();
            }
            return;
        }

        /// <summary>
        /// Passes both strings from the COM event straight to the subscribed handler, unchanged. If
        /// no handler of this kind is stored, nothing happens.
        /// </summary>
        public void PreparaProgressoHorario(string a, string b)
        {
            if (m_PreparaProgressoHorarioDelegate != null)
            {
                m_PreparaProgressoHorarioDelegate(a, b);
            }
            return;
        }

        /// <summary>
        /// Internal, so only the event provider creates helpers. It fills the cookie and delegate
        /// fields after Advise succeeds.
        /// </summary>
        internal __Ponto4WebEnvioHorarios_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_IncrementaProgressoHorarioDelegate = null;
            this.m_PreparaProgressoHorarioDelegate = null;
        }
    }

    /// <summary>
    /// use EventProviders instead of adding event handlers directly onto the coclass.
    /// the event provider class adds source interfaces to runtime callable wrappers
    /// in a manner that enables multicasting from a single event source.
    /// </summary>
    internal sealed partial class __Ponto4WebEnvioHorarios_EventProvider : __Ponto4WebEnvioHorarios_Event, IDisposable
    {
        /// <summary>
        /// Set by the constructor and kept for the provider's lifetime, because Init uses it again
        /// whenever the connection point has been released.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Sink helpers currently advised. The list is null until the first Init and is set back to
        /// null when the last helper is removed, which is why the remove methods check it for null.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null until the first add and again after the last remove. The add methods use this null
        /// check to decide whether to call Init.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Must run before any Advise. It looks up the connection point for the event source
        /// interface and starts an empty helper list.
        /// </summary>
        private void Init()
        {
            IConnectionPoint pCP = null;
            // Interface identifier of the event source interface, built from a raw 16-byte GUID
            // layout.
            Guid iid = new Guid(new byte[] { 0x57, 0xB5, 0xC9, 0x5A, 0x43, 0xF8, 0x65, 0x4F, 0x9C, 0xC4, 0x43, 0xF7, 0x5B, 0x1D, 0xC3, 0x19 });
            // FindConnectionPoint fails with a COM exception if the container does not source this
            // interface.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref iid, out pCP);
            this.m_ConnectionPoint = ((IConnectionPoint)(pCP));
            this.m_aEventSinkHelpers = new ArrayList();
            return;
        }

        /// <summary>
        /// Gives each handler its own helper and its own Advise, so the COM source calls every
        /// subscribed sink. Adding the same handler twice creates two sinks, and each one is
        /// invoked.
        /// </summary>
        public void add_IncrementaProgressoHorario(__Ponto4WebEnvioHorarios_IncrementaProgressoHorarioEventHandler handler)
        {
            __Ponto4WebEnvioHorarios_SinkHelper oSinkHelper = default(__Ponto4WebEnvioHorarios_SinkHelper);
            int dwCookie = 0;
            bool lockTaken102 = false;
            try
            {
                // Locks the provider itself, so adds and removes on this instance are serialized.
                // The lockTaken flag ensures the finally block only releases a lock that was
                // actually acquired.
                Monitor.Enter(this, ref lockTaken102);
                // Lazily connects on first subscription, or reconnects after the last removal has
                // released the connection point.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                oSinkHelper = new __Ponto4WebEnvioHorarios_SinkHelper();
                dwCookie = 0;
                // If Advise throws, the helper is never added to the list and no cookie is stored,
                // so the list only holds helpers that are connected.
                this.m_ConnectionPoint.Advise(oSinkHelper, out dwCookie);
                oSinkHelper.m_dwCookie = dwCookie;
                oSinkHelper.m_IncrementaProgressoHorarioDelegate = handler;
                // Recorded so the remove methods can find this sink and unadvise it by its cookie.
                this.m_aEventSinkHelpers.Add(oSinkHelper);
            }
            finally
            {
                if (lockTaken102) Monitor.Exit(this);
            }
            return;
        }

        /// <summary>
        /// Unsubscribes the first helper whose delegate equals the handler, matched by delegate
        /// equality. A handler that was never added, or a null list, leaves everything unchanged.
        /// </summary>
        public void remove_IncrementaProgressoHorario(__Ponto4WebEnvioHorarios_IncrementaProgressoHorarioEventHandler handler)
        {
            int Cnt = 0;
            int ndx = 0;
            __Ponto4WebEnvioHorarios_SinkHelper oSinkHelper = default(__Ponto4WebEnvioHorarios_SinkHelper);
            bool lockTaken104 = false;
            try
            {
                Monitor.Enter(this, ref lockTaken104);
                if (this.m_aEventSinkHelpers != null)
                {
                    // Cnt is the count before removal. It decides below whether the helper being
                    // removed was the last one.
                    Cnt = this.m_aEventSinkHelpers.Count;
                    for (ndx = 0; ndx < Cnt; ndx++)
                    {
                        oSinkHelper = ((__Ponto4WebEnvioHorarios_SinkHelper)(this.m_aEventSinkHelpers[ndx]));
                        // The null check skips helpers that were created for the other event.
                        if ((oSinkHelper.m_IncrementaProgressoHorarioDelegate != null) && (oSinkHelper.m_IncrementaProgressoHorarioDelegate.Equals(handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(ndx);
                            // Disconnects this sink so the COM source stops calling it, using the
                            // cookie stored when it was advised.
                            this.m_ConnectionPoint.Unadvise(oSinkHelper.m_dwCookie);
                            // With other sinks still listed, the connection point must stay alive.
                            // For example, with Cnt 3, one sink is removed and two remain
                            // connected.
                            if (Cnt > 1)
                            {
                                break;
                            }
                            // Only reached when Cnt was 1, meaning the removed sink was the last
                            // one. The connection point's runtime wrapper is released and both
                            // fields are nulled, so the next add runs Init again.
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
                if (lockTaken104) Monitor.Exit(this);
            }
            return;
        }

        /// <summary>
        /// Same flow as the other add method, except the handler goes into the helper's two-string
        /// event slot.
        /// </summary>
        public void add_PreparaProgressoHorario(__Ponto4WebEnvioHorarios_PreparaProgressoHorarioEventHandler handler)
        {
            __Ponto4WebEnvioHorarios_SinkHelper oSinkHelper = default(__Ponto4WebEnvioHorarios_SinkHelper);
            int dwCookie = 0;
            bool lockTaken113 = false;
            try
            {
                Monitor.Enter(this, ref lockTaken113);
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                oSinkHelper = new __Ponto4WebEnvioHorarios_SinkHelper();
                dwCookie = 0;
                this.m_ConnectionPoint.Advise(oSinkHelper, out dwCookie);
                oSinkHelper.m_dwCookie = dwCookie;
                oSinkHelper.m_PreparaProgressoHorarioDelegate = handler;
                this.m_aEventSinkHelpers.Add(oSinkHelper);
            }
            finally
            {
                if (lockTaken113) Monitor.Exit(this);
            }
            return;
        }

        /// <summary>
        /// Same flow as the other remove method, but it matches on the two-string event delegate.
        /// Removing the last sink of either event kind releases the shared connection point.
        /// </summary>
        public void remove_PreparaProgressoHorario(__Ponto4WebEnvioHorarios_PreparaProgressoHorarioEventHandler handler)
        {
            int Cnt = 0;
            int ndx = 0;
            __Ponto4WebEnvioHorarios_SinkHelper oSinkHelper = default(__Ponto4WebEnvioHorarios_SinkHelper);
            bool lockTaken115 = false;
            try
            {
                Monitor.Enter(this, ref lockTaken115);
                if (this.m_aEventSinkHelpers != null)
                {
                    Cnt = this.m_aEventSinkHelpers.Count;
                    for (ndx = 0; ndx < Cnt; ndx++)
                    {
                        oSinkHelper = ((__Ponto4WebEnvioHorarios_SinkHelper)(this.m_aEventSinkHelpers[ndx]));
                        if ((oSinkHelper.m_PreparaProgressoHorarioDelegate != null) && (oSinkHelper.m_PreparaProgressoHorarioDelegate.Equals(handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(ndx);
                            this.m_ConnectionPoint.Unadvise(oSinkHelper.m_dwCookie);
                            if (Cnt > 1)
                            {
                                break;
                            }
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
                if (lockTaken115) Monitor.Exit(this);
            }
            return;
        }

        /// <summary>
        /// The container is cast directly, so an object that does not implement
        /// IConnectionPointContainer throws InvalidCastException here. Init is deferred until the
        /// first add.
        /// </summary>
        public __Ponto4WebEnvioHorarios_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = ((IConnectionPointContainer)(container));
        }

        /// <summary>
        /// Invokes the Finalize method declared on object through reflection, then suppresses
        /// finalization for this instance. It does not unadvise sinks or release the connection
        /// point.
        /// </summary>
        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Imported COM class. Its extern methods have no managed body: the runtime dispatches each
    /// call to the COM object. ComSourceInterfaces names the event source interface, as a
    /// double-null-terminated list.
    /// </summary>
    [ComImport()]
    [ComSourceInterfaces("Ponto4DLL.__ArquivarCalculos\0\0")]
    [Guid("4990C039-06CC-4120-90C1-A72B50180176")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class ArquivarCalculosClass : _ArquivarCalculos, ArquivarCalculos, __ArquivarCalculos_Event
    {
        /// <summary>
        /// DispId identifies the member for late-bound IDispatch calls. The [In, Out] array lets
        /// the COM side replace or fill the caller's array.
        /// </summary>
        [DispId(1610809344)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern TResultadoSalvarConfigArquivarCalculos SalvaConfiguracoes([In] DateTime dataArquivar, [In, Out] ref Array respostaErroPeriodo);

        /// <summary>
        /// dataArquivar is marshaled in and back out, so the callee can overwrite the caller's
        /// variable. The bool result comes from the COM method.
        /// </summary>
        [DispId(1610809345)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool RetornaConfiguracoes([In, Out] ref DateTime dataArquivar);

        [DispId(1610809346)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern TResultadoSalvarConfigArquivarCalculos SalvarPeriodo([In, Out] ref DateTime dataArquivar);

        /// <summary>
        /// The date is passed by reference, so the callee can update the caller's value.
        /// </summary>
        [DispId(1610809348)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool ExcluirUltimoArquivamento([In, Out] ref DateTime dataArquivamento);

        [DispId(1610809350)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool ExcluirTodosArquivamentos();

        /// <summary>
        /// Funcao and Departamento are BSTR in/out parameters, so the component can write strings
        /// back into the caller's variables.
        /// </summary>
        [DispId(1610809351)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool RetornaDadosFuncionarioPeriodo([In] DateTime dataInicio, [In] DateTime dataFim, [In] int funcionarioId, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string Funcao, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string Departamento);
    }

    /// <summary>
    /// Values are explicit because they cross the COM boundary as integers and must match the
    /// component's definitions.
    /// </summary>
    [Guid("533E730F-E399-4541-89F1-75E531D6C86B")]
    public enum BatTipoInsercao
    {
        btiNenhum = 0,
        btiSomenteIncluir = 1,
        btiSomenteAtualizar = 2,
    }

    /// <summary>
    /// Class Criado para gerar senha criptografada em SHA256
    /// </summary>
    [ComImport()]
    [Guid("E3073D1A-E40A-4D2E-8C3D-6E6F9EC0D0C6")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class CSHA256Class : _CSHA256, CSHA256
    {
        /// <summary>
        /// The message travels as a BSTR by reference, so the callee may change the caller's
        /// string, and the hash comes back as a new BSTR.
        /// </summary>
        [DispId(1610809357)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string SHA256([In, Out, MarshalAs(UnmanagedType.BStr)] ref string sMessage);
    }

    /// <summary>
    /// Imported COM class with an event source interface, using the same extern dispatch model as
    /// the other imported classes.
    /// </summary>
    [ComImport()]
    [ComSourceInterfaces("Ponto4DLL.__ExportarBatidas\0\0")]
    [Guid("C40D81CA-DEEB-4B5D-8E9C-810DD0418EF0")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class ExportarBatidasClass : _ExportarBatidas, ExportarBatidas, __ExportarBatidas_Event
    {
        /// <summary>
        /// The returned count is a 16-bit short, matching the short Index parameter of
        /// RetornaDadosCampo.
        /// </summary>
        [DispId(1610809345)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short RetornaQuantidadeCampos();

        /// <summary>
        /// Id and Descricao are written back through the reference parameters, so callers pass
        /// variables to receive them.
        /// </summary>
        [DispId(1610809346)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RetornaDadosCampo([In] short Index, [In, Out] ref int Id, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string Descricao);

        /// <summary>
        /// When Id is omitted, C# passes the declared default of 0.
        /// </summary>
        [DispId(1610809347)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SalvaConfig([In] short campo, [In, MarshalAs(UnmanagedType.BStr)] string formato, [In, Optional, DefaultParameterValue(0)] int Id);

        [DispId(1610809348)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ExcluirConfig([In] int Id);

        [DispId(1610809349)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GeraExemplo();

        /// <summary>
        /// When trailing optional arguments are omitted, the declared defaults are used. For
        /// example, HoraIni is -1, Ordenacao is tobNIdentificador, HoraInicioDia is 0 and
        /// HoraFimDia is 1440. TipoBatidasExportacao has no declared default, so C# passes 0.
        /// </summary>
        [DispId(1610809350)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern ResultadoGerarBatidas GerarBatidas([In, MarshalAs(UnmanagedType.BStr)] string caminho, [In] DateTime DataIni, [In] DateTime dataFim, [In] int empresaId, [In] int HorarioNum, [In] int DepartamentoID, [In] int funcionarioId, [In] bool exportarJustificativas, [In, Optional, DefaultParameterValue(((short)(-1)))] short HoraIni, [In, Optional, DefaultParameterValue(TipoOrdenacaoBatidas.tobNIdentificador)] TipoOrdenacaoBatidas Ordenacao, [In, Optional, DefaultParameterValue(false)] bool desc, [In, Optional, DefaultParameterValue(false)] bool UsaSeparador, [In, Optional, DefaultParameterValue(""), MarshalAs(UnmanagedType.BStr)] string Separador, [In, Optional, DefaultParameterValue(((short)(0)))] short HoraInicioDia, [In, Optional, DefaultParameterValue(((short)(1440)))] short HoraFimDia, [In, Optional] short TipoBatidasExportacao);

        /// <summary>
        /// Id is passed by reference, so the component may also update it.
        /// </summary>
        [DispId(1610809353)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern TTipoDadosExportacao RetornaTipo([In, Out] ref int Id);

        [DispId(1610809354)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string RetornaDica([In, Out] ref int Id);

        [DispId(1610809355)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Cancelar();
    }

    /// <summary>
    /// Imported COM class with no event source interface, so no event provider is used with it.
    /// </summary>
    [ComImport()]
    [Guid("DA219B5D-92E0-4C88-9E5A-A29297F3111B")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class FuncionariosClass : _Funcionarios, Funcionarios
    {
        /// <summary>
        /// The return value is marshaled as a VARIANT and surfaces as object. The bool is also
        /// passed back, so the caller's variable may change.
        /// </summary>
        [DispId(1610809345)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object NaoChecarNPis([In, Out] ref bool valor);

        [DispId(1610809346)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object NaoSalvarHistoricoCentroCusto([In] bool valor);

        [DispId(1610809347)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int RetornaID([In, Out, MarshalAs(UnmanagedType.BStr)] ref string N_FOLHA);

        /// <summary>
        /// funcionarioId and DadosFunc are passed by reference, so the component can write back
        /// both the id and the record object. The outcome is reported as a
        /// FuncionariosResultadoGravacao value, and permitirDadosSensiveis defaults to true when
        /// omitted.
        /// </summary>
        [DispId(1610809348)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern FuncionariosResultadoGravacao IncluiAlterarFuncionario([In, Out] ref int funcionarioId, [In, Out, MarshalAs(UnmanagedType.Interface)] ref stuFUNCIONARIO DadosFunc, [In, Out, Optional, DefaultParameterValue(true)] ref bool permitirDadosSensiveis);

        /// <summary>
        /// The outcome comes back as a FuncionariosResultadoExclusao value.
        /// </summary>
        [DispId(1610809349)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern FuncionariosResultadoExclusao ExcluirFuncionario([In] int funcionarioId);

        /// <summary>
        /// The bool result comes from the component, and ret is passed by reference so the
        /// component can fill it.
        /// </summary>
        [DispId(1610809350)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool LocalizaFuncionario([In] int funcionarioId, [In, Out, MarshalAs(UnmanagedType.Interface)] ref stuFUNCIONARIO ret);

        [DispId(1610809351)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ConfigurarInvisivel([In] int funcionarioId, [In] bool invisivel);

        [DispId(1610809352)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AlteraHorario([In] int funcionarioId, [In] int HorarioNum);

        [DispId(1610809353)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AlteraBHInicio([In] int funcionarioId, [In] DateTime BHInicio);

        [DispId(1610809354)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AlteraEstruturaID([In] int funcionarioId, [In] int EstruturaID);

        [DispId(1610809355)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AlteraEscalaMensal([In] int funcionarioId, [In] bool EscalaMensal);

        /// <summary>
        /// The optional filter arguments use C#'s rules when omitted: the strings are passed as
        /// null, FiltroValor is passed as Type.Missing because it is an optional object, and
        /// FiltroTipoDado is passed as its zero value.
        /// </summary>
        [DispId(1610809356)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AlteraEscalaID([In] int EscalaID, [In, Optional, MarshalAs(UnmanagedType.BStr)] string FiltroCampo, [In, Optional, MarshalAs(UnmanagedType.Struct)] object FiltroValor, [In, Optional] TipoDados FiltroTipoDado, [In, Optional, MarshalAs(UnmanagedType.BStr)] string FiltroOperacao);

        /// <summary>
        /// ValorTemporario is sent as a VARIANT, so any value that can be marshaled to a VARIANT is
        /// accepted.
        /// </summary>
        [DispId(1610809357)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AlteraSelecaoTemporaria([In, MarshalAs(UnmanagedType.Struct)] object ValorTemporario, [In, Optional, MarshalAs(UnmanagedType.BStr)] string FiltroCampo, [In, Optional, MarshalAs(UnmanagedType.Struct)] object FiltroValor, [In, Optional] TipoDados FiltroTipoDado, [In, Optional, MarshalAs(UnmanagedType.BStr)] string FiltroOperacao);

        /// <summary>
        /// The id is passed by reference, so the component may modify it.
        /// </summary>
        [DispId(1610809358)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void LimparCamposAfastamento([In, Out] ref int funcionarioId);

        [DispId(1610809364)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string RetornaNFolha([In] int funcionarioId);

        [DispId(1610809365)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string RetornaNome([In] int funcionarioId);

        [DispId(1610809366)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SalvaPerifericosFuncionario([In] int funcionarioId, [In] TEstadoPeriferico teclado, [In] TEstadoPeriferico barras, [In] TEstadoPeriferico proximidade);

        [DispId(1610809367)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ApagarPerifericosFuncionario([In] int funcionarioId);

        /// <summary>
        /// All three states come back through the reference parameters, mirroring the arguments of
        /// SalvaPerifericosFuncionario.
        /// </summary>
        [DispId(1610809368)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RetornaPerifericosFuncionario([In] int funcionarioId, [In, Out] ref TEstadoPeriferico teclado, [In, Out] ref TEstadoPeriferico barras, [In, Out] ref TEstadoPeriferico proximidade);

        [DispId(1610809369)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string RetornaSenhaFuncionario([In] int funcionarioId);

        /// <summary>
        /// The dates are passed as BSTR strings rather than DateTime values.
        /// </summary>
        [DispId(1610809370)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ProcessaAfastamento([In, MarshalAs(UnmanagedType.BStr)] string DataInicial, [In, MarshalAs(UnmanagedType.BStr)] string DataFinal, [In] int funcionarioId, [In, MarshalAs(UnmanagedType.BStr)] string descricaoJustificativa);
    }

    /// <summary>
    /// Lista de tipos de resultados no processo de exclusão do funcionario
    /// </summary>
    [Guid("AFB63A9D-61A8-4424-AE32-7FDC422BEAAC")]
    public enum FuncionariosResultadoExclusao
    {
        /// <summary>
        /// Zero means success. The other values are returned by ExcluirFuncionario, and their
        /// numbers must match the component's.
        /// </summary>
        fueOK = 0,
        fueRegistrosEmEstruturas = 1,
        fueRegistrosEmSolicitacoes = 2,
    }

    /// <summary>
    /// Lista de tipos de resultados no processo de gravação do funcionario
    /// </summary>
    [Guid("DCF13386-96F3-49EB-BE63-CEB2386BA8BF")]
    public enum FuncionariosResultadoGravacao
    {
        /// <summary>
        /// Zero means success. Each other value is returned by IncluiAlterarFuncionario, and the
        /// explicit numbers must match the COM definitions.
        /// </summary>
        fugOK = 0,
        fugNIdentificadorJaExistenteEmNIdentificador = 1,
        fugNIdentificadorJaExistenteEmNProvisorio = 2,
        fugNProvisorioJaExistenteEmNIdentificador = 3,
        fugNProvisorioJaExistenteEmNProvisorio = 4,
        fugNPISJaExistente = 5,
        fugNFolhaJaExistente = 6,
        fugNIdentificadorCaracsInvalidos = 7,
        fugNFolhaCaracsInvalidos = 8,
        fugNPISCaracsInvalidos = 9,
        fugNomeCaracsInvalidos = 10,
        fugNProvisorioCaracsInvalidos = 11,
        fugNPISVazio = 12,
        fugEmpresaIDVazia = 13,
        fugHorarioNumVazio = 14,
        fugNomeVazio = 15,
        fugNFolhaVazio = 16,
        fugNPISInvalido = 17,
        fugAdmissaoVazia = 18,
        fugAfastamentoDataInicialVazio = 19,
        fugAfastamentoDataFinalVazio = 20,
        fugAfastamentoDataInicialMaiorQueFinal = 21,
        fugDataDemissaoVazio = 22,
        fugMotivoDemissaoIDVazio = 23,
        fugJustificativaAfastamentoIDVazio = 24,
    }
}
#pragma warning restore 1591
