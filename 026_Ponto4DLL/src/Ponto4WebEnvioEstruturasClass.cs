/*
 * Declares a COM component with the same shape as Ponto4WebEnvioEstruRespon. Here the sends take a
 * VARIANT list, or one int id with a previous key as text, and the delete takes a text code. Every
 * member is an extern that the runtime forwards to the COM object. The class, its dual interface
 * and the empty derived and event interfaces only describe how to reach that object.
 */
using System;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Ponto4DLL
{
    /// <summary>
    /// DispIds run consecutively from the client-code call onward and match the class members one
    /// for one. The server binds late-bound calls by these ids.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [Guid("F16D5E96-4772-44A5-9BA1-0F40E04663D9")]
    public interface Ponto4WebEnvioEstruturas
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809346)]
        void InformarClienteCodigo([In] double codigo);

        /// <summary>
        /// Neither takes nor returns data; any failure on the server arrives as an exception.
        /// </summary>
        [DispId(1610809347)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void LimparItensEnviados();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809348)]
        void CancelarEnvio();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809349)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarEstruturas([In][MarshalAs(UnmanagedType.Struct)] object Funcionarios);

        /// <summary>
        /// chaveAnterior is marshaled as a BSTR, so a null string reaches the server as a null
        /// BSTR.
        /// </summary>
        [DispId(1610809350)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarEstrutura([In] int EstruturaID, [MarshalAs(UnmanagedType.BStr)][In] string chaveAnterior);

        /// <summary>
        /// Identifies the item by a text code rather than by the int id that EnviarEstrutura takes.
        /// </summary>
        [DispId(1610809351)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ResultadoEnvio_VB5 ExcluirEstrutura([MarshalAs(UnmanagedType.BStr)][In] string estruturaCodigo);
    }

    /// <summary>
    /// Source interface with no members, so a connected sink receives no events from it.
    /// </summary>
    [ComImport]
    [Guid("0ED4BDDB-F857-4052-8145-7F96F0DD2DED")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public interface __Ponto4WebEnvioEstruturas_Event
    {
    }

    [ComImport]
    [Guid("0AF4028E-0082-44E5-9AFE-E8D6C35B977E")]
    public interface _Ponto4WebEnvioEstruturas : Ponto4WebEnvioEstruturas
    {
    }

    /// <summary>
    /// Creatable class with no generated class interface. ComSourceInterfaces names the event
    /// interface as a list ended by two null characters.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("92B46989-AAAA-4F55-852F-D007DAC20F57")]
    [ComSourceInterfaces("Ponto4DLL.__Ponto4WebEnvioEstruturas\0\0")]
    public class Ponto4WebEnvioEstruturasClass : _Ponto4WebEnvioEstruturas, Ponto4WebEnvioEstruturas, __Ponto4WebEnvioEstruturas_Event
    {
        [DispId(1610809346)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void InformarClienteCodigo([In] double codigo);

        [DispId(1610809347)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void LimparItensEnviados();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809348)]
        public virtual extern void CancelarEnvio();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809349)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ResultadoEnvio_VB5 EnviarEstruturas([In][MarshalAs(UnmanagedType.Struct)] object Funcionarios);

        /// <summary>
        /// The parameter attributes are in a different order than in the interface, which does not
        /// change marshaling: both send an int and a BSTR.
        /// </summary>
        [DispId(1610809350)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ResultadoEnvio_VB5 EnviarEstrutura([In] int EstruturaID, [In][MarshalAs(UnmanagedType.BStr)] string chaveAnterior);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(1610809351)]
        public virtual extern ResultadoEnvio_VB5 ExcluirEstrutura([MarshalAs(UnmanagedType.BStr)][In] string estruturaCodigo);
    }
}
