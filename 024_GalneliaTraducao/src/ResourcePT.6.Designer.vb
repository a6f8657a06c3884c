Imports System

Namespace My.Resources

    Partial Friend Class ResourcePT

        Friend Shared ReadOnly Property P11278() As String
            Get
                Return ResourceManager.GetString("P11278", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11279() As String
            Get
                Return ResourceManager.GetString("P11279", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1128() As String
            Get
                Return ResourceManager.GetString("P1128", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11280() As String
            Get
                Return ResourceManager.GetString("P11280", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11281() As String
            Get
                Return ResourceManager.GetString("P11281", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11282() As String
            Get
                Return ResourceManager.GetString("P11282", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11283() As String
            Get
                Return ResourceManager.GetString("P11283", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11284() As String
            Get
                Return ResourceManager.GetString("P11284", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11285() As String
            Get
                Return ResourceManager.GetString("P11285", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11286() As String
            Get
                Return ResourceManager.GetString("P11286", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11287() As String
            Get
                Return ResourceManager.GetString("P11287", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11288() As String
            Get
                Return ResourceManager.GetString("P11288", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11289() As String
            Get
                Return ResourceManager.GetString("P11289", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1129() As String
            Get
                Return ResourceManager.GetString("P1129", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11290() As String
            Get
                Return ResourceManager.GetString("P11290", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11291() As String
            Get
                Return ResourceManager.GetString("P11291", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11292() As String
            Get
                Return ResourceManager.GetString("P11292", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11293() As String
            Get
                Return ResourceManager.GetString("P11293", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11294() As String
            Get
                Return ResourceManager.GetString("P11294", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11295() As String
            Get
                Return ResourceManager.GetString("P11295", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11296() As String
            Get
                Return ResourceManager.GetString("P11296", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11297() As String
            Get
                Return ResourceManager.GetString("P11297", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11298() As String
            Get
                Return ResourceManager.GetString("P11298", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11299() As String
            Get
                Return ResourceManager.GetString("P11299", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P113() As String
            Get
                Return ResourceManager.GetString("P113", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1130() As String
            Get
                Return ResourceManager.GetString("P1130", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11300() As String
            Get
                Return ResourceManager.GetString("P11300", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11301() As String
            Get
                Return ResourceManager.GetString("P11301", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11302() As String
            Get
                Return ResourceManager.GetString("P11302", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11303() As String
            Get
                Return ResourceManager.GetString("P11303", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11304() As String
            Get
                Return ResourceManager.GetString("P11304", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11305() As String
            Get
                Return ResourceManager.GetString("P11305", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11306() As String
            Get
                Return ResourceManager.GetString("P11306", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11307() As String
            Get
                Return ResourceManager.GetString("P11307", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11308() As String
            Get
                Return ResourceManager.GetString("P11308", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11309() As String
            Get
                Return ResourceManager.GetString("P11309", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1131() As String
            Get
                Return ResourceManager.GetString("P1131", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11310() As String
            Get
                Return ResourceManager.GetString("P11310", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11311() As String
            Get
                Return ResourceManager.GetString("P11311", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11312() As String
            Get
                Return ResourceManager.GetString("P11312", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11313() As String
            Get
                Return ResourceManager.GetString("P11313", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11314() As String
            Get
                Return ResourceManager.GetString("P11314", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11315() As String
            Get
                Return ResourceManager.GetString("P11315", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11316() As String
            Get
                Return ResourceManager.GetString("P11316", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11317() As String
            Get
                Return ResourceManager.GetString("P11317", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11318() As String
            Get
                Return ResourceManager.GetString("P11318", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11319() As String
            Get
                Return ResourceManager.GetString("P11319", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1132() As String
            Get
                Return ResourceManager.GetString("P1132", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11320() As String
            Get
                Return ResourceManager.GetString("P11320", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11321() As String
            Get
                Return ResourceManager.GetString("P11321", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11322() As String
            Get
                Return ResourceManager.GetString("P11322", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11323() As String
            Get
                Return ResourceManager.GetString("P11323", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11324() As String
            Get
                Return ResourceManager.GetString("P11324", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11325() As String
            Get
                Return ResourceManager.GetString("P11325", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11326() As String
            Get
                Return ResourceManager.GetString("P11326", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11327() As String
            Get
                Return ResourceManager.GetString("P11327", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11328() As String
            Get
                Return ResourceManager.GetString("P11328", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11329() As String
            Get
                Return ResourceManager.GetString("P11329", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1133() As String
            Get
                Return ResourceManager.GetString("P1133", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11330() As String
            Get
                Return ResourceManager.GetString("P11330", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11331() As String
            Get
                Return ResourceManager.GetString("P11331", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11332() As String
            Get
                Return ResourceManager.GetString("P11332", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11333() As String
            Get
                Return ResourceManager.GetString("P11333", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11334() As String
            Get
                Return ResourceManager.GetString("P11334", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11335() As String
            Get
                Return ResourceManager.GetString("P11335", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11336() As String
            Get
                Return ResourceManager.GetString("P11336", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11337() As String
            Get
                Return ResourceManager.GetString("P11337", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11338() As String
            Get
                Return ResourceManager.GetString("P11338", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11339() As String
            Get
                Return ResourceManager.GetString("P11339", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1134() As String
            Get
                Return ResourceManager.GetString("P1134", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11340() As String
            Get
                Return ResourceManager.GetString("P11340", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11341() As String
            Get
                Return ResourceManager.GetString("P11341", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11342() As String
            Get
                Return ResourceManager.GetString("P11342", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11343() As String
            Get
                Return ResourceManager.GetString("P11343", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11344() As String
            Get
                Return ResourceManager.GetString("P11344", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11345() As String
            Get
                Return ResourceManager.GetString("P11345", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11346() As String
            Get
                Return ResourceManager.GetString("P11346", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11347() As String
            Get
                Return ResourceManager.GetString("P11347", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11348() As String
            Get
                Return ResourceManager.GetString("P11348", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11349() As String
            Get
                Return ResourceManager.GetString("P11349", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1135() As String
            Get
                Return ResourceManager.GetString("P1135", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11350() As String
            Get
                Return ResourceManager.GetString("P11350", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11351() As String
            Get
                Return ResourceManager.GetString("P11351", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11352() As String
            Get
                Return ResourceManager.GetString("P11352", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11353() As String
            Get
                Return ResourceManager.GetString("P11353", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11354() As String
            Get
                Return ResourceManager.GetString("P11354", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11355() As String
            Get
                Return ResourceManager.GetString("P11355", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11356() As String
            Get
                Return ResourceManager.GetString("P11356", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11357() As String
            Get
                Return ResourceManager.GetString("P11357", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11358() As String
            Get
                Return ResourceManager.GetString("P11358", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11359() As String
            Get
                Return ResourceManager.GetString("P11359", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1136() As String
            Get
                Return ResourceManager.GetString("P1136", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11360() As String
            Get
                Return ResourceManager.GetString("P11360", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11361() As String
            Get
                Return ResourceManager.GetString("P11361", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11362() As String
            Get
                Return ResourceManager.GetString("P11362", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11363() As String
            Get
                Return ResourceManager.GetString("P11363", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11364() As String
            Get
                Return ResourceManager.GetString("P11364", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11365() As String
            Get
                Return ResourceManager.GetString("P11365", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11366() As String
            Get
                Return ResourceManager.GetString("P11366", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11367() As String
            Get
                Return ResourceManager.GetString("P11367", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11368() As String
            Get
                Return ResourceManager.GetString("P11368", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11369() As String
            Get
                Return ResourceManager.GetString("P11369", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1137() As String
            Get
                Return ResourceManager.GetString("P1137", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11370() As String
            Get
                Return ResourceManager.GetString("P11370", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11371() As String
            Get
                Return ResourceManager.GetString("P11371", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11372() As String
            Get
                Return ResourceManager.GetString("P11372", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11373() As String
            Get
                Return ResourceManager.GetString("P11373", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11374() As String
            Get
                Return ResourceManager.GetString("P11374", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11375() As String
            Get
                Return ResourceManager.GetString("P11375", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11376() As String
            Get
                Return ResourceManager.GetString("P11376", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11377() As String
            Get
                Return ResourceManager.GetString("P11377", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11378() As String
            Get
                Return ResourceManager.GetString("P11378", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11379() As String
            Get
                Return ResourceManager.GetString("P11379", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1138() As String
            Get
                Return ResourceManager.GetString("P1138", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11380() As String
            Get
                Return ResourceManager.GetString("P11380", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11381() As String
            Get
                Return ResourceManager.GetString("P11381", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11382() As String
            Get
                Return ResourceManager.GetString("P11382", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11383() As String
            Get
                Return ResourceManager.GetString("P11383", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11384() As String
            Get
                Return ResourceManager.GetString("P11384", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11385() As String
            Get
                Return ResourceManager.GetString("P11385", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11386() As String
            Get
                Return ResourceManager.GetString("P11386", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11387() As String
            Get
                Return ResourceManager.GetString("P11387", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11388() As String
            Get
                Return ResourceManager.GetString("P11388", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11389() As String
            Get
                Return ResourceManager.GetString("P11389", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1139() As String
            Get
                Return ResourceManager.GetString("P1139", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11390() As String
            Get
                Return ResourceManager.GetString("P11390", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11391() As String
            Get
                Return ResourceManager.GetString("P11391", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11392() As String
            Get
                Return ResourceManager.GetString("P11392", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11393() As String
            Get
                Return ResourceManager.GetString("P11393", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11394() As String
            Get
                Return ResourceManager.GetString("P11394", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11395() As String
            Get
                Return ResourceManager.GetString("P11395", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11396() As String
            Get
                Return ResourceManager.GetString("P11396", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11397() As String
            Get
                Return ResourceManager.GetString("P11397", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11398() As String
            Get
                Return ResourceManager.GetString("P11398", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11399() As String
            Get
                Return ResourceManager.GetString("P11399", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P114() As String
            Get
                Return ResourceManager.GetString("P114", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1140() As String
            Get
                Return ResourceManager.GetString("P1140", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11400() As String
            Get
                Return ResourceManager.GetString("P11400", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11401() As String
            Get
                Return ResourceManager.GetString("P11401", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11402() As String
            Get
                Return ResourceManager.GetString("P11402", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11403() As String
            Get
                Return ResourceManager.GetString("P11403", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11404() As String
            Get
                Return ResourceManager.GetString("P11404", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11405() As String
            Get
                Return ResourceManager.GetString("P11405", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11406() As String
            Get
                Return ResourceManager.GetString("P11406", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11407() As String
            Get
                Return ResourceManager.GetString("P11407", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11408() As String
            Get
                Return ResourceManager.GetString("P11408", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11409() As String
            Get
                Return ResourceManager.GetString("P11409", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1141() As String
            Get
                Return ResourceManager.GetString("P1141", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11410() As String
            Get
                Return ResourceManager.GetString("P11410", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11411() As String
            Get
                Return ResourceManager.GetString("P11411", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11412() As String
            Get
                Return ResourceManager.GetString("P11412", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11413() As String
            Get
                Return ResourceManager.GetString("P11413", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11414() As String
            Get
                Return ResourceManager.GetString("P11414", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11415() As String
            Get
                Return ResourceManager.GetString("P11415", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11416() As String
            Get
                Return ResourceManager.GetString("P11416", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11417() As String
            Get
                Return ResourceManager.GetString("P11417", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11418() As String
            Get
                Return ResourceManager.GetString("P11418", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11419() As String
            Get
                Return ResourceManager.GetString("P11419", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1142() As String
            Get
                Return ResourceManager.GetString("P1142", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11420() As String
            Get
                Return ResourceManager.GetString("P11420", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11421() As String
            Get
                Return ResourceManager.GetString("P11421", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11422() As String
            Get
                Return ResourceManager.GetString("P11422", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11423() As String
            Get
                Return ResourceManager.GetString("P11423", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11424() As String
            Get
                Return ResourceManager.GetString("P11424", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11425() As String
            Get
                Return ResourceManager.GetString("P11425", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11426() As String
            Get
                Return ResourceManager.GetString("P11426", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11427() As String
            Get
                Return ResourceManager.GetString("P11427", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11428() As String
            Get
                Return ResourceManager.GetString("P11428", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11429() As String
            Get
                Return ResourceManager.GetString("P11429", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1143() As String
            Get
                Return ResourceManager.GetString("P1143", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11430() As String
            Get
                Return ResourceManager.GetString("P11430", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11431() As String
            Get
                Return ResourceManager.GetString("P11431", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11432() As String
            Get
                Return ResourceManager.GetString("P11432", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11433() As String
            Get
                Return ResourceManager.GetString("P11433", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11434() As String
            Get
                Return ResourceManager.GetString("P11434", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11435() As String
            Get
                Return ResourceManager.GetString("P11435", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11436() As String
            Get
                Return ResourceManager.GetString("P11436", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11437() As String
            Get
                Return ResourceManager.GetString("P11437", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11438() As String
            Get
                Return ResourceManager.GetString("P11438", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11439() As String
            Get
                Return ResourceManager.GetString("P11439", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1144() As String
            Get
                Return ResourceManager.GetString("P1144", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11440() As String
            Get
                Return ResourceManager.GetString("P11440", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11441() As String
            Get
                Return ResourceManager.GetString("P11441", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11442() As String
            Get
                Return ResourceManager.GetString("P11442", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11443() As String
            Get
                Return ResourceManager.GetString("P11443", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11444() As String
            Get
                Return ResourceManager.GetString("P11444", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11445() As String
            Get
                Return ResourceManager.GetString("P11445", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11446() As String
            Get
                Return ResourceManager.GetString("P11446", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11447() As String
            Get
                Return ResourceManager.GetString("P11447", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11448() As String
            Get
                Return ResourceManager.GetString("P11448", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11449() As String
            Get
                Return ResourceManager.GetString("P11449", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1145() As String
            Get
                Return ResourceManager.GetString("P1145", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11450() As String
            Get
                Return ResourceManager.GetString("P11450", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11451() As String
            Get
                Return ResourceManager.GetString("P11451", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11452() As String
            Get
                Return ResourceManager.GetString("P11452", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11453() As String
            Get
                Return ResourceManager.GetString("P11453", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11454() As String
            Get
                Return ResourceManager.GetString("P11454", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11455() As String
            Get
                Return ResourceManager.GetString("P11455", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11456() As String
            Get
                Return ResourceManager.GetString("P11456", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11457() As String
            Get
                Return ResourceManager.GetString("P11457", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11458() As String
            Get
                Return ResourceManager.GetString("P11458", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11459() As String
            Get
                Return ResourceManager.GetString("P11459", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1146() As String
            Get
                Return ResourceManager.GetString("P1146", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11460() As String
            Get
                Return ResourceManager.GetString("P11460", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11461() As String
            Get
                Return ResourceManager.GetString("P11461", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11462() As String
            Get
                Return ResourceManager.GetString("P11462", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11463() As String
            Get
                Return ResourceManager.GetString("P11463", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11464() As String
            Get
                Return ResourceManager.GetString("P11464", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11465() As String
            Get
                Return ResourceManager.GetString("P11465", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11466() As String
            Get
                Return ResourceManager.GetString("P11466", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11467() As String
            Get
                Return ResourceManager.GetString("P11467", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11468() As String
            Get
                Return ResourceManager.GetString("P11468", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11469() As String
            Get
                Return ResourceManager.GetString("P11469", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1147() As String
            Get
                Return ResourceManager.GetString("P1147", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11470() As String
            Get
                Return ResourceManager.GetString("P11470", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11471() As String
            Get
                Return ResourceManager.GetString("P11471", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11472() As String
            Get
                Return ResourceManager.GetString("P11472", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11473() As String
            Get
                Return ResourceManager.GetString("P11473", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11474() As String
            Get
                Return ResourceManager.GetString("P11474", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11475() As String
            Get
                Return ResourceManager.GetString("P11475", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11476() As String
            Get
                Return ResourceManager.GetString("P11476", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11477() As String
            Get
                Return ResourceManager.GetString("P11477", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11478() As String
            Get
                Return ResourceManager.GetString("P11478", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11479() As String
            Get
                Return ResourceManager.GetString("P11479", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1148() As String
            Get
                Return ResourceManager.GetString("P1148", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11480() As String
            Get
                Return ResourceManager.GetString("P11480", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11481() As String
            Get
                Return ResourceManager.GetString("P11481", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11482() As String
            Get
                Return ResourceManager.GetString("P11482", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11483() As String
            Get
                Return ResourceManager.GetString("P11483", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11484() As String
            Get
                Return ResourceManager.GetString("P11484", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11485() As String
            Get
                Return ResourceManager.GetString("P11485", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11486() As String
            Get
                Return ResourceManager.GetString("P11486", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11487() As String
            Get
                Return ResourceManager.GetString("P11487", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11488() As String
            Get
                Return ResourceManager.GetString("P11488", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11489() As String
            Get
                Return ResourceManager.GetString("P11489", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1149() As String
            Get
                Return ResourceManager.GetString("P1149", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11490() As String
            Get
                Return ResourceManager.GetString("P11490", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11491() As String
            Get
                Return ResourceManager.GetString("P11491", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11492() As String
            Get
                Return ResourceManager.GetString("P11492", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11493() As String
            Get
                Return ResourceManager.GetString("P11493", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11494() As String
            Get
                Return ResourceManager.GetString("P11494", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11495() As String
            Get
                Return ResourceManager.GetString("P11495", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11496() As String
            Get
                Return ResourceManager.GetString("P11496", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11497() As String
            Get
                Return ResourceManager.GetString("P11497", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11498() As String
            Get
                Return ResourceManager.GetString("P11498", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11499() As String
            Get
                Return ResourceManager.GetString("P11499", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P115() As String
            Get
                Return ResourceManager.GetString("P115", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1150() As String
            Get
                Return ResourceManager.GetString("P1150", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11500() As String
            Get
                Return ResourceManager.GetString("P11500", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11501() As String
            Get
                Return ResourceManager.GetString("P11501", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11502() As String
            Get
                Return ResourceManager.GetString("P11502", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11503() As String
            Get
                Return ResourceManager.GetString("P11503", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11504() As String
            Get
                Return ResourceManager.GetString("P11504", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11505() As String
            Get
                Return ResourceManager.GetString("P11505", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11506() As String
            Get
                Return ResourceManager.GetString("P11506", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11507() As String
            Get
                Return ResourceManager.GetString("P11507", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11508() As String
            Get
                Return ResourceManager.GetString("P11508", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11509() As String
            Get
                Return ResourceManager.GetString("P11509", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1151() As String
            Get
                Return ResourceManager.GetString("P1151", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11510() As String
            Get
                Return ResourceManager.GetString("P11510", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11511() As String
            Get
                Return ResourceManager.GetString("P11511", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11512() As String
            Get
                Return ResourceManager.GetString("P11512", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11513() As String
            Get
                Return ResourceManager.GetString("P11513", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11514() As String
            Get
                Return ResourceManager.GetString("P11514", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11515() As String
            Get
                Return ResourceManager.GetString("P11515", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11516() As String
            Get
                Return ResourceManager.GetString("P11516", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11517() As String
            Get
                Return ResourceManager.GetString("P11517", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11518() As String
            Get
                Return ResourceManager.GetString("P11518", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11519() As String
            Get
                Return ResourceManager.GetString("P11519", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1152() As String
            Get
                Return ResourceManager.GetString("P1152", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11520() As String
            Get
                Return ResourceManager.GetString("P11520", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11521() As String
            Get
                Return ResourceManager.GetString("P11521", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11522() As String
            Get
                Return ResourceManager.GetString("P11522", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11523() As String
            Get
                Return ResourceManager.GetString("P11523", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11524() As String
            Get
                Return ResourceManager.GetString("P11524", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11525() As String
            Get
                Return ResourceManager.GetString("P11525", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11526() As String
            Get
                Return ResourceManager.GetString("P11526", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11527() As String
            Get
                Return ResourceManager.GetString("P11527", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11528() As String
            Get
                Return ResourceManager.GetString("P11528", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11529() As String
            Get
                Return ResourceManager.GetString("P11529", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P1153() As String
            Get
                Return ResourceManager.GetString("P1153", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11530() As String
            Get
                Return ResourceManager.GetString("P11530", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11531() As String
            Get
                Return ResourceManager.GetString("P11531", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11532() As String
            Get
                Return ResourceManager.GetString("P11532", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11533() As String
            Get
                Return ResourceManager.GetString("P11533", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P11534() As String
            Get
                Return ResourceManager.GetString("P11534", resourceCulture)
            End Get
        End Property

    End Class

End Namespace
