/*
 * Declares thirteen COM interfaces that managed code uses to call into a COM server. Each one
 * carries ComImport and its interface GUID, so the runtime builds every call from these
 * declarations and no managed body exists. All but two follow one shape: a double client code is
 * passed in through InformarClienteCodigo, then single-item or batch send and delete methods each
 * return a ResultadoEnvio_VB5 interface pointer. CancelarEnvio appears on most of them and
 * LimparItensEnviados on some. _Ponto4WebLogTarefasEnviadas writes and reads task logs and returns
 * ADO recordsets, and _ResultadoEnvio_VB5 turns a managed ResultadoEnvio object into a VARIANT.
 */
namespace Ponto4DLL {
    using System;

    /// <summary>
    /// The GUID must equal the IID the COM server exposes, or casting a COM object to this
    /// interface fails with InvalidCastException. TypeLibType 4304 is the sum of the flags
    /// Dispatchable (4096), NonExtensible (128), Dual (64) and Hidden (16), so it describes a
    /// hidden dual interface.
    /// </summary>
    [System.Runtime.InteropServices.Guid("01A77D6B-1E28-4709-9CC2-71A889EEDAFF")]
    [System.Runtime.InteropServices.TypeLibType(4304)]
    [System.Runtime.InteropServices.ComImport]
    public interface _Ponto4WebEnvioConfiguracoes
    {
        /// <summary>
        /// With no InterfaceType attribute, the runtime binds a ComImport interface as dual.
        /// Early-bound calls then use vtable slots in declaration order. Moving, removing or
        /// inserting a member shifts every later slot, while the DispId matters only for late-bound
        /// IDispatch calls.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809344)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void InformarClienteCodigo([System.Runtime.InteropServices.In] double codigo);
        
        /// <summary>
        /// Takes no arguments and returns the outcome marshalled as UnmanagedType.Interface, so the
        /// caller gets a runtime callable wrapper around the COM result object, or null if the
        /// server returns a null pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809345)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarConfiguracoes();
        
        /// <summary>
        /// Returns nothing and has no PreserveSig, so a failing HRESULT from the server is raised
        /// as a COMException instead of being reported through a result object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809346)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void CancelarEnvio();
        
        /// <summary>
        /// The configuration string crosses as a BSTR, and with In only, nothing the callee does to
        /// it is copied back. A null string arrives as a null BSTR, not as an empty one.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809347)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarConfiguracao([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string configuracao);
    }

    /// <summary>
    /// Follows the same GUID and flag rules as the interface above. Its dispatch ids also start at
    /// 1610809344, so the same id shows up in many interfaces and is unique only within one of
    /// them.
    /// </summary>
    [System.Runtime.InteropServices.Guid("9AB8AE4E-914B-417F-9772-B07B785CD162")]
    [System.Runtime.InteropServices.TypeLibType(4304)]
    [System.Runtime.InteropServices.ComImport]
    public interface _Ponto4WebEnvioDepartamento
    {
        /// <summary>
        /// The client code is an 8-byte double, so integers above 2^53 lose precision; for example,
        /// 9007199254740993 arrives as 9007199254740992.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809344)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void InformarClienteCodigo([System.Runtime.InteropServices.In] double codigo);
        
        /// <summary>
        /// The department id travels by value as a 32-bit int, and chaveAnterior as an In-only
        /// BSTR. The result object comes back through the same interface marshalling as every other
        /// send call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809345)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarDepartamento([System.Runtime.InteropServices.In] int DepartamentoID, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string chaveAnterior);
        
        /// <summary>
        /// Deletion is keyed by the description string, while sending is keyed by the integer id. A
        /// caller must therefore hold the description to remove an item sent by id.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809346)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 ExcluirDepartamento([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string departamentoDescricao);
    }

