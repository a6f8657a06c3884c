Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Partial Friend Class ResourceES
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Galnelia.Traducao.ResourceES", GetType(ResourceES).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property P1() As String
            Get
                Return ResourceManager.GetString("P1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10() As String
            Get
                Return ResourceManager.GetString("P10", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P100() As String
            Get
                Return ResourceManager.GetString("P100", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1000() As String
            Get
                Return ResourceManager.GetString("P1000", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10000() As String
            Get
                Return ResourceManager.GetString("P10000", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10001() As String
            Get
                Return ResourceManager.GetString("P10001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10002() As String
            Get
                Return ResourceManager.GetString("P10002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10003() As String
            Get
                Return ResourceManager.GetString("P10003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10004() As String
            Get
                Return ResourceManager.GetString("P10004", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10005() As String
            Get
                Return ResourceManager.GetString("P10005", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10006() As String
            Get
                Return ResourceManager.GetString("P10006", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10007() As String
            Get
                Return ResourceManager.GetString("P10007", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10008() As String
            Get
                Return ResourceManager.GetString("P10008", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10009() As String
            Get
                Return ResourceManager.GetString("P10009", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1001() As String
            Get
                Return ResourceManager.GetString("P1001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10010() As String
            Get
                Return ResourceManager.GetString("P10010", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10011() As String
            Get
                Return ResourceManager.GetString("P10011", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10012() As String
            Get
                Return ResourceManager.GetString("P10012", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10013() As String
            Get
                Return ResourceManager.GetString("P10013", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10014() As String
            Get
                Return ResourceManager.GetString("P10014", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10015() As String
            Get
                Return ResourceManager.GetString("P10015", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10016() As String
            Get
                Return ResourceManager.GetString("P10016", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10017() As String
            Get
                Return ResourceManager.GetString("P10017", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10018() As String
            Get
                Return ResourceManager.GetString("P10018", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10019() As String
            Get
                Return ResourceManager.GetString("P10019", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1002() As String
            Get
                Return ResourceManager.GetString("P1002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10020() As String
            Get
                Return ResourceManager.GetString("P10020", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10021() As String
            Get
                Return ResourceManager.GetString("P10021", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10022() As String
            Get
                Return ResourceManager.GetString("P10022", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10023() As String
            Get
                Return ResourceManager.GetString("P10023", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10024() As String
            Get
                Return ResourceManager.GetString("P10024", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10025() As String
            Get
                Return ResourceManager.GetString("P10025", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10026() As String
            Get
                Return ResourceManager.GetString("P10026", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10027() As String
            Get
                Return ResourceManager.GetString("P10027", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10028() As String
            Get
                Return ResourceManager.GetString("P10028", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10029() As String
            Get
                Return ResourceManager.GetString("P10029", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1003() As String
            Get
                Return ResourceManager.GetString("P1003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10030() As String
            Get
                Return ResourceManager.GetString("P10030", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10031() As String
            Get
                Return ResourceManager.GetString("P10031", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10032() As String
            Get
                Return ResourceManager.GetString("P10032", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10033() As String
            Get
                Return ResourceManager.GetString("P10033", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10034() As String
            Get
                Return ResourceManager.GetString("P10034", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10035() As String
            Get
                Return ResourceManager.GetString("P10035", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10036() As String
            Get
                Return ResourceManager.GetString("P10036", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10037() As String
            Get
                Return ResourceManager.GetString("P10037", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10038() As String
            Get
                Return ResourceManager.GetString("P10038", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10039() As String
            Get
                Return ResourceManager.GetString("P10039", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1004() As String
            Get
                Return ResourceManager.GetString("P1004", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10040() As String
            Get
                Return ResourceManager.GetString("P10040", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10041() As String
            Get
                Return ResourceManager.GetString("P10041", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10042() As String
            Get
                Return ResourceManager.GetString("P10042", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10043() As String
            Get
                Return ResourceManager.GetString("P10043", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10044() As String
            Get
                Return ResourceManager.GetString("P10044", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10045() As String
            Get
                Return ResourceManager.GetString("P10045", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10046() As String
            Get
                Return ResourceManager.GetString("P10046", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10047() As String
            Get
                Return ResourceManager.GetString("P10047", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10048() As String
            Get
                Return ResourceManager.GetString("P10048", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10049() As String
            Get
                Return ResourceManager.GetString("P10049", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1005() As String
            Get
                Return ResourceManager.GetString("P1005", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10050() As String
            Get
                Return ResourceManager.GetString("P10050", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10051() As String
            Get
                Return ResourceManager.GetString("P10051", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10052() As String
            Get
                Return ResourceManager.GetString("P10052", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10053() As String
            Get
                Return ResourceManager.GetString("P10053", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10054() As String
            Get
                Return ResourceManager.GetString("P10054", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10055() As String
            Get
                Return ResourceManager.GetString("P10055", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10056() As String
            Get
                Return ResourceManager.GetString("P10056", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10057() As String
            Get
                Return ResourceManager.GetString("P10057", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10058() As String
            Get
                Return ResourceManager.GetString("P10058", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10059() As String
            Get
                Return ResourceManager.GetString("P10059", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1006() As String
            Get
                Return ResourceManager.GetString("P1006", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10060() As String
            Get
                Return ResourceManager.GetString("P10060", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10061() As String
            Get
                Return ResourceManager.GetString("P10061", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10062() As String
            Get
                Return ResourceManager.GetString("P10062", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10063() As String
            Get
                Return ResourceManager.GetString("P10063", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10064() As String
            Get
                Return ResourceManager.GetString("P10064", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10065() As String
            Get
                Return ResourceManager.GetString("P10065", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10066() As String
            Get
                Return ResourceManager.GetString("P10066", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10067() As String
            Get
                Return ResourceManager.GetString("P10067", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10068() As String
            Get
                Return ResourceManager.GetString("P10068", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10069() As String
            Get
                Return ResourceManager.GetString("P10069", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1007() As String
            Get
                Return ResourceManager.GetString("P1007", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10070() As String
            Get
                Return ResourceManager.GetString("P10070", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10071() As String
            Get
                Return ResourceManager.GetString("P10071", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10072() As String
            Get
                Return ResourceManager.GetString("P10072", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10073() As String
            Get
                Return ResourceManager.GetString("P10073", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10074() As String
            Get
                Return ResourceManager.GetString("P10074", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10075() As String
            Get
                Return ResourceManager.GetString("P10075", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10076() As String
            Get
                Return ResourceManager.GetString("P10076", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10077() As String
            Get
                Return ResourceManager.GetString("P10077", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10078() As String
            Get
                Return ResourceManager.GetString("P10078", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10079() As String
            Get
                Return ResourceManager.GetString("P10079", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1008() As String
            Get
                Return ResourceManager.GetString("P1008", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10080() As String
            Get
                Return ResourceManager.GetString("P10080", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10081() As String
            Get
                Return ResourceManager.GetString("P10081", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10082() As String
            Get
                Return ResourceManager.GetString("P10082", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10083() As String
            Get
                Return ResourceManager.GetString("P10083", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10084() As String
            Get
                Return ResourceManager.GetString("P10084", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10085() As String
            Get
                Return ResourceManager.GetString("P10085", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10086() As String
            Get
                Return ResourceManager.GetString("P10086", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10087() As String
            Get
                Return ResourceManager.GetString("P10087", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10088() As String
            Get
                Return ResourceManager.GetString("P10088", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10089() As String
            Get
                Return ResourceManager.GetString("P10089", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1009() As String
            Get
                Return ResourceManager.GetString("P1009", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10090() As String
            Get
                Return ResourceManager.GetString("P10090", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10091() As String
            Get
                Return ResourceManager.GetString("P10091", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10092() As String
            Get
                Return ResourceManager.GetString("P10092", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10093() As String
            Get
                Return ResourceManager.GetString("P10093", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10094() As String
            Get
                Return ResourceManager.GetString("P10094", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10095() As String
            Get
                Return ResourceManager.GetString("P10095", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10096() As String
            Get
                Return ResourceManager.GetString("P10096", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10097() As String
            Get
                Return ResourceManager.GetString("P10097", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10098() As String
            Get
                Return ResourceManager.GetString("P10098", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10099() As String
            Get
                Return ResourceManager.GetString("P10099", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P101() As String
            Get
                Return ResourceManager.GetString("P101", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1010() As String
            Get
                Return ResourceManager.GetString("P1010", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10100() As String
            Get
                Return ResourceManager.GetString("P10100", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10101() As String
            Get
                Return ResourceManager.GetString("P10101", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10102() As String
            Get
                Return ResourceManager.GetString("P10102", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10103() As String
            Get
                Return ResourceManager.GetString("P10103", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10104() As String
            Get
                Return ResourceManager.GetString("P10104", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10105() As String
            Get
                Return ResourceManager.GetString("P10105", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10106() As String
            Get
                Return ResourceManager.GetString("P10106", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10107() As String
            Get
                Return ResourceManager.GetString("P10107", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10108() As String
            Get
                Return ResourceManager.GetString("P10108", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10109() As String
            Get
                Return ResourceManager.GetString("P10109", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1011() As String
            Get
                Return ResourceManager.GetString("P1011", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10110() As String
            Get
                Return ResourceManager.GetString("P10110", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10111() As String
            Get
                Return ResourceManager.GetString("P10111", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10112() As String
            Get
                Return ResourceManager.GetString("P10112", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10113() As String
            Get
                Return ResourceManager.GetString("P10113", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10114() As String
            Get
                Return ResourceManager.GetString("P10114", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10115() As String
            Get
                Return ResourceManager.GetString("P10115", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10116() As String
            Get
                Return ResourceManager.GetString("P10116", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10117() As String
            Get
                Return ResourceManager.GetString("P10117", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10118() As String
            Get
                Return ResourceManager.GetString("P10118", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10119() As String
            Get
                Return ResourceManager.GetString("P10119", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1012() As String
            Get
                Return ResourceManager.GetString("P1012", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10120() As String
            Get
                Return ResourceManager.GetString("P10120", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10121() As String
            Get
                Return ResourceManager.GetString("P10121", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10122() As String
            Get
                Return ResourceManager.GetString("P10122", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10123() As String
            Get
                Return ResourceManager.GetString("P10123", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10124() As String
            Get
                Return ResourceManager.GetString("P10124", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10125() As String
            Get
                Return ResourceManager.GetString("P10125", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10126() As String
            Get
                Return ResourceManager.GetString("P10126", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10127() As String
            Get
                Return ResourceManager.GetString("P10127", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10128() As String
            Get
                Return ResourceManager.GetString("P10128", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10129() As String
            Get
                Return ResourceManager.GetString("P10129", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1013() As String
            Get
                Return ResourceManager.GetString("P1013", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10130() As String
            Get
                Return ResourceManager.GetString("P10130", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10131() As String
            Get
                Return ResourceManager.GetString("P10131", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10132() As String
            Get
                Return ResourceManager.GetString("P10132", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10133() As String
            Get
                Return ResourceManager.GetString("P10133", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10134() As String
            Get
                Return ResourceManager.GetString("P10134", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10135() As String
            Get
                Return ResourceManager.GetString("P10135", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10136() As String
            Get
                Return ResourceManager.GetString("P10136", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10137() As String
            Get
                Return ResourceManager.GetString("P10137", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10138() As String
            Get
                Return ResourceManager.GetString("P10138", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10139() As String
            Get
                Return ResourceManager.GetString("P10139", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1014() As String
            Get
                Return ResourceManager.GetString("P1014", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10140() As String
            Get
                Return ResourceManager.GetString("P10140", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10141() As String
            Get
                Return ResourceManager.GetString("P10141", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10142() As String
            Get
                Return ResourceManager.GetString("P10142", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10143() As String
            Get
                Return ResourceManager.GetString("P10143", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10144() As String
            Get
                Return ResourceManager.GetString("P10144", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10145() As String
            Get
                Return ResourceManager.GetString("P10145", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10146() As String
            Get
                Return ResourceManager.GetString("P10146", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10147() As String
            Get
                Return ResourceManager.GetString("P10147", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10148() As String
            Get
                Return ResourceManager.GetString("P10148", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10149() As String
            Get
                Return ResourceManager.GetString("P10149", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1015() As String
            Get
                Return ResourceManager.GetString("P1015", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10150() As String
            Get
                Return ResourceManager.GetString("P10150", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10151() As String
            Get
                Return ResourceManager.GetString("P10151", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10152() As String
            Get
                Return ResourceManager.GetString("P10152", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10153() As String
            Get
                Return ResourceManager.GetString("P10153", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10154() As String
            Get
                Return ResourceManager.GetString("P10154", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10155() As String
            Get
                Return ResourceManager.GetString("P10155", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10156() As String
            Get
                Return ResourceManager.GetString("P10156", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10157() As String
            Get
                Return ResourceManager.GetString("P10157", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10158() As String
            Get
                Return ResourceManager.GetString("P10158", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10159() As String
            Get
                Return ResourceManager.GetString("P10159", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1016() As String
            Get
                Return ResourceManager.GetString("P1016", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10160() As String
            Get
                Return ResourceManager.GetString("P10160", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10161() As String
            Get
                Return ResourceManager.GetString("P10161", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10162() As String
            Get
                Return ResourceManager.GetString("P10162", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10163() As String
            Get
                Return ResourceManager.GetString("P10163", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10164() As String
            Get
                Return ResourceManager.GetString("P10164", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10165() As String
            Get
                Return ResourceManager.GetString("P10165", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10166() As String
            Get
                Return ResourceManager.GetString("P10166", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10167() As String
            Get
                Return ResourceManager.GetString("P10167", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10168() As String
            Get
                Return ResourceManager.GetString("P10168", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10169() As String
            Get
                Return ResourceManager.GetString("P10169", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1017() As String
            Get
                Return ResourceManager.GetString("P1017", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10170() As String
            Get
                Return ResourceManager.GetString("P10170", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10171() As String
            Get
                Return ResourceManager.GetString("P10171", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10172() As String
            Get
                Return ResourceManager.GetString("P10172", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10173() As String
            Get
                Return ResourceManager.GetString("P10173", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10174() As String
            Get
                Return ResourceManager.GetString("P10174", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10175() As String
            Get
                Return ResourceManager.GetString("P10175", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10176() As String
            Get
                Return ResourceManager.GetString("P10176", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10177() As String
            Get
                Return ResourceManager.GetString("P10177", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10178() As String
            Get
                Return ResourceManager.GetString("P10178", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10179() As String
            Get
                Return ResourceManager.GetString("P10179", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1018() As String
            Get
                Return ResourceManager.GetString("P1018", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10180() As String
            Get
                Return ResourceManager.GetString("P10180", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10181() As String
            Get
                Return ResourceManager.GetString("P10181", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10182() As String
            Get
                Return ResourceManager.GetString("P10182", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10183() As String
            Get
                Return ResourceManager.GetString("P10183", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10184() As String
            Get
                Return ResourceManager.GetString("P10184", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10185() As String
            Get
                Return ResourceManager.GetString("P10185", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10186() As String
            Get
                Return ResourceManager.GetString("P10186", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10187() As String
            Get
                Return ResourceManager.GetString("P10187", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10188() As String
            Get
                Return ResourceManager.GetString("P10188", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10189() As String
            Get
                Return ResourceManager.GetString("P10189", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1019() As String
            Get
                Return ResourceManager.GetString("P1019", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10190() As String
            Get
                Return ResourceManager.GetString("P10190", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10191() As String
            Get
                Return ResourceManager.GetString("P10191", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10192() As String
            Get
                Return ResourceManager.GetString("P10192", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10193() As String
            Get
                Return ResourceManager.GetString("P10193", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10194() As String
            Get
                Return ResourceManager.GetString("P10194", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10195() As String
            Get
                Return ResourceManager.GetString("P10195", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10196() As String
            Get
                Return ResourceManager.GetString("P10196", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10197() As String
            Get
                Return ResourceManager.GetString("P10197", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10198() As String
            Get
                Return ResourceManager.GetString("P10198", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10199() As String
            Get
                Return ResourceManager.GetString("P10199", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P102() As String
            Get
                Return ResourceManager.GetString("P102", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1020() As String
            Get
                Return ResourceManager.GetString("P1020", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10200() As String
            Get
                Return ResourceManager.GetString("P10200", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10201() As String
            Get
                Return ResourceManager.GetString("P10201", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10202() As String
            Get
                Return ResourceManager.GetString("P10202", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10203() As String
            Get
                Return ResourceManager.GetString("P10203", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10204() As String
            Get
                Return ResourceManager.GetString("P10204", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10205() As String
            Get
                Return ResourceManager.GetString("P10205", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10206() As String
            Get
                Return ResourceManager.GetString("P10206", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10207() As String
            Get
                Return ResourceManager.GetString("P10207", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10208() As String
            Get
                Return ResourceManager.GetString("P10208", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10209() As String
            Get
                Return ResourceManager.GetString("P10209", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1021() As String
            Get
                Return ResourceManager.GetString("P1021", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10210() As String
            Get
                Return ResourceManager.GetString("P10210", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10211() As String
            Get
                Return ResourceManager.GetString("P10211", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10212() As String
            Get
                Return ResourceManager.GetString("P10212", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10213() As String
            Get
                Return ResourceManager.GetString("P10213", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10214() As String
            Get
                Return ResourceManager.GetString("P10214", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10215() As String
            Get
                Return ResourceManager.GetString("P10215", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10216() As String
            Get
                Return ResourceManager.GetString("P10216", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10217() As String
            Get
                Return ResourceManager.GetString("P10217", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10218() As String
            Get
                Return ResourceManager.GetString("P10218", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10219() As String
            Get
                Return ResourceManager.GetString("P10219", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1022() As String
            Get
                Return ResourceManager.GetString("P1022", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10220() As String
            Get
                Return ResourceManager.GetString("P10220", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10221() As String
            Get
                Return ResourceManager.GetString("P10221", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10222() As String
            Get
                Return ResourceManager.GetString("P10222", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10223() As String
            Get
                Return ResourceManager.GetString("P10223", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10224() As String
            Get
                Return ResourceManager.GetString("P10224", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10225() As String
            Get
                Return ResourceManager.GetString("P10225", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10226() As String
            Get
                Return ResourceManager.GetString("P10226", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10227() As String
            Get
                Return ResourceManager.GetString("P10227", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10228() As String
            Get
                Return ResourceManager.GetString("P10228", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10229() As String
            Get
                Return ResourceManager.GetString("P10229", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1023() As String
            Get
                Return ResourceManager.GetString("P1023", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10230() As String
            Get
                Return ResourceManager.GetString("P10230", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10231() As String
            Get
                Return ResourceManager.GetString("P10231", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10232() As String
            Get
                Return ResourceManager.GetString("P10232", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10233() As String
            Get
                Return ResourceManager.GetString("P10233", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10234() As String
            Get
                Return ResourceManager.GetString("P10234", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10235() As String
            Get
                Return ResourceManager.GetString("P10235", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10236() As String
            Get
                Return ResourceManager.GetString("P10236", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10237() As String
            Get
                Return ResourceManager.GetString("P10237", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10238() As String
            Get
                Return ResourceManager.GetString("P10238", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10239() As String
            Get
                Return ResourceManager.GetString("P10239", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1024() As String
            Get
                Return ResourceManager.GetString("P1024", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10240() As String
            Get
                Return ResourceManager.GetString("P10240", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10241() As String
            Get
                Return ResourceManager.GetString("P10241", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10242() As String
            Get
                Return ResourceManager.GetString("P10242", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10243() As String
            Get
                Return ResourceManager.GetString("P10243", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10244() As String
            Get
                Return ResourceManager.GetString("P10244", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10245() As String
            Get
                Return ResourceManager.GetString("P10245", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10246() As String
            Get
                Return ResourceManager.GetString("P10246", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P10247() As String
            Get
                Return ResourceManager.GetString("P10247", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
