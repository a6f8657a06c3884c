Option Strict On
Option Explicit On


Namespace My.Resources
    
    Partial Friend Class ResourceES
        
        Friend Shared ReadOnly Property P1308() As String
            Get
                Return ResourceManager.GetString("P1308", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13080() As String
            Get
                Return ResourceManager.GetString("P13080", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13081() As String
            Get
                Return ResourceManager.GetString("P13081", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13082() As String
            Get
                Return ResourceManager.GetString("P13082", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13083() As String
            Get
                Return ResourceManager.GetString("P13083", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13084() As String
            Get
                Return ResourceManager.GetString("P13084", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13085() As String
            Get
                Return ResourceManager.GetString("P13085", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13086() As String
            Get
                Return ResourceManager.GetString("P13086", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13087() As String
            Get
                Return ResourceManager.GetString("P13087", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13088() As String
            Get
                Return ResourceManager.GetString("P13088", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13089() As String
            Get
                Return ResourceManager.GetString("P13089", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1309() As String
            Get
                Return ResourceManager.GetString("P1309", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13090() As String
            Get
                Return ResourceManager.GetString("P13090", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13091() As String
            Get
                Return ResourceManager.GetString("P13091", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13092() As String
            Get
                Return ResourceManager.GetString("P13092", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13093() As String
            Get
                Return ResourceManager.GetString("P13093", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13094() As String
            Get
                Return ResourceManager.GetString("P13094", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13095() As String
            Get
                Return ResourceManager.GetString("P13095", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13096() As String
            Get
                Return ResourceManager.GetString("P13096", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13097() As String
            Get
                Return ResourceManager.GetString("P13097", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13098() As String
            Get
                Return ResourceManager.GetString("P13098", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13099() As String
            Get
                Return ResourceManager.GetString("P13099", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P131() As String
            Get
                Return ResourceManager.GetString("P131", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1310() As String
            Get
                Return ResourceManager.GetString("P1310", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13100() As String
            Get
                Return ResourceManager.GetString("P13100", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13101() As String
            Get
                Return ResourceManager.GetString("P13101", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13102() As String
            Get
                Return ResourceManager.GetString("P13102", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13103() As String
            Get
                Return ResourceManager.GetString("P13103", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13104() As String
            Get
                Return ResourceManager.GetString("P13104", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13105() As String
            Get
                Return ResourceManager.GetString("P13105", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13106() As String
            Get
                Return ResourceManager.GetString("P13106", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13107() As String
            Get
                Return ResourceManager.GetString("P13107", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13108() As String
            Get
                Return ResourceManager.GetString("P13108", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13109() As String
            Get
                Return ResourceManager.GetString("P13109", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1311() As String
            Get
                Return ResourceManager.GetString("P1311", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13110() As String
            Get
                Return ResourceManager.GetString("P13110", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13111() As String
            Get
                Return ResourceManager.GetString("P13111", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13112() As String
            Get
                Return ResourceManager.GetString("P13112", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13113() As String
            Get
                Return ResourceManager.GetString("P13113", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13114() As String
            Get
                Return ResourceManager.GetString("P13114", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13115() As String
            Get
                Return ResourceManager.GetString("P13115", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13116() As String
            Get
                Return ResourceManager.GetString("P13116", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13117() As String
            Get
                Return ResourceManager.GetString("P13117", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13118() As String
            Get
                Return ResourceManager.GetString("P13118", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13119() As String
            Get
                Return ResourceManager.GetString("P13119", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1312() As String
            Get
                Return ResourceManager.GetString("P1312", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13120() As String
            Get
                Return ResourceManager.GetString("P13120", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13121() As String
            Get
                Return ResourceManager.GetString("P13121", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13122() As String
            Get
                Return ResourceManager.GetString("P13122", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13123() As String
            Get
                Return ResourceManager.GetString("P13123", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13124() As String
            Get
                Return ResourceManager.GetString("P13124", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13125() As String
            Get
                Return ResourceManager.GetString("P13125", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13126() As String
            Get
                Return ResourceManager.GetString("P13126", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13127() As String
            Get
                Return ResourceManager.GetString("P13127", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13128() As String
            Get
                Return ResourceManager.GetString("P13128", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13129() As String
            Get
                Return ResourceManager.GetString("P13129", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1313() As String
            Get
                Return ResourceManager.GetString("P1313", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13130() As String
            Get
                Return ResourceManager.GetString("P13130", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13131() As String
            Get
                Return ResourceManager.GetString("P13131", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13132() As String
            Get
                Return ResourceManager.GetString("P13132", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13133() As String
            Get
                Return ResourceManager.GetString("P13133", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13134() As String
            Get
                Return ResourceManager.GetString("P13134", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13135() As String
            Get
                Return ResourceManager.GetString("P13135", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13136() As String
            Get
                Return ResourceManager.GetString("P13136", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13137() As String
            Get
                Return ResourceManager.GetString("P13137", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13138() As String
            Get
                Return ResourceManager.GetString("P13138", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13139() As String
            Get
                Return ResourceManager.GetString("P13139", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1314() As String
            Get
                Return ResourceManager.GetString("P1314", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13140() As String
            Get
                Return ResourceManager.GetString("P13140", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13141() As String
            Get
                Return ResourceManager.GetString("P13141", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13142() As String
            Get
                Return ResourceManager.GetString("P13142", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13143() As String
            Get
                Return ResourceManager.GetString("P13143", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13144() As String
            Get
                Return ResourceManager.GetString("P13144", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13145() As String
            Get
                Return ResourceManager.GetString("P13145", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13146() As String
            Get
                Return ResourceManager.GetString("P13146", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13147() As String
            Get
                Return ResourceManager.GetString("P13147", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13148() As String
            Get
                Return ResourceManager.GetString("P13148", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13149() As String
            Get
                Return ResourceManager.GetString("P13149", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1315() As String
            Get
                Return ResourceManager.GetString("P1315", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13150() As String
            Get
                Return ResourceManager.GetString("P13150", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13151() As String
            Get
                Return ResourceManager.GetString("P13151", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13152() As String
            Get
                Return ResourceManager.GetString("P13152", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13153() As String
            Get
                Return ResourceManager.GetString("P13153", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13154() As String
            Get
                Return ResourceManager.GetString("P13154", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13155() As String
            Get
                Return ResourceManager.GetString("P13155", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13156() As String
            Get
                Return ResourceManager.GetString("P13156", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13157() As String
            Get
                Return ResourceManager.GetString("P13157", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13158() As String
            Get
                Return ResourceManager.GetString("P13158", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13159() As String
            Get
                Return ResourceManager.GetString("P13159", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1316() As String
            Get
                Return ResourceManager.GetString("P1316", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13160() As String
            Get
                Return ResourceManager.GetString("P13160", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13161() As String
            Get
                Return ResourceManager.GetString("P13161", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13162() As String
            Get
                Return ResourceManager.GetString("P13162", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13163() As String
            Get
                Return ResourceManager.GetString("P13163", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13164() As String
            Get
                Return ResourceManager.GetString("P13164", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13165() As String
            Get
                Return ResourceManager.GetString("P13165", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13166() As String
            Get
                Return ResourceManager.GetString("P13166", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13167() As String
            Get
                Return ResourceManager.GetString("P13167", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13168() As String
            Get
                Return ResourceManager.GetString("P13168", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13169() As String
            Get
                Return ResourceManager.GetString("P13169", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1317() As String
            Get
                Return ResourceManager.GetString("P1317", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13170() As String
            Get
                Return ResourceManager.GetString("P13170", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13171() As String
            Get
                Return ResourceManager.GetString("P13171", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13172() As String
            Get
                Return ResourceManager.GetString("P13172", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13173() As String
            Get
                Return ResourceManager.GetString("P13173", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13174() As String
            Get
                Return ResourceManager.GetString("P13174", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13175() As String
            Get
                Return ResourceManager.GetString("P13175", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13176() As String
            Get
                Return ResourceManager.GetString("P13176", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13177() As String
            Get
                Return ResourceManager.GetString("P13177", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13178() As String
            Get
                Return ResourceManager.GetString("P13178", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13179() As String
            Get
                Return ResourceManager.GetString("P13179", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1318() As String
            Get
                Return ResourceManager.GetString("P1318", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13180() As String
            Get
                Return ResourceManager.GetString("P13180", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13181() As String
            Get
                Return ResourceManager.GetString("P13181", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13182() As String
            Get
                Return ResourceManager.GetString("P13182", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13183() As String
            Get
                Return ResourceManager.GetString("P13183", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13184() As String
            Get
                Return ResourceManager.GetString("P13184", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13185() As String
            Get
                Return ResourceManager.GetString("P13185", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13186() As String
            Get
                Return ResourceManager.GetString("P13186", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13187() As String
            Get
                Return ResourceManager.GetString("P13187", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13188() As String
            Get
                Return ResourceManager.GetString("P13188", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13189() As String
            Get
                Return ResourceManager.GetString("P13189", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1319() As String
            Get
                Return ResourceManager.GetString("P1319", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13190() As String
            Get
                Return ResourceManager.GetString("P13190", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13191() As String
            Get
                Return ResourceManager.GetString("P13191", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13192() As String
            Get
                Return ResourceManager.GetString("P13192", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13193() As String
            Get
                Return ResourceManager.GetString("P13193", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13194() As String
            Get
                Return ResourceManager.GetString("P13194", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13195() As String
            Get
                Return ResourceManager.GetString("P13195", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13196() As String
            Get
                Return ResourceManager.GetString("P13196", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13197() As String
            Get
                Return ResourceManager.GetString("P13197", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13198() As String
            Get
                Return ResourceManager.GetString("P13198", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13199() As String
            Get
                Return ResourceManager.GetString("P13199", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P132() As String
            Get
                Return ResourceManager.GetString("P132", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1320() As String
            Get
                Return ResourceManager.GetString("P1320", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13200() As String
            Get
                Return ResourceManager.GetString("P13200", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13201() As String
            Get
                Return ResourceManager.GetString("P13201", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13202() As String
            Get
                Return ResourceManager.GetString("P13202", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13203() As String
            Get
                Return ResourceManager.GetString("P13203", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13204() As String
            Get
                Return ResourceManager.GetString("P13204", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13205() As String
            Get
                Return ResourceManager.GetString("P13205", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13206() As String
            Get
                Return ResourceManager.GetString("P13206", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13207() As String
            Get
                Return ResourceManager.GetString("P13207", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13208() As String
            Get
                Return ResourceManager.GetString("P13208", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13209() As String
            Get
                Return ResourceManager.GetString("P13209", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1321() As String
            Get
                Return ResourceManager.GetString("P1321", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13210() As String
            Get
                Return ResourceManager.GetString("P13210", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13211() As String
            Get
                Return ResourceManager.GetString("P13211", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13212() As String
            Get
                Return ResourceManager.GetString("P13212", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13213() As String
            Get
                Return ResourceManager.GetString("P13213", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13214() As String
            Get
                Return ResourceManager.GetString("P13214", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13215() As String
            Get
                Return ResourceManager.GetString("P13215", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13216() As String
            Get
                Return ResourceManager.GetString("P13216", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13217() As String
            Get
                Return ResourceManager.GetString("P13217", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13218() As String
            Get
                Return ResourceManager.GetString("P13218", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13219() As String
            Get
                Return ResourceManager.GetString("P13219", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1322() As String
            Get
                Return ResourceManager.GetString("P1322", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13220() As String
            Get
                Return ResourceManager.GetString("P13220", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13221() As String
            Get
                Return ResourceManager.GetString("P13221", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13222() As String
            Get
                Return ResourceManager.GetString("P13222", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13223() As String
            Get
                Return ResourceManager.GetString("P13223", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13224() As String
            Get
                Return ResourceManager.GetString("P13224", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13225() As String
            Get
                Return ResourceManager.GetString("P13225", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13226() As String
            Get
                Return ResourceManager.GetString("P13226", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13227() As String
            Get
                Return ResourceManager.GetString("P13227", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13228() As String
            Get
                Return ResourceManager.GetString("P13228", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13229() As String
            Get
                Return ResourceManager.GetString("P13229", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1323() As String
            Get
                Return ResourceManager.GetString("P1323", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13230() As String
            Get
                Return ResourceManager.GetString("P13230", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13231() As String
            Get
                Return ResourceManager.GetString("P13231", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13232() As String
            Get
                Return ResourceManager.GetString("P13232", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13233() As String
            Get
                Return ResourceManager.GetString("P13233", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13234() As String
            Get
                Return ResourceManager.GetString("P13234", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13235() As String
            Get
                Return ResourceManager.GetString("P13235", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13236() As String
            Get
                Return ResourceManager.GetString("P13236", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13237() As String
            Get
                Return ResourceManager.GetString("P13237", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13238() As String
            Get
                Return ResourceManager.GetString("P13238", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13239() As String
            Get
                Return ResourceManager.GetString("P13239", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1324() As String
            Get
                Return ResourceManager.GetString("P1324", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13240() As String
            Get
                Return ResourceManager.GetString("P13240", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13241() As String
            Get
                Return ResourceManager.GetString("P13241", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13242() As String
            Get
                Return ResourceManager.GetString("P13242", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13243() As String
            Get
                Return ResourceManager.GetString("P13243", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13244() As String
            Get
                Return ResourceManager.GetString("P13244", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13245() As String
            Get
                Return ResourceManager.GetString("P13245", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13246() As String
            Get
                Return ResourceManager.GetString("P13246", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13247() As String
            Get
                Return ResourceManager.GetString("P13247", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13248() As String
            Get
                Return ResourceManager.GetString("P13248", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13249() As String
            Get
                Return ResourceManager.GetString("P13249", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1325() As String
            Get
                Return ResourceManager.GetString("P1325", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13250() As String
            Get
                Return ResourceManager.GetString("P13250", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13251() As String
            Get
                Return ResourceManager.GetString("P13251", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13252() As String
            Get
                Return ResourceManager.GetString("P13252", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13253() As String
            Get
                Return ResourceManager.GetString("P13253", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13254() As String
            Get
                Return ResourceManager.GetString("P13254", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13255() As String
            Get
                Return ResourceManager.GetString("P13255", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13256() As String
            Get
                Return ResourceManager.GetString("P13256", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13257() As String
            Get
                Return ResourceManager.GetString("P13257", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13258() As String
            Get
                Return ResourceManager.GetString("P13258", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13259() As String
            Get
                Return ResourceManager.GetString("P13259", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1326() As String
            Get
                Return ResourceManager.GetString("P1326", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13260() As String
            Get
                Return ResourceManager.GetString("P13260", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13261() As String
            Get
                Return ResourceManager.GetString("P13261", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13262() As String
            Get
                Return ResourceManager.GetString("P13262", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13263() As String
            Get
                Return ResourceManager.GetString("P13263", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13264() As String
            Get
                Return ResourceManager.GetString("P13264", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13265() As String
            Get
                Return ResourceManager.GetString("P13265", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13266() As String
            Get
                Return ResourceManager.GetString("P13266", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13267() As String
            Get
                Return ResourceManager.GetString("P13267", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13268() As String
            Get
                Return ResourceManager.GetString("P13268", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13269() As String
            Get
                Return ResourceManager.GetString("P13269", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1327() As String
            Get
                Return ResourceManager.GetString("P1327", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13270() As String
            Get
                Return ResourceManager.GetString("P13270", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13271() As String
            Get
                Return ResourceManager.GetString("P13271", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13272() As String
            Get
                Return ResourceManager.GetString("P13272", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13273() As String
            Get
                Return ResourceManager.GetString("P13273", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13274() As String
            Get
                Return ResourceManager.GetString("P13274", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13275() As String
            Get
                Return ResourceManager.GetString("P13275", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13276() As String
            Get
                Return ResourceManager.GetString("P13276", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13277() As String
            Get
                Return ResourceManager.GetString("P13277", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13278() As String
            Get
                Return ResourceManager.GetString("P13278", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13279() As String
            Get
                Return ResourceManager.GetString("P13279", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1328() As String
            Get
                Return ResourceManager.GetString("P1328", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13280() As String
            Get
                Return ResourceManager.GetString("P13280", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13281() As String
            Get
                Return ResourceManager.GetString("P13281", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13282() As String
            Get
                Return ResourceManager.GetString("P13282", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13283() As String
            Get
                Return ResourceManager.GetString("P13283", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13284() As String
            Get
                Return ResourceManager.GetString("P13284", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13285() As String
            Get
                Return ResourceManager.GetString("P13285", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13286() As String
            Get
                Return ResourceManager.GetString("P13286", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13287() As String
            Get
                Return ResourceManager.GetString("P13287", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13288() As String
            Get
                Return ResourceManager.GetString("P13288", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13289() As String
            Get
                Return ResourceManager.GetString("P13289", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1329() As String
            Get
                Return ResourceManager.GetString("P1329", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13290() As String
            Get
                Return ResourceManager.GetString("P13290", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13291() As String
            Get
                Return ResourceManager.GetString("P13291", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13292() As String
            Get
                Return ResourceManager.GetString("P13292", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13293() As String
            Get
                Return ResourceManager.GetString("P13293", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13294() As String
            Get
                Return ResourceManager.GetString("P13294", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13295() As String
            Get
                Return ResourceManager.GetString("P13295", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13296() As String
            Get
                Return ResourceManager.GetString("P13296", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13297() As String
            Get
                Return ResourceManager.GetString("P13297", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13298() As String
            Get
                Return ResourceManager.GetString("P13298", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13299() As String
            Get
                Return ResourceManager.GetString("P13299", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P133() As String
            Get
                Return ResourceManager.GetString("P133", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1330() As String
            Get
                Return ResourceManager.GetString("P1330", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13300() As String
            Get
                Return ResourceManager.GetString("P13300", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13301() As String
            Get
                Return ResourceManager.GetString("P13301", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13302() As String
            Get
                Return ResourceManager.GetString("P13302", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13303() As String
            Get
                Return ResourceManager.GetString("P13303", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13304() As String
            Get
                Return ResourceManager.GetString("P13304", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13305() As String
            Get
                Return ResourceManager.GetString("P13305", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13306() As String
            Get
                Return ResourceManager.GetString("P13306", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13307() As String
            Get
                Return ResourceManager.GetString("P13307", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13308() As String
            Get
                Return ResourceManager.GetString("P13308", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13309() As String
            Get
                Return ResourceManager.GetString("P13309", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1331() As String
            Get
                Return ResourceManager.GetString("P1331", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13310() As String
            Get
                Return ResourceManager.GetString("P13310", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13311() As String
            Get
                Return ResourceManager.GetString("P13311", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13312() As String
            Get
                Return ResourceManager.GetString("P13312", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13313() As String
            Get
                Return ResourceManager.GetString("P13313", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13314() As String
            Get
                Return ResourceManager.GetString("P13314", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13315() As String
            Get
                Return ResourceManager.GetString("P13315", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13316() As String
            Get
                Return ResourceManager.GetString("P13316", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13317() As String
            Get
                Return ResourceManager.GetString("P13317", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13318() As String
            Get
                Return ResourceManager.GetString("P13318", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13319() As String
            Get
                Return ResourceManager.GetString("P13319", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1332() As String
            Get
                Return ResourceManager.GetString("P1332", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13320() As String
            Get
                Return ResourceManager.GetString("P13320", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13321() As String
            Get
                Return ResourceManager.GetString("P13321", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13322() As String
            Get
                Return ResourceManager.GetString("P13322", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13323() As String
            Get
                Return ResourceManager.GetString("P13323", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13324() As String
            Get
                Return ResourceManager.GetString("P13324", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13325() As String
            Get
                Return ResourceManager.GetString("P13325", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13326() As String
            Get
                Return ResourceManager.GetString("P13326", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13327() As String
            Get
                Return ResourceManager.GetString("P13327", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13328() As String
            Get
                Return ResourceManager.GetString("P13328", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13329() As String
            Get
                Return ResourceManager.GetString("P13329", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P1333() As String
            Get
                Return ResourceManager.GetString("P1333", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13330() As String
            Get
                Return ResourceManager.GetString("P13330", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13331() As String
            Get
                Return ResourceManager.GetString("P13331", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13332() As String
            Get
                Return ResourceManager.GetString("P13332", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13333() As String
            Get
                Return ResourceManager.GetString("P13333", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13334() As String
            Get
                Return ResourceManager.GetString("P13334", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13335() As String
            Get
                Return ResourceManager.GetString("P13335", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property P13336() As String
            Get
                Return ResourceManager.GetString("P13336", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
