/*
 * Declares a creatable COM component that sends items by VARIANT list or by int id with a previous
 * key, receives, deletes by a text value, clears, cancels and takes a client code. Every member is
 * an extern forwarded to the COM server. All sends, receives and deletes return the shared
 * ResultadoEnvio_VB5 interface.
 */
using System;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Ponto4DLL
{
    /// <summary>
    /// DispIds skip one value between EnviarFuncionario and ReceberFucionarios. The ids only have
    /// to match the server, not run without gaps, so do not renumber them.
    /// </summary>
    [ComImport]
    [Guid("C6D37A1E-E9A9-4ACB-A165-A48DC88A6148")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface Ponto4WebFuncionarios
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809346)]
        void InformarClienteCodigo([In] double codigo);

        [DispId(1610809347)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void LimparItensEnviados();

        /// <summary>
        /// The whole list goes as one VARIANT; a managed array is wrapped as a SAFEARRAY inside it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809348)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarFuncionarios([In][MarshalAs(UnmanagedType.Struct)] object Funcionarios);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809349)]
        void CancelarEnvio();

        /// <summary>
        /// funcionarioId goes by value as a 32-bit int, and chaveAnterior goes as a BSTR.
        /// </summary>
        [DispId(1610809350)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarFuncionario([In] int funcionarioId, [In][MarshalAs(UnmanagedType.BStr)] string chaveAnterior);

        /// <summary>
        /// Takes no arguments. Its outcome comes back as a ResultadoEnvio_VB5 interface, or null if
        /// the server returns none.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809352)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ResultadoEnvio_VB5 ReceberFucionarios();

        /// <summary>
        /// Identifies the item by the text NFolha rather than by the int id used for sending.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809353)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ResultadoEnvio_VB5 ExcluirFuncionario([MarshalAs(UnmanagedType.BStr)][In] string NFolha);
    }

    /// <summary>
    /// Event source interface without members; connecting a sink yields no callbacks.
    /// </summary>
    [ComImport]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("186CBE8F-0D11-4D80-8BFE-3CCF21CA12B7")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public interface __Ponto4WebFuncionarios_Event
    {
    }

    [ComImport]
    [Guid("0BC791E8-5B48-44CF-A6CA-C2E9E5802D76")]
    public interface _Ponto4WebFuncionarios : Ponto4WebFuncionarios
    {
    }

    /// <summary>
    /// Created by CLSID, with no generated class interface. The event interface name list ends with
    /// two null characters.
    /// </summary>
    [ComImport]
    [Guid("1E29A5C5-32C5-47FF-B4A1-6B86B1D42351")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComSourceInterfaces("Ponto4DLL.__Ponto4WebFuncionarios\0\0")]
    public class Ponto4WebFuncionariosClass : _Ponto4WebFuncionarios, Ponto4WebFuncionarios, __Ponto4WebFuncionarios_Event
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809346)]
        public virtual extern void InformarClienteCodigo([In] double codigo);

        [DispId(1610809347)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void LimparItensEnviados();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809348)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ResultadoEnvio_VB5 EnviarFuncionarios([In][MarshalAs(UnmanagedType.Struct)] object Funcionarios);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809349)]
        public virtual extern void CancelarEnvio();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(1610809350)]
        public virtual extern ResultadoEnvio_VB5 EnviarFuncionario([In] int funcionarioId, [In][MarshalAs(UnmanagedType.BStr)] string chaveAnterior);

        /// <summary>
        /// This DispId must stay equal to the interface's, including the skipped value before it.
        /// </summary>
        [DispId(1610809352)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern ResultadoEnvio_VB5 ReceberFucionarios();

        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809353)]
        public virtual extern ResultadoEnvio_VB5 ExcluirFuncionario([In][MarshalAs(UnmanagedType.BStr)] string NFolha);
    }
}