    /// <summary>
    /// This interface's dispatch ids begin at 1610809346, two higher than in the two interfaces
    /// above. Each value has to match this interface's own type library entry, not a pattern shared
    /// across interfaces.
    /// </summary>
    [System.Runtime.InteropServices.Guid("824EFBDE-3DF2-4E97-9EDB-9701223F789E")]
    [System.Runtime.InteropServices.TypeLibType(4304)]
    [System.Runtime.InteropServices.ComImport]
    public interface _Ponto4WebEnvioEmpresas
    {
        /// <summary>
        /// Same double marshalling as the other InformarClienteCodigo members; only the dispatch id
        /// differs.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809346)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void InformarClienteCodigo([System.Runtime.InteropServices.In] double codigo);
        
        /// <summary>
        /// Takes and returns nothing. Any failure reaches managed code only as a COMException
        /// raised from the HRESULT.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809347)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void LimparItensEnviados();
        
        /// <summary>
        /// The object parameter is marshalled as UnmanagedType.Struct, which means a VARIANT. A
        /// managed array becomes a SAFEARRAY inside it, and null becomes an empty VARIANT, so the
        /// server sees the runtime's VARIANT mapping of whatever type is passed.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809348)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarEmpresas([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Funcionarios);
        
        /// <summary>
        /// Declared after EnviarEmpresas here but before the send methods in other interfaces. Its
        /// vtable slot follows this interface's own declaration order.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809349)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void CancelarEnvio();
        
        /// <summary>
        /// Sends one company by 32-bit id, with chaveAnterior as an In-only BSTR next to it, in the
        /// same pattern as the other single-item send methods.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809350)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarEmpresa([System.Runtime.InteropServices.In] int empresaId, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string chaveAnterior);
        
        /// <summary>
        /// Deletes by the cnpj string rather than by the int id used in EnviarEmpresa.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809351)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 ExcluirEmpresa([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string cnpj);
    }

    /// <summary>
    /// Same GUID and flag rules. Here CancelarEnvio comes before every send method, so the slot
    /// order differs from _Ponto4WebEnvioEmpresas even though both interfaces have six members.
    /// </summary>
    [System.Runtime.InteropServices.Guid("BEC41A07-A750-43E7-BB73-321B0D5065D9")]
    [System.Runtime.InteropServices.TypeLibType(4304)]
    [System.Runtime.InteropServices.ComImport]
    public interface _Ponto4WebEnvioEstruRespon
    {
        /// <summary>
        /// Client code passed as a double, the same as the other InformarClienteCodigo members.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809346)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void InformarClienteCodigo([System.Runtime.InteropServices.In] double codigo);
        
        /// <summary>
        /// No arguments and no result; failures surface only as COMException.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809347)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void LimparItensEnviados();
        
        /// <summary>
        /// No arguments and no result; failures surface only as COMException.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809348)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void CancelarEnvio();
        
        /// <summary>
        /// The batch argument is passed as a VARIANT through UnmanagedType.Struct, the same as the
        /// other batch methods, so a managed array reaches the server as a SAFEARRAY.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809349)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarEstruturasDosResponsaveis([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object responsaveis);
        
        /// <summary>
        /// Takes a single 32-bit responsavelId with no chaveAnterior, unlike the single-item send
        /// methods in the other interfaces.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809350)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarEstruturasDoResponsavel([System.Runtime.InteropServices.In] int responsavelId);
        
        /// <summary>
        /// Takes a 32-bit EstruturaID with no key string and returns the result object as an
        /// interface pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809351)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarResponsaveisPelaEstrutura([System.Runtime.InteropServices.In] int EstruturaID);
    }

    /// <summary>
    /// Same GUID and flag rules, with the same member order as _Ponto4WebEnvioEstruRespon for its
    /// first four slots.
    /// </summary>
    [System.Runtime.InteropServices.Guid("222AE9F1-92C8-464B-9978-24EAE5AC7B15")]
    [System.Runtime.InteropServices.TypeLibType(4304)]
    [System.Runtime.InteropServices.ComImport]
    public interface _Ponto4WebEnvioEstruturas
    {
        /// <summary>
        /// Client code passed as a double, the same as the other InformarClienteCodigo members.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809346)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void InformarClienteCodigo([System.Runtime.InteropServices.In] double codigo);
        
