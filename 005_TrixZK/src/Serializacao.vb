' Converts three fixed-layout record classes to and from raw byte arrays by copying them through a
' temporary block of unmanaged memory. Sequential layout with Pack 1 places fields back to back
' with no padding, so each byte image has a fixed size, which both functions take from
' Marshal.SizeOf.
Imports System.Runtime.InteropServices

Public Class Serializacao

    ''' <summary>
    ''' With no padding this record marshals to 72 bytes: 2+1+8+24+4+1+8+24.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)>
    Public Class UsuarioUsbSerializavel
        Public Pin As UInt16
        Public Privilegio As Byte

        ''' <summary>
        ''' ByValArray stores SizeConst elements inline, and the initializer gives the array exactly
        ''' that length.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=8)>
        Public Senha As Byte() = New Byte(7) {}

        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=24)>
        Public Nome As Byte() = New Byte(23) {}

        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=4)>
        Public Cartao As Byte() = New Byte(3) {}

        Public Grupo As Byte

        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=4)>
        Public Horarios As UInt16() = New UInt16(3) {}

        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=24)>
        Public NumeroIdentificador As Byte() = New Byte(23) {}
    End Class


    <StructLayout(LayoutKind.Sequential, Pack:=1)>
    Public Class TemplateUsbSerializavel
        Public Tamanho As UInt16
        Public Pin As UInt16
        Public Dedo As Byte
        Public Flag As Byte
    End Class


    ''' <summary>
    ''' Marshals to 2576 bytes: a 16-byte run of scalars, then the 2560-byte inline array.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)>
    Public Class FaceUsbSerializavel
        Public Tamanho As UInt16
        Public NumeroIdentificador As UInt16
        Public FaceId As Byte
        Public Valido As Byte
        Public Reserve As UInt16
        Public ActiveTime As UInt32
        Public VfCount As UInteger
        <MarshalAs(UnmanagedType.ByValArray, sizeconst:=2560)>
        Public Template As Byte() = New Byte(2559) {}
    End Class


    Public Shared Function Serializar(ByVal objeto As Object) As Byte()
        Dim tamanho As Integer
        Dim ptr As IntPtr
        Dim serialized As Byte()

        ' The size comes from the marshalled layout rather than the managed object, so
        ' TemplateUsbSerializavel yields 6 bytes.
        tamanho = Marshal.SizeOf(objeto)
        ptr = Marshal.AllocHGlobal(tamanho)
        serialized = New Byte(tamanho - 1) {}
        ' False because the newly allocated block holds no earlier structure to release.
        Marshal.StructureToPtr(objeto, ptr, False)
        Marshal.Copy(ptr, serialized, 0, tamanho)
        Marshal.FreeHGlobal(ptr)
        Return serialized
    End Function


    Public Shared Function Desserializar(ByVal objetoSerializado As Byte(), ByVal tipo As Type) As Object
        Dim tamanho As Integer = Marshal.SizeOf(tipo)
        ' A short array returns Nothing instead of reading past its end, while longer input is
        ' accepted and only its first tamanho bytes are used.
        If tamanho > objetoSerializado.Length Then Return Nothing

        Dim ptr As IntPtr = Marshal.AllocHGlobal(tamanho)
        Marshal.Copy(objetoSerializado, 0, ptr, tamanho)
        Dim objeto As Object = Marshal.PtrToStructure(ptr, tipo)
        Marshal.FreeHGlobal(ptr)
        Return objeto
    End Function

End Class
