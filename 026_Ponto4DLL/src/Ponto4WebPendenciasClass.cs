/*
 * Declares a creatable COM component with two calls: one takes a client code, and one receives
 * with no arguments and returns ResultadoEnvio_VB5. Both are externs forwarded to the COM server,
 * and no event interface is declared.
 */
using System;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Ponto4DLL
{
    /// <summary>
    /// Dual interface whose member order and DispIds must match the server.
    /// </summary>
    [ComImport]
    [Guid("E681137D-491C-41BD-91EE-7A07C5AACA00")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface Ponto4WebPendencias
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809344)]
        void InformarClienteCodigo([In] double codigo);

        /// <summary>
        /// The result arrives as a COM interface pointer, or null if the server returns none;
        /// failures become exceptions.
        /// </summary>
        [DispId(1610809345)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ResultadoEnvio_VB5 ReceberPendencias();
    }

    [ComImport]
    [Guid("0BC0FC55-1649-498F-9FFF-DF19C15F02B6")]
    public interface _Ponto4WebPendencias : Ponto4WebPendencias
    {
    }

    [ComImport]
    [Guid("281467BE-4718-4B07-9B5C-B26B41A8D5A2")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    public class Ponto4WebPendenciasClass : _Ponto4WebPendencias, Ponto4WebPendencias
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809344)]
        public virtual extern void InformarClienteCodigo([In] double codigo);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(1610809345)]
        public virtual extern ResultadoEnvio_VB5 ReceberPendencias();
    }
}