        /// <summary>
        /// No arguments and no result; failures surface only as COMException.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809347)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void LimparItensEnviados();
        
        /// <summary>
        /// No arguments and no result; failures surface only as COMException.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809348)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void CancelarEnvio();
        
        /// <summary>
        /// The parameter keeps the name Funcionarios although it goes to EnviarEstruturas. Only its
        /// position and VARIANT marshalling reach the server, so renaming it does not change the
        /// call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809349)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarEstruturas([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Funcionarios);
        
        /// <summary>
        /// Sends one structure by 32-bit id, with chaveAnterior passed as an In-only BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809350)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarEstrutura([System.Runtime.InteropServices.In] int EstruturaID, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string chaveAnterior);
        
        /// <summary>
        /// Deletes by the estruturaCodigo string, not by the int id used when sending.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809351)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 ExcluirEstrutura([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string estruturaCodigo);
    }

    /// <summary>
    /// Same GUID and flag rules, and this interface's dispatch ids start at 1610809344.
    /// </summary>
    [System.Runtime.InteropServices.Guid("A07E9168-7717-4339-98D9-BCBA4872E9EB")]
    [System.Runtime.InteropServices.TypeLibType(4304)]
    [System.Runtime.InteropServices.ComImport]
    public interface _Ponto4WebEnvioFuncao
    {
        /// <summary>
        /// Client code passed as a double, the same as the other InformarClienteCodigo members.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809344)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void InformarClienteCodigo([System.Runtime.InteropServices.In] double codigo);
        
        /// <summary>
        /// Sends one function by 32-bit FuncaoID, with chaveAnterior as an In-only BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809345)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarFuncao([System.Runtime.InteropServices.In] int FuncaoID, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string chaveAnterior);
        
        /// <summary>
        /// Deletes by the Descricao string rather than by FuncaoID.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809346)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 ExcluirFuncao([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Descricao);
    }

    /// <summary>
    /// Same GUID and flag rules. CancelarEnvio is declared last here, so its vtable slot follows
    /// every send and delete method.
    /// </summary>
    [System.Runtime.InteropServices.Guid("8AF4A42C-5439-49E3-A2E6-EF5F99F4A076")]
    [System.Runtime.InteropServices.TypeLibType(4304)]
    [System.Runtime.InteropServices.ComImport]
    public interface _Ponto4WebEnvioHorarios
    {
        /// <summary>
        /// Client code passed as a double, the same as the other InformarClienteCodigo members.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809346)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void InformarClienteCodigo([System.Runtime.InteropServices.In] double codigo);
        
        /// <summary>
        /// No arguments and no result; failures surface only as COMException.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809347)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void LimparItensEnviados();
        
        /// <summary>
        /// The batch argument is passed as a VARIANT, and the parameter name Funcionarios has no
        /// effect on the call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809348)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarHorarios([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Funcionarios);
        
        /// <summary>
        /// Numero is a 32-bit int here, while ExcluirHorario takes Numero as a BSTR. A caller
        /// converts the number to text to delete the same schedule.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809349)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarHorario([System.Runtime.InteropServices.In] int Numero, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string chaveAnterior);
        
        /// <summary>
        /// Takes the schedule number as a string. For example, schedule 12 is passed as "12", and
        /// its exact text format is whatever the server expects.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809350)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 ExcluirHorario([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Numero);
        
        /// <summary>
        /// Last slot of this interface, so adding a member above it would move its vtable position.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809351)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void CancelarEnvio();
    }

