/*
 * Declares the managed side of a COM component whose calls take a client code, clear or cancel
 * pending work, and send items either as a list or by one id. Each send returns a
 * ResultadoEnvio_VB5. No member has a managed body: the runtime forwards every call to the COM
 * object created from the class's CLSID. The interface and the class repeat the same signatures
 * and DispIds, so both must match the server's type library.
 */
using System;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Ponto4DLL
{
    /// <summary>
    /// Method order fixes the vtable slots of this dual interface, and each DispId fixes the member
    /// for late-bound calls. Reordering members or changing an id breaks calls into the existing
    /// server.
    /// </summary>
    [ComImport]
    [Guid("32700B1D-E3F6-4D4C-944B-404B275A98F9")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface Ponto4WebEnvioEstruRespon
    {
        /// <summary>
        /// The signature does not preserve the HRESULT, so a failed HRESULT from the server reaches
        /// managed callers as an exception.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809346)]
        void InformarClienteCodigo([In] double codigo);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809347)]
        void LimparItensEnviados();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809348)]
        void CancelarEnvio();

        /// <summary>
        /// The argument goes across as one VARIANT, so a boxed value or an array fits it. The
        /// returned interface pointer is wrapped as ResultadoEnvio_VB5, or is null if the server
        /// returns none.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809349)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarEstruturasDosResponsaveis([In][MarshalAs(UnmanagedType.Struct)] object responsaveis);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809350)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarEstruturasDoResponsavel([In] int responsavelId);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809351)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarResponsaveisPelaEstrutura([In] int EstruturaID);
    }

    [ComImport]
    [Guid("79E6F7F1-739D-4DA0-9A5A-E1F8AF1C8AE8")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public interface __Ponto4WebEnvioEstruRespon_Event
    {
    }

    /// <summary>
    /// Adds no members of its own. Casting the object to it queries the server for this Guid and
    /// exposes the inherited methods.
    /// </summary>
    [ComImport]
    [Guid("FFFEB614-8CE8-4F50-A77D-90BA0E0E47A5")]
    public interface _Ponto4WebEnvioEstruRespon : Ponto4WebEnvioEstruRespon
    {
    }

    /// <summary>
    /// new on this class creates the server object by this CLSID. With no class interface, members
    /// are reached only through the listed interfaces, and the event interface name list ends with
    /// two null characters.
    /// </summary>
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("C5DE050A-2F1B-453B-AD5E-25F9A4427C93")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComSourceInterfaces("Ponto4DLL.__Ponto4WebEnvioEstruRespon\0\0")]
    public class Ponto4WebEnvioEstruResponClass : _Ponto4WebEnvioEstruRespon, Ponto4WebEnvioEstruRespon, __Ponto4WebEnvioEstruRespon_Event
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809346)]
        public virtual extern void InformarClienteCodigo([In] double codigo);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809347)]
        public virtual extern void LimparItensEnviados();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809348)]
        public virtual extern void CancelarEnvio();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809349)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ResultadoEnvio_VB5 EnviarEstruturasDosResponsaveis([In][MarshalAs(UnmanagedType.Struct)] object responsaveis);

        [DispId(1610809350)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ResultadoEnvio_VB5 EnviarEstruturasDoResponsavel([In] int responsavelId);

        [DispId(1610809351)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ResultadoEnvio_VB5 EnviarResponsaveisPelaEstrutura([In] int EstruturaID);
    }
}
