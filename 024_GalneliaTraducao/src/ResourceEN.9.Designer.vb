Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    Partial Friend Class ResourceEN
        
        Friend Shared ReadOnly Property P1205() As String
            Get
                Return ResourceManager.GetString("P1205", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12050() As String
            Get
                Return ResourceManager.GetString("P12050", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12051() As String
            Get
                Return ResourceManager.GetString("P12051", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12052() As String
            Get
                Return ResourceManager.GetString("P12052", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12053() As String
            Get
                Return ResourceManager.GetString("P12053", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12054() As String
            Get
                Return ResourceManager.GetString("P12054", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12055() As String
            Get
                Return ResourceManager.GetString("P12055", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12056() As String
            Get
                Return ResourceManager.GetString("P12056", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12057() As String
            Get
                Return ResourceManager.GetString("P12057", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12058() As String
            Get
                Return ResourceManager.GetString("P12058", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12059() As String
            Get
                Return ResourceManager.GetString("P12059", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1206() As String
            Get
                Return ResourceManager.GetString("P1206", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12060() As String
            Get
                Return ResourceManager.GetString("P12060", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12061() As String
            Get
                Return ResourceManager.GetString("P12061", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12062() As String
            Get
                Return ResourceManager.GetString("P12062", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12063() As String
            Get
                Return ResourceManager.GetString("P12063", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12064() As String
            Get
                Return ResourceManager.GetString("P12064", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12065() As String
            Get
                Return ResourceManager.GetString("P12065", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12066() As String
            Get
                Return ResourceManager.GetString("P12066", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12067() As String
            Get
                Return ResourceManager.GetString("P12067", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12068() As String
            Get
                Return ResourceManager.GetString("P12068", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12069() As String
            Get
                Return ResourceManager.GetString("P12069", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1207() As String
            Get
                Return ResourceManager.GetString("P1207", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12070() As String
            Get
                Return ResourceManager.GetString("P12070", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12071() As String
            Get
                Return ResourceManager.GetString("P12071", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12072() As String
            Get
                Return ResourceManager.GetString("P12072", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12073() As String
            Get
                Return ResourceManager.GetString("P12073", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12074() As String
            Get
                Return ResourceManager.GetString("P12074", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12075() As String
            Get
                Return ResourceManager.GetString("P12075", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12076() As String
            Get
                Return ResourceManager.GetString("P12076", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12077() As String
            Get
                Return ResourceManager.GetString("P12077", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12078() As String
            Get
                Return ResourceManager.GetString("P12078", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12079() As String
            Get
                Return ResourceManager.GetString("P12079", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1208() As String
            Get
                Return ResourceManager.GetString("P1208", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12080() As String
            Get
                Return ResourceManager.GetString("P12080", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12081() As String
            Get
                Return ResourceManager.GetString("P12081", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12082() As String
            Get
                Return ResourceManager.GetString("P12082", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12083() As String
            Get
                Return ResourceManager.GetString("P12083", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12084() As String
            Get
                Return ResourceManager.GetString("P12084", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12085() As String
            Get
                Return ResourceManager.GetString("P12085", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12086() As String
            Get
                Return ResourceManager.GetString("P12086", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12087() As String
            Get
                Return ResourceManager.GetString("P12087", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12088() As String
            Get
                Return ResourceManager.GetString("P12088", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12089() As String
            Get
                Return ResourceManager.GetString("P12089", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1209() As String
            Get
                Return ResourceManager.GetString("P1209", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12090() As String
            Get
                Return ResourceManager.GetString("P12090", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12091() As String
            Get
                Return ResourceManager.GetString("P12091", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12092() As String
            Get
                Return ResourceManager.GetString("P12092", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12093() As String
            Get
                Return ResourceManager.GetString("P12093", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12094() As String
            Get
                Return ResourceManager.GetString("P12094", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12095() As String
            Get
                Return ResourceManager.GetString("P12095", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12096() As String
            Get
                Return ResourceManager.GetString("P12096", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12097() As String
            Get
                Return ResourceManager.GetString("P12097", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12098() As String
            Get
                Return ResourceManager.GetString("P12098", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12099() As String
            Get
                Return ResourceManager.GetString("P12099", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P121() As String
            Get
                Return ResourceManager.GetString("P121", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1210() As String
            Get
                Return ResourceManager.GetString("P1210", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12100() As String
            Get
                Return ResourceManager.GetString("P12100", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12101() As String
            Get
                Return ResourceManager.GetString("P12101", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12102() As String
            Get
                Return ResourceManager.GetString("P12102", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12103() As String
            Get
                Return ResourceManager.GetString("P12103", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12104() As String
            Get
                Return ResourceManager.GetString("P12104", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12105() As String
            Get
                Return ResourceManager.GetString("P12105", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12106() As String
            Get
                Return ResourceManager.GetString("P12106", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12107() As String
            Get
                Return ResourceManager.GetString("P12107", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12108() As String
            Get
                Return ResourceManager.GetString("P12108", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12109() As String
            Get
                Return ResourceManager.GetString("P12109", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1211() As String
            Get
                Return ResourceManager.GetString("P1211", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12110() As String
            Get
                Return ResourceManager.GetString("P12110", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12111() As String
            Get
                Return ResourceManager.GetString("P12111", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12112() As String
            Get
                Return ResourceManager.GetString("P12112", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12113() As String
            Get
                Return ResourceManager.GetString("P12113", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12114() As String
            Get
                Return ResourceManager.GetString("P12114", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12115() As String
            Get
                Return ResourceManager.GetString("P12115", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12116() As String
            Get
                Return ResourceManager.GetString("P12116", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12117() As String
            Get
                Return ResourceManager.GetString("P12117", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12118() As String
            Get
                Return ResourceManager.GetString("P12118", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12119() As String
            Get
                Return ResourceManager.GetString("P12119", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1212() As String
            Get
                Return ResourceManager.GetString("P1212", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12120() As String
            Get
                Return ResourceManager.GetString("P12120", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12121() As String
            Get
                Return ResourceManager.GetString("P12121", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12122() As String
            Get
                Return ResourceManager.GetString("P12122", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12123() As String
            Get
                Return ResourceManager.GetString("P12123", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12124() As String
            Get
                Return ResourceManager.GetString("P12124", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12125() As String
            Get
                Return ResourceManager.GetString("P12125", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12126() As String
            Get
                Return ResourceManager.GetString("P12126", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12127() As String
            Get
                Return ResourceManager.GetString("P12127", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12128() As String
            Get
                Return ResourceManager.GetString("P12128", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12129() As String
            Get
                Return ResourceManager.GetString("P12129", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1213() As String
            Get
                Return ResourceManager.GetString("P1213", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12130() As String
            Get
                Return ResourceManager.GetString("P12130", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12131() As String
            Get
                Return ResourceManager.GetString("P12131", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12132() As String
            Get
                Return ResourceManager.GetString("P12132", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12133() As String
            Get
                Return ResourceManager.GetString("P12133", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12134() As String
            Get
                Return ResourceManager.GetString("P12134", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12135() As String
            Get
                Return ResourceManager.GetString("P12135", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12136() As String
            Get
                Return ResourceManager.GetString("P12136", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12137() As String
            Get
                Return ResourceManager.GetString("P12137", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12138() As String
            Get
                Return ResourceManager.GetString("P12138", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12139() As String
            Get
                Return ResourceManager.GetString("P12139", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1214() As String
            Get
                Return ResourceManager.GetString("P1214", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12140() As String
            Get
                Return ResourceManager.GetString("P12140", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12141() As String
            Get
                Return ResourceManager.GetString("P12141", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12142() As String
            Get
                Return ResourceManager.GetString("P12142", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12143() As String
            Get
                Return ResourceManager.GetString("P12143", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12144() As String
            Get
                Return ResourceManager.GetString("P12144", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12145() As String
            Get
                Return ResourceManager.GetString("P12145", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12146() As String
            Get
                Return ResourceManager.GetString("P12146", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12147() As String
            Get
                Return ResourceManager.GetString("P12147", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12148() As String
            Get
                Return ResourceManager.GetString("P12148", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12149() As String
            Get
                Return ResourceManager.GetString("P12149", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1215() As String
            Get
                Return ResourceManager.GetString("P1215", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12150() As String
            Get
                Return ResourceManager.GetString("P12150", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12151() As String
            Get
                Return ResourceManager.GetString("P12151", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12152() As String
            Get
                Return ResourceManager.GetString("P12152", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12153() As String
            Get
                Return ResourceManager.GetString("P12153", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12154() As String
            Get
                Return ResourceManager.GetString("P12154", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12155() As String
            Get
                Return ResourceManager.GetString("P12155", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12156() As String
            Get
                Return ResourceManager.GetString("P12156", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12157() As String
            Get
                Return ResourceManager.GetString("P12157", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12158() As String
            Get
                Return ResourceManager.GetString("P12158", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12159() As String
            Get
                Return ResourceManager.GetString("P12159", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1216() As String
            Get
                Return ResourceManager.GetString("P1216", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12160() As String
            Get
                Return ResourceManager.GetString("P12160", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12161() As String
            Get
                Return ResourceManager.GetString("P12161", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12162() As String
            Get
                Return ResourceManager.GetString("P12162", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12163() As String
            Get
                Return ResourceManager.GetString("P12163", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12164() As String
            Get
                Return ResourceManager.GetString("P12164", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12165() As String
            Get
                Return ResourceManager.GetString("P12165", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12166() As String
            Get
                Return ResourceManager.GetString("P12166", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12167() As String
            Get
                Return ResourceManager.GetString("P12167", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12168() As String
            Get
                Return ResourceManager.GetString("P12168", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12169() As String
            Get
                Return ResourceManager.GetString("P12169", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1217() As String
            Get
                Return ResourceManager.GetString("P1217", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12170() As String
            Get
                Return ResourceManager.GetString("P12170", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12171() As String
            Get
                Return ResourceManager.GetString("P12171", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12172() As String
            Get
                Return ResourceManager.GetString("P12172", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12173() As String
            Get
                Return ResourceManager.GetString("P12173", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12174() As String
            Get
                Return ResourceManager.GetString("P12174", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12175() As String
            Get
                Return ResourceManager.GetString("P12175", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12176() As String
            Get
                Return ResourceManager.GetString("P12176", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12177() As String
            Get
                Return ResourceManager.GetString("P12177", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12178() As String
            Get
                Return ResourceManager.GetString("P12178", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12179() As String
            Get
                Return ResourceManager.GetString("P12179", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1218() As String
            Get
                Return ResourceManager.GetString("P1218", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12180() As String
            Get
                Return ResourceManager.GetString("P12180", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12181() As String
            Get
                Return ResourceManager.GetString("P12181", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12182() As String
            Get
                Return ResourceManager.GetString("P12182", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12183() As String
            Get
                Return ResourceManager.GetString("P12183", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12184() As String
            Get
                Return ResourceManager.GetString("P12184", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12185() As String
            Get
                Return ResourceManager.GetString("P12185", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12186() As String
            Get
                Return ResourceManager.GetString("P12186", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12187() As String
            Get
                Return ResourceManager.GetString("P12187", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12188() As String
            Get
                Return ResourceManager.GetString("P12188", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12189() As String
            Get
                Return ResourceManager.GetString("P12189", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1219() As String
            Get
                Return ResourceManager.GetString("P1219", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12190() As String
            Get
                Return ResourceManager.GetString("P12190", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12191() As String
            Get
                Return ResourceManager.GetString("P12191", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12192() As String
            Get
                Return ResourceManager.GetString("P12192", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12193() As String
            Get
                Return ResourceManager.GetString("P12193", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12194() As String
            Get
                Return ResourceManager.GetString("P12194", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12195() As String
            Get
                Return ResourceManager.GetString("P12195", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12196() As String
            Get
                Return ResourceManager.GetString("P12196", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12197() As String
            Get
                Return ResourceManager.GetString("P12197", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12198() As String
            Get
                Return ResourceManager.GetString("P12198", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12199() As String
            Get
                Return ResourceManager.GetString("P12199", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P122() As String
            Get
                Return ResourceManager.GetString("P122", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1220() As String
            Get
                Return ResourceManager.GetString("P1220", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12200() As String
            Get
                Return ResourceManager.GetString("P12200", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12201() As String
            Get
                Return ResourceManager.GetString("P12201", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12202() As String
            Get
                Return ResourceManager.GetString("P12202", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12203() As String
            Get
                Return ResourceManager.GetString("P12203", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12204() As String
            Get
                Return ResourceManager.GetString("P12204", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12205() As String
            Get
                Return ResourceManager.GetString("P12205", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12206() As String
            Get
                Return ResourceManager.GetString("P12206", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12207() As String
            Get
                Return ResourceManager.GetString("P12207", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12208() As String
            Get
                Return ResourceManager.GetString("P12208", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12209() As String
            Get
                Return ResourceManager.GetString("P12209", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1221() As String
            Get
                Return ResourceManager.GetString("P1221", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12210() As String
            Get
                Return ResourceManager.GetString("P12210", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12211() As String
            Get
                Return ResourceManager.GetString("P12211", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12212() As String
            Get
                Return ResourceManager.GetString("P12212", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12213() As String
            Get
                Return ResourceManager.GetString("P12213", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12214() As String
            Get
                Return ResourceManager.GetString("P12214", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12215() As String
            Get
                Return ResourceManager.GetString("P12215", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12216() As String
            Get
                Return ResourceManager.GetString("P12216", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12217() As String
            Get
                Return ResourceManager.GetString("P12217", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12218() As String
            Get
                Return ResourceManager.GetString("P12218", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12219() As String
            Get
                Return ResourceManager.GetString("P12219", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1222() As String
            Get
                Return ResourceManager.GetString("P1222", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12220() As String
            Get
                Return ResourceManager.GetString("P12220", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12221() As String
            Get
                Return ResourceManager.GetString("P12221", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12222() As String
            Get
                Return ResourceManager.GetString("P12222", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12223() As String
            Get
                Return ResourceManager.GetString("P12223", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12224() As String
            Get
                Return ResourceManager.GetString("P12224", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12225() As String
            Get
                Return ResourceManager.GetString("P12225", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12226() As String
            Get
                Return ResourceManager.GetString("P12226", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12227() As String
            Get
                Return ResourceManager.GetString("P12227", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12228() As String
            Get
                Return ResourceManager.GetString("P12228", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12229() As String
            Get
                Return ResourceManager.GetString("P12229", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1223() As String
            Get
                Return ResourceManager.GetString("P1223", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12230() As String
            Get
                Return ResourceManager.GetString("P12230", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12231() As String
            Get
                Return ResourceManager.GetString("P12231", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12232() As String
            Get
                Return ResourceManager.GetString("P12232", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12233() As String
            Get
                Return ResourceManager.GetString("P12233", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12234() As String
            Get
                Return ResourceManager.GetString("P12234", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12235() As String
            Get
                Return ResourceManager.GetString("P12235", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12236() As String
            Get
                Return ResourceManager.GetString("P12236", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12237() As String
            Get
                Return ResourceManager.GetString("P12237", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12238() As String
            Get
                Return ResourceManager.GetString("P12238", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12239() As String
            Get
                Return ResourceManager.GetString("P12239", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1224() As String
            Get
                Return ResourceManager.GetString("P1224", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12240() As String
            Get
                Return ResourceManager.GetString("P12240", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12241() As String
            Get
                Return ResourceManager.GetString("P12241", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12242() As String
            Get
                Return ResourceManager.GetString("P12242", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12243() As String
            Get
                Return ResourceManager.GetString("P12243", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12244() As String
            Get
                Return ResourceManager.GetString("P12244", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12245() As String
            Get
                Return ResourceManager.GetString("P12245", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12246() As String
            Get
                Return ResourceManager.GetString("P12246", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12247() As String
            Get
                Return ResourceManager.GetString("P12247", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12248() As String
            Get
                Return ResourceManager.GetString("P12248", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12249() As String
            Get
                Return ResourceManager.GetString("P12249", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1225() As String
            Get
                Return ResourceManager.GetString("P1225", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12250() As String
            Get
                Return ResourceManager.GetString("P12250", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12251() As String
            Get
                Return ResourceManager.GetString("P12251", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12252() As String
            Get
                Return ResourceManager.GetString("P12252", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12253() As String
            Get
                Return ResourceManager.GetString("P12253", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12254() As String
            Get
                Return ResourceManager.GetString("P12254", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12255() As String
            Get
                Return ResourceManager.GetString("P12255", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12256() As String
            Get
                Return ResourceManager.GetString("P12256", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12257() As String
            Get
                Return ResourceManager.GetString("P12257", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12258() As String
            Get
                Return ResourceManager.GetString("P12258", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12259() As String
            Get
                Return ResourceManager.GetString("P12259", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1226() As String
            Get
                Return ResourceManager.GetString("P1226", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12260() As String
            Get
                Return ResourceManager.GetString("P12260", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12261() As String
            Get
                Return ResourceManager.GetString("P12261", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12262() As String
            Get
                Return ResourceManager.GetString("P12262", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12263() As String
            Get
                Return ResourceManager.GetString("P12263", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12264() As String
            Get
                Return ResourceManager.GetString("P12264", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12265() As String
            Get
                Return ResourceManager.GetString("P12265", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12266() As String
            Get
                Return ResourceManager.GetString("P12266", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12267() As String
            Get
                Return ResourceManager.GetString("P12267", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12268() As String
            Get
                Return ResourceManager.GetString("P12268", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12269() As String
            Get
                Return ResourceManager.GetString("P12269", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1227() As String
            Get
                Return ResourceManager.GetString("P1227", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12270() As String
            Get
                Return ResourceManager.GetString("P12270", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12271() As String
            Get
                Return ResourceManager.GetString("P12271", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12272() As String
            Get
                Return ResourceManager.GetString("P12272", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12273() As String
            Get
                Return ResourceManager.GetString("P12273", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12274() As String
            Get
                Return ResourceManager.GetString("P12274", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12275() As String
            Get
                Return ResourceManager.GetString("P12275", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12276() As String
            Get
                Return ResourceManager.GetString("P12276", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12277() As String
            Get
                Return ResourceManager.GetString("P12277", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12278() As String
            Get
                Return ResourceManager.GetString("P12278", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12279() As String
            Get
                Return ResourceManager.GetString("P12279", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1228() As String
            Get
                Return ResourceManager.GetString("P1228", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12280() As String
            Get
                Return ResourceManager.GetString("P12280", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12281() As String
            Get
                Return ResourceManager.GetString("P12281", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12282() As String
            Get
                Return ResourceManager.GetString("P12282", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12283() As String
            Get
                Return ResourceManager.GetString("P12283", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12284() As String
            Get
                Return ResourceManager.GetString("P12284", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12285() As String
            Get
                Return ResourceManager.GetString("P12285", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12286() As String
            Get
                Return ResourceManager.GetString("P12286", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12287() As String
            Get
                Return ResourceManager.GetString("P12287", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12288() As String
            Get
                Return ResourceManager.GetString("P12288", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12289() As String
            Get
                Return ResourceManager.GetString("P12289", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1229() As String
            Get
                Return ResourceManager.GetString("P1229", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12290() As String
            Get
                Return ResourceManager.GetString("P12290", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12291() As String
            Get
                Return ResourceManager.GetString("P12291", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12292() As String
            Get
                Return ResourceManager.GetString("P12292", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12293() As String
            Get
                Return ResourceManager.GetString("P12293", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12294() As String
            Get
                Return ResourceManager.GetString("P12294", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12295() As String
            Get
                Return ResourceManager.GetString("P12295", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12296() As String
            Get
                Return ResourceManager.GetString("P12296", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12297() As String
            Get
                Return ResourceManager.GetString("P12297", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12298() As String
            Get
                Return ResourceManager.GetString("P12298", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12299() As String
            Get
                Return ResourceManager.GetString("P12299", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P123() As String
            Get
                Return ResourceManager.GetString("P123", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1230() As String
            Get
                Return ResourceManager.GetString("P1230", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12300() As String
            Get
                Return ResourceManager.GetString("P12300", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12301() As String
            Get
                Return ResourceManager.GetString("P12301", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12302() As String
            Get
                Return ResourceManager.GetString("P12302", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12303() As String
            Get
                Return ResourceManager.GetString("P12303", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12304() As String
            Get
                Return ResourceManager.GetString("P12304", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12305() As String
            Get
                Return ResourceManager.GetString("P12305", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P12306() As String
            Get
                Return ResourceManager.GetString("P12306", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
