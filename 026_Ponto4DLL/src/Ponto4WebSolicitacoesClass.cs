/*
 * Declares a creatable COM component that takes a client code, receives with no arguments, and
 * changes a status by one int Id. The last two return ResultadoEnvio_VB5. Every member forwards to
 * the COM server, and no event interface is declared.
 */
using System;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Ponto4DLL
{
    [Guid("D87E85FE-9E05-475E-9015-3D13B725DEB3")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface Ponto4WebSolicitacoes
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809344)]
        void InformarClienteCodigo([In] double codigo);

        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809345)]
        ResultadoEnvio_VB5 ReceberSolicitacoesWeb();

        /// <summary>
        /// Id travels by value as a 32-bit int, and nothing here limits its range, so any int
        /// reaches the server unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(1610809346)]
        ResultadoEnvio_VB5 AlterarStatusListaSolicitacoes([In] int Id);
    }

    [ComImport]
    [Guid("E0856913-82C0-49EF-A163-96C05915FFD6")]
    public interface _Ponto4WebSolicitacoes : Ponto4WebSolicitacoes
    {
    }

    /// <summary>
    /// new on this class creates the server object by CLSID; members are reached through the two
    /// listed interfaces.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("2A99AAC0-1D6A-4512-869E-75D75ADE4446")]
    [ClassInterface(ClassInterfaceType.None)]
    public class Ponto4WebSolicitacoesClass : _Ponto4WebSolicitacoes, Ponto4WebSolicitacoes
    {
        [DispId(1610809344)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void InformarClienteCodigo([In] double codigo);

        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(1610809345)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern ResultadoEnvio_VB5 ReceberSolicitacoesWeb();

        /// <summary>
        /// Keep this DispId equal to the interface member's, since late-bound callers use it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(1610809346)]
        public virtual extern ResultadoEnvio_VB5 AlterarStatusListaSolicitacoes([In] int Id);
    }
}
