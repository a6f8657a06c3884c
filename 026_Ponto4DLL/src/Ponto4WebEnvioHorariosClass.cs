/*
 * Declares a creatable COM component that sends items by VARIANT list or by int number, deletes by
 * a text number, clears and cancels, and takes the client code through its own call. All members
 * forward to the COM server. CancelarEnvio sits last here, so its DispId and vtable slot follow
 * the delete call.
 */
using System;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Ponto4DLL
{
    /// <summary>
    /// Member order is binding: CancelarEnvio's slot comes after ExcluirHorario's, and moving it
    /// would misroute early-bound calls.
    /// </summary>
    [ComImport]
    [Guid("B0874977-9161-4BFA-BBE9-16945223F410")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface Ponto4WebEnvioHorarios
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809346)]
        void InformarClienteCodigo([In] double codigo);

        [DispId(1610809347)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void LimparItensEnviados();

        /// <summary>
        /// The list parameter is named Funcionarios, but to this code it is only a VARIANT; what it
        /// must hold is set by the server.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809348)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarHorarios([In][MarshalAs(UnmanagedType.Struct)] object Funcionarios);

        /// <summary>
        /// Numero is an int here, while ExcluirHorario takes Numero as text; chaveAnterior goes as
        /// a BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809349)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarHorario([In] int Numero, [In][MarshalAs(UnmanagedType.BStr)] string chaveAnterior);

        /// <summary>
        /// Numero is marshaled as a BSTR, so a null string arrives at the server as a null BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809350)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ResultadoEnvio_VB5 ExcluirHorario([MarshalAs(UnmanagedType.BStr)][In] string Numero);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809351)]
        void CancelarEnvio();
    }

    /// <summary>
    /// Has no members, so a sink on this source interface gets no calls.
    /// </summary>
    [ComImport]
    [Guid("0DE5B345-7C4F-4CD1-88A6-C20E36D4C2B9")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface __Ponto4WebEnvioHorarios_Event
    {
    }

    [ComImport]
    [Guid("93B12ED3-59BA-4AAA-8F40-E97364B91437")]
    public interface _Ponto4WebEnvioHorarios : Ponto4WebEnvioHorarios
    {
    }

    /// <summary>
    /// Created through its CLSID. Members are reached through the listed interfaces, and the double
    /// null ends the source-interface list.
    /// </summary>
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("61466812-0EE7-4909-95FE-6FA5EDEC4D9D")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComSourceInterfaces("Ponto4DLL.__Ponto4WebEnvioHorarios\0\0")]
    public class Ponto4WebEnvioHorariosClass : _Ponto4WebEnvioHorarios, Ponto4WebEnvioHorarios, __Ponto4WebEnvioHorarios_Event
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
        public virtual extern ResultadoEnvio_VB5 EnviarHorarios([In][MarshalAs(UnmanagedType.Struct)] object Funcionarios);

        [DispId(1610809349)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ResultadoEnvio_VB5 EnviarHorario([In] int Numero, [In][MarshalAs(UnmanagedType.BStr)] string chaveAnterior);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809350)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ResultadoEnvio_VB5 ExcluirHorario([MarshalAs(UnmanagedType.BStr)][In] string Numero);

        /// <summary>
        /// Shares its DispId and position with the interface member; edit the two together.
        /// </summary>
        [DispId(1610809351)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void CancelarEnvio();
    }
}
