Namespace My.Resources

    Partial Friend Class ResourceES

        Friend Shared ReadOnly Property P1102() As String
            Get
                Return ResourceManager.GetString("P1102", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11020() As String
            Get
                Return ResourceManager.GetString("P11020", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11021() As String
            Get
                Return ResourceManager.GetString("P11021", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11022() As String
            Get
                Return ResourceManager.GetString("P11022", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11023() As String
            Get
                Return ResourceManager.GetString("P11023", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11024() As String
            Get
                Return ResourceManager.GetString("P11024", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11025() As String
            Get
                Return ResourceManager.GetString("P11025", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11026() As String
            Get
                Return ResourceManager.GetString("P11026", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11027() As String
            Get
                Return ResourceManager.GetString("P11027", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11028() As String
            Get
                Return ResourceManager.GetString("P11028", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11029() As String
            Get
                Return ResourceManager.GetString("P11029", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1103() As String
            Get
                Return ResourceManager.GetString("P1103", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11030() As String
            Get
                Return ResourceManager.GetString("P11030", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11031() As String
            Get
                Return ResourceManager.GetString("P11031", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11032() As String
            Get
                Return ResourceManager.GetString("P11032", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11033() As String
            Get
                Return ResourceManager.GetString("P11033", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11034() As String
            Get
                Return ResourceManager.GetString("P11034", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11035() As String
            Get
                Return ResourceManager.GetString("P11035", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11036() As String
            Get
                Return ResourceManager.GetString("P11036", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11037() As String
            Get
                Return ResourceManager.GetString("P11037", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11038() As String
            Get
                Return ResourceManager.GetString("P11038", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11039() As String
            Get
                Return ResourceManager.GetString("P11039", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1104() As String
            Get
                Return ResourceManager.GetString("P1104", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11040() As String
            Get
                Return ResourceManager.GetString("P11040", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11041() As String
            Get
                Return ResourceManager.GetString("P11041", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11042() As String
            Get
                Return ResourceManager.GetString("P11042", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11043() As String
            Get
                Return ResourceManager.GetString("P11043", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11044() As String
            Get
                Return ResourceManager.GetString("P11044", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11045() As String
            Get
                Return ResourceManager.GetString("P11045", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11046() As String
            Get
                Return ResourceManager.GetString("P11046", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11047() As String
            Get
                Return ResourceManager.GetString("P11047", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11048() As String
            Get
                Return ResourceManager.GetString("P11048", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11049() As String
            Get
                Return ResourceManager.GetString("P11049", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1105() As String
            Get
                Return ResourceManager.GetString("P1105", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11050() As String
            Get
                Return ResourceManager.GetString("P11050", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11051() As String
            Get
                Return ResourceManager.GetString("P11051", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11052() As String
            Get
                Return ResourceManager.GetString("P11052", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11053() As String
            Get
                Return ResourceManager.GetString("P11053", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11054() As String
            Get
                Return ResourceManager.GetString("P11054", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11055() As String
            Get
                Return ResourceManager.GetString("P11055", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11056() As String
            Get
                Return ResourceManager.GetString("P11056", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11057() As String
            Get
                Return ResourceManager.GetString("P11057", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11058() As String
            Get
                Return ResourceManager.GetString("P11058", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11059() As String
            Get
                Return ResourceManager.GetString("P11059", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1106() As String
            Get
                Return ResourceManager.GetString("P1106", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11060() As String
            Get
                Return ResourceManager.GetString("P11060", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11061() As String
            Get
                Return ResourceManager.GetString("P11061", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11062() As String
            Get
                Return ResourceManager.GetString("P11062", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11063() As String
            Get
                Return ResourceManager.GetString("P11063", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11064() As String
            Get
                Return ResourceManager.GetString("P11064", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11065() As String
            Get
                Return ResourceManager.GetString("P11065", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11066() As String
            Get
                Return ResourceManager.GetString("P11066", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11067() As String
            Get
                Return ResourceManager.GetString("P11067", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11068() As String
            Get
                Return ResourceManager.GetString("P11068", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11069() As String
            Get
                Return ResourceManager.GetString("P11069", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1107() As String
            Get
                Return ResourceManager.GetString("P1107", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11070() As String
            Get
                Return ResourceManager.GetString("P11070", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11071() As String
            Get
                Return ResourceManager.GetString("P11071", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11072() As String
            Get
                Return ResourceManager.GetString("P11072", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11073() As String
            Get
                Return ResourceManager.GetString("P11073", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11074() As String
            Get
                Return ResourceManager.GetString("P11074", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11075() As String
            Get
                Return ResourceManager.GetString("P11075", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11076() As String
            Get
                Return ResourceManager.GetString("P11076", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11077() As String
            Get
                Return ResourceManager.GetString("P11077", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11078() As String
            Get
                Return ResourceManager.GetString("P11078", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11079() As String
            Get
                Return ResourceManager.GetString("P11079", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1108() As String
            Get
                Return ResourceManager.GetString("P1108", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11080() As String
            Get
                Return ResourceManager.GetString("P11080", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11081() As String
            Get
                Return ResourceManager.GetString("P11081", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11082() As String
            Get
                Return ResourceManager.GetString("P11082", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11083() As String
            Get
                Return ResourceManager.GetString("P11083", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11084() As String
            Get
                Return ResourceManager.GetString("P11084", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11085() As String
            Get
                Return ResourceManager.GetString("P11085", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11086() As String
            Get
                Return ResourceManager.GetString("P11086", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11087() As String
            Get
                Return ResourceManager.GetString("P11087", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11088() As String
            Get
                Return ResourceManager.GetString("P11088", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11089() As String
            Get
                Return ResourceManager.GetString("P11089", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1109() As String
            Get
                Return ResourceManager.GetString("P1109", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11090() As String
            Get
                Return ResourceManager.GetString("P11090", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11091() As String
            Get
                Return ResourceManager.GetString("P11091", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11092() As String
            Get
                Return ResourceManager.GetString("P11092", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11093() As String
            Get
                Return ResourceManager.GetString("P11093", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11094() As String
            Get
                Return ResourceManager.GetString("P11094", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11095() As String
            Get
                Return ResourceManager.GetString("P11095", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11096() As String
            Get
                Return ResourceManager.GetString("P11096", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11097() As String
            Get
                Return ResourceManager.GetString("P11097", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11098() As String
            Get
                Return ResourceManager.GetString("P11098", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11099() As String
            Get
                Return ResourceManager.GetString("P11099", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P111() As String
            Get
                Return ResourceManager.GetString("P111", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1110() As String
            Get
                Return ResourceManager.GetString("P1110", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11100() As String
            Get
                Return ResourceManager.GetString("P11100", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11101() As String
            Get
                Return ResourceManager.GetString("P11101", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11102() As String
            Get
                Return ResourceManager.GetString("P11102", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11103() As String
            Get
                Return ResourceManager.GetString("P11103", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11104() As String
            Get
                Return ResourceManager.GetString("P11104", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11105() As String
            Get
                Return ResourceManager.GetString("P11105", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11106() As String
            Get
                Return ResourceManager.GetString("P11106", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11107() As String
            Get
                Return ResourceManager.GetString("P11107", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11108() As String
            Get
                Return ResourceManager.GetString("P11108", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11109() As String
            Get
                Return ResourceManager.GetString("P11109", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1111() As String
            Get
                Return ResourceManager.GetString("P1111", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11110() As String
            Get
                Return ResourceManager.GetString("P11110", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11111() As String
            Get
                Return ResourceManager.GetString("P11111", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11112() As String
            Get
                Return ResourceManager.GetString("P11112", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11113() As String
            Get
                Return ResourceManager.GetString("P11113", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11114() As String
            Get
                Return ResourceManager.GetString("P11114", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11115() As String
            Get
                Return ResourceManager.GetString("P11115", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11116() As String
            Get
                Return ResourceManager.GetString("P11116", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11117() As String
            Get
                Return ResourceManager.GetString("P11117", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11118() As String
            Get
                Return ResourceManager.GetString("P11118", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11119() As String
            Get
                Return ResourceManager.GetString("P11119", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1112() As String
            Get
                Return ResourceManager.GetString("P1112", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11120() As String
            Get
                Return ResourceManager.GetString("P11120", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11121() As String
            Get
                Return ResourceManager.GetString("P11121", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11122() As String
            Get
                Return ResourceManager.GetString("P11122", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11123() As String
            Get
                Return ResourceManager.GetString("P11123", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11124() As String
            Get
                Return ResourceManager.GetString("P11124", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11125() As String
            Get
                Return ResourceManager.GetString("P11125", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11126() As String
            Get
                Return ResourceManager.GetString("P11126", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11127() As String
            Get
                Return ResourceManager.GetString("P11127", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11128() As String
            Get
                Return ResourceManager.GetString("P11128", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11129() As String
            Get
                Return ResourceManager.GetString("P11129", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1113() As String
            Get
                Return ResourceManager.GetString("P1113", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11130() As String
            Get
                Return ResourceManager.GetString("P11130", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11131() As String
            Get
                Return ResourceManager.GetString("P11131", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11132() As String
            Get
                Return ResourceManager.GetString("P11132", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11133() As String
            Get
                Return ResourceManager.GetString("P11133", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11134() As String
            Get
                Return ResourceManager.GetString("P11134", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11135() As String
            Get
                Return ResourceManager.GetString("P11135", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11136() As String
            Get
                Return ResourceManager.GetString("P11136", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11137() As String
            Get
                Return ResourceManager.GetString("P11137", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11138() As String
            Get
                Return ResourceManager.GetString("P11138", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11139() As String
            Get
                Return ResourceManager.GetString("P11139", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1114() As String
            Get
                Return ResourceManager.GetString("P1114", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11140() As String
            Get
                Return ResourceManager.GetString("P11140", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11141() As String
            Get
                Return ResourceManager.GetString("P11141", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11142() As String
            Get
                Return ResourceManager.GetString("P11142", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11143() As String
            Get
                Return ResourceManager.GetString("P11143", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11144() As String
            Get
                Return ResourceManager.GetString("P11144", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11145() As String
            Get
                Return ResourceManager.GetString("P11145", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11146() As String
            Get
                Return ResourceManager.GetString("P11146", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11147() As String
            Get
                Return ResourceManager.GetString("P11147", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11148() As String
            Get
                Return ResourceManager.GetString("P11148", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11149() As String
            Get
                Return ResourceManager.GetString("P11149", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1115() As String
            Get
                Return ResourceManager.GetString("P1115", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11150() As String
            Get
                Return ResourceManager.GetString("P11150", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11151() As String
            Get
                Return ResourceManager.GetString("P11151", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11152() As String
            Get
                Return ResourceManager.GetString("P11152", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11153() As String
            Get
                Return ResourceManager.GetString("P11153", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11154() As String
            Get
                Return ResourceManager.GetString("P11154", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11155() As String
            Get
                Return ResourceManager.GetString("P11155", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11156() As String
            Get
                Return ResourceManager.GetString("P11156", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11157() As String
            Get
                Return ResourceManager.GetString("P11157", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11158() As String
            Get
                Return ResourceManager.GetString("P11158", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11159() As String
            Get
                Return ResourceManager.GetString("P11159", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1116() As String
            Get
                Return ResourceManager.GetString("P1116", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11160() As String
            Get
                Return ResourceManager.GetString("P11160", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11161() As String
            Get
                Return ResourceManager.GetString("P11161", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11162() As String
            Get
                Return ResourceManager.GetString("P11162", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11163() As String
            Get
                Return ResourceManager.GetString("P11163", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11164() As String
            Get
                Return ResourceManager.GetString("P11164", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11165() As String
            Get
                Return ResourceManager.GetString("P11165", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11166() As String
            Get
                Return ResourceManager.GetString("P11166", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11167() As String
            Get
                Return ResourceManager.GetString("P11167", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11168() As String
            Get
                Return ResourceManager.GetString("P11168", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11169() As String
            Get
                Return ResourceManager.GetString("P11169", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1117() As String
            Get
                Return ResourceManager.GetString("P1117", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11170() As String
            Get
                Return ResourceManager.GetString("P11170", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11171() As String
            Get
                Return ResourceManager.GetString("P11171", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11172() As String
            Get
                Return ResourceManager.GetString("P11172", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11173() As String
            Get
                Return ResourceManager.GetString("P11173", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11174() As String
            Get
                Return ResourceManager.GetString("P11174", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11175() As String
            Get
                Return ResourceManager.GetString("P11175", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11176() As String
            Get
                Return ResourceManager.GetString("P11176", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11177() As String
            Get
                Return ResourceManager.GetString("P11177", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11178() As String
            Get
                Return ResourceManager.GetString("P11178", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11179() As String
            Get
                Return ResourceManager.GetString("P11179", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1118() As String
            Get
                Return ResourceManager.GetString("P1118", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11180() As String
            Get
                Return ResourceManager.GetString("P11180", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11181() As String
            Get
                Return ResourceManager.GetString("P11181", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11182() As String
            Get
                Return ResourceManager.GetString("P11182", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11183() As String
            Get
                Return ResourceManager.GetString("P11183", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11184() As String
            Get
                Return ResourceManager.GetString("P11184", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11185() As String
            Get
                Return ResourceManager.GetString("P11185", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11186() As String
            Get
                Return ResourceManager.GetString("P11186", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11187() As String
            Get
                Return ResourceManager.GetString("P11187", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11188() As String
            Get
                Return ResourceManager.GetString("P11188", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11189() As String
            Get
                Return ResourceManager.GetString("P11189", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1119() As String
            Get
                Return ResourceManager.GetString("P1119", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11190() As String
            Get
                Return ResourceManager.GetString("P11190", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11191() As String
            Get
                Return ResourceManager.GetString("P11191", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11192() As String
            Get
                Return ResourceManager.GetString("P11192", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11193() As String
            Get
                Return ResourceManager.GetString("P11193", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11194() As String
            Get
                Return ResourceManager.GetString("P11194", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11195() As String
            Get
                Return ResourceManager.GetString("P11195", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11196() As String
            Get
                Return ResourceManager.GetString("P11196", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11197() As String
            Get
                Return ResourceManager.GetString("P11197", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11198() As String
            Get
                Return ResourceManager.GetString("P11198", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11199() As String
            Get
                Return ResourceManager.GetString("P11199", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P112() As String
            Get
                Return ResourceManager.GetString("P112", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1120() As String
            Get
                Return ResourceManager.GetString("P1120", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11200() As String
            Get
                Return ResourceManager.GetString("P11200", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11201() As String
            Get
                Return ResourceManager.GetString("P11201", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11202() As String
            Get
                Return ResourceManager.GetString("P11202", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11203() As String
            Get
                Return ResourceManager.GetString("P11203", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11204() As String
            Get
                Return ResourceManager.GetString("P11204", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11205() As String
            Get
                Return ResourceManager.GetString("P11205", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11206() As String
            Get
                Return ResourceManager.GetString("P11206", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11207() As String
            Get
                Return ResourceManager.GetString("P11207", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11208() As String
            Get
                Return ResourceManager.GetString("P11208", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11209() As String
            Get
                Return ResourceManager.GetString("P11209", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1121() As String
            Get
                Return ResourceManager.GetString("P1121", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11210() As String
            Get
                Return ResourceManager.GetString("P11210", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11211() As String
            Get
                Return ResourceManager.GetString("P11211", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11212() As String
            Get
                Return ResourceManager.GetString("P11212", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11213() As String
            Get
                Return ResourceManager.GetString("P11213", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11214() As String
            Get
                Return ResourceManager.GetString("P11214", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11215() As String
            Get
                Return ResourceManager.GetString("P11215", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11216() As String
            Get
                Return ResourceManager.GetString("P11216", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11217() As String
            Get
                Return ResourceManager.GetString("P11217", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11218() As String
            Get
                Return ResourceManager.GetString("P11218", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11219() As String
            Get
                Return ResourceManager.GetString("P11219", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1122() As String
            Get
                Return ResourceManager.GetString("P1122", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11220() As String
            Get
                Return ResourceManager.GetString("P11220", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11221() As String
            Get
                Return ResourceManager.GetString("P11221", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11222() As String
            Get
                Return ResourceManager.GetString("P11222", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11223() As String
            Get
                Return ResourceManager.GetString("P11223", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11224() As String
            Get
                Return ResourceManager.GetString("P11224", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11225() As String
            Get
                Return ResourceManager.GetString("P11225", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11226() As String
            Get
                Return ResourceManager.GetString("P11226", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11227() As String
            Get
                Return ResourceManager.GetString("P11227", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11228() As String
            Get
                Return ResourceManager.GetString("P11228", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11229() As String
            Get
                Return ResourceManager.GetString("P11229", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1123() As String
            Get
                Return ResourceManager.GetString("P1123", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11230() As String
            Get
                Return ResourceManager.GetString("P11230", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11231() As String
            Get
                Return ResourceManager.GetString("P11231", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11232() As String
            Get
                Return ResourceManager.GetString("P11232", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11233() As String
            Get
                Return ResourceManager.GetString("P11233", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11234() As String
            Get
                Return ResourceManager.GetString("P11234", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11235() As String
            Get
                Return ResourceManager.GetString("P11235", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11236() As String
            Get
                Return ResourceManager.GetString("P11236", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11237() As String
            Get
                Return ResourceManager.GetString("P11237", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11238() As String
            Get
                Return ResourceManager.GetString("P11238", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11239() As String
            Get
                Return ResourceManager.GetString("P11239", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1124() As String
            Get
                Return ResourceManager.GetString("P1124", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11240() As String
            Get
                Return ResourceManager.GetString("P11240", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11241() As String
            Get
                Return ResourceManager.GetString("P11241", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11242() As String
            Get
                Return ResourceManager.GetString("P11242", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11243() As String
            Get
                Return ResourceManager.GetString("P11243", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11244() As String
            Get
                Return ResourceManager.GetString("P11244", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11245() As String
            Get
                Return ResourceManager.GetString("P11245", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11246() As String
            Get
                Return ResourceManager.GetString("P11246", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11247() As String
            Get
                Return ResourceManager.GetString("P11247", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11248() As String
            Get
                Return ResourceManager.GetString("P11248", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11249() As String
            Get
                Return ResourceManager.GetString("P11249", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1125() As String
            Get
                Return ResourceManager.GetString("P1125", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11250() As String
            Get
                Return ResourceManager.GetString("P11250", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11251() As String
            Get
                Return ResourceManager.GetString("P11251", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11252() As String
            Get
                Return ResourceManager.GetString("P11252", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11253() As String
            Get
                Return ResourceManager.GetString("P11253", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11254() As String
            Get
                Return ResourceManager.GetString("P11254", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11255() As String
            Get
                Return ResourceManager.GetString("P11255", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11256() As String
            Get
                Return ResourceManager.GetString("P11256", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11257() As String
            Get
                Return ResourceManager.GetString("P11257", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11258() As String
            Get
                Return ResourceManager.GetString("P11258", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11259() As String
            Get
                Return ResourceManager.GetString("P11259", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1126() As String
            Get
                Return ResourceManager.GetString("P1126", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11260() As String
            Get
                Return ResourceManager.GetString("P11260", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11261() As String
            Get
                Return ResourceManager.GetString("P11261", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11262() As String
            Get
                Return ResourceManager.GetString("P11262", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11263() As String
            Get
                Return ResourceManager.GetString("P11263", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11264() As String
            Get
                Return ResourceManager.GetString("P11264", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11265() As String
            Get
                Return ResourceManager.GetString("P11265", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11266() As String
            Get
                Return ResourceManager.GetString("P11266", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11267() As String
            Get
                Return ResourceManager.GetString("P11267", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11268() As String
            Get
                Return ResourceManager.GetString("P11268", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11269() As String
            Get
                Return ResourceManager.GetString("P11269", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1127() As String
            Get
                Return ResourceManager.GetString("P1127", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11270() As String
            Get
                Return ResourceManager.GetString("P11270", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11271() As String
            Get
                Return ResourceManager.GetString("P11271", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11272() As String
            Get
                Return ResourceManager.GetString("P11272", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11273() As String
            Get
                Return ResourceManager.GetString("P11273", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11274() As String
            Get
                Return ResourceManager.GetString("P11274", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11275() As String
            Get
                Return ResourceManager.GetString("P11275", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11276() As String
            Get
                Return ResourceManager.GetString("P11276", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11277() As String
            Get
                Return ResourceManager.GetString("P11277", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
