/*
 * Declares a creatable COM component with three calls: take a client code, send one item by int id
 * with a previous key, and delete one by a text description. The last two return
 * ResultadoEnvio_VB5. It declares no event interface, and its DispIds start lower than those of
 * the senders that also clear and cancel, so ids must not be copied between them.
 */
using System;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Ponto4DLL
{
    /// <summary>
    /// Dual interface whose member order and DispIds must match the server, since calls bind by
    /// vtable slot or by id.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [Guid("7E8C9FBF-EDC2-4187-9B30-0DD3B513FB99")]
    public interface Ponto4WebEnvioFuncao
    {
        [DispId(1610809344)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void InformarClienteCodigo([In] double codigo);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809345)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarFuncao([In] int FuncaoID, [MarshalAs(UnmanagedType.BStr)][In] string chaveAnterior);

        /// <summary>
        /// Descricao travels as a BSTR. The result comes back as a ResultadoEnvio_VB5 interface, or
        /// null when the server returns none.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809346)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ResultadoEnvio_VB5 ExcluirFuncao([MarshalAs(UnmanagedType.BStr)][In] string Descricao);
    }

    [ComImport]
    [Guid("D055E3F2-46A1-4838-909A-099BBA34900A")]
    public interface _Ponto4WebEnvioFuncao : Ponto4WebEnvioFuncao
    {
    }

    /// <summary>
    /// No ComSourceInterfaces here, so this class offers no event connection.
    /// </summary>
    [ComImport]
    [Guid("D245469D-B437-4AC5-A6D4-97C7C597B560")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    public class Ponto4WebEnvioFuncaoClass : _Ponto4WebEnvioFuncao, Ponto4WebEnvioFuncao
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809344)]
        public virtual extern void InformarClienteCodigo([In] double codigo);

        [DispId(1610809345)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ResultadoEnvio_VB5 EnviarFuncao([In] int FuncaoID, [In][MarshalAs(UnmanagedType.BStr)] string chaveAnterior);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(1610809346)]
        public virtual extern ResultadoEnvio_VB5 ExcluirFuncao([In][MarshalAs(UnmanagedType.BStr)] string Descricao);
    }
}
