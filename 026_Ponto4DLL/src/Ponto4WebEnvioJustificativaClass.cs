/*
 * Declares a creatable COM component with three calls: set a client code, cancel, and send with no
 * arguments, the send returning ResultadoEnvio_VB5. All three forward to the COM server, so no
 * parameter here decides what gets sent.
 */
using System;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Ponto4DLL
{
    [ComImport]
    [Guid("451C4B07-26FA-49CA-A632-18D6FA8A9AC3")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface Ponto4WebEnvioJustificativa
    {
        [DispId(1610809344)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void InformarClienteCodigo([In] double codigo);

        [DispId(1610809345)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void CancelarEnvio();

        /// <summary>
        /// Returns the result interface pointer wrapped as ResultadoEnvio_VB5; a failed HRESULT
        /// becomes an exception instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(1610809346)]
        ResultadoEnvio_VB5 EnviarJustificativas();
    }

    /// <summary>
    /// Source interface with no members, so a sink connected to it is never called.
    /// </summary>
    [ComImport]
    [Guid("9BE8FDC9-CA57-42F3-95E8-CA18D541E08C")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public interface __Ponto4WebEnvioJustificativa_Event
    {
    }

    [ComImport]
    [Guid("F539FADE-C564-41E3-B576-008A89C8DDE4")]
    public interface _Ponto4WebEnvioJustificativa : Ponto4WebEnvioJustificativa
    {
    }

    /// <summary>
    /// Attribute order does not matter. ComImport with the Guid makes new create the server object,
    /// and ClassInterface None leaves only the listed interfaces.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("707044C9-9F48-4F02-A6A3-8FAD57729470")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComSourceInterfaces("Ponto4DLL.__Ponto4WebEnvioJustificativa\0\0")]
    [ComImport]
    public class Ponto4WebEnvioJustificativaClass : _Ponto4WebEnvioJustificativa, Ponto4WebEnvioJustificativa, __Ponto4WebEnvioJustificativa_Event
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809344)]
        public virtual extern void InformarClienteCodigo([In] double codigo);

        [DispId(1610809345)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void CancelarEnvio();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(1610809346)]
        public virtual extern ResultadoEnvio_VB5 EnviarJustificativas();
    }
}