    /// <summary>
    /// Same GUID and flag rules, with only three members starting at dispatch id 1610809344.
    /// </summary>
    [System.Runtime.InteropServices.Guid("BBD2818A-7FDB-41FE-936C-D3DF5CBB2CE1")]
    [System.Runtime.InteropServices.TypeLibType(4304)]
    [System.Runtime.InteropServices.ComImport]
    public interface _Ponto4WebEnvioJustificativa
    {
        /// <summary>
        /// Client code passed as a double, the same as the other InformarClienteCodigo members.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809344)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void InformarClienteCodigo([System.Runtime.InteropServices.In] double codigo);
        
        /// <summary>
        /// No arguments and no result; failures surface only as COMException.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809345)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void CancelarEnvio();
        
        /// <summary>
        /// Takes no arguments and returns the result object through interface marshalling. Nothing
        /// about which justifications are sent crosses this boundary.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809346)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarJustificativas();
    }

    /// <summary>
    /// Same GUID and flag rules. Besides sending, this interface has a receive method,
    /// ReceberFucionarios, that takes no arguments.
    /// </summary>
    [System.Runtime.InteropServices.Guid("3B642BEA-9849-4778-8411-C4FC5DAEC023")]
    [System.Runtime.InteropServices.TypeLibType(4304)]
    [System.Runtime.InteropServices.ComImport]
    public interface _Ponto4WebFuncionarios
    {
        /// <summary>
        /// Client code passed as a double, the same as the other InformarClienteCodigo members.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809346)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void InformarClienteCodigo([System.Runtime.InteropServices.In] double codigo);
        
        /// <summary>
        /// No arguments and no result; failures surface only as COMException.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809347)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void LimparItensEnviados();
        
        /// <summary>
        /// The batch argument is passed as a VARIANT, the same as the other batch methods.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809348)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarFuncionarios([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Funcionarios);
        
        /// <summary>
        /// No arguments and no result; failures surface only as COMException.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809349)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void CancelarEnvio();
        
        /// <summary>
        /// Sends one employee by 32-bit funcionarioId, with chaveAnterior as an In-only BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809350)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 EnviarFuncionario([System.Runtime.InteropServices.In] int funcionarioId, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string chaveAnterior);
        
        /// <summary>
        /// The method name is used exactly as declared, so late-bound callers must spell it the
        /// same way. Its dispatch id is 1610809352, two above EnviarFuncionario's 1610809350.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809352)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 ReceberFucionarios();
        
        /// <summary>
        /// Deletes by the NFolha string rather than by funcionarioId.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809353)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 ExcluirFuncionario([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string NFolha);
    }

    /// <summary>
    /// Same GUID and flag rules, but this interface has no InformarClienteCodigo, and its dispatch
    /// ids start at 1610809351.
    /// </summary>
    [System.Runtime.InteropServices.Guid("27168590-10C3-4F5F-9D0C-E6E5F5CD5798")]
    [System.Runtime.InteropServices.TypeLibType(4304)]
    [System.Runtime.InteropServices.ComImport]
    public interface _Ponto4WebLogTarefasEnviadas
    {
        /// <summary>
        /// Takes and returns nothing. Any failure reaches managed code only as a COMException.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809351)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GravarUltimaExecucao();

        /// <summary>
        /// Returns a BSTR that the marshaller turns into a managed string, so callers parse any
        /// value it carries themselves. The order of the return and MethodImpl attributes has no
        /// effect.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809352)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        string RetornarUltimaExecucao();
        
        /// <summary>
        /// No arguments and no result; failures surface only as COMException.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809353)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void LimparUltimoId();

        /// <summary>
        /// Returns an ADO Recordset interface pointer, so callers need the ADODB interop types. The
        /// caller holds a runtime callable wrapper whose lifetime follows normal COM release rules.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809354)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        ADODB.Recordset RetornarTarefasAEnviar();
        
        /// <summary>
        /// Same ADO Recordset return as RetornarTarefasAEnviar, under its own dispatch id
        /// 1610809355.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809355)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        ADODB.Recordset RetornarTarefasRealizadas();
        
