/*
 * Declares a creatable COM component that records and reads back task logs. It stores and returns
 * a last-execution value, clears a last id, and hands out two ADO Recordsets of tasks. It also
 * writes log entries keyed by TipoTarefa, period text, Ponto4WebTipoPendencia, or error text
 * alone. Every member forwards to the COM server, and the enum arguments cross as plain ints.
 * There is no client-code call or event interface here.
 */
using ADODB;
using System;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Ponto4DLL
{
    /// <summary>
    /// DispIds start at a higher base than in the senders and run consecutively. They and the
    /// member order must match the server.
    /// </summary>
    [ComImport]
    [Guid("B19870E4-3557-4148-9428-18F51997C75E")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface Ponto4WebLogTarefasEnviadas
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809351)]
        void GravarUltimaExecucao();

        /// <summary>
        /// The BSTR returned by the server becomes a managed string; the server sets its format.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809352)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string RetornarUltimaExecucao();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809353)]
        void LimparUltimoId();

        /// <summary>
        /// Returns the server's ADO Recordset as a COM interface; a null pointer becomes null.
        /// </summary>
        [DispId(1610809354)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Recordset RetornarTarefasAEnviar();

        [DispId(1610809355)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Recordset RetornarTarefasRealizadas();

        /// <summary>
        /// tarefa crosses as its underlying int. Erro is a BSTR, and a null string arrives as a
        /// null BSTR.
        /// </summary>
        [DispId(1610809356)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void GravarLogTarefa([In] TipoTarefa tarefa, [In] int tarefaId, [MarshalAs(UnmanagedType.BStr)][In] string Erro);

        /// <summary>
        /// periodo is text, not a date type, so its format is whatever the server parses.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809357)]
        void GravarLogPeriodo([In] int funcionarioId, [MarshalAs(UnmanagedType.BStr)][In] string periodo, [MarshalAs(UnmanagedType.BStr)][In] string Erro);

        /// <summary>
        /// tipo crosses as its int value; for example, Ponto4WebTipoPendencia.solicitacoesWeb sends
        /// 2.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809358)]
        void GravarLogPendencia([In] int funcionarioId, [In] Ponto4WebTipoPendencia tipo, [MarshalAs(UnmanagedType.BStr)][In] string Erro);

        /// <summary>
        /// dataHoraBatida is text rather than a DateTime, and tipo is the same int-backed enum; for
        /// example, BatidaManual sends 3.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809359)]
        void GravarLogBatidaManual([In] int funcionarioId, [In][MarshalAs(UnmanagedType.BStr)] string dataHoraBatida, [In] Ponto4WebTipoPendencia tipo, [In][MarshalAs(UnmanagedType.BStr)] string Erro);

        /// <summary>
        /// Logs only an error text, with no id or type attached.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809360)]
        void GravarLogErro([MarshalAs(UnmanagedType.BStr)][In] string Erro);
    }

    /// <summary>
    /// Adds no members of its own; a cast to it queries the server for this Guid.
    /// </summary>
    [ComImport]
    [Guid("16E232BA-C819-4115-B994-21282618A4E4")]
    public interface _Ponto4WebLogTarefasEnviadas : Ponto4WebLogTarefasEnviadas
    {
    }

    /// <summary>
    /// Created by CLSID, and declares no event source.
    /// </summary>
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("5AFD3C18-9FBF-4611-82A0-031B2D27D285")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class Ponto4WebLogTarefasEnviadasClass : _Ponto4WebLogTarefasEnviadas, Ponto4WebLogTarefasEnviadas
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809351)]
        public virtual extern void GravarUltimaExecucao();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(1610809352)]
        public virtual extern string RetornarUltimaExecucao();

        [DispId(1610809353)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void LimparUltimoId();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809354)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Recordset RetornarTarefasAEnviar();

        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809355)]
        public virtual extern Recordset RetornarTarefasRealizadas();

        [DispId(1610809356)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void GravarLogTarefa([In] TipoTarefa tarefa, [In] int tarefaId, [In][MarshalAs(UnmanagedType.BStr)] string Erro);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809357)]
        public virtual extern void GravarLogPeriodo([In] int funcionarioId, [In][MarshalAs(UnmanagedType.BStr)] string periodo, [In][MarshalAs(UnmanagedType.BStr)] string Erro);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809358)]
        public virtual extern void GravarLogPendencia([In] int funcionarioId, [In] Ponto4WebTipoPendencia tipo, [In][MarshalAs(UnmanagedType.BStr)] string Erro);

        [DispId(1610809359)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void GravarLogBatidaManual([In] int funcionarioId, [MarshalAs(UnmanagedType.BStr)][In] string dataHoraBatida, [In] Ponto4WebTipoPendencia tipo, [MarshalAs(UnmanagedType.BStr)][In] string Erro);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809360)]
        public virtual extern void GravarLogErro([In][MarshalAs(UnmanagedType.BStr)] string Erro);
    }
}
