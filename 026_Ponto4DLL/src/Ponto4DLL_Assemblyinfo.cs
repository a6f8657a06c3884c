using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using Galnelia.Ponto4Web.Cliente;

namespace Ponto4DLL
{
    [Guid("61C540C2-C255-4B7E-B23A-528E296ED23E")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface ResultadoEnvio_VB5
    {
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1610809344)]
        object ConverteClasseResultadoEnvio([In][Out][MarshalAs(UnmanagedType.Interface)] ref ResultadoEnvio origem);
    }

    [Guid("A32CB05B-C3D1-457D-8EC8-19AB08E61B50")]
    public interface _ResultadoEnvio_VB5 : ResultadoEnvio_VB5
    {
    }

    [ComImport]
    [Guid("61C540C2-C255-4B7E-B23A-528E296ED23E")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class ResultadoEnvio_VB5Class : _ResultadoEnvio_VB5, ResultadoEnvio_VB5
    {
        [DispId(1610809344)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object ConverteClasseResultadoEnvio([In][Out][MarshalAs(UnmanagedType.Interface)] ref ResultadoEnvio origem);
    }
}