        /// <summary>
        /// The TipoTarefa enum goes by value as its numeric value, so the enum members must match
        /// the server's values. tarefaId is a 32-bit int, and Erro is an In-only BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809356)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GravarLogTarefa([System.Runtime.InteropServices.In] TipoTarefa tarefa, [System.Runtime.InteropServices.In] int tarefaId, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Erro);
        
        /// <summary>
        /// The period is passed as text, so its format is whatever the server reads. funcionarioId
        /// is a 32-bit int, and Erro is a BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809357)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GravarLogPeriodo([System.Runtime.InteropServices.In] int funcionarioId, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string periodo, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Erro);
        
        /// <summary>
        /// Ponto4WebTipoPendencia crosses by value as its numeric value, next to a 32-bit
        /// funcionarioId and an Erro BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809358)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GravarLogPendencia([System.Runtime.InteropServices.In] int funcionarioId, [System.Runtime.InteropServices.In] Ponto4WebTipoPendencia tipo, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Erro);
        
        /// <summary>
        /// The punch date and time travel as a string rather than a date type, so the caller must
        /// format it the way the server parses it. The pending type is passed by its numeric value.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809359)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GravarLogBatidaManual([System.Runtime.InteropServices.In] int funcionarioId, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string dataHoraBatida, [System.Runtime.InteropServices.In] Ponto4WebTipoPendencia tipo, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Erro);
        
        /// <summary>
        /// Takes only the error text as a BSTR. It is the one log method here with no id or type
        /// argument.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809360)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GravarLogErro([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Erro);
    }

    /// <summary>
    /// Same GUID and flag rules. There are two members: set the client code, then receive.
    /// </summary>
    [System.Runtime.InteropServices.Guid("82632F29-16A9-409E-8C4B-7BBFC3BB5422")]
    [System.Runtime.InteropServices.TypeLibType(4304)]
    [System.Runtime.InteropServices.ComImport]
    public interface _Ponto4WebPendencias
    {
        /// <summary>
        /// Client code passed as a double, the same as the other InformarClienteCodigo members.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809344)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void InformarClienteCodigo([System.Runtime.InteropServices.In] double codigo);
        
        /// <summary>
        /// Takes no arguments and returns the result object through interface marshalling.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809345)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 ReceberPendencias();
    }

    /// <summary>
    /// Same GUID and flag rules, with three members starting at dispatch id 1610809344.
    /// </summary>
    [System.Runtime.InteropServices.Guid("F6171D59-D362-4839-AC83-D9A143D019DF")]
    [System.Runtime.InteropServices.TypeLibType(4304)]
    [System.Runtime.InteropServices.ComImport]
    public interface _Ponto4WebSolicitacoes
    {
        /// <summary>
        /// Client code passed as a double, the same as the other InformarClienteCodigo members.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809344)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void InformarClienteCodigo([System.Runtime.InteropServices.In] double codigo);
        
        /// <summary>
        /// Takes no arguments and returns the result object through interface marshalling.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809345)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 ReceberSolicitacoesWeb();
        
        /// <summary>
        /// Takes one 32-bit Id by value and returns the result object as an interface pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809346)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ResultadoEnvio_VB5 AlterarStatusListaSolicitacoes([System.Runtime.InteropServices.In] int Id);
    }

    /// <summary>
    /// Same GUID and flag rules. This interface has a single conversion member instead of send or
    /// receive calls.
    /// </summary>
    [System.Runtime.InteropServices.Guid("BEA25A4B-31E7-4A5E-8364-B3EB6477D757")]
    [System.Runtime.InteropServices.TypeLibType(4304)]
    [System.Runtime.InteropServices.ComImport]
    public interface _ResultadoEnvio_VB5
    {
        /// <summary>
        /// The managed ResultadoEnvio is passed by reference as an interface pointer, marked In and
        /// Out. Whatever pointer the server writes back replaces the caller's variable after the
        /// call. The return value is a VARIANT that the runtime turns into a managed object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809344)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        object ConverteClasseResultadoEnvio([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref Galnelia.Ponto4Web.Cliente.ResultadoEnvio origem);
    }
}
